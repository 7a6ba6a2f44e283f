' Scans IMAP mailboxes for income tax return acknowledgement and intimation mails and hands each
' one it finds to CheckIntimationAndAcknowledgementPop3SSLIMAP. For every account row in
' dtEmailList it connects to txtPop3Host on port txtPort and logs in with that row's UserMailId
' and UserPassword. It then walks the server's folders and acts only on the folder named in the
' row's folderName column. Each message found is saved as a scratch file Test.eml under DBPath &
' "Document Manager", then reloaded into a CDO.Message through that message's ADODB stream. Some
' passes filter on subject before passing the message and its text body on. blnManualRun decides
' whether start and completion message boxes are shown.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.IO

Imports CDO
Imports ADODB
Imports ImapX
Imports ImapX.Enums
Imports OpenPop.Pop3
Imports OpenPop.POP3.Exceptions
Imports OpenPop.Mime
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Outlook

Partial Public Class clsDcoManager

    ''' <summary>
    ''' Until the first On Error Resume Next runs, any error jumps to AA, which shows
    ''' Err.Description and ends the sub through Resume L1. A failed connection or login ends the
    ''' whole run, including the account rows not yet reached.
    ''' </summary>
    Private Sub CheckMailIMAPSSL(ByVal intUseSSLSetting As Int16)
        ' c has no declared type, so every ImapX call made through it is late bound and resolved
        ' at run time.
        Dim c
        ' d is only read as an index into folders. It is never assigned in this sub, so it keeps
        ' its default value of 0.
        Dim d As Integer
        On Error GoTo AA
        Dim strError As String

        ' Starts as True so that the handler at AA adds the login message only when LogIn has
        ' actually returned False.
        Dim blnSuccess As Boolean = True
        For intI As Int16 = 0 To dtEmailList.Rows.Count - 1
            ' A new client is built for each account row. Val reads the leading number in txtPort:
            ' "993" gives 993, "993x" gives 993, and an empty string gives 0.
            c = New ImapX.ImapClient(txtPop3Host, Val(txtPort), True)

            strError = c.Connection

            ' VB converts the string held in strError to Boolean. "True" leads to the login
            ' branch, "False" leads to the Else branch, and any other text raises a cast error
            ' that goes to AA.
            If strError Then
                blnSuccess = c.LogIn(dtEmailList.Rows(intI).Item("UserMailId").ToString(), dtEmailList.Rows(intI).Item("UserPassword").ToString())
                If blnSuccess = False Then
                    MsgBox("Login to Mail Server Unsuccessful. Please check the setting you have given. Also confirm correct ID and Password given", MsgBoxStyle.Information)
                    ' Exit Sub stops processing for every row, not only the current one.
                    Exit Sub
                End If
            Else
                MsgBox("Login to Mail Server Unsuccessful. Please check the IMAP setting you have given. Also confirm IMAP is enable  in your email a/c", MsgBoxStyle.Information)
                Exit Sub
            End If

            If blnManualRun = True Then
                ' The OK or Cancel result of this box is not read, so either button lets the check
                ' carry on.
                MsgBox("Mail checking started ...Please wait or you can continue your other work untill you will get message like Checking Mail Completed Successfully", MsgBoxStyle.OkCancel + MsgBoxStyle.Information)
            End If
            ' The block guarded by IsNothing(fileName) further down runs only if this variable
            ' holds an array by the time that block is reached.
            Dim fileName() As String = Nothing
            Dim folders As FolderCollection = c.Folders
            Dim folderName As String
            ' Trim makes a folderName made only of spaces count as blank, and a blank value falls
            ' back to INBOX.
            folderName = Trim(dtEmailList.Rows(intI).Item("folderName").ToString())
            If folderName = "" Then
                folderName = "INBOX"
            End If
            For Each objFolder As ImapX.Folder In c.Folders

                ' The scratch folder must exist before SaveAsEmlToFile writes Test.eml into it.
                ' The check is repeated for every folder the server lists.
                If Directory.Exists(DBPath & "Document Manager") = False Then
                    Directory.CreateDirectory(DBPath & "Document Manager")
                End If

                ' Select Case runs only the first Case that matches. The listed names have empty
                ' bodies, so folders with those names are skipped. If folderName were "Drafts",
                ' the empty Drafts case would match first and nothing would be scanned for that
                ' account.
                Select Case objFolder.Name
                    Case "Travel"
                    Case "Drafts"
                    Case "Sent Mail"
                    Case "Starred"
                    Case "Trash"
                    Case "All Mail"
                    Case "Receipts"
                    Case "Work"
                    Case "[Gmail]"
                    Case "Important"
                    ' Only the folder whose name equals the row's folderName reaches the searches
                    ' below.
                    Case folderName

                        Dim lngI As Long
                        ' This is the first of five subject searches. Four sender searches follow,
                        ' and all of them share the same save, reload and hand-off steps.
                        Dim msgCollection As MessageCollection = objFolder.Search("SUBJECT <Intimation>")
                        ' The loop runs backward from Count - 1 to 0. With a Count of 0 it runs
                        ' from -1 to 0 with Step -1, so the body never runs.
                        For lngI = msgCollection.Count - 1 To 0 Step -1

                            ' Once this statement runs, it stays the error handler for the rest of
                            ' the sub. Any later failing statement, including statements after the
                            ' loops, is skipped instead of going to AA.
                            On Error Resume Next
                            Dim message As ImapX.Message = msgCollection(lngI)

                            message.Process()
                            ' Every message is saved under the same fixed name Test, so each one
                            ' reuses the single scratch file Test.eml.
                            message.SaveAsEmlToFile(DBPath & "Document Manager\", "Test")

                            Dim Recd As New CDO.Message

                            Dim xstmContent As ADODB.Stream
                            ' The stream belongs to Recd. Loading the saved .eml text into it and
                            ' calling Flush writes the content back into Recd, so Subject and
                            ' TextBody can be read afterwards.
                            xstmContent = Recd.GetStream

                            ' The stream type is set to text before LoadFromFile reads the .eml
                            ' file.
                            xstmContent.Type = StreamTypeEnum.adTypeText
                            xstmContent.LoadFromFile(DBPath & "Document Manager\Test.eml")
                            xstmContent.Flush()
                            Dim sTest1 = Recd.Subject.ToString
                            ' A message is passed on when its subject contains any one of these
                            ' phrases. Or evaluates every Contains call. Test.eml is deleted only
                            ' inside this branch, so a message that does not match leaves the file
                            ' on disk.
                            If Recd.Subject.ToString.Contains("Confirmation on submission of IT Return") Or _
                            Recd.Subject.ToString.Contains("Intimation U/S") Or _
                            Recd.Subject.ToString.Contains("Confirmation message for Successful Efiling ReturnReference :ITRV") Or _
                            Recd.Subject.ToString.Contains("Income Tax Return for PAN") Or _
                            Recd.Subject.ToString.Contains("Your ITR Intimation") Then
                                ' The CDO message and its plain text body go to the shared
                                ' handler, which does the actual recording.
                                CheckIntimationAndAcknowledgementPop3SSLIMAP(Recd, Recd.TextBody.ToString)
                                File.Delete(DBPath & "Document Manager\Test.eml")
                            End If
                        Next

                        Dim lngJ As Long
                        ' Same steps as the first search, but the subject filter below drops the
                        ' "Your ITR Intimation" phrase.
                        Dim msgCollectionFW As MessageCollection = objFolder.Search("SUBJECT <Fwd:Intimation>")
                        For lngJ = msgCollectionFW.Count - 1 To 0 Step -1
                            On Error Resume Next
                            Dim message As ImapX.Message = msgCollectionFW(lngJ)

                            message.Process()
                            message.SaveAsEmlToFile(DBPath & "Document Manager\", "Test")

                            Dim Recd As New CDO.Message

                            Dim xstmContent As ADODB.Stream
                            xstmContent = Recd.GetStream

                            xstmContent.Type = StreamTypeEnum.adTypeText
                            xstmContent.LoadFromFile(DBPath & "Document Manager\Test.eml")
                            xstmContent.Flush()
                            Dim sTest1 = Recd.Subject.ToString
                            If Recd.Subject.ToString.Contains("Confirmation on submission of IT Return") Or _
                            Recd.Subject.ToString.Contains("Intimation U/S") Or _
                            Recd.Subject.ToString.Contains("Confirmation message for Successful Efiling ReturnReference :ITRV") Or _
                            Recd.Subject.ToString.Contains("Income Tax Return for PAN") Then
                                CheckIntimationAndAcknowledgementPop3SSLIMAP(Recd, Recd.TextBody.ToString)
                                File.Delete(DBPath & "Document Manager\Test.eml")
                            End If
                        Next
                        Dim lngK As Long
                        ' Same steps as the previous pass, applied to subjects found by the FW:
                        ' search.
                        Dim msgCollectionFW1 As MessageCollection = objFolder.Search("SUBJECT <FW:Intimation>")
                        For lngK = msgCollectionFW1.Count - 1 To 0 Step -1

                            On Error Resume Next
                            Dim message As ImapX.Message = msgCollectionFW1(lngK)
                            message.Process()
                            message.SaveAsEmlToFile(DBPath & "Document Manager\", "Test")

                            Dim Recd As New CDO.Message

                            Dim xstmContent As ADODB.Stream
                            xstmContent = Recd.GetStream

                            xstmContent.Type = StreamTypeEnum.adTypeText
                            xstmContent.LoadFromFile(DBPath & "Document Manager\Test.eml")
                            xstmContent.Flush()
                            Dim sTest1 = Recd.Subject.ToString
                            If Recd.Subject.ToString.Contains("Confirmation on submission of IT Return") Or _
                            Recd.Subject.ToString.Contains("Intimation U/S") Or _
                            Recd.Subject.ToString.Contains("Confirmation message for Successful Efiling ReturnReference :ITRV") Or _
                            Recd.Subject.ToString.Contains("Income Tax Return for PAN") Then
                                CheckIntimationAndAcknowledgementPop3SSLIMAP(Recd, Recd.TextBody.ToString)
                                File.Delete(DBPath & "Document Manager\Test.eml")
                            End If
                        Next

                        Dim lngL As Long
                        ' Same steps again, for forwarded confirmation subjects.
                        Dim msgCollectionFC As MessageCollection = objFolder.Search("SUBJECT <Fwd:Confirmation>")
                        For lngL = msgCollectionFC.Count - 1 To 0 Step -1

                            On Error Resume Next
                            Dim message As ImapX.Message = msgCollectionFC(lngL)

                            message.Process()
                            message.SaveAsEmlToFile(DBPath & "Document Manager\", "Test")

                            Dim Recd As New CDO.Message

                            Dim xstmContent As ADODB.Stream
                            xstmContent = Recd.GetStream

                            xstmContent.Type = StreamTypeEnum.adTypeText
                            xstmContent.LoadFromFile(DBPath & "Document Manager\Test.eml")
                            xstmContent.Flush()
                            Dim sTest1 = Recd.Subject.ToString
                            If Recd.Subject.ToString.Contains("Confirmation on submission of IT Return") Or _
                            Recd.Subject.ToString.Contains("Intimation U/S") Or _
                            Recd.Subject.ToString.Contains("Confirmation message for Successful Efiling ReturnReference :ITRV") Or _
                            Recd.Subject.ToString.Contains("Income Tax Return for PAN") Then
                                CheckIntimationAndAcknowledgementPop3SSLIMAP(Recd, Recd.TextBody.ToString)
                                File.Delete(DBPath & "Document Manager\Test.eml")
                            End If
                        Next

                        Dim lngM As Long
                        ' Same steps again, for forwarded income tax return subjects.
                        Dim msgCollectionFNI As MessageCollection = objFolder.Search("SUBJECT <Fwd:IncomeTaxReturnfor>")
                        For lngM = msgCollectionFNI.Count - 1 To 0 Step -1
                            On Error Resume Next
                            Dim message As ImapX.Message = msgCollectionFNI(lngM)

                            message.Process()
                            message.SaveAsEmlToFile(DBPath & "Document Manager\", "Test")

                            Dim Recd As New CDO.Message

                            Dim xstmContent As ADODB.Stream
                            xstmContent = Recd.GetStream

                            xstmContent.Type = StreamTypeEnum.adTypeText
                            xstmContent.LoadFromFile(DBPath & "Document Manager\Test.eml")
                            xstmContent.Flush()
                            Dim sTest1 = Recd.Subject.ToString
                            If Recd.Subject.ToString.Contains("Confirmation on submission of IT Return") Or _
                            Recd.Subject.ToString.Contains("Intimation U/S") Or _
                            Recd.Subject.ToString.Contains("Confirmation message for Successful Efiling ReturnReference :ITRV") Or _
                            Recd.Subject.ToString.Contains("Income Tax Return for PAN") Then
                                CheckIntimationAndAcknowledgementPop3SSLIMAP(Recd, Recd.TextBody.ToString)
                                File.Delete(DBPath & "Document Manager\Test.eml")
                            End If
                        Next


                        Dim lngN As Long
                        ' The sender searches have no subject filter. Every message found is
                        ' passed on and Test.eml is deleted each time.
                        Dim msgCollectionITD As MessageCollection = objFolder.Search("From <donotreply@incometaxindiaefiling.gov.in>")
                        For lngN = msgCollectionITD.Count - 1 To 0 Step -1
                            On Error Resume Next
                            Dim message As ImapX.Message = msgCollectionITD(lngN)

                            message.Process()
                            message.SaveAsEmlToFile(DBPath & "Document Manager\", "Test")

                            Dim Recd As New CDO.Message

                            Dim xstmContent As ADODB.Stream
                            xstmContent = Recd.GetStream

                            xstmContent.Type = StreamTypeEnum.adTypeText
                            xstmContent.LoadFromFile(DBPath & "Document Manager\Test.eml")
                            xstmContent.Flush()
                            CheckIntimationAndAcknowledgementPop3SSLIMAP(Recd, Recd.TextBody.ToString)
                            File.Delete(DBPath & "Document Manager\Test.eml")
                        Next
                        Dim lngO As Long
                        ' Same as the previous sender pass, for a second sender address.
                        Dim msgCollectionITD1 As MessageCollection = objFolder.Search("From <donotreply@incometaxindia.gov.in>")
                        For lngO = msgCollectionITD1.Count - 1 To 0 Step -1
                            On Error Resume Next
                            Dim message As ImapX.Message = msgCollectionITD1(lngO)

                            message.Process()
                            message.SaveAsEmlToFile(DBPath & "Document Manager\", "Test")

                            Dim Recd As New CDO.Message

                            Dim xstmContent As ADODB.Stream
                            xstmContent = Recd.GetStream

                            xstmContent.Type = StreamTypeEnum.adTypeText
                            xstmContent.LoadFromFile(DBPath & "Document Manager\Test.eml")
                            xstmContent.Flush()
                            CheckIntimationAndAcknowledgementPop3SSLIMAP(Recd, Recd.TextBody.ToString)
                            File.Delete(DBPath & "Document Manager\Test.eml")
                        Next
                        Dim lngP As Long
                        ' Same as the previous sender pass, for a third sender address.
                        Dim msgCollectionITD2 As MessageCollection = objFolder.Search("From <intimations@cpc.gov.in>")
                        For lngP = msgCollectionITD2.Count - 1 To 0 Step -1
                            On Error Resume Next
                            Dim message As ImapX.Message = msgCollectionITD2(lngP)

                            message.Process()
                            message.SaveAsEmlToFile(DBPath & "Document Manager\", "Test")

                            Dim Recd As New CDO.Message

                            Dim xstmContent As ADODB.Stream
                            xstmContent = Recd.GetStream

                            xstmContent.Type = StreamTypeEnum.adTypeText
                            xstmContent.LoadFromFile(DBPath & "Document Manager\Test.eml")
                            xstmContent.Flush()
                            CheckIntimationAndAcknowledgementPop3SSLIMAP(Recd, Recd.TextBody.ToString)
                            File.Delete(DBPath & "Document Manager\Test.eml")
                        Next

                        Dim lngQ As Long
                        ' Unlike the passes above, this search runs on c.Folders(folders(d).Name)
                        ' rather than on objFolder. With d at 0, that is the folder at index 0 of
                        ' the collection read earlier. It also passes a second argument, False, to
                        ' Search.
                        Dim msgCollectionITD4 As MessageCollection = c.Folders(folders(d).Name).Search("From <ITR_status@cpc.gov.in>", False)
                        For lngQ = msgCollectionITD4.Count - 1 To 0 Step -1
                            On Error Resume Next
                            Dim message As ImapX.Message = msgCollectionITD4(lngQ)

                            message.Process()
                            message.SaveAsEmlToFile(DBPath & "Document Manager\", "Test")

                            Dim Recd As New CDO.Message

                            Dim xstmContent As ADODB.Stream
                            xstmContent = Recd.GetStream

                            xstmContent.Type = StreamTypeEnum.adTypeText
                            xstmContent.LoadFromFile(DBPath & "Document Manager\Test.eml")
                            xstmContent.Flush()
                            CheckIntimationAndAcknowledgementPop3SSLIMAP(Recd, Recd.TextBody.ToString)
                            File.Delete(DBPath & "Document Manager\Test.eml")
                        Next


                        ' Runs only when fileName holds an array. Each non-empty entry is used as
                        ' a sender address in a From search.
                        If Not IsNothing(fileName) Then
                            Dim lngR As Long
                            For lngR = 0 To fileName.Length - 1
                                If fileName(lngR) <> "" Then
                                    Dim lngS As Long
                                    ' This search also goes through folders(d), not objFolder, and
                                    ' passes True as the second argument.
                                    Dim angryMessageCollection As MessageCollection = c.Folders(folders(d).Name).Search("From <" & fileName(lngR) & ">", True)

                                    For lngS = angryMessageCollection.Count - 1 To 0 Step -1
                                        On Error Resume Next
                                        Dim message As ImapX.Message = angryMessageCollection(lngS)

                                        message.Process()
                                        message.SaveAsEmlToFile(DBPath & "Document Manager\", "Test")

                                        Dim Recd As New CDO.Message

                                        Dim xstmContent As ADODB.Stream
                                        xstmContent = Recd.GetStream

                                        xstmContent.Type = StreamTypeEnum.adTypeText
                                        xstmContent.LoadFromFile(DBPath & "Document Manager\Test.eml")
                                        xstmContent.Flush()
                                        ' This pass takes the body from message.TextBody.TextData
                                        ' instead of from Recd.TextBody.
                                        CheckIntimationAndAcknowledgementPop3SSLIMAP(Recd, message.TextBody.TextData.ToString)
                                        File.Delete(DBPath & "Document Manager\Test.eml")
                                    Next
                                End If

                            Next
                        End If

                End Select
            Next
        Next


        ' After the loop, c refers to the client created for the last row of dtEmailList. If
        ' dtEmailList has no rows, c is Nothing and this late-bound call raises an error. That
        ' error goes to AA only if no On Error Resume Next has run yet.
        c.LogOut()
        c.Disconnect()
        ' The completion box is shown only on manual runs. Scheduled runs finish silently.
        If blnManualRun = True Then
            MsgBox("Checking Mail Completed Successfully", MsgBoxStyle.Information)
        End If
        ' Exit Sub keeps the normal path from falling into the handler below.
        Exit Sub

' Reached only while On Error GoTo AA is still the active handler, that is, before any message
' loop has started.
AA:
        MsgBox(Err.Description)
        ' blnSuccess is False only when LogIn returned False. Because that path already exits
        ' before any error, this message shows only if an error follows such a result.
        If blnSuccess = False Then
            MsgBox("Can not login to mailserver. Please check the Pop3 setting you have given for mail checking", MsgBoxStyle.Information)
        End If
        ' Resume L1 clears the error state and continues at the label just before End Sub, so the
        ' sub ends without logging out.
        Resume L1
L1:
    End Sub


End Class
