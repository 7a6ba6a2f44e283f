' Lets the user pick a sender account and a subject template, fills the message body from the
' template, and sends mail either through Outlook interop or through an SMTP client. Sender
' accounts and subject templates both live in the Master table, told apart by the Description
' value, and are loaded into dtMailFrom and dtMailTo; the combo boxes bind to these tables and the
' selection handlers search them. One grid inside grpTemplate edits either kind of row.
' blnEmailSubject, set by the button that opened the grid, tells OpenDetails how to lay it out and
' tells btnOK_Click and the delete menu item which rows to save and which list to reload.
' Attachments build up as one text of paths joined by " , " and a line break, which eMailDocument
' splits on commas.
Imports System.Text.RegularExpressions
Imports System.IO
Imports System.Net.Mail
Imports Microsoft.Office.Interop
Imports System.Data.OleDb

Public Class frmSendMail
    ''' <summary>
    ''' Subject template rows with Description 'eMailSubject': col1 is the subject and col2 to col7
    ''' are body parts. LoadSubject fills it and cboSubject_SelectedIndexChanged reads it.
    ''' </summary>
    Dim dtMailTo As DataTable
    ''' <summary>
    ''' Sender account rows with Description 'eMailID': col1 is the address and col2 the password.
    ''' LoadEmailList fills it and cboFrom_SelectedIndexChanged reads it.
    ''' </summary>
    Dim dtMailFrom As DataTable
    ''' <summary>
    ''' True while the grid edits subject templates and False while it edits sender accounts;
    ''' OpenDetails, btnOK_Click and the delete menu item all branch on it.
    ''' </summary>
    Dim blnEmailSubject As Boolean
    Private Sub frmSendMail_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' All three option groups start hidden, so nothing shows until a radio button is checked.
        TextBackColor(pnlMain)
        HideGroups()
        ' Needs dtAssessee to hold at least one row before the form loads. When a second address
        ' exists, the SMTP recipient text becomes "first,second", and the comma later makes the
        ' send code split it into two To addresses.
        If Trim(dtAssessee.Rows(0).Item("eMail2").ToString) <> "" Then
            cboToSmtp.Text = Trim(dtAssessee.Rows(0).Item("eFileMail").ToString) & "," & Trim(dtAssessee.Rows(0).Item("eMail2").ToString)
        Else
            cboToSmtp.Text = dtAssessee.Rows(0).Item("eFileMail").ToString
        End If
        ' The Outlook recipient box gets only the primary address.
        cboToOutlook.Text = dtAssessee.Rows(0).Item("eFileMail").ToString

        LoadEmailList()
        LoadSubject()

    End Sub
    ''' <summary>
    ''' Doubles every apostrophe so the value can sit inside a single-quoted SQL literal, e.g.
    ''' O'Neil becomes O''Neil. Nothing gives back an empty string.
    ''' </summary>
    Private Function SqlText(ByVal strValue As String) As String
        If strValue Is Nothing Then Return ""
        Return strValue.Replace("'", "''")
    End Function
    ''' <summary>
    ''' The same button saves the grid while the template editor is open (its caption then reads
    ''' "&amp;Save") and sends mail otherwise; the caption is set back to "&amp;Send Mail" first.
    ''' </summary>
    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click

        btnOK.Text = "&Send Mail"
        Me.Cursor = Cursors.WaitCursor
        ' Column 0 of the grid holds the Master RowId. A value above zero updates that row, while
        ' a blank or zero cell (Val gives 0) inserts a new row. Only rows up to the last non-empty
        ' row are visited.
        If grpTemplate.Visible = True Then
            If blnEmailSubject = False Then
                For icount As Int16 = 0 To Me.sprTemplate_Sheet1.NonEmptyRowCount - 1
                    If Val(Me.sprTemplate_Sheet1.Cells(icount, 0).Value) > 0 Then
                        ' Account rows are updated only where both the RowId and the 'eMailID'
                        ' description match.
                        StrSql = "update Master set col1='" & SqlText(Me.sprTemplate_Sheet1.Cells(icount, 1).Text) & "',col2='" & SqlText(Me.sprTemplate_Sheet1.Cells(icount, 2).Text) & "' where Description='eMailID' and RowId=" & Val(Me.sprTemplate_Sheet1.Cells(icount, 0).Value).ToString & ""
                        Connect.RunSql(StrSql)
                    Else
                        StrSql = "insert into Master(Description,col1,col2) values('eMailID','" & SqlText(Me.sprTemplate_Sheet1.Cells(icount, 1).Text) & "','" & SqlText(Me.sprTemplate_Sheet1.Cells(icount, 2).Text) & "')"
                        Connect.RunSql(StrSql)
                    End If
                Next
                ' The sender combo is reloaded so saved edits show up at once.
                LoadEmailList()
            Else
                For icount As Int16 = 0 To Me.sprTemplate_Sheet1.NonEmptyRowCount - 1
                    If Val(Me.sprTemplate_Sheet1.Cells(icount, 0).Value) > 0 Then
                        ' Template rows are matched by RowId alone, and all seven text columns are
                        ' written back.
                        StrSql = "update Master set col1='" & SqlText(Me.sprTemplate_Sheet1.Cells(icount, 1).Text) & "',col2='" & SqlText(Me.sprTemplate_Sheet1.Cells(icount, 2).Text) & "',col3='" & SqlText(Me.sprTemplate_Sheet1.Cells(icount, 3).Text) & "',col4='" & SqlText(Me.sprTemplate_Sheet1.Cells(icount, 4).Text) & "',col5='" & SqlText(Me.sprTemplate_Sheet1.Cells(icount, 5).Text) & "',col6='" & SqlText(Me.sprTemplate_Sheet1.Cells(icount, 6).Text) & "',col7='" & SqlText(Me.sprTemplate_Sheet1.Cells(icount, 7).Text) & "' where RowId=" & Val(Me.sprTemplate_Sheet1.Cells(icount, 0).Value).ToString & ""
                        Connect.RunSql(StrSql)
                    Else
                        StrSql = "insert into Master (Description,col1,col2,col3,col4,col5,col6,col7) values('eMailSubject','" & SqlText(Me.sprTemplate_Sheet1.Cells(icount, 1).Text) & "','" & SqlText(Me.sprTemplate_Sheet1.Cells(icount, 2).Text) & "','" & SqlText(Me.sprTemplate_Sheet1.Cells(icount, 3).Text) & "','" & SqlText(Me.sprTemplate_Sheet1.Cells(icount, 4).Text) & "','" & SqlText(Me.sprTemplate_Sheet1.Cells(icount, 5).Text) & "','" & SqlText(Me.sprTemplate_Sheet1.Cells(icount, 6).Text) & "','" & SqlText(Me.sprTemplate_Sheet1.Cells(icount, 7).Text) & "')"
                        Connect.RunSql(StrSql)
                    End If
                Next
                ' Rebinds both subject combos to the fresh table.
                LoadSubject()
            End If
            Me.Cursor = Cursors.Arrow
            ' Hiding the editor sends the next click of this button down the sending branch.
            grpTemplate.Visible = False
        Else
            Dim oEmail As clsEmail
            oEmail = New clsEmail
            ' The sender address serves as both the from and the login name. The subject gets "
            ' AY- " plus strAY appended, and the SMTP recipient text is passed as is, commas
            ' included.
            Call oEmail.eMailDocument(txtSMTPAttachment.Text, cboFrom.Text, cboFrom.Text, txtPassword.Text, cboToSmtp.Text, cboSubject.Text & " AY- " & strAY.ToString, txtMailMessage.Text, cboHostName.Text)
            Me.Cursor = Cursors.Arrow
            Dim MyError As String = Err.Description
            Dim objError As ErrObject = Err()
        End If
    End Sub
    ''' <summary>
    ''' Opens the file in append mode, so the caller makes sure the file is empty first; otherwise
    ''' the body would be added after the old content.
    ''' </summary>
    Private Sub CreateHtml(ByVal strBody As String, ByVal strFileName As String)

        Dim strWriter As System.IO.StreamWriter
        strWriter = New System.IO.StreamWriter(strFileName, True)
        strWriter.Write(strBody)
        strWriter.Close()

    End Sub
    ''' <summary>
    ''' Writes the body to EmailTemplates under the startup folder, naming the file after the
    ''' subject with spaces turned into underscores: "e-Return Acknowledgement" becomes
    ''' e-Return_Acknowledgement.html. An existing file is deleted and recreated empty before
    ''' CreateHtml appends, so the file holds only the new body. Both outer branches do the same
    ''' file work; the first one also creates the folder.
    ''' </summary>
    Private Sub CheckBeforeCreateHtml(ByVal strSubject As String, ByVal strBody As String)

        If IO.Directory.Exists(Application.StartupPath & "\EmailTemplates") = False Then

            IO.Directory.CreateDirectory(Application.StartupPath & "\EmailTemplates")
            If IO.File.Exists(Application.StartupPath & "\EmailTemplates\" & strSubject.Replace(" ", "_") & ".html") = False Then
                Dim fs As IO.FileStream = IO.File.Create(Application.StartupPath & "\EmailTemplates\" & strSubject.Replace(" ", "_") & ".html")
                fs.Close()
                CreateHtml(strBody, Application.StartupPath & "\EmailTemplates\" & strSubject.Replace(" ", "_") & ".html")
            Else
                IO.File.Delete(Application.StartupPath & "\EmailTemplates\" & strSubject.Replace(" ", "_") & ".html")
                Dim fs As IO.FileStream = IO.File.Create(Application.StartupPath & "\EmailTemplates\" & strSubject.Replace(" ", "_") & ".html")
                fs.Close()
                CreateHtml(strBody, Application.StartupPath & "\EmailTemplates\" & strSubject.Replace(" ", "_") & ".html")
            End If
        Else
            If IO.File.Exists(Application.StartupPath & "\EmailTemplates\" & strSubject.Replace(" ", "_") & ".html") = False Then
                Dim fs As IO.FileStream = IO.File.Create(Application.StartupPath & "\EmailTemplates\" & strSubject.Replace(" ", "_") & ".html")
                fs.Close()
                CreateHtml(strBody, Application.StartupPath & "\EmailTemplates\" & strSubject.Replace(" ", "_") & ".html")
            Else
                IO.File.Delete(Application.StartupPath & "\EmailTemplates\" & strSubject.Replace(" ", "_") & ".html")
                Dim fs As IO.FileStream = IO.File.Create(Application.StartupPath & "\EmailTemplates\" & strSubject.Replace(" ", "_") & ".html")
                fs.Close()
                CreateHtml(strBody, Application.StartupPath & "\EmailTemplates\" & strSubject.Replace(" ", "_") & ".html")
            End If
        End If
    End Sub
    Private Function IsValidEmail(ByVal email As String) As Boolean

        Dim pattern As String = "^[-a-zA-Z0-9][-.a-zA-Z_a-zA-Z0-9]*@[-.a-zA-Z0-9]+(\.[-.a-zA-Z0-9]+)*\.(com|edu|info|gov|int|mil|net|org|biz|name|museum|coop|aero|pro|tv|in| [a-zA-Z]{2})$"

        Dim regex As New Regex(pattern, RegexOptions.IgnorePatternWhitespace)

        Dim valid As Boolean = False
        If String.IsNullOrEmpty(email) Then
            valid = False
        Else
            valid = regex.IsMatch(email)
        End If
        Return valid

    End Function
    Private Sub LoadSubject()

        ' Both subject combos bind to the same table, so within the form's binding context they
        ' share one current position.
        StrSql = "select RowId,col1,col2,col3,col4,col5,col6,col7 from Master where Description='eMailSubject'"
        dtMailTo = New DataTable()
        dtMailTo = Connect.GetTable(StrSql)

        cboSubject.DataSource = dtMailTo
        ' ValueMember is col1, the subject text, which is the value
        ' cboSubject_SelectedIndexChanged compares against.
        cboSubject.ValueMember = "col1"
        cboSubjectOut.DataSource = dtMailTo
        cboSubjectOut.ValueMember = "col1"

    End Sub
    Private Sub LoadEmailList()

        StrSql = "Select RowId,Col1,Col2 from Master where Description='eMailID'"
        dtMailFrom = New DataTable()
        dtMailFrom = Connect.GetTable(StrSql)

        cboFrom.DataSource = dtMailTo
        cboFrom.ValueMember = "col1"

        ' The final binding is to dtMailFrom, so the combo lists the stored sender addresses.
        cboFrom.DataSource = dtMailFrom
        cboFrom.ValueMember = "col1"

    End Sub
    ''' <summary>
    ''' Chooses the transport from the radio buttons. When blnLogMail is set, the subject names
    ''' yesterday's date as dd-MM-yyyy, so a run on the 15th reports the 14th, and the SMTP body
    ''' becomes a fixed notice. Returns the Outlook result, or True after an SMTP send; an exception
    ''' thrown by SmtpClient.Send passes to the caller.
    ''' </summary>
    Private Function eMailDocument(ByVal mAttatchment As String, ByVal strReceiverAddress As String, Optional blnLogMail As Boolean = False, Optional blnSuccessLogMail As Boolean = False) As Boolean

        If radOutLook.Checked = True Then

            ' Never assigned, so SendEmailFromOutlook receives False and shows its error message
            ' box.
            Dim blnShowError As Boolean
            If blnLogMail = True Then
                If blnSuccessLogMail = True Then
                    Return SendEmailFromOutlook("Email Sent Successfull Log for Date : " & Date.Now.AddDays(-1).ToString("dd-MM-yyyy"), txtOutlookMailBody.Text, strReceiverAddress, "", mAttatchment, "", txtSenderEmail.Text, blnShowError)
                Else
                    Return SendEmailFromOutlook("Email Sent Failed Log for Date : " & Date.Now.AddDays(-1).ToString("dd-MM-yyyy"), txtOutlookMailBody.Text, strReceiverAddress, "", mAttatchment, "", txtSenderEmail.Text, blnShowError)
                End If
            Else
                Return SendEmailFromOutlook(cboSubjectOut.Text, txtOutlookMailBody.Text, strReceiverAddress, cboToSmtp.Text, mAttatchment, "", txtSenderEmail.Text, blnShowError)
            End If
        Else

            Dim oSmtpClient As New System.Net.Mail.SmtpClient()
            Dim oMailMessage As New System.Net.Mail.MailMessage()
            oSmtpClient.UseDefaultCredentials = False
            oSmtpClient.Credentials = New System.Net.NetworkCredential(cboFrom.Text, txtPassword.Text)
            ' Port and SSL are fixed for three known host names only. Any other host name leaves
            ' host, port and SSL at the SmtpClient defaults.
            If cboHostName.Text = "smtp.gmail.com" Then
                oSmtpClient.Port = 587
                oSmtpClient.EnableSsl = True
                oSmtpClient.Host = cboHostName.Text
            ElseIf cboHostName.Text = "smtp.mail.yahoo.com" Then
                oSmtpClient.Port = 465
                oSmtpClient.EnableSsl = True
                oSmtpClient.Host = cboHostName.Text
            ElseIf cboHostName.Text = "smtp.rediffmail.com" Then
                oSmtpClient.Port = 25
                oSmtpClient.EnableSsl = False
                oSmtpClient.Host = cboHostName.Text
            End If

            oMailMessage = New System.Net.Mail.MailMessage()
            oMailMessage.From = New System.Net.Mail.MailAddress(cboFrom.Text)
            If mAttatchment <> "" Then
                ' Attachment paths are split on commas, and each piece is trimmed and stripped of
                ' line breaks. This undoes the " , " plus line break separator used by the
                ' attachment button and the check boxes: "C:\a.pdf , " + newline + "C:\b.pdf"
                ' yields C:\a.pdf and C:\b.pdf.
                If mAttatchment.Contains(",") Then
                    Dim strMails As String() = mAttatchment.Split(",")
                    For iCount As Int16 = 0 To strMails.Length - 1
                        Dim oAttachment As System.Net.Mail.Attachment = Nothing
                        Dim strEle As String = strMails(iCount)
                        oAttachment = New System.Net.Mail.Attachment(Trim(strEle.Replace(vbNewLine, "")).ToString)
                        oMailMessage.Attachments.Add(oAttachment)
                    Next
                Else
                    Dim oAttachment As System.Net.Mail.Attachment = Nothing
                    oAttachment = New System.Net.Mail.Attachment(mAttatchment.ToString())
                    oMailMessage.Attachments.Add(oAttachment)
                End If
            End If

            ' When the recipient combo text holds commas, each piece becomes a To address. The
            ' semicolon branch is chosen by the receiver argument but splits the combo text.
            ' Otherwise the receiver argument alone is added.
            If cboToSmtp.Text.Contains(",") Then
                Dim Toaddr = Split(cboToSmtp.Text, ",")
                Dim c As Integer
                For c = 0 To Toaddr.Length - 1
                    oMailMessage.To.Add(Toaddr(c))
                Next
            ElseIf strReceiverAddress.Contains(";") Then
                Dim Toaddr = Split(cboToSmtp.Text, ";")
                Dim c As Integer
                For c = 0 To Toaddr.Length - 1
                    oMailMessage.To.Add(Toaddr(c))
                Next
            Else
                oMailMessage.To.Add(strReceiverAddress)
            End If

            oMailMessage.Subject = cboSubject.Text
            ' The body is sent as HTML, so plain line breaks typed in the text box are not
            ' rendered as breaks.
            oMailMessage.IsBodyHtml = True
            If blnLogMail = True Then
                oMailMessage.Body = "Email Log is as attach. (This is system generated mail from TaxPro IT)."
            Else
                oMailMessage.Body = txtMailMessage.Text
            End If
            oSmtpClient.Send(oMailMessage)
            MsgBox("Mail Sent")
            Return True

        End If

    End Function
    Private Function SendEmailFromOutlook(ByVal sSubject As String, ByVal sBody As String, ByVal sTo As String, ByVal sCC As String, ByVal sFilename As String, ByVal sDisplayname As String, ByVal senderEmail As String, Optional blnShowError As Boolean = True) As Boolean

        ' Any failure jumps to L1, which may show a message and then resumes at L0 to return
        ' False. The normal path returns True straight after Send.
        On Error GoTo L1
        Dim bSuccess As Boolean = False
        Dim m_objOutlook As New Outlook.Application
        Dim oItem As Outlook._MailItem = m_objOutlook.CreateItem(Outlook.OlItemType.olMailItem)
        oItem.Subject = sSubject
        oItem.Body = sBody
        ' Outlook separates recipients with semicolons, so commas in the To and CC text are
        ' converted.
        oItem.To = sTo.Replace(",", ";")
        oItem.CC = sCC.Replace(",", ";")
        ' Outlook accounts are numbered from 1. When an account's SMTP address matches the
        ' requested sender (case ignored), the mail is sent from that account and its address
        ' entry is set as the sender. With no match, the profile's default account is used.
        If senderEmail <> "" Then

            Dim outlookAccounts As Outlook.Accounts
            outlookAccounts = oItem.Session.Accounts
            Dim i As Integer
            For i = 1 To outlookAccounts.Count
                Dim emailAccount As String
                emailAccount = outlookAccounts(i).SmtpAddress.ToLower
                If (senderEmail.ToLower = emailAccount) Then
                    oItem.SendUsingAccount = outlookAccounts.Item(i)
                    Dim rec As Outlook.Recipient = oItem.Session.CreateRecipient(emailAccount)
                    oItem.Sender = rec.AddressEntry
                End If
            Next

        End If

        Dim fn As String
        Dim attachmentName As String
        fn = sFilename
        attachmentName = sDisplayname
        Dim oAttachments As Outlook.Attachments
        Dim oAttachment As Outlook.Attachment
        Dim iPosition
        ' Only one file is attached, taken from the whole filename text. Its position is the body
        ' length, which places it after the body text.
        If sFilename <> "" Then

            iPosition = Int(sBody.Length)
            oAttachments = oItem.Attachments
            oAttachment = oAttachments.Add(fn, , iPosition, attachmentName)

        End If
        oItem.Send()
        Return True
L0:
        Return bSuccess
L1:
        ' The message appears only when the flag is False, and Err.Description is appended
        ' straight after the fixed text.
        If blnShowError = False Then
            MsgBox("An Error Occured in Email Sending. Please Check Your Outlook Profiles if Needed." & Err.Description, MsgBoxStyle.Information)
        End If
        bSuccess = False
        Resume L0
    End Function
    ''' <summary>
    ''' Rebuilds both recipient lists from the assessee table. Each added entry joins the first
    ''' three columns with spaces and puts the fourth in parentheses; rows whose fourth column is
    ''' empty are skipped.
    ''' </summary>
    Private Sub LoadEmailsFromAssessee()

        Dim strQuery As String
        strQuery = "select AssesseeInfo+' | '+ eFileMail from [AssesseeInfo]"
        cboToOutlook.Items.Clear()
        cboToSmtp.Items.Clear()
        Dim dsAssessee As DataTable
        dsAssessee = Connect.GetTable(strQuery)
        If dsAssessee.Rows.Count > 0 Then
            For izCount As Integer = 0 To dsAssessee.Rows.Count - 1
                If dsAssessee.Rows(izCount).Item(3).ToString <> "" Then
                    Dim strValue As String = dsAssessee.Rows(izCount).Item(0).ToString & " " & dsAssessee.Rows(izCount).Item(1).ToString & " " & dsAssessee.Rows(izCount).Item(2).ToString & "(" & dsAssessee.Rows(izCount).Item(3).ToString & ")"
                    cboToSmtp.Items.Add(strValue)
                    cboToOutlook.Items.Add(strValue)
                End If
            Next
        End If

    End Sub
    Private Sub HideGroups()
        grpOutlook.Visible = False
        grpSMTP.Visible = False
        grpTemplate.Visible = False
    End Sub
    ''' <summary>
    ''' Handles both radio buttons, so either change shows only the matching group, moved and
    ''' resized to fill the form area.
    ''' </summary>
    Private Sub radOutLook_CheckedChanged(sender As Object, e As EventArgs) Handles radOutLook.CheckedChanged, radSMTPSetting.CheckedChanged

        If radOutLook.Checked = True Then
            grpOutlook.Visible = True
            grpSMTP.Visible = False
            grpTemplate.Visible = False
            grpOutlook.Size = New Point(766, 404)
            grpOutlook.Location = New Point(13, 40)
        ElseIf radSMTPSetting.Checked = True Then
            grpSMTP.Visible = True
            grpOutlook.Visible = False
            grpTemplate.Visible = False
            grpSMTP.Size = New Point(903, 414)
            grpSMTP.Location = New Point(9, 36)
        End If

    End Sub

    Private Sub btnAttachment_Click(sender As Object, e As EventArgs) Handles btnAttachment.Click
        ' Passes Nothing for both arguments, since the handler it calls reads only the radio
        ' buttons and the dialog.
        btnAttachmentGmail_Click(Nothing, Nothing)
    End Sub
    Private Sub btnAttachmentGmail_Click(sender As Object, e As EventArgs) Handles btnAttachmentGmail.Click

        ' The chosen file is added to the SMTP or the Outlook attachment box, depending on which
        ' radio is checked. From the second file on, " , " and a line break go before the new
        ' path. With neither radio checked, the choice is dropped.
        If OpenFileDialog1.ShowDialog() <> DialogResult.Cancel Then
            If radSMTPSetting.Checked = True Then

                If txtSMTPAttachment.Text.Trim = "" Then
                    txtSMTPAttachment.Text = OpenFileDialog1.FileName
                Else
                    txtSMTPAttachment.Text = txtSMTPAttachment.Text & " , " & vbNewLine & OpenFileDialog1.FileName
                End If
            Else
                If radOutLook.Checked = True Then
                    If txtOutlookAttachment.Text.Trim = "" Then
                        txtOutlookAttachment.Text = OpenFileDialog1.FileName
                    Else
                        txtOutlookAttachment.Text = txtOutlookAttachment.Text & " , " & vbNewLine & OpenFileDialog1.FileName
                    End If
                End If
            End If
        End If
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        ' Closing the template editor also puts the send caption back, so the next OK click sends
        ' instead of saving.
        btnOK.Text = "&Send Mail"
        If grpTemplate.Visible = True Then
            grpTemplate.Visible = False
        Else
            Me.Close()
        End If
    End Sub

    Private Sub cboFrom_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboFrom.SelectedIndexChanged


        ' Looks up the password of the selected address in dtMailFrom. If the address appears
        ' twice, the last match wins; with no match the box stays empty.
        txtPassword.Text = ""
        For i As Int16 = 0 To dtMailFrom.Rows.Count - 1
            If dtMailFrom.Rows(i)("col1").ToString = cboFrom.Text Then
                txtPassword.Text = dtMailFrom.Rows(i)("col2").ToString
            End If
        Next

        Dim strFromUpper As String = cboFrom.Text.ToUpper
        If strFromUpper.Contains("GMAIL") = True Then
            cboHostName.Text = "smtp.gmail.com"
        ElseIf strFromUpper.Contains("YAHOO") = True Then
            cboHostName.Text = "smtp.mail.yahoo.com"
        ElseIf strFromUpper.Contains("REDIFFMAIL") = True Then
            cboHostName.Text = "smtp.rediffmail.com"
        Else
            If cboFrom.Text.Contains("@") Then
                cboHostName.Text = cboFrom.Text.Split("@")(1)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Also fires when the SMTP recipient changes. The body is rebuilt from scratch on each subject
    ''' match: "Dear" plus the assessee name, a blank line, col2, two blank lines, then col3 to col7
    ''' each on its own line. If no row matches the subject text, the body is left alone.
    ''' </summary>
    Private Sub cboSubject_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboSubject.SelectedIndexChanged, cboToSmtp.SelectedIndexChanged

        For i As Int16 = 0 To dtMailTo.Rows.Count - 1
            If dtMailTo.Rows(i)("col1").ToString = cboSubject.Text Then
                txtMailMessage.Text = "Dear " & strAssesseeName & vbNewLine & vbNewLine
                txtMailMessage.Text = txtMailMessage.Text & dtMailTo.Rows(i)("col2").ToString & vbNewLine & vbNewLine & vbNewLine
                txtMailMessage.Text = txtMailMessage.Text & dtMailTo.Rows(i)("col3").ToString & vbNewLine
                txtMailMessage.Text = txtMailMessage.Text & dtMailTo.Rows(i)("col4").ToString & vbNewLine
                txtMailMessage.Text = txtMailMessage.Text & dtMailTo.Rows(i)("col5").ToString & vbNewLine
                txtMailMessage.Text = txtMailMessage.Text & dtMailTo.Rows(i)("col6").ToString & vbNewLine
                txtMailMessage.Text = txtMailMessage.Text & dtMailTo.Rows(i)("col7").ToString & vbNewLine
            End If
        Next

    End Sub

    Private Sub cboSubjectOut_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cboSubjectOut.SelectedIndexChanged, cboToOutlook.SelectedIndexChanged

    End Sub

    Private Sub btnSubject_Click(sender As Object, e As EventArgs) Handles btnSubject.Click
        blnEmailSubject = False
        OpenDetails()
    End Sub

    Private Sub OpenDetails()

        ' Acts as a toggle, so calling it while the editor is open closes it instead of filling
        ' it.
        If grpTemplate.Visible = True Then
            grpTemplate.Visible = False
        Else
            grpTemplate.Visible = True


            grpTemplate.Size = New Point(900, 410)
            grpTemplate.Location = New Point(13, 40)
            grpTemplate.BringToFront()

            If blnEmailSubject = True Then
                ' Setting RowCount to 0 and then 2 clears any earlier data, leaving two empty rows
                ' for the callers to fill or for new entries.
                sprTemplate_Sheet1.RowCount = 0
                sprTemplate_Sheet1.RowCount = 2

                For icount As Int16 = 3 To 7
                    sprTemplate_Sheet1.Columns(icount).Visible = True
                Next

                sprTemplate_Sheet1.ColumnHeader.Cells(0, 1).Text = "e-Mail Subject"
                sprTemplate_Sheet1.ColumnHeader.Cells(0, 2).Text = "e-Mail Body"

                ' The subject layout shows columns 3 to 7 for the extra body lines, keeps the body
                ' column single-line, and turns the subject column into a drop-down with three
                ' fixed subjects, matched on the first typed character.
                Dim ctlcombo As New FarPoint.Win.Spread.CellType.TextCellType()
                ctlcombo.Multiline = False
                sprTemplate_Sheet1.Columns(2).CellType = ctlcombo


                Dim cb As New FarPoint.Win.Spread.CellType.ComboBoxCellType()
                cb.Items = {"Computation of Income", "e-Return Acknowledgement", "Non e-Return Acknowledgement"}
                cb.AutoSearch = FarPoint.Win.AutoSearch.SingleCharacter
                cb.MaxDrop = 15
                cb.ListWidth = 0

                sprTemplate_Sheet1.Columns(1).CellType = cb

            Else
                sprTemplate_Sheet1.RowCount = 0
                sprTemplate_Sheet1.RowCount = 2

                ' The account layout hides columns 3 to 7, so only RowId, address and password
                ' remain.
                For icount As Int16 = 3 To 7
                    sprTemplate_Sheet1.Columns(icount).Visible = False
                Next

                sprTemplate_Sheet1.ColumnHeader.Cells(0, 1).Text = "Email Id"
                sprTemplate_Sheet1.ColumnHeader.Cells(0, 2).Text = "Password"
                Dim ctlcombo As New FarPoint.Win.Spread.CellType.TextCellType()
                ctlcombo.Multiline = False
                sprTemplate_Sheet1.Columns(1).CellType = ctlcombo


            End If
        End If

    End Sub

    Private Sub chkpwd_CheckedChanged(sender As Object, e As EventArgs) Handles chkpwd.CheckedChanged
        If chkpwd.Checked Then
            txtPassword.PasswordChar = ""
        Else
            txtPassword.PasswordChar = "*"
        End If
    End Sub

    Private Sub ToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem1.Click
        ' Inserts into whichever grid was last clicked, as set by sprTemplate_MouseDown.
        BriteRexMain.InsertRows(activeSpread)
    End Sub

    Private Sub ToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem2.Click

        ' Deletes the stored row first, using the RowId in column 0 of the active row; a blank
        ' cell gives RowId=0. The grid row is removed afterwards and the matching combo list is
        ' reloaded.
        StrSql = "Delete from Master where RowId=" & Val(sprTemplate_Sheet1.Cells(sprTemplate_Sheet1.ActiveRowIndex, 0).Value).ToString & ""
        Connect.RunSql(StrSql)

        BriteRexMain.DeleteRows(activeSpread)
        If blnEmailSubject = True Then
            LoadSubject()
        Else
            LoadEmailList()
        End If

    End Sub

    Private Sub sprTemplate_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprTemplate.Advance
        ' Moving forward past the last cell adds one row, so entry can go on without the context
        ' menu.
        If e.AdvanceNext Then
            sprTemplate_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprTemplate_MouseDown(sender As Object, e As MouseEventArgs) Handles sprTemplate.MouseDown
        ' Shared with BriteRexMain.InsertRows and DeleteRows, which act on whichever grid was
        ' clicked last.
        activeSpread = sprTemplate
    End Sub


    Private Sub btnFrom_Click(sender As Object, e As EventArgs) Handles btnFrom.Click
        ' OpenDetails must run first because it resets the grid to two rows. The loop adds a row
        ' whenever the index reaches the next-to-last row, so there is always one spare empty row
        ' after the data: with 3 accounts the count grows 2 to 3 to 4.
        blnEmailSubject = False
        OpenDetails()
        For i As Int16 = 0 To dtMailFrom.Rows.Count - 1


            If i >= sprTemplate_Sheet1.RowCount - 1 Then
                sprTemplate_Sheet1.RowCount += 1
            End If

            sprTemplate_Sheet1.Cells(i, 0).Text = dtMailFrom.Rows(i)("RowId").ToString
            sprTemplate_Sheet1.Cells(i, 1).Text = dtMailFrom.Rows(i)("col1").ToString
            sprTemplate_Sheet1.Cells(i, 2).Text = dtMailFrom.Rows(i)("col2").ToString

        Next
        ' The caption change shows that the OK button now saves the grid instead of sending.
        btnOK.Text = "&Save"
    End Sub

    Private Sub btnTemp_Click(sender As Object, e As EventArgs) Handles btnTemp.Click
        blnEmailSubject = True
        OpenDetails()
        For i As Int16 = 0 To dtMailTo.Rows.Count - 1

            ' Uses the same row growth as btnFrom_Click, leaving one empty row after the last
            ' template.
            If i >= sprTemplate_Sheet1.RowCount - 1 Then
                sprTemplate_Sheet1.RowCount += 1
            End If

            sprTemplate_Sheet1.Cells(i, 0).Text = dtMailTo.Rows(i)("RowId").ToString
            sprTemplate_Sheet1.Cells(i, 1).Text = dtMailTo.Rows(i)("col1").ToString
            sprTemplate_Sheet1.Cells(i, 2).Text = dtMailTo.Rows(i)("col2").ToString
            sprTemplate_Sheet1.Cells(i, 3).Text = dtMailTo.Rows(i)("col3").ToString
            sprTemplate_Sheet1.Cells(i, 4).Text = dtMailTo.Rows(i)("col4").ToString
            sprTemplate_Sheet1.Cells(i, 5).Text = dtMailTo.Rows(i)("col5").ToString
            sprTemplate_Sheet1.Cells(i, 6).Text = dtMailTo.Rows(i)("col6").ToString
            sprTemplate_Sheet1.Cells(i, 7).Text = dtMailTo.Rows(i)("col7").ToString
            ' Each row's height is fitted to its content, since template body text can be long.
            sprTemplate_Sheet1.Rows(i).Height = sprTemplate_Sheet1.GetPreferredRowHeight(i)

        Next
        btnOK.Text = "&Save"
    End Sub
    Private Sub btnEmailLog_Click(sender As Object, e As EventArgs) Handles btnEmailLog.Click
        ' Tells the report form which report to show before it opens modally.
        frmReportAssesseeInfo.lblReport1.Text = "TaxProSendMail"
        frmReportAssesseeInfo.ShowDialog()
        frmReportAssesseeInfo.BringToFront()
    End Sub
    Private Sub chkAck_CheckedChanged(sender As Object, e As EventArgs) Handles chkAck.CheckedChanged
        If chkAck.Checked Then
            ' The acknowledgement is looked for in the shared folder as "<assessee no> <AY>
            ' <File_No>.pdf" and added only if the file exists, using the same separator as the
            ' attachment button. Unchecking does not remove it.
            If File.Exists(Trim(strSharedFolderPath & "\e-Return Ack\" & intAssesseeNo.ToString & " " & strAY.ToString & " " & dtAssessee.Rows(0)("File_No").ToString) & ".pdf") = True Then
                If txtSMTPAttachment.Text.Trim = "" Then
                    txtSMTPAttachment.Text = Trim(strSharedFolderPath & "\e-Return Ack\" & intAssesseeNo.ToString & " " & strAY.ToString & " " & dtAssessee.Rows(0)("File_No").ToString) & ".pdf"
                Else
                    txtSMTPAttachment.Text = txtSMTPAttachment.Text & " , " & vbNewLine & Trim(strSharedFolderPath & "\e-Return Ack\" & intAssesseeNo.ToString & " " & strAY.ToString & " " & dtAssessee.Rows(0)("File_No").ToString) & ".pdf"
                End If
            End If
        End If
    End Sub
    Private Sub chkNonAck_CheckedChanged(sender As Object, e As EventArgs) Handles chkNonAck.CheckedChanged

        ' The Word acknowledgement path is the PAN followed by the first four characters of strAY
        ' and "Ack.docx", in ITRWord under the startup folder. It is added only if the file
        ' exists, and this handler has no Checked test.
        If File.Exists(Application.StartupPath & "\ITRWord\" & dtAssessee.Rows(0)("PAN").ToString & Microsoft.VisualBasic.Left(strAY, 4).ToString & "Ack.docx") = True Then
            If txtSMTPAttachment.Text.Trim = "" Then
                txtSMTPAttachment.Text = Application.StartupPath & "\ITRWord\" & dtAssessee.Rows(0)("PAN").ToString & Microsoft.VisualBasic.Left(strAY, 4).ToString & "Ack.docx"
            Else
                txtSMTPAttachment.Text = txtSMTPAttachment.Text & " , " & vbNewLine & Application.StartupPath & "\ITRWord\" & dtAssessee.Rows(0)("PAN").ToString & Microsoft.VisualBasic.Left(strAY, 4).ToString & "Ack.docx"
            End If
        End If
    End Sub

    Private Sub picHelp_Click(sender As Object, e As EventArgs) Handles picHelp.Click
        ' Opens a help image in Explorer, maximised.
        Shell("EXPLORER.EXE https://help.example/temp/LessSecureApp.png", AppWinStyle.MaximizedFocus)
    End Sub

    Private Sub chkTolist_CheckedChanged(sender As Object, e As EventArgs) Handles chkTolist.CheckedChanged
        ' Replaces the recipient combo's data source with each distinct non-blank assessee
        ' address, whether the box was checked or unchecked.
        StrSql = "select distinct eFileMail from AssesseeInfo where eFileMail<>''"
        Dim dsAssessee As DataTable
        dsAssessee = Connect.GetTable(StrSql)
        cboToSmtp.DataSource = dsAssessee
        cboToSmtp.DisplayMember = "eFileMail"

    End Sub
End Class
