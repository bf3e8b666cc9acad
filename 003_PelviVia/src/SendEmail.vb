' Emails a chosen pattern file as an attachment from a small form whose title label drags the
' window. The constructor stores the starting pattern path, and the change-pattern button can
' replace it from a pop-up list. The send button checks both addresses with IsValidEmail before
' SendFileByEmail builds and sends the message. The three mouse handlers share posX, posY and
' drag. Addresses and subject are loaded from user settings on load and written back only after a
' successful send.
Imports EASendMail
Imports System.Globalization
Imports System.Text.RegularExpressions

Public Class SendEmail
    ''' <summary>
    ''' Holds the cursor's offset from the form's top-left corner, taken on mouse down, so the form
    ''' follows the cursor without jumping. Example: Left 100 and cursor X 130 give posX 30, and a
    ''' cursor at 200 then puts Left at 170.
    ''' </summary>
    Private posX As Integer
    Private posY As Integer
    Private drag As Boolean

    Private mPatternPath As String
    Private Sub Header_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Title.MouseUp
        drag = False
    End Sub

    Private Sub Header_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Title.MouseMove
        If drag Then
            Me.Top = Windows.Forms.Cursor.Position.Y - posY
            Me.Left = Windows.Forms.Cursor.Position.X - posX
        End If
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub Header_HeaderMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Title.MouseDown
        drag = True
        posX = Windows.Forms.Cursor.Position.X - Me.Left
        posY = Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub


    Public Sub New(ByVal PatternPath As String)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        mPatternPath = PatternPath
        lblPattternPath.Text = mPatternPath
    End Sub
    ''' <summary>
    ''' Checks the fields, attaches the file and sends. Each failure shows a balloon and returns
    ''' before anything is sent or saved.
    ''' </summary>
    Private Sub SendFileByEmail(ByVal FilePath As String)
        Dim License As String = "YOUR-EASENDMAIL-LICENSE-KEY"
        Dim oMail As New SmtpMail(License)
        Dim oSmtp As New SmtpClient

        ' The sender address is fixed, and the user's From text appears only as a prefix in the
        ' body.
        oMail.From = "pattern.sender@mailer.example"

        oMail.To = txtTo.Text
        If txtTo.Text = "" Then
            doBalloon("Must enter a To address", 4)
            Exit Sub
        End If
        If txtFrom.Text = "" Then
            doBalloon("Must enter a From address", 4)
            Exit Sub
        End If
        Dim oServer As New SmtpServer("smtp.gmail.com")
        oServer.ConnectType = SmtpConnectType.ConnectSSLAuto
        oServer.User = "pattern.sender@mailer.example"
        oServer.Password = "YOUR-SMTP-PASSWORD"

        Try
            oMail.AddAttachment(FilePath)
        Catch ep As Exception
            doBalloon("Cannot attach pattern file " & ep.Message, 4)
            Exit Sub
        End Try

        oMail.Subject = "DO NOT REPLY " & txtSubject.Text
        oMail.TextBody = "From " & txtFrom.Text & ": " & txtBody.Text
        Try

            Dim culture As CultureInfo = New CultureInfo("en-US")
            ' "zz" writes the signed UTC offset hours and "00" is copied literally, so +02 becomes
            ' +0200. The en-US culture keeps day and month names in English.
            Dim formatDate As String = DateTime.Now.ToString("ddd, dd MMM yyyy HH:mm:ss zz00", culture)
            Dim strTrace As String

            strTrace = String.Format("from {0} ([127.0.0.1]) by {0} ([127.0.0.1]) with SMTPSVC;" & vbCrLf & vbTab & " {1}",
            oServer.HeloDomain, formatDate)
            ' Index 0 makes the Received trace the first header.
            oMail.Headers.Insert(0, New HeaderItem("Received", strTrace))

            oSmtp.SendMail(oServer, oMail)
        Catch ep As Exception
            doBalloon("Possible No Internet Connection " & ep.Message.ToString, -1, "OK")
            Exit Sub
        End Try
        doBalloon("Email Sent", 4, "OK")
        ' Reached only after SendMail returns without throwing, so failed sends leave the stored
        ' settings unchanged.
        My.Settings.FromAddress = txtFrom.Text
        My.Settings.ToAddress = txtTo.Text
        My.Settings.EmailSubject = txtSubject.Text
        My.Settings.Save()
    End Sub
    ''' <summary>
    ''' Set by DomainMapper inside the Regex.Replace callback and read right after it. IsValidEmail
    ''' resets it first so an earlier result doesn't carry over.
    ''' </summary>
    Private invalid As Boolean = False
    Public Function IsValidEmail(strIn As String) As Boolean
        invalid = False
        If [String].IsNullOrEmpty(strIn) Then
            Return False
        End If

        ' Use IdnMapping class to convert Unicode domain names.
        strIn = Regex.Replace(strIn, "(@)(.+)$", AddressOf Me.DomainMapper)
        If invalid Then
            Return False
        End If

        ' Return true if strIn is in valid e-mail format.
        Return Regex.IsMatch(strIn, "^(?("")(""[^""]+?""@)|(([0-9a-z]((\.(?!\.))|[-!#\$%&'\*\+/=\?\^`\{\}\|~\w])*)(?<=[0-9a-z])@))(?(\[)(\[(\d{1,3}\.){3}\d{1,3}\])|(([0-9a-z][-\w]*[0-9a-z]*\.)+[a-z0-9]{2,17}))$", RegexOptions.IgnoreCase)
    End Function 'IsValidEmail
    Private Function DomainMapper(match As Match) As String
        ' IdnMapping class with default property values.
        Dim idn As New IdnMapping()

        Dim domainName As String = match.Groups(2).Value
        Try
            domainName = idn.GetAscii(domainName)
        Catch ex As ArgumentException
            ' GetAscii throws ArgumentException for names it can't convert. The flag is set and
            ' the unconverted domain is returned.
            invalid = True
        End Try
        Return match.Groups(1).Value + domainName
    End Function 'DomainMapper


    Private Sub SendEmail_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        txtFrom.Text = My.Settings.FromAddress
        txtTo.Text = My.Settings.ToAddress
        txtSubject.Text = My.Settings.EmailSubject

    End Sub

    Private Sub btnChangePattern_Click(sender As Object, e As EventArgs) Handles btnChangePattern.Click
        Dim Mpop As New PopPatternList()
        Mpop.ShowDialog()
        ' An empty SelectedPattern means nothing was chosen, so the current path is kept.
        If Mpop.SelectedPattern <> "" Then
            mPatternPath = Mpop.SelectedPattern
            lblPattternPath.Text = mPatternPath
        End If
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub btnSend_Click(sender As Object, e As EventArgs) Handles btnSend.Click
        If Not IsValidEmail(txtTo.Text) Then
            doBalloon("Invalid To Email Address", 3)
            Return
        End If
        If Not IsValidEmail(txtFrom.Text) Then
            doBalloon("Invalid From Email Address", 3)
            Return
        End If
        ' Uses the path as it stands at the click, including any choice made through
        ' btnChangePattern_Click.
        SendFileByEmail(mPatternPath)
    End Sub
End Class
