' Walks an Outlook folder tree and scans mail only in folders that have no subfolders, passing
' qualifying items to CheckIntimationAndAcknowledgement. A parent folder's own items are not
' scanned; the method recurses into each child folder except a fixed set of skipped names. In each
' leaf folder, three subject filters ("Intimation", "Confirmation", "Income") select items in
' turn. An item received on or after mskSearchDate qualifies if its subject holds a longer fixed
' phrase, or otherwise if its sender matches an entry in the comma-separated txtAdditionalEmail.
' Progress text goes to lblStatus.
Imports Outlook = Microsoft.Office.Interop.Outlook

Partial Public Class clsDcoManager


    Private Sub RecursiveCheckMail(ByVal oFld As Outlook.Folder)
        Dim l As Integer
        Dim sEmail() As String

        If txtAdditionalEmail.Trim <> "" Then
            sEmail = txtAdditionalEmail.Split(",")
        End If
        If oFld.Folders.Count = 0 Then
            lblStatus = "Checking Mails in Folder " & oFld.Name

            If oFld.Items.Count > 0 Then
                'Check for Intimation
                Dim i, k As Long
                Dim oItms As Outlook.Items
                Dim oItm As Outlook.MailItem
                Dim ad As String

                Dim sFilterEmail As String
                ' Chr(34) quotes the DASL property name, so the filter reads
                ' @SQL="urn:schemas:httpmail:subject" like '%Intimation%'. Outlook applies this
                ' substring match before the loop, which narrows the items the loop has to check.
                sFilterEmail = "@SQL=" & Chr(34) & _
                "urn:schemas:httpmail:subject" & Chr(34) & _
                " like " & "'" & "%Intimation%'"

                oItms = oFld.Items.Restrict(sFilterEmail)
                ' Outlook collections are 1-based, so the loop counts from Count down to 1 and
                ' visits the newest index first.
                For i = oItms.Count To 1 Step -1
                    ' Errors from the cast and from reading ReceivedTime are suppressed here. The
                    ' next line switches to DS, so an error in the later checks ends the whole
                    ' call instead of skipping one item.
                    On Error Resume Next
                    oItm = DirectCast(oItms(i), Outlook.MailItem)
                    ad = (oItm.ReceivedTime)
                    On Error GoTo DS
                    If IsDate(ad) Then
                        ' mskSearchDate is converted on every pass. An item received before that
                        ' moment is ignored even when its subject matches.
                        If oItm.ReceivedTime >= CType(mskSearchDate, Date) Then
                            ' A subject that matched the broad "%Intimation%" filter but lacks
                            ' "Intimation U/S" is processed only through the sender list.
                            If oItm.Subject.Contains("Intimation U/S") Then
                                CheckIntimationAndAcknowledgement(oItm)
                            ElseIf Not IsNothing(sEmail) Then
                                For k = 0 To sEmail.Length - 1
                                    ' Each matching list entry triggers its own call, so an
                                    ' address listed twice processes the same item twice.
                                    If oItm.SenderEmailAddress.ToString().Trim() = sEmail(k).Trim And sEmail(k).Trim <> "" Then
                                        CheckIntimationAndAcknowledgement(oItm)
                                    End If
                                Next
                            End If
                        End If
                    End If
BJ:
                Next i
                Dim oItms2 As Outlook.Items
                Dim oItm2 As Outlook.MailItem
                Dim ad2 As String
                'Check for Acknowledgement
                Dim sFilterAck As String
                sFilterAck = "@SQL=" & Chr(34) & _
                "urn:schemas:httpmail:subject" & Chr(34) & _
                " like " & "'" & "%Confirmation%'"

                oItms2 = oFld.Items.Restrict(sFilterAck)
                ' k served as the sender index in the first pass and is reused here as the item
                ' index, so the sender loop below uses l instead.
                For k = oItms2.Count To 1 Step -1
                    On Error Resume Next
                    oItm2 = DirectCast(oItms2(k), Outlook.MailItem)
                    ad2 = (oItm2.ReceivedTime)
                    On Error GoTo DS
                    If IsDate(ad2) Then
                        If oItm2.ReceivedTime >= CType(mskSearchDate, Date) Then
                            If oItm2.Subject.Contains("Confirmation on submission") Then
                                CheckIntimationAndAcknowledgement(oItm2)
                            ElseIf Not IsNothing(sEmail) Then
                                For l = 0 To sEmail.Length - 1
                                    If oItm2.SenderEmailAddress.ToString().Trim() = sEmail(l).Trim And sEmail(l).Trim <> "" Then
                                        CheckIntimationAndAcknowledgement(oItm2)
                                    End If
                                Next
                            End If
                        End If
                    End If
asd:
                Next k

                'Check for Income Tax Returns
                Dim oItms3 As Outlook.Items
                Dim oItm3 As Outlook.MailItem
                Dim ad3 As String
                Dim sFilterIT As String
                Dim m As Long
                sFilterIT = "@SQL=" & Chr(34) & _
                "urn:schemas:httpmail:subject" & Chr(34) & _
                " like " & "'" & "%Income%'"

                oItms3 = oFld.Items.Restrict(sFilterIT)
                For m = oItms3.Count To 1 Step -1
                    On Error Resume Next
                    oItm3 = DirectCast(oItms3(m), Outlook.MailItem)
                    ad3 = oItm3.ReceivedTime
                    On Error GoTo DS
                    If IsDate(ad3) Then
                        If oItm3.ReceivedTime >= CType(mskSearchDate, Date) Then
                            If oItm3.Subject.Contains("Income Tax Return for PAN") Then
                                CheckIntimationAndAcknowledgement(oItm3)
                            ElseIf Not IsNothing(sEmail) Then
                                For l = 0 To sEmail.Length - 1
                                    If oItm3.SenderEmailAddress.ToString().Trim() = sEmail(l).Trim And sEmail(l).Trim <> "" Then
                                        CheckIntimationAndAcknowledgement(oItm3)
                                    End If
                                Next
                            End If
                        End If
                    End If
ghj:
                Next

            End If
        Else
            Dim j As Long
            ' Child folders are 1-based and are handled in collection order, each one chosen or
            ' skipped by its exact name.
            For j = 1 To oFld.Folders.Count
                Dim fld As Outlook.Folder
                fld = oFld.Folders(j)
                ' The listed names jump straight to IS1 and are never scanned. "Inbox" and every
                ' other name recurse, so their subfolders are searched as well.
                Select Case fld.Name
                    Case "Suggested Contacts"
                        GoTo IS1
                    Case "Deleted Items"
                        GoTo IS1
                    Case "Sent Items"
                        GoTo IS1
                    Case "Calendar"
                        GoTo IS1
                    Case "Contacts"
                        GoTo IS1
                    Case "Journal"
                        GoTo IS1
                    Case "Notes"
                        GoTo IS1
                    Case "Outbox"
                        GoTo IS1
                    Case "RSS Feeds"
                        GoTo IS1
                    Case "Tasks"
                        GoTo IS1
                    Case "Search Folders"
                        GoTo IS1
                    Case "Drafts"
                        GoTo IS1
                    Case "Inbox"
                        lblStatus = "Checking Folder: " & fld.Name
                        RecursiveCheckMail(fld)
                    Case Else
                        lblStatus = "Checking Folder: " & fld.Name
                        RecursiveCheckMail(fld)
                        GoTo IS1
                End Select
IS1:
            Next
        End If
DSExit:
        Exit Sub
' Any error raised while DS is the active handler resumes at DSExit. This leaves the current call
' and abandons the remaining items and filters for that folder.
DS:
        Resume DSExit
    End Sub

End Class
