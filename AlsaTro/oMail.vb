' Lets the user edit an email in a frmMail dialog and sends such an email over SMTP. Show preloads
' the form with the caller's values and, unless the user cancels, writes the edited recipients,
' subject, body and attachment paths back through its ByRef parameters. Send builds a plain-text
' UTF-8 message from the same kinds of values and delivers it.
Imports System.Text
Imports System.Net.Mail

Public Class oMail
    ''' <summary>
    ''' Shared, so every dialog Show opens reuses this one file dialog and its state.
    ''' </summary>
    Public Shared DialogoAbrirArchivos As New OpenFileDialog
    Public Shared Function Show(ByRef email_to As String, ByRef email_cc As String, ByRef mail_subject As String, ByRef mail_body As String, ByRef adjuntos As String()) As Boolean
        Dim f As New frmMail
        With f
            .PARAMETRO_MAIL_TO = email_to
            .PARAMETRO_MAIL_CC = email_cc
            .PARAMETRO_SUBJECT = mail_subject
            .PARAMETRO_BODY = mail_body
            .PARAMETRO_ADJUNTOS = adjuntos
            .DialogoAbrirArchivos = DialogoAbrirArchivos
            .ShowDialog()
            ' On cancel, the caller's arguments stay as they were and False is returned.
            If Not .CANCELADO Then
                Show = True
                email_to = .txtMail_to.Text
                email_cc = .txtMail_CC.Text
                mail_subject = .txtSubject.Text
                mail_body = .txtBody.Text
                adjuntos = .PARAMETRO_ADJUNTOS
            Else
                Show = False
            End If
            .Dispose()
        End With
        f = Nothing
    End Function
    Public Shared Sub Send(
                            ByVal smtp_user_name As String,
                            ByVal smtp_password As String,
                            ByVal smtp_host As String,
                            ByVal smtp_port As Integer,
                            ByVal smtp_enablessl As Boolean,
                            ByVal smtp_mail As String,
                            ByVal smtp_nombre As String,
                            ByVal email_to As String,
                            ByVal email_cc As String,
                            ByVal mail_subject As String,
                            ByVal mail_body As String,
                            ByVal adjuntos As String())
        Dim m As New MailMessage
        Dim s As New SmtpClient
        Dim Error_Inner As Exception = Nothing
        s.Credentials = New System.Net.NetworkCredential(smtp_user_name, smtp_password)
        s.Host = smtp_host
        s.Port = smtp_port
        s.EnableSsl = smtp_enablessl
        ' The address string may hold several comma-separated addresses.
        m.To.Add(email_to)
        ' An empty CC string is skipped instead of being added.
        If email_cc <> "" Then
            m.CC.Add(email_cc)
        End If
        m.From = New MailAddress(smtp_mail, smtp_nombre, Encoding.UTF8)
        m.Subject = mail_subject
        m.SubjectEncoding = System.Text.Encoding.UTF8
        m.Body = mail_body
        m.BodyEncoding = System.Text.Encoding.UTF8
        m.Priority = MailPriority.Normal
        m.IsBodyHtml = False
        ' Each entry is read as a file path; an empty array sends no attachments.
        For Each a As String In adjuntos
            m.Attachments.Add(New Attachment(a))
        Next
        ' Asks the recipient's mail client for a read receipt sent to the sender address.
        m.Headers.Add("Disposition-Notification-To", smtp_mail)
        ' 1000 * 60 * 5 = 300,000 ms, so five minutes.
        s.Timeout = 1000 * 60 * 5
        Try
            s.Send(m)
        Finally
            s.Dispose()
            m.Dispose()
        End Try
        s = Nothing
        m = Nothing
    End Sub
End Class
