' Sends an HTML mail with optional attachments over SMTP, picking host, port and SSL from the
' sender's address, then records the send in SendMailLog through the shared cnTPIT connection. On
' success it shows a message box and returns True. Any error jumps to the handler, which logs and
' reports through ClsError and leaves the function returning its default, False.
Imports System.Net
Imports System.Net.Mail
Imports System.Data.SqlClient

Public Class clsEmail
    Public Function eMailDocument(ByVal mAttatchment As String, ByVal strReceiverAddress As String, ByVal strMailFrom As String, ByVal strMailPassword As String, ByVal strMailTo As String, ByVal strSubject As String, ByVal strMailMSG As String, ByVal strHost As String) As Boolean
        On Error GoTo Err_Handler
        Dim message As New MailMessage()
        Dim SMTP As New SmtpClient

        Dim strFileName As String() = Nothing, intVar1 As Short

        SMTP.UseDefaultCredentials = False

        If strMailFrom.EndsWith("gmail.com") Then
            SMTP.Port = 587
            SMTP.EnableSsl = True
            SMTP.Host = "smtp.gmail.com"
        ElseIf strMailFrom.Contains("yahoo.com") Then
            SMTP.Port = 587
            SMTP.EnableSsl = True
            SMTP.Host = "smtp.mail.yahoo.com"
        ElseIf strMailFrom.EndsWith("rediffmail.com") Then
            SMTP.Port = 25
            SMTP.EnableSsl = False
            SMTP.Host = "smtp.rediffmail.com"
        Else
            SMTP.Port = 25
            SMTP.EnableSsl = False
            ' IIf evaluates both branches, so the "@" split runs even when strHost is supplied.
            SMTP.Host = IIf(strHost = "", strMailFrom.Split("@")(1), strHost)
        End If

        SMTP.Credentials = New NetworkCredential(strMailFrom, strMailPassword)

        message.From = New MailAddress(strMailFrom)

        If mAttatchment <> "" Then
            ' A comma-separated attachment list is split, and each path is trimmed and stripped of
            ' line breaks before attaching.
            If mAttatchment.Contains(",") Then
                strFileName = mAttatchment.Split(","c)
                For intVar1 = 0 To strFileName.Length - 1
                    message.Attachments.Add(New Attachment(Trim(strFileName(intVar1).Replace(vbNewLine, "")).ToString))
                Next
            Else
                message.Attachments.Add(New Attachment(mAttatchment.ToString))
            End If
        End If

        ' Commas take priority: recipients are split on commas if any are present, otherwise on
        ' semicolons, otherwise the whole string is one address.
        If strMailTo.Contains(",") Then
            Dim strTo() As String
            strTo = Split(strMailTo, ",")
            For i As Int16 = 0 To strTo.Length - 1
                message.[To].Add(strTo(i))
            Next
        Else
            If strMailTo.Contains(";") Then
                Dim strTo() As String
                strTo = Split(strMailTo, ";")
                For i As Int16 = 0 To strTo.Length - 1
                    message.[To].Add(strTo(i))
                Next
            Else
                message.[To].Add(strMailTo)
            End If
        End If

        message.Subject = strSubject
        message.IsBodyHtml = True
        message.Body = strMailMSG
        SMTP.Send(message)

        ' The confirmation appears before logging, and logging errors are handled inside
        ' SendMailLog, so a logging failure does not change the True result.
        MsgBox("Mail Sent Successfully.")
        SendMailLog(strSubject, strMailFrom, strMailTo)
        Return True
Exit_Handler:
        Exit Function
Err_Handler:
        Dim ProcName As String = "frmSendMail - eMailDocument"
        ClsError.LogError(ProcName)
        ClsError.ReportErrors()
        Resume Exit_Handler
    End Function
    ''' <summary>
    ''' Writes one audit row using named parameters. The PAN comes from the first row of dtAssessee,
    ''' and the shared connection is opened if needed and left open.
    ''' </summary>
    Private Sub SendMailLog(ByVal strMailSubject As String, ByVal strMailFrom As String, ByVal strMailTo As String)
        On Error GoTo Err_Handler
        StrSql = "Insert into SendMailLog (AssesseeName,PAN,MailSubject,MailFrom,MailTo,MailDate,PCLogin,PCName) " & _
        "values(@AssesseeName,@PAN,@MailSubject,@MailFrom,@MailTo,@MailDate,@PCLogin,@PCName)"
        If cnTPIT.State <> ConnectionState.Open Then
            cnTPIT.Open()
        End If
        Dim cmd As New SqlCommand(StrSql, cnTPIT)
        cmd.Parameters.AddWithValue("AssesseeName", strAssesseeName)
        cmd.Parameters.AddWithValue("PAN", dtAssessee.Rows(0).Item("PAN").ToString)
        cmd.Parameters.AddWithValue("MailSubject", strMailSubject.ToString)
        cmd.Parameters.AddWithValue("MailFrom", strMailFrom.ToString)
        cmd.Parameters.AddWithValue("MailTo", strMailTo.ToString)
        cmd.Parameters.AddWithValue("MailDate", Date.Now())
        ' A missing login name is stored as an empty string.
        If strLogin Is Nothing Then
            cmd.Parameters.AddWithValue("PCLogin", "")
        Else
            cmd.Parameters.AddWithValue("PCLogin", strLogin.ToString)
        End If
        cmd.Parameters.AddWithValue("PCName", strComputerName)
        cmd.ExecuteNonQuery()
Exit_Handler:
        Exit Sub
Err_Handler:
        Dim ProcName As String = "clsSendMail - SendMailLog"
        ClsError.LogError(ProcName)
        ClsError.ReportErrors()
        Resume Exit_Handler
    End Sub

End Class
