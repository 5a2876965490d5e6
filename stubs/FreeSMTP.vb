' Stand-in for the FreeSMTP mail component: builds the message the program describes and sends it
' through System.Net.Mail to the SMTP server the program names. The environment variable
' INVENTORY_SMTP_SERVER (host or host:port) sends it to another server instead, such as a sink on
' this machine for runs and tests.
Imports System.Net.Mail

Namespace Global.Quiksoft.FreeSMTP

    Public Enum RecipientType
        [To]
        CC
        BCC
    End Enum

    Public Enum BodyPartFormat
        Plain
        Text = Plain
        HTML
    End Enum

    Public Class EmailAddress
        Public Property Email As String
        Public Property Name As String
    End Class

    Public Class Recipients
        Inherits List(Of KeyValuePair(Of MailAddress, RecipientType))

        Public Overloads Sub Add(ByVal email As String, ByVal name As String, ByVal type As RecipientType)
            Add(New KeyValuePair(Of MailAddress, RecipientType)(New MailAddress(email, name), type))
        End Sub
    End Class

    Public Class BodyParts
        Inherits List(Of KeyValuePair(Of String, BodyPartFormat))

        Public Overloads Sub Add(ByVal body As String, ByVal format As BodyPartFormat)
            Add(New KeyValuePair(Of String, BodyPartFormat)(body, format))
        End Sub
    End Class

    Public Class EmailMessage
        Public ReadOnly Property From As New EmailAddress
        Public ReadOnly Property Recipients As New Recipients
        Public Property Subject As String
        Public ReadOnly Property BodyParts As New BodyParts
        Public ReadOnly Property Attachments As New List(Of String)
    End Class

    Public Class SMTP
        Private ReadOnly server As String

        Public Sub New(ByVal server As String)
            Me.server = server
        End Sub

        Public Sub Send(ByVal message As EmailMessage)
            Dim target As String = Environment.GetEnvironmentVariable("INVENTORY_SMTP_SERVER")
            If String.IsNullOrEmpty(target) Then target = server
            Dim hostAndPort() As String = target.Split(":"c)
            Using mail As New MailMessage()
                mail.From = New MailAddress(message.From.Email, message.From.Name)
                For Each recipient As KeyValuePair(Of MailAddress, RecipientType) In message.Recipients
                    Select Case recipient.Value
                        Case RecipientType.To : mail.To.Add(recipient.Key)
                        Case RecipientType.CC : mail.CC.Add(recipient.Key)
                        Case Else : mail.Bcc.Add(recipient.Key)
                    End Select
                Next
                mail.Subject = message.Subject
                If message.Attachments.Count = 0 Then
                    For Each part As KeyValuePair(Of String, BodyPartFormat) In message.BodyParts
                        Dim mediaType As String = If(part.Value = BodyPartFormat.HTML, "text/html", "text/plain")
                        Dim view As AlternateView = AlternateView.CreateAlternateViewFromString(part.Key, Text.Encoding.UTF8, mediaType)
                        view.TransferEncoding = Net.Mime.TransferEncoding.QuotedPrintable
                        mail.AlternateViews.Add(view)
                    Next
                ElseIf message.BodyParts.Count > 0 Then
                    ' Mono's SmtpClient writes alternate views beside attachments with no part of
                    ' their own, so a message with attachments has one body: its plain part, else its first.
                    Dim body As KeyValuePair(Of String, BodyPartFormat) = message.BodyParts.Find(Function(part) part.Value = BodyPartFormat.Plain)
                    If body.Key Is Nothing Then body = message.BodyParts(0)
                    mail.Body = body.Key
                    mail.IsBodyHtml = body.Value = BodyPartFormat.HTML
                    mail.BodyEncoding = New Text.UTF8Encoding(False)
                End If
                For Each path As String In message.Attachments
                    Dim attachment As New Attachment(path)
                    attachment.Name = path.Substring(path.Replace("\", "/").LastIndexOf("/"c) + 1)
                    mail.Attachments.Add(attachment)
                Next
                Using client As New SmtpClient(hostAndPort(0), If(hostAndPort.Length > 1, CInt(hostAndPort(1)), 25))
                    client.Send(mail)
                End Using
            End Using
        End Sub
    End Class

End Namespace
