' Scans mailboxes for tax-department notices and hands each matching message to a handler method,
' in one of three ways: through the local Outlook profile, through an OpenPop POP3 client with
' optional SSL, or through a SmtPop POP3 client. The routines share class state. blnManualRun
' decides whether progress message boxes appear, mskSearchDate is the received-date cutoff in the
' Outlook and SmtPop paths, and txtAdditionalEmail holds comma-separated extra sender addresses
' whose mail is accepted whatever its subject. Only the Outlook routine writes today's date back
' to the DocumentSetting table through cnQUATAZA.
Option Explicit On
Imports System.Data.SqlClient

Imports CDO
Imports ADODB
Imports SmtPop
Imports System.Net.Mail

Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports iTextSharp.text.xml

Imports Microsoft.Office.Interop
Imports OpenPop
Partial Public Class clsDcoManager

#Region "Functions"

#Region "-- check mail with Outlook --"
    ''' <summary>
    ''' Walks each top-level folder through RecursiveCheckMail, then runs three subject-filtered
    ''' searches on the default Inbox, passing qualifying items to
    ''' CheckIntimationAndAcknowledgement, and finally records today's date as SearchDate.
    ''' </summary>
    Private Sub CheckMail2()
        ' Until the switch to Resume Next further down, any error jumps to L0, which shows it and
        ' logs off the MAPI session.
        On Error GoTo L0

        Dim dblMailCount As Double
        Dim arrAdditionalMailId() As String
        Dim intIndex As Short

        ' Prompts appear only on manual runs, so unattended runs proceed without user interaction.
        If blnManualRun = True Then
            MsgBox("Mail checking startted ...Please wait", MsgBoxStyle.OkCancel + MsgBoxStyle.Information)
        End If
        Dim objOutlook As New Outlook.Application
        Dim objNS As Outlook.NameSpace = objOutlook.GetNamespace("MAPI")
        objNS.Logon()

        Dim objFolders As Outlook.Folder

        ' The Outlook Folders collection is 1-based, so counting from 1 to Count visits each
        ' top-level folder once.
        For i As Double = 1 To objNS.Folders.Count
            objFolders = objNS.Folders.Item(i)
            lblStatus = "Checking Folder: " & objFolders.Name
            RecursiveCheckMail(objFolders)
        Next

        Dim items As Outlook.Items
        objFolders = objNS.GetDefaultFolder(Outlook.OlDefaultFolders.olFolderInbox)

        If Not txtAdditionalEmail.Trim = "" Then
            arrAdditionalMailId = txtAdditionalEmail.Split(",")
        End If

        ''----------Intimation Mail 
        Dim restrictCriteria1 As String = "@SQL=""urn:schemas:httpmail:subject"" like '%Intimation%'"
        ' The DASL filter is deliberately broad (any subject containing "Intimation"); the exact
        ' phrase test inside the loop decides whether an item qualifies without a sender match.
        items = objFolders.Items.Restrict(restrictCriteria1)

        lblStatus = "Checking Mails in Folder " & objFolders.Name

        ' From here on, a failure on one item, such as a non-mail item in the results, continues
        ' at the next statement rather than aborting the scan and the date update.
        On Error Resume Next

        ' Items is 1-based, so the loop runs from Count down to 1.
        For dblMailCount = items.Count To 1 Step -1
            Dim objItem As Outlook.MailItem = items.Item(dblMailCount)

            ' Only mail received after the stored cutoff is considered.
            If objItem.ReceivedTime > mskSearchDate Then
                If objItem.Subject.Contains("Intimation U/S") Then
                    CheckIntimationAndAcknowledgement(objItem)
                ElseIf Not IsNothing(arrAdditionalMailId) Then
                    For intIndex = 0 To arrAdditionalMailId.Length - 1
                        If objItem.SenderEmailAddress.ToString.Trim.ToLower = arrAdditionalMailId(intIndex).Trim.ToLower Then
                            ' Skips empty entries, such as the one a trailing comma in the setting
                            ' produces.
                            If Not arrAdditionalMailId(intIndex).Trim.ToLower = "" Then
                                CheckIntimationAndAcknowledgement(objItem)
                            End If
                        End If
                    Next
                End If
            End If
        Next

        '-----------Confirmation on submission 
        Dim restrictCriteria2 As String = "@SQL=""urn:schemas:httpmail:subject"" like '%Confirmation%'"
        ' Second pass with the same rules, for submission-confirmation messages.
        items = objFolders.Items.Restrict(restrictCriteria2)

        lblStatus = "Checking Mails in Folder " & objFolders.Name

        For dblMailCount = items.Count To 1 Step -1
            Dim objItem2 As Outlook.MailItem = items.Item(dblMailCount)

            If objItem2.ReceivedTime > mskSearchDate Then
                If objItem2.Subject.Contains("Confirmation on submission") Then
                    CheckIntimationAndAcknowledgement(objItem2)
                ElseIf Not IsNothing(arrAdditionalMailId) Then
                    For intIndex = 0 To arrAdditionalMailId.Length - 1
                        If objItem2.SenderEmailAddress.ToString.Trim.ToLower = arrAdditionalMailId(intIndex).Trim.ToLower Then
                            If Not arrAdditionalMailId(intIndex).Trim.ToLower = "" Then
                                CheckIntimationAndAcknowledgement(objItem2)
                            End If
                        End If
                    Next
                End If
            End If
        Next

        ''-------Income tax return  
        Dim restrictCriteria3 As String = "@SQL=""urn:schemas:httpmail:subject"" like '%Income%'"
        ' Third pass with the same rules, for return-filing messages whose subject carries "Income
        ' Tax Return for PAN".
        items = objFolders.Items.Restrict(restrictCriteria3)

        lblStatus = "Checking Mails in Folder " & objFolders.Name

        For dblMailCount = items.Count To 1 Step -1
            Dim objItem3 As Outlook.MailItem = items.Item(dblMailCount)

            If objItem3.ReceivedTime > mskSearchDate Then
                If objItem3.Subject.Contains("Income Tax Return for PAN") Then
                    CheckIntimationAndAcknowledgement(objItem3)
                ElseIf Not IsNothing(arrAdditionalMailId) Then
                    For intIndex = 0 To arrAdditionalMailId.Length - 1
                        If objItem3.SenderEmailAddress.ToString.Trim.ToLower = arrAdditionalMailId(intIndex).Trim.ToLower Then
                            If Not arrAdditionalMailId(intIndex).Trim.ToLower = "" Then
                                CheckIntimationAndAcknowledgement(objItem3)
                            End If
                        End If
                    Next
                End If
            End If
        Next

        lblStatus = "Checking Completed"

        If blnManualRun = True Then
            MsgBox("Checking Mail Completed Successfully", MsgBoxStyle.Information)
        End If


        ' Writes today's date as dd/MM/yyyy text into SearchDate; with no WHERE clause, every row
        ' of DocumentSetting receives it.
        strSql = "Update DocumentSetting Set SearchDate='" & Date.Today.ToString("dd/MM/yyyy") & "'"
        Dim cmd As New SqlCommand
        cmd = New SqlCommand(strSql, cnQUATAZA)
        cmd.ExecuteNonQuery()

        objNS.Logoff()
        Exit Sub

' Reached only for errors raised before the Resume Next switch; it reports the error and logs off.
L0:
        MsgBox(Err.Description)
        objNS.Logoff()
    End Sub

#End Region

#Region "Mail Checking without outlook"


    ''' <summary>
    ''' Connects once to txtPop3Host on txtPort, using SSL only when the argument is 1. It then logs
    ''' in as each row of dtEmailList (UserMailId, UserPassword) and reads that mailbox from the
    ''' highest index down. Messages from three fixed notice senders go to
    ''' CheckIntimationAndAcknowledgementPop3SSL, with no date cutoff or extra-address check.
    ''' </summary>
    Private Sub CheckMailPop3SSL(ByVal intUseSSLSetting As Short)
        On Error GoTo L1

        Dim bolAuthenticate As Boolean
        Dim iMailCount As Long
        Dim iMailIndex As Long
        Dim pm As OpenPop.Mime.Message
        Dim client As New OpenPop.Pop3.Pop3Client

        If blnManualRun = True Then
            MsgBox("Mail checking startted ...Please wait or you can continue your other work untill you will get message like Checking Mail Completed Successfully", MsgBoxStyle.OkCancel + MsgBoxStyle.Information)
        End If

        client.Connect(txtPop3Host, txtPort, IIf(intUseSSLSetting = 1, True, False))

        For dblIndex As Integer = 0 To dtEmailList.Rows.Count - 1
            client.Authenticate(dtEmailList.Rows(dblIndex)("UserMailId").ToString, dtEmailList.Rows(dblIndex)("UserPassword").ToString)
            ' Set once a login succeeds, so L1 adds the login hint only when failure came before
            ' any authentication.
            bolAuthenticate = True

            iMailCount = client.GetMessageCount
            ' An empty mailbox shows a settings prompt and leaves the method at once, so the
            ' remaining accounts in dtEmailList are not checked.
            If iMailCount = 0 Then
                MsgBox("Please check Pop3 Setting for Gmail Account: " & dtEmailList.Rows(dblIndex)("UserMailId").ToString, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
            For iMailIndex = iMailCount To 0 Step -1
                ' Under Resume Next, a failure fetching or parsing one message moves on to the
                ' next statement instead of jumping to L1.
                On Error Resume Next
                If IsDBNull(client.GetMessage(iMailIndex)) = False Then
                    pm = client.GetMessage(iMailIndex)
                    ' The sender address is lowercased and compared with three fixed notice
                    ' addresses; any other sender is ignored.
                    If pm.Headers.From.Address.ToLower = "intimations@cpc.gov.in" Or pm.Headers.From.Address.ToLower = "donotreply@incometaxindiaefiling.gov.in" Or pm.Headers.From.Address.ToLower = "donotreply@incometaxindia.gov.in" Then
                        CheckIntimationAndAcknowledgementPop3SSL(client.GetMessage(iMailIndex))
                    End If
                End If
            Next iMailIndex
        Next dblIndex

        client.Disconnect()
        If blnManualRun = True Then
            MsgBox("Checking Mail Completed Successfully", MsgBoxStyle.Information)
        End If
L0:
        Exit Sub
' Reports the error, adds the login hint when no authentication had succeeded, then Resume L0
' clears the error and exits.
L1:
        MsgBox(Err.Description)
        If bolAuthenticate = False Then
            MsgBox("Can not login to mailserver. Please check the Pop3 setting you have given for mail checking", MsgBoxStyle.Information)
        End If
        Resume L0

    End Sub


#Region "-- check mail with Pop3 --"

    ''' <summary>
    ''' Fetches the message list from a SmtPop POP3Client and reverses the server's order. Each
    ''' message is read into a MimeMessage, and its received date is taken from the header text.
    ''' Messages newer than mskSearchDate are passed to CheckIntimationAndAcknowledgementPop3 if
    ''' they come from the fixed notice senders, from any sender containing "incometax", or from a
    ''' listed extra address.
    ''' </summary>
    Private Sub CheckMailPop3()
        On Error GoTo L1

        Dim bolAuthenticate As Boolean
        Dim strArrayReceivedDate() As String

        Dim mailList() As POPMessageId
        Dim mailId As POPMessageId
        Dim reader As POPReader
        Dim popClient As New POP3Client
        Dim mailMsg As MimeMessage

        If blnManualRun = True Then
            MsgBox("Mail checking startted ...Please wait or you can continue your other work untill you will get message like Checking Mail Completed Successfully", MsgBoxStyle.OkCancel + MsgBoxStyle.Information)
        End If
        popClient.ReceiveTimeout = 0

        Dim arrAdditionalMailId() As String
        Dim intIndex As Short

        If Not txtAdditionalEmail.Trim = "" Then
            arrAdditionalMailId = txtAdditionalEmail.Split(",")
        End If

        mailList = popClient.GetMailList()
        Array.Reverse(mailList)

        ' Set only after GetMailList returns, so any failure while getting the list produces the
        ' login hint in L1.
        bolAuthenticate = True

        On Error Resume Next
        If IsDBNull(mailList) = False Then
            For Each mailId In mailList
                On Error Resume Next
                reader = popClient.GetMailReader(mailId)
                mailMsg = New MimeMessage
                mailMsg.Read(reader)

                If mailMsg.m_header.ToString <> "" Then
                    ' The date is taken from the header text after its first semicolon, cut to 17
                    ' characters and converted with CDate before comparing with the cutoff.
                    strArrayReceivedDate = mailMsg.m_header.Split(";")
                    Dim dateReceivedDate As String = strArrayReceivedDate(1).Substring(0, 17)

                    If CDate(dateReceivedDate) > CDate(mskSearchDate) Then
                        ' Mailbox values include angle brackets, so the fixed addresses are
                        ' written with them; the "incometax" Contains test is case-sensitive on
                        ' the unlowered value.
                        If mailMsg.AddressFrom(0).Mailbox.ToLower = "<intimations@cpc.gov.in>" Or mailMsg.AddressFrom(0).Mailbox.ToLower = "<donotreply@incometaxindiaefiling.gov.in>" Or mailMsg.AddressFrom(0).Mailbox.ToLower = "<donotreply@incometaxindia.gov.in>" Or mailMsg.AddressFrom(0).Mailbox.Contains("incometax") Then
                            CheckIntimationAndAcknowledgementPop3(mailMsg)
                        Else
                            For intIndex = 0 To arrAdditionalMailId.Length - 1
                                ' Each extra address is wrapped in angle brackets to match the
                                ' Mailbox format before comparing.
                                If mailMsg.AddressFrom(0).Mailbox.ToLower = "<" & arrAdditionalMailId(intIndex).Trim.ToLower & ">" Then
                                    If Not arrAdditionalMailId(intIndex).Trim = "" Then
                                        CheckIntimationAndAcknowledgementPop3(mailMsg)
                                    End If
                                End If
                            Next
                        End If
                    End If
                End If

            Next
        End If

        ' Quit closes the POP3 session after every listed message has been processed.
        popClient.Quit()
        If blnManualRun = True Then
            MsgBox("Checking Mail Completed Successfully", MsgBoxStyle.Information)
        End If
L0:
        Exit Sub
L1:
        MsgBox(Err.Description)
        If bolAuthenticate = False Then
            MsgBox("Can not login to mailserver. Please check the Pop3 setting you have given for mail checking", MsgBoxStyle.Information)
        End If
        Resume L0

    End Sub

#End Region

#End Region

#End Region


End Class
