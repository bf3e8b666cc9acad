''' <summary>
''' Page for the MachineAdjustments state. mMain builds it and calls AlwaysRunMe, but no page
''' navigates to it, so it holds nothing yet.
''' </summary>
Public Class pMachineAdjustments
    Inherits DevExpress.XtraEditors.XtraUserControl

    Public Sub AlwaysRunMe()
    End Sub
End Class
