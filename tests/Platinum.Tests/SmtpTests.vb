Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Threading.Tasks

''' <summary>
''' The SMTP session is exercised end to end against a local listener, so no mail server is needed.
''' </summary>
Public Class SmtpTests

    ' A one-message SMTP server on 127.0.0.1: answers every command and hands back all it was sent.
    Friend Shared Function Receive(listener As TcpListener) As Task(Of String)
        ' Runs on a pool thread because AcceptTcpClient blocks until the session under test
        ' connects; the caller reads Result only after SendEmail has returned.
        Return Task.Run(Function()
                            Using client = listener.AcceptTcpClient(), stream = client.GetStream()
                                Dim reader As New StreamReader(stream)
                                ' AutoFlush sends each reply at once, and NewLine is set to CRLF
                                ' as SMTP needs, whatever the platform's default line end is.
                                Dim writer As New StreamWriter(stream) With {.AutoFlush = True, .NewLine = vbCrLf}
                                Dim seen As New Text.StringBuilder, inData = False
                                writer.WriteLine("220 ready")
                                ' Every line, commands and message body alike, goes into seen;
                                ' ReadLine returns Nothing when the client closes, which also ends
                                ' the loop.
                                Do
                                    Dim line = reader.ReadLine()
                                    If line Is Nothing Then Exit Do
                                    seen.AppendLine(line)
                                    ' While in DATA, only a lone dot ends the message and gets a
                                    ' reply; every other line is body and is answered with
                                    ' nothing.
                                    If inData Then
                                        If line = "." Then inData = False : writer.WriteLine("250 queued")
                                    ElseIf line = "DATA" Then
                                        inData = True : writer.WriteLine("354 go on")
                                    ElseIf line = "QUIT" Then
                                        writer.WriteLine("221 bye") : Exit Do
                                    Else
                                        ' Any other command, credentials included, gets 250, so
                                        ' the session never meets a refusal from this side.
                                        writer.WriteLine("250 ok")
                                    End If
                                Loop
                                Return seen.ToString()
                            End Using
                        End Function)
    End Function

    <Fact>
    Public Sub SendEmail_DeliversMessageWithCopiesAndAttachment()
        ' Port 0 lets the system choose a free port, which is read back from LocalEndpoint for the
        ' session.
        Dim listener As New TcpListener(IPAddress.Loopback, 0)
        listener.Start()
        Dim received = Receive(listener)
        Dim logFile = Path.GetTempFileName()
        File.WriteAllText(logFile, "error log")
        Dim errors As New List(Of String)
        Dim smtp As New OSSMTP_Plus.SMTPSession
        ' Every error the session raises is collected, so the test can require that there are
        ' none.
        AddHandler smtp.ErrorSMTP, Sub(code, text) errors.Add(text)
        With smtp
            .Server = "127.0.0.1"
            .Port = CType(listener.LocalEndpoint, IPEndPoint).Port
            .MailFrom = "clinic@example.com"
            .SendTo = "patient@example.com"
            .CC = "doctor@example.com"
            .BCC = "a@example.com,b@example.com"
            .MessageSubject = "Reminder"
            .MessageText = "See you tomorrow"
            .AuthenticationType = OSSMTP_Plus.SMTPSession.authentication_type.AuthLogin
            .Username = "user"
            .Password = "secret"
            .Attachments.Add(New OSSMTP_Plus.Attachment With {.AttachmentName = "PlatinumErrorLog.txt", .FilePath = logFile})
            .SendEmail()
        End With
        ' Result blocks until the listener sees QUIT or the client closes the connection.
        Dim seen = received.Result
        listener.Stop()

        Assert.Empty(errors)
        ' All four recipients, the copy and both blind copies included, must be named in RCPT
        ' commands of the envelope.
        For Each rcpt In {"patient", "doctor", "a", "b"}
            Assert.Contains("RCPT TO:<" & rcpt & "@example.com>", seen)
        Next
        Assert.Contains("Subject: Reminder", seen)
        Assert.Contains("See you tomorrow", seen)
        Assert.Contains("PlatinumErrorLog.txt", seen)
        ' Blind copies travel only in the envelope: the text from DATA onward, headers and body
        ' together, must not name the second blind copy.
        Assert.DoesNotContain("b@example.com", seen.Substring(seen.IndexOf("DATA")))
    End Sub

End Class
