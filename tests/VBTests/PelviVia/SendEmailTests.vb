Imports System.Net
Imports System.Net.Sockets
Imports System.Threading.Tasks
Imports System.Windows.Forms
Imports PelviVia

''' <summary>
''' The pattern page's EMAIL: the pattern is saved and the SendEmail dialog sends that file through the
''' EASendMail stand-in, which EASENDMAIL_SMTP points at an SMTP sink on 127.0.0.1.
''' </summary>
<Collection("PelviVia settings")>
Public Class SendEmailTests

    ' A minimal SMTP server for one message: returns what came after DATA.
    Private Shared Function ReceiveOneMail(listener As TcpListener) As String
        Using client = listener.AcceptTcpClient()
            client.ReceiveTimeout = 20000
            Dim stream = client.GetStream()
            Dim reader As New IO.StreamReader(stream, Text.Encoding.ASCII)
            Dim writer As New IO.StreamWriter(stream, Text.Encoding.ASCII) With {.AutoFlush = True, .NewLine = vbCrLf}
            writer.WriteLine("220 sink")
            Dim data As New Text.StringBuilder
            Do
                Dim line = reader.ReadLine()
                If line Is Nothing Then Return data.ToString
                Dim cmd = line.ToUpperInvariant()
                If cmd.StartsWith("DATA") Then
                    writer.WriteLine("354 go on")
                    Do
                        line = reader.ReadLine()
                        If line Is Nothing OrElse line = "." Then Exit Do
                        data.AppendLine(line)
                    Loop
                    writer.WriteLine("250 queued")
                ElseIf cmd.StartsWith("QUIT") Then
                    writer.WriteLine("221 bye")
                    Return data.ToString
                Else
                    writer.WriteLine("250 ok")
                End If
            Loop
        End Using
    End Function

    <Fact>
    Public Sub EmailOfAPatternSavedUnderANewNameSendsThatFile()
        Dim listener As New TcpListener(IPAddress.Loopback, 0)
        listener.Start()
        Environment.SetEnvironmentVariable("EASENDMAIL_SMTP", "127.0.0.1:" & CType(listener.LocalEndpoint, IPEndPoint).Port)
        Dim sink = Task.Run(Function() ReceiveOneMail(listener))
        Dim added = CopyToAppPath("OverheadChartWithLInes.xml", "OverheadChartWithOUTLInes.xml", "InitialSettings\WalkerPatternSettingsDMs.xml", "Patterns.xml")
        ' The page opens the last pattern, which is saved under a new name with File > Save As and then
        ' e-mailed. The dialogs are answered as a user would: the file menu's Save As with the new name,
        ' Mono's save dialog (it keeps the name it suggests, in the folder it starts in), the e-mail form
        ' filled in and sent, and each balloon.
        Dim answer As New Windows.Forms.Timer With {.Interval = 50}
        Dim sent = False
        AddHandler answer.Tick, Sub()
                                    For Each f In Application.OpenForms.Cast(Of Form).ToList
                                        If TypeOf f Is FileMenu Then
                                            CType(f, FileMenu).txtPatternName.Text = "Emailed Pattern"
                                            CType(f, FileMenu).btnSaveAs.PerformClick()
                                        End If
                                        If f.Text = "Save As" Then f.Controls.OfType(Of Button).First(Function(b) b.Text.Replace("&", "") = "Save").PerformClick()
                                        If TypeOf f Is MyMessageBox Then f.DialogResult = DialogResult.OK
                                        If TypeOf f Is SendEmail AndAlso Not sent Then
                                            sent = True
                                            Dim mail = CType(f, SendEmail)
                                            mail.txtTo.Text = "lanes@club.example"
                                            mail.txtFrom.Text = "owner@club.example"
                                            mail.txtSubject.Text = "House"
                                            Click(mail.btnSend)
                                            mail.Close()
                                        End If
                                    Next
                                End Sub
        Dim startFile As String = Nothing, folder As String = Nothing
        GiveStartPattern(startFile, folder)
        Dim saved = Path.Combine(folder, "Emailed Pattern.txt")
        Try
            Using host As New Form, page As New pPatternDesign
                answer.Start()
                host.Controls.Add(page)
                host.Show()
                WaitFor(Function() page.lblPatternName.Text = "Start Pattern")
                Click(page.btnFile)
                Assert.True(File.Exists(saved))
                Click(page.btnEmailPattern)
            End Using
            Assert.True(sink.Wait(5000), "no mail reached the sink")
            Dim mail = sink.Result
            Assert.Contains("DO NOT REPLY House", mail)
            Assert.Contains("Emailed Pattern.txt", mail)
            Assert.Contains(Convert.ToBase64String(File.ReadAllBytes(saved)), mail.Replace(vbLf, ""))
        Finally
            answer.Dispose()
            Environment.SetEnvironmentVariable("EASENDMAIL_SMTP", Nothing)
            listener.Stop()
            added.ForEach(AddressOf File.Delete)
            File.Delete(startFile)
            Directory.Delete(folder, True)
        End Try
    End Sub

End Class
