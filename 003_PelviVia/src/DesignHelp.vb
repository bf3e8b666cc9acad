''' <summary>
''' When loaded, fills lblHelp with the DesignHelp.rtf document found under Common.AppPath().
''' </summary>
Public Class DesignHelp

    Private Sub DesignHelp_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Call lblHelp.LoadDocument(Common.AppPath() & "DesignHelp.rtf")
    End Sub
End Class
