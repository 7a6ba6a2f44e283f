' Sends an HTML mail with optional attachments over SMTP, choosing host, port and SSL from the
' sender's address, then records the send in the SendMailLog table. eMailDocument returns True
' only after sending; any error goes to ClsError and leaves the default False. SendMailLog writes
' through a parameterised command on the shared cnTPIT connection and reads the assessee from
' shared state.
Imports System.Net
Imports System.Net.Mail
Imports System.Data.OleDb
Imports System.Data.SqlClient

Public Class clsEmail
    Public Function eMailDocument(mAttatchment As String, strReceiverAddress As String, strMailFrom As String, strMailPassword As String, strMailTo As String, strSubject As String, _
                                  strMailMSG As String, strHost As String) As Boolean
        On Error GoTo L1
        Dim aMsg As New System.Net.Mail.MailMessage()
        Dim SmtpMail As New System.Net.Mail.SmtpClient
        SmtpMail.UseDefaultCredentials = False
        If strMailFrom.EndsWith("gmail.com") = True Then
            SmtpMail.Port = 587
            SmtpMail.EnableSsl = True
            SmtpMail.Host = "smtp.gmail.com"
        ElseIf strMailFrom.Contains("yahoo.com") Then
            SmtpMail.Port = 587
            SmtpMail.EnableSsl = True
            SmtpMail.Host = "smtp.mail.yahoo.com"
        ElseIf strMailFrom.EndsWith("rediffmail.com") = True Then
            SmtpMail.Port = 25
            SmtpMail.EnableSsl = False
            SmtpMail.Host = "smtp.rediffmail.com"
        Else
            SmtpMail.Port = 25
            SmtpMail.EnableSsl = False
            SmtpMail.Host = IIf(strHost = "", strMailFrom.Split("@")(1), strHost)
        End If
        SmtpMail.Credentials = New Net.NetworkCredential(strMailFrom, strMailPassword)
        aMsg.From = New MailAddress(strMailFrom)
        If mAttatchment <> "" Then
            ' Comma-separated paths are trimmed and stripped of line breaks; a single path is used
            ' unchanged.
            If mAttatchment.Contains(",") Then
                Dim FileL As String() = mAttatchment.Split(",")
                For FI As Int16 = 0 To FileL.Length - 1
                    aMsg.Attachments.Add(New Attachment(Trim(FileL(FI).Replace(vbCrLf, "")).ToString))
                Next
            Else
                aMsg.Attachments.Add(New Attachment(mAttatchment.ToString))
            End If
        End If
        If strMailTo.Contains(",") Then
            Dim strMT As String() = Split(strMailTo, ",")
            For I As Int16 = 0 To strMT.Length - 1
                aMsg.To.Add(strMT(I))
            Next
        ElseIf strMailTo.Contains(";") Then
            Dim strMT As String() = Split(strMailTo, ";")
            For I As Int16 = 0 To strMT.Length - 1
                aMsg.To.Add(strMT(I))
            Next
        Else
            aMsg.To.Add(strMailTo)
        End If

        aMsg.Subject = strSubject
        aMsg.IsBodyHtml = True
        aMsg.Body = strMailMSG
        SmtpMail.Send(aMsg)
        MsgBox("Mail Sent Successfully.")

        ' Errors while logging are handled inside SendMailLog, so a sent mail still returns True.
        SendMailLog(strSubject, strMailFrom, strMailTo)
        Return True
L0:
        Exit Function
L1:
        ClsError.LogError("frmSendMail - eMailDocument")
        Call ClsError.ReportErrors()
        Resume L0
    End Function
    Private Sub SendMailLog(strMailSubject As String, strMailFrom As String, strMailTo As String)
        On Error GoTo L1
        StrSql = "Insert into SendMailLog (AssesseeName,PAN,MailSubject,MailFrom,MailTo,MailDate,PCLogin,PCName) values(@AssesseeName,@PAN,@MailSubject,@MailFrom,@MailTo,@MailDate,@PCLogin,@PCName)"
        If cnTPIT.State <> ConnectionState.Open Then cnTPIT.Open()
        Dim cmd As New SqlCommand(StrSql, cnTPIT)
        cmd.Parameters.AddWithValue("AssesseeName", strAssesseeName)
        ' An empty dtAssessee makes this row lookup fail, and the handler reports it, so no log
        ' row is written.
        cmd.Parameters.AddWithValue("PAN", dtAssessee.Rows(0).Item("PAN").ToString)
        cmd.Parameters.AddWithValue("MailSubject", strMailSubject.ToString)
        cmd.Parameters.AddWithValue("MailFrom", strMailFrom.ToString)
        cmd.Parameters.AddWithValue("MailTo", strMailTo.ToString)
        cmd.Parameters.AddWithValue("MailDate", Date.Now)
        If strLogin Is Nothing Then
            cmd.Parameters.AddWithValue("PCLogin", "")
        Else
            cmd.Parameters.AddWithValue("PCLogin", strLogin.ToString)
        End If
        cmd.Parameters.AddWithValue("PCName", strComputerName)
        cmd.ExecuteNonQuery()
L0:
        Exit Sub
L1:
        ClsError.LogError("clsSendMail - SendMailLog")
        Call ClsError.ReportErrors()
        Resume L0
    End Sub
End Class
