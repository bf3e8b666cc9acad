Imports System.Net
Imports System.Net.Sockets
Imports System.Reflection
Imports System.Threading.Tasks
Imports System.Windows.Forms

''' <summary>
''' "Email pattern": the SendEmail dialog sends the pattern file through the EASendMail stand-in, which
''' EASENDMAIL_SMTP points at an SMTP sink on 127.0.0.1.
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
    Public Sub SendReachesSmtpSinkWithPatternAttached()
        Dim listener As New TcpListener(IPAddress.Loopback, 0)
        listener.Start()
        Environment.SetEnvironmentVariable("EASENDMAIL_SMTP", "127.0.0.1:" & CType(listener.LocalEndpoint, IPEndPoint).Port)
        Dim sink = Task.Run(Function() ReceiveOneMail(listener))
        Dim pattern = IO.Path.Combine(IO.Path.GetTempPath(), "House Shot.txt")
        IO.File.WriteAllText(pattern, "PATTERN FILE CONTENT")
        ' The dialogs the send shows ("Email Sent" closes itself after 4 s; an error stays) are closed
        ' after 20 s so a failure can't hang the test.
        Dim watchdog As New Threading.Timer(Sub()
                                                For Each f In Application.OpenForms.Cast(Of Form).ToList()
                                                    f.BeginInvoke(Sub() f.Close())
                                                Next
                                            End Sub, Nothing, 20000, Threading.Timeout.Infinite)
        Try
            Dim dialog As New SendEmail(pattern)
            dialog.Controls.Find("txtTo", True)(0).Text = "lanes@club.example"
            dialog.Controls.Find("txtFrom", True)(0).Text = "owner@club.example"
            dialog.Controls.Find("txtSubject", True)(0).Text = "House"
            dialog.Controls.Find("txtBody", True)(0).Text = "Our house shot"
            GetType(SendEmail).GetMethod("btnSend_Click", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(dialog, {Nothing, EventArgs.Empty})

            Assert.True(sink.Wait(5000), "no mail reached the sink")
            Dim mail = sink.Result
            Assert.Contains("DO NOT REPLY House", mail)
            Assert.Contains("House Shot.txt", mail)
            Assert.Contains(Convert.ToBase64String(Text.Encoding.ASCII.GetBytes("PATTERN FILE CONTENT")), mail)
        Finally
            watchdog.Dispose()
            Environment.SetEnvironmentVariable("EASENDMAIL_SMTP", Nothing)
            listener.Stop()
            IO.File.Delete(pattern)
        End Try
    End Sub

End Class
