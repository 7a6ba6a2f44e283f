Imports System.Data.SqlClient
Imports System.IO
Imports OpenPop.Mime

Partial Public Class clsDcoManager

    ''' <summary>
    ''' Processes one message end to end: it picks the body text, decides the mail type from the
    ''' cleaned subject and extracts the masked identifier, AY and dates. Then, for each matching
    ''' master row (or once for an unmatched sender), it checks for, inserts and files the document.
    ''' Nothing is returned; the results are the database rows and the files written.
    ''' </summary>
    Private Sub CheckIntimationAndAcknowledgementPop3SSL(ByVal msg As OpenPop.Mime.Message)
        ' With Resume Next, any exception (such as an index past the end of arr or a Substring
        ' beyond the end of the subject) skips only the failing statement. Later statements then
        ' work with stale or Nothing values instead of stopping the message.
        On Error Resume Next
        ' Body text of the message's first plain-text part, or of its first HTML part when there
        ' is no plain-text part. The "143" and "245" intimation branches and the fallback branches
        ' parse it.
        Dim MailRemark As String
        Dim SubjectMsg As MessagePart
        ' Late-bound holder for whatever a branch parses beyond the subject: MailRemark in some
        ' branches, msg.MessagePart.Body in others. String methods called on it are resolved at
        ' run time.
        Dim SubjectBulk As Object
        ' Taken from the tenth subject word in the ITR-V branch and set to an empty string in the
        ' confirmation branch. In both it is part of the duplicate check and of the inserted row.
        Dim AckNo As String
        ' Return date text in dd/MM/yyyy form, built from the acknowledgement number or from the
        ' attachment name, and stored in the ReturnDate column.
        Dim ITRV As String
        ' Master row number for a matched sender, or -1 for a sender with no matching dtAssessee
        ' row; it also prefixes every saved file name.
        Dim AssesseeNo As Long
        Dim cmdTPIT As New SqlCommand
        Dim cmdFind As New SqlCommand
        Dim Reader As SqlDataReader
        ' The masked identifier from the mail turned into a pattern for DataTable.Select, with the
        ' masked run replaced by the LIKE wildcard %.
        Dim strPan As String
        Dim Subject As String
        Dim strTemp As String
        ' Name of the first attachment in the confirmation branch; its underscore-separated parts
        ' supply the return date and the masked identifier.
        Dim AckFileName As String
        Dim AY As String
        Dim strAssesseeName As String
        Dim strCompany As String
        ' Date-suffixed target path such as ...\12-Ack-<PAN>-<dd-MM-yyyy>.pdf; several branches
        ' test it with Dir before saving anything.
        Dim strSavePath As String
        ' Working path. It first holds the AY- or date-suffixed file the attachment is written to,
        ' then the value passed as the third argument of ZIP.UnZip, then that value joined to its
        ' folder.
        Dim sTemp As String
        ' DateSent formatted dd-MM-yyyy. It serves both as the ReceiptDate parameter and as a file
        ' name suffix, where dashes rather than slashes keep the name valid.
        Dim ITRVDate As String
        ' DOB from the master row as text, or an empty string when the column is DBNull; rows left
        ' with an empty value are skipped.
        Dim AssesseeDOB As String
        Dim PDFPassword As String
        ' The cleaned subject (or the attachment name) split into words, read by fixed position
        ' such as arr(5), arr(7), arr(9) or arr(12).
        Dim arr() As String
        Dim strPassword As String = ""
        ' The plain-text body is preferred; FindFirstPlainTextVersion returns Nothing when the
        ' message has no such part.
        SubjectMsg = msg.FindFirstPlainTextVersion
        If Not SubjectMsg Is Nothing Then
            MailRemark = SubjectMsg.GetBodyAsText
        Else
            ' Falls back to the HTML part. If that is missing too, GetBodyAsText fails on Nothing,
            ' Resume Next leaves MailRemark as Nothing, and later parsing of it fails the same
            ' way.
            SubjectMsg = msg.FindFirstHtmlVersion
            MailRemark = SubjectMsg.GetBodyAsText
        End If

        ' Messages sent at or before mskSearchDate are ignored entirely; only later ones reach the
        ' classification below.
        If msg.Headers.DateSent > mskSearchDate Then
            'Intimation Put
            If (Left(msg.Headers.Subject.ToUpper.Replace("FW:", "").Trim(), txtIntimation.Trim().Length) = txtIntimation.Trim().ToUpper Or Left(msg.Headers.Subject.ToUpper.Replace("FWD:", "").Trim(), txtIntimation.Trim().Length) = txtIntimation.Trim().ToUpper) And (msg.Headers.Subject.Contains("143")) Then
                ' Removes the listed forward markers and bulk or spam tags wherever they occur,
                ' trimming after each step. Only these exact spellings are removed, so a marker
                ' such as "fw:" stays and shifts the word positions read from arr.
                Subject = msg.Headers.Subject.ToString.Replace("FW:", "").Trim()
                Subject = Subject.Replace("Fw:", "").Trim()
                Subject = Subject.Replace("Fwd:", "").Trim()
                Subject = Subject.Replace("FWD:", "").Trim()
                Subject = Subject.Replace("[Bulk]", "").Trim()
                Subject = Subject.Replace("[BULK]", "").Trim()
                Subject = Subject.Replace("[Spam]", "").Trim()
                Subject = Subject.Replace("[SPAM]", "").Trim()
                ' Words are split on single spaces, so a doubled space yields an empty entry and
                ' moves every later index by one.
                arr = Split(Subject, " ")
                ' The sixth word carries the masked identifier: "abcxxxxx4f" is uppercased to
                ' "ABCXXXXX4F" and its five-X run becomes %, giving "ABC%4F".
                strPan = Replace(arr(5).ToUpper(), "XXXXX", "%")
                ' AY is the first four of the last seven subject characters, so a subject ending
                ' in "YYYY-YY" gives "YYYY"; FileNamePart keeps the value usable as a folder name.
                AY = FileNamePart(Right(Subject, 7).Substring(0, 4))
                SubjectBulk = MailRemark
                strTemp = SubjectBulk.ToString.Substring(5, 6)

                ' The receipt date comes from the sending date, not from anything in the subject.
                ITRVDate = msg.Headers.DateSent.ToString("dd-MM-yyyy")

                ' Matches master rows on the first three and last two characters of the pattern:
                ' "ABC%4F" becomes "PAN Like 'ABC%' And PAN Like '%4F'". The same filter text is
                ' rebuilt for every Select below, so any change to it must be made in every copy
                ' within the branch.
                If dtAssessee.Select("PAN Like '" & strPan.Substring(0, 3) & "%' And PAN Like '%" & strPan.Substring(4, 2) & "'").Length > 0 Then
                    ' Several master rows can share those five characters. Each is processed in
                    ' turn, and the loop stops early once a non-empty file is found at
                    ' strSavePath.
                    For iRows As Integer = 0 To dtAssessee.Select("PAN Like '" & strPan.Substring(0, 3) & "%' And PAN Like '%" & strPan.Substring(4, 2) & "'").Length - 1
                        ' Val turns the AssesseeNo column into a number, giving 0 for text that
                        ' does not start with digits.
                        AssesseeNo = Val(dtAssessee.Select("PAN Like '" & strPan.Substring(0, 3) & "%' And PAN Like '%" & strPan.Substring(4, 2) & "'")(iRows)("AssesseeNo"))
                        ' strAssesseeName receives the row's PAN value, not its name; the name
                        ' goes to strCompany. The PAN value is what fills the PAN column and the
                        ' file names.
                        strAssesseeName = dtAssessee.Select("PAN Like '" & strPan.Substring(0, 3) & "%' And PAN Like '%" & strPan.Substring(4, 2) & "'")(iRows)("PAN")
                        ' IIf evaluates both arguments, so the row lookup runs twice. A DBNull DOB
                        ' becomes an empty string instead of failing the String assignment.
                        AssesseeDOB = IIf(IsDBNull(dtAssessee.Select("PAN Like '" & strPan.Substring(0, 3) & "%' And PAN Like '%" & strPan.Substring(4, 2) & "'")(iRows)("DOB")), "", dtAssessee.Select("PAN Like '" & strPan.Substring(0, 3) & "%' And PAN Like '%" & strPan.Substring(4, 2) & "'")(iRows)("DOB"))
                        strCompany = dtAssessee.Select("PAN Like '" & strPan.Substring(0, 3) & "%' And PAN Like '%" & strPan.Substring(4, 2) & "'")(iRows)("AssesseeName")
                        ' Rows without a DOB are skipped before any query, so such an assessee
                        ' gets no document row and no file even though it matched.
                        If AssesseeDOB = "" Then Continue For
                        ' When AY is empty the AY condition is left out, so a row for any AY with
                        ' the same PAN, date and mail type counts as already present.
                        If AY <> "" Then
                            strSql = "Select * From [AssesseeDocumentManager] Where  PAN =@PAN And ReceiptDate =@ReceiptDate And MailType = @MailType And AY =@AY"
                        Else
                            strSql = "Select * From [AssesseeDocumentManager] Where  PAN =@PAN And ReceiptDate =@ReceiptDate And MailType = @MailType"
                        End If
                        cmdFind = New SqlCommand(strSql, cnTPIT)
                        ' If(x, "") substitutes an empty string for Nothing, so the parameter
                        ' carries a value for SqlClient to send.
                        cmdFind.Parameters.AddWithValue("@PAN", If(strAssesseeName, ""))
                        cmdFind.Parameters.AddWithValue("@ReceiptDate", ITRVDate)
                        ' The MailType stored and compared is the first 21 characters of the
                        ' cleaned subject. A shorter subject makes Substring fail, and Resume Next
                        ' then skips adding this parameter.
                        cmdFind.Parameters.AddWithValue("@MailType", Subject.Substring(0, 21).ToString())
                        cmdFind.Parameters.AddWithValue("@AY", If(AY, ""))
                        ' The reader is used only for HasRows: any existing row with this key
                        ' means the mail was already filed.
                        Reader = cmdFind.ExecuteReader
                        If Reader.HasRows = False Then
                            ' The reader must be closed before another command runs on cnTPIT. A
                            ' connection without multiple active result sets rejects a second
                            ' command while a reader is open.
                            Reader.Close()
                            ' MailRemark is inserted as an empty literal; the mail body itself is
                            ' not stored.
                            strSql = "Insert into [AssesseeDocumentManager] (AssesseeNo,PAN,Assessee_Name,ReceiptDate,MailType,MailSubject,MailRemark,AY) Values (@AssesseeNo,@PAN,@AssesseeName,@ReceiptDate,@MailType,@MailSubject,'',@AY )"
                            cmdTPIT = New SqlCommand(strSql, cnTPIT)
                            cmdTPIT.Parameters.AddWithValue("@AssesseeNo", AssesseeNo)
                            cmdTPIT.Parameters.AddWithValue("@PAN", If(strAssesseeName, ""))
                            cmdTPIT.Parameters.AddWithValue("@AssesseeName", If(strCompany, ""))
                            cmdTPIT.Parameters.AddWithValue("@ReceiptDate", ITRVDate)
                            cmdTPIT.Parameters.AddWithValue("@MailType", Subject.Substring(0, 21).ToString())
                            cmdTPIT.Parameters.AddWithValue("@MailSubject", Subject.ToString())
                            cmdTPIT.Parameters.AddWithValue("@AY", If(AY, ""))
                            ' The row is written before any file. If saving the attachment fails
                            ' afterwards, the row stays, and the duplicate check then keeps this
                            ' mail from being handled again.
                            cmdTPIT.ExecuteNonQuery()
                            sTemp = ""
                            ' Only the first attachment is saved; any further attachments are left
                            ' alone.
                            If msg.FindAllAttachments.Count > 0 Then
                                If Not Directory.Exists(DBPath & "Document Manager") Then
                                    Directory.CreateDirectory(DBPath & "Document Manager")
                                End If
                                If Not Directory.Exists(DBPath & "Document Manager\Intimation") Then
                                    Directory.CreateDirectory(DBPath & "Document Manager\Intimation")
                                End If
                                ' Each folder level is created when missing, giving
                                ' DBPath\Document Manager\Intimation\AY-<AY>.
                                If Not Directory.Exists(DBPath & "Document Manager\Intimation\AY-" & AY) Then
                                    Directory.CreateDirectory(DBPath & "Document Manager\Intimation\AY-" & AY)
                                End If
                                ' For AssesseeNo 12 the attachment target is
                                ' ...\AY-<AY>\12-Intimation-<PAN>-<AY>.pdf. strSavePath holds the
                                ' same name ending in the receipt date instead of AY.
                                sTemp = DBPath & "Document Manager\Intimation\AY-" & AY & "\" & AssesseeNo.ToString & "-Intimation-" & strAssesseeName & "-" & AY & ".pdf"
                                strSavePath = DBPath & "Document Manager\Intimation\AY-" & AY & "\" & AssesseeNo.ToString & "-Intimation-" & strAssesseeName & "-" & ITRVDate & ".pdf"
                                ' Dir returns an empty string when no such file exists, so a
                                ' document already saved for this PAN and AY is not overwritten.
                                If Dir(sTemp, FileAttribute.Normal) = "" Then
                                    ' The extension test is case-sensitive. An attachment ending
                                    ' in ".PDF", or in any extension other than the three tested,
                                    ' matches no branch and nothing is saved.
                                    If msg.FindAllAttachments(0).FileName.EndsWith(".pdf") Then
                                        ' File.OpenWrite creates the file and does not truncate an
                                        ' existing one; the Dir check above has already ruled out
                                        ' an existing file here.
                                        Dim fs As System.IO.FileStream = System.IO.File.OpenWrite(sTemp)
                                        ' MessagePart.Save writes the decoded attachment into the
                                        ' stream, which is closed right after so the file is
                                        ' complete on disk.
                                        msg.FindAllAttachments(0).Save(fs)
                                        fs.Close()

                                        If IsDate(AssesseeDOB) Then
                                            PDFPassword = ""
                                            strPassword = ""
                                            PDFPassword = LCase(strAssesseeName) & CDate(AssesseeDOB).ToString("ddMMyyyy")
                                        End If

                                        Dim newFile As System.IO.FileInfo
                                        newFile = New System.IO.FileInfo(strSavePath)
                                        'set length of file in variable FLen
                                        Dim FLen As Long = newFile.Length

                                        ' A non-empty file at strSavePath ends the row loop after
                                        ' closing the reader, so the remaining matching master
                                        ' rows are not processed for this mail; otherwise the file
                                        ' at that path is deleted.
                                        If newFile.Length > 0 Then
                                            Reader.Close()
                                            cmdFind = Nothing
                                            Exit For
                                        Else
                                            File.Delete(strSavePath)
                                        End If
                                    ElseIf msg.FindAllAttachments(0).FileName.EndsWith(".zip") Then
                                        ' A zip attachment is first saved in the AY folder under
                                        ' its own name, passed through FileNamePart.
                                        Dim fs As System.IO.FileStream = System.IO.File.OpenWrite(DBPath & "Document Manager\Intimation\AY-" & AY & "\" & FileNamePart(msg.FindAllAttachments(0).FileName))
                                        msg.FindAllAttachments(0).Save(fs)
                                        fs.Close()
                                        ' sTemp goes in holding the full target path built above;
                                        ' the next line prefixes the AY folder to whatever sTemp
                                        ' holds after the call.
                                        Call ZIP.UnZip(DBPath & "Document Manager\Intimation\AY-" & AY & "\" & FileNamePart(msg.FindAllAttachments(0).FileName), DBPath & "Document Manager\Intimation\AY-" & AY & "\", sTemp)
                                        sTemp = DBPath & "Document Manager\Intimation\AY-" & AY & "\" & sTemp

                                        If IsDate(AssesseeDOB) Then
                                            PDFPassword = ""

                                            PDFPassword = LCase(strAssesseeName) & CDate(AssesseeDOB).ToString("ddMMyyyy")
                                        End If
                                        ' The downloaded zip is deleted after extraction, so the
                                        ' archive itself does not stay in the AY folder.
                                        File.Delete(DBPath & "Document Manager\Intimation\AY-" & AY & "\" & FileNamePart(msg.FindAllAttachments(0).FileName))

                                        Dim newFile As System.IO.FileInfo
                                        newFile = New System.IO.FileInfo(strSavePath)
                                        'set length of file in variable FLen
                                        Dim FLen As Long = newFile.Length

                                        If newFile.Length > 0 Then
                                            Reader.Close()
                                            cmdFind = Nothing
                                            Exit For
                                        Else
                                            File.Delete(strSavePath)
                                        End If
                                    ElseIf msg.FindAllAttachments(0).FileName.EndsWith(".dat") Then
                                        ' A ".dat" attachment is saved with ".zip" in place of
                                        ' ".dat" and then handled like a zip. Replace changes
                                        ' every ".dat" in the name, not just the ending.
                                        Dim fs As System.IO.FileStream = System.IO.File.OpenWrite(DBPath & "Document Manager\Intimation\AY-" & AY & "\" & FileNamePart(msg.FindAllAttachments(0).FileName.Replace(".dat", ".zip")))
                                        msg.FindAllAttachments(0).Save(fs)
                                        fs.Close()
                                        Call ZIP.UnZip(DBPath & "Document Manager\Intimation\AY-" & AY & "\" & FileNamePart(msg.FindAllAttachments(0).FileName.Replace(".dat", ".zip")), DBPath & "Document Manager\Intimation\AY-" & AY & "\", sTemp)
                                        sTemp = DBPath & "Document Manager\Intimation\AY-" & AY & "\" & sTemp

                                        If IsDate(AssesseeDOB) Then
                                            PDFPassword = ""

                                            PDFPassword = LCase(strAssesseeName) & CDate(AssesseeDOB).ToString("ddMMyyyy")
                                        End If
                                        File.Delete(DBPath & "Document Manager\Intimation\AY-" & AY & "\" & FileNamePart(msg.FindAllAttachments(0).FileName.Replace(".dat", ".zip")))

                                        Dim newFile As System.IO.FileInfo
                                        newFile = New System.IO.FileInfo(strSavePath)
                                        'set length of file in variable FLen
                                        Dim FLen As Long = newFile.Length

                                        If newFile.Length > 0 Then
                                            Reader.Close()
                                            cmdFind = Nothing
                                            Exit For
                                        Else
                                            File.Delete(strSavePath)
                                        End If
                                    End If
                                End If
                            End If
                        End If
                        ' Runs after every row that reached the query, closing a reader the insert
                        ' path may already have closed; closing a SqlDataReader twice does no
                        ' harm.
                        Reader.Close()
                        cmdFind = Nothing
                    Next
                Else

                    ' No master row matched, but the mail is still recorded: AssesseeNo is -1, the
                    ' raw masked word is stored as PAN and the company text is fixed, so unmatched
                    ' senders still appear in the table.
                    AssesseeNo = -1
                    ' arr(5) is stored exactly as it appears in the subject, e.g. "ABCxxxxx4F"
                    ' with its mask, not the % pattern.
                    strAssesseeName = arr(5)
                    AssesseeDOB = ""
                    strCompany = "Unknown - Not Present In Master"

                    If AY <> "" Then
                        strSql = "Select * From [AssesseeDocumentManager] Where  PAN =@PAN And ReceiptDate =@ReceiptDate And MailType = @MailType And AY =@AY"
                    Else
                        strSql = "Select * From [AssesseeDocumentManager] Where  PAN =@PAN And ReceiptDate =@ReceiptDate And MailType = @MailType"
                    End If
                    cmdFind = New SqlCommand(strSql, cnTPIT)
                    cmdFind.Parameters.AddWithValue("@PAN", If(strAssesseeName, ""))
                    cmdFind.Parameters.AddWithValue("@ReceiptDate", ITRVDate)
                    cmdFind.Parameters.AddWithValue("@MailType", Subject.Substring(0, 21).ToString())
                    cmdFind.Parameters.AddWithValue("@AY", If(AY, ""))
                    Reader = cmdFind.ExecuteReader
                    If Reader.HasRows = False Then
                        Reader.Close()
                        strSql = "Insert into [AssesseeDocumentManager] (AssesseeNo,PAN,Assessee_Name,ReceiptDate,MailType,MailSubject,MailRemark,AY) Values (@AssesseeNo,@PAN,@AssesseeName,@ReceiptDate,@MailType,@MailSubject,'',@AY )"
                        cmdTPIT = New SqlCommand(strSql, cnTPIT)
                        cmdTPIT.Parameters.AddWithValue("@AssesseeNo", AssesseeNo)
                        cmdTPIT.Parameters.AddWithValue("@PAN", If(strAssesseeName, ""))
                        cmdTPIT.Parameters.AddWithValue("@AssesseeName", If(strCompany, ""))
                        cmdTPIT.Parameters.AddWithValue("@ReceiptDate", ITRVDate)
                        cmdTPIT.Parameters.AddWithValue("@MailType", Subject.Substring(0, 21).ToString())
                        cmdTPIT.Parameters.AddWithValue("@MailSubject", Subject.ToString())
                        cmdTPIT.Parameters.AddWithValue("@AY", If(AY, ""))
                        cmdTPIT.ExecuteNonQuery()
                        sTemp = ""
                        If msg.FindAllAttachments.Count > 0 Then
                            If Not Directory.Exists(DBPath & "Document Manager") Then
                                Directory.CreateDirectory(DBPath & "Document Manager")
                            End If
                            If Not Directory.Exists(DBPath & "Document Manager\Intimation") Then
                                Directory.CreateDirectory(DBPath & "Document Manager\Intimation")
                            End If
                            If Not Directory.Exists(DBPath & "Document Manager\Intimation\AY-" & AY) Then
                                Directory.CreateDirectory(DBPath & "Document Manager\Intimation\AY-" & AY)
                            End If
                            ' The raw word goes through FileNamePart because it comes straight
                            ' from the subject. Here the attachment is saved whatever its type,
                            ' under a date-suffixed ".pdf" name, without unzipping.
                            sTemp = DBPath & "Document Manager\Intimation\AY-" & AY & "\" & AssesseeNo.ToString & "-Intimation-" & FileNamePart(strAssesseeName) & "-" & ITRVDate & ".pdf"

                            ' Saving is skipped when a file of that name is already present.
                            If Dir(sTemp, FileAttribute.Normal) = "" Then
                                Dim fs As System.IO.FileStream = System.IO.File.OpenWrite(sTemp)
                                msg.FindAllAttachments(0).Save(fs)
                                fs.Close()
                            End If
                        End If
                    End If
                    Reader.Close()
                    cmdFind = Nothing
                End If
            ElseIf (Left(msg.Headers.Subject.ToUpper.Replace("FW:", "").Trim(), txtIntimation.Trim().Length) = txtIntimation.Trim().ToUpper Or Left(msg.Headers.Subject.ToUpper.Replace("FWD:", "").Trim(), txtIntimation.Trim().Length) = txtIntimation.Trim().ToUpper) And (msg.Headers.Subject.Contains("245")) Then
                ' Cleaned as in the "143" branch. Here the identifier and AY come from the body,
                ' so Subject is used only for the stored MailSubject.
                Subject = msg.Headers.Subject.ToString.Replace("FW:", "").Trim()
                Subject = Subject.Replace("Fw:", "").Trim()
                Subject = Subject.Replace("Fwd:", "").Trim()
                Subject = Subject.Replace("FWD:", "").Trim()
                Subject = Subject.Replace("[Bulk]", "").Trim()
                Subject = Subject.Replace("[BULK]", "").Trim()
                Subject = Subject.Replace("[Spam]", "").Trim()
                Subject = Subject.Replace("[SPAM]", "").Trim()
                SubjectBulk = MailRemark
                Dim pYear As Integer
                ' Looks for the lowercase mask "xxxxx" in the body; the identifier is taken to
                ' start three characters before it. For body text "... ABCxxxxx4F ..." pYear
                ' points at "A" and the ten characters read are "ABCxxxxx4F".
                pYear = SubjectBulk.ToString.IndexOf("xxxxx") - 3
                ' The lowercase mask becomes %, giving "ABC%4F"; the body text is not uppercased,
                ' so the letters keep the case used in the body.
                strPan = Replace(SubjectBulk.ToString.Substring(pYear, 10), "xxxxx", "%")
                ' AY starts five characters after "Year" (four for the word, one for a separator),
                ' so "Year YYYY-YY" yields "YYYY".
                pYear = SubjectBulk.ToString.IndexOf("Year") + 5
                AY = FileNamePart(SubjectBulk.ToString.Substring(pYear, 4))
                strTemp = SubjectBulk.ToString.Substring(5, 6)

                ITRVDate = msg.Headers.DateSent.ToString("dd-MM-yyyy")

                ' The same first-three/last-two filter as the "143" branch: "ABC%4F" matches rows
                ' whose PAN starts with "ABC" and ends with "4F".
                If dtAssessee.Select("PAN Like '" & strPan.Substring(0, 3) & "%' And PAN Like '%" & strPan.Substring(4, 2) & "'").Length > 0 Then
                    For iRows As Integer = 0 To dtAssessee.Select("PAN Like '" & strPan.Substring(0, 3) & "%' And PAN Like '%" & strPan.Substring(4, 2) & "'").Length - 1
                        AssesseeNo = Val(dtAssessee.Select("PAN Like '" & strPan.Substring(0, 3) & "%' And PAN Like '%" & strPan.Substring(4, 2) & "'")(iRows)("AssesseeNo"))
                        strAssesseeName = dtAssessee.Select("PAN Like '" & strPan.Substring(0, 3) & "%' And PAN Like '%" & strPan.Substring(4, 2) & "'")(iRows)("PAN")
                        AssesseeDOB = IIf(IsDBNull(dtAssessee.Select("PAN Like '" & strPan.Substring(0, 3) & "%' And PAN Like '%" & strPan.Substring(4, 2) & "'")(iRows)("DOB")), "", dtAssessee.Select("PAN Like '" & strPan.Substring(0, 3) & "%' And PAN Like '%" & strPan.Substring(4, 2) & "'")(iRows)("DOB"))
                        strCompany = dtAssessee.Select("PAN Like '" & strPan.Substring(0, 3) & "%' And PAN Like '%" & strPan.Substring(4, 2) & "'")(iRows)("AssesseeName")
                        If AssesseeDOB = "" Then Continue For
                        If AY <> "" Then
                            ' MailType is the fixed text 'Intimation U/S 245' written into the
                            ' SQL, so no @MailType parameter is added here.
                            strSql = "Select * From [AssesseeDocumentManager] Where  PAN =@PAN And ReceiptDate =@ReceiptDate And MailType = 'Intimation U/S 245' And AY =@AY"
                        Else
                            strSql = "Select * From [AssesseeDocumentManager] Where  PAN =@PAN And ReceiptDate =@ReceiptDate And MailType = 'Intimation U/S 245'"
                        End If
                        cmdFind = New SqlCommand(strSql, cnTPIT)
                        cmdFind.Parameters.AddWithValue("@PAN", If(strAssesseeName, ""))
                        cmdFind.Parameters.AddWithValue("@ReceiptDate", ITRVDate)
                        cmdFind.Parameters.AddWithValue("@AY", If(AY, ""))
                        Reader = cmdFind.ExecuteReader
                        If Reader.HasRows = False Then
                            ' Inserts with the fixed MailType; AckNo and ReturnDate are not part
                            ' of this insert.
                            strSql = "Insert into [AssesseeDocumentManager] (AssesseeNo,PAN,Assessee_Name,ReceiptDate,MailType,MailSubject,MailRemark,AY) Values (@AssesseeNo,@PAN,@AssesseeName,@ReceiptDate,'Intimation U/S 245',@MailSubject,'',@AY )"
                            cmdTPIT = New SqlCommand(strSql, cnTPIT)
                            cmdTPIT.Parameters.AddWithValue("@AssesseeNo", AssesseeNo)
                            cmdTPIT.Parameters.AddWithValue("@PAN", If(strAssesseeName, ""))
                            cmdTPIT.Parameters.AddWithValue("@AssesseeName", If(strCompany, ""))
                            cmdTPIT.Parameters.AddWithValue("@ReceiptDate", ITRVDate)
                            cmdTPIT.Parameters.AddWithValue("@MailSubject", Subject.ToString())
                            cmdTPIT.Parameters.AddWithValue("@AY", If(AY, ""))
                            cmdTPIT.ExecuteNonQuery()
                            sTemp = ""
                            If msg.FindAllAttachments.Count > 0 Then
                                If Not Directory.Exists(DBPath & "Document Manager") Then
                                    Directory.CreateDirectory(DBPath & "Document Manager")
                                End If
                                If Not Directory.Exists(DBPath & "Document Manager\Intimation") Then
                                    Directory.CreateDirectory(DBPath & "Document Manager\Intimation")
                                End If
                                If Not Directory.Exists(DBPath & "Document Manager\Intimation\AY-" & AY) Then
                                    Directory.CreateDirectory(DBPath & "Document Manager\Intimation\AY-" & AY)
                                End If
                                ' Names follow the "143" pattern with "-Intimation245-" in place
                                ' of "-Intimation-", so the two kinds share the AY folder without
                                ' colliding.
                                sTemp = DBPath & "Document Manager\Intimation\AY-" & AY & "\" & AssesseeNo.ToString & "-Intimation245-" & strAssesseeName & "-" & AY & ".pdf"
                                strSavePath = DBPath & "Document Manager\Intimation\AY-" & AY & "\" & AssesseeNo.ToString & "-Intimation245-" & strAssesseeName & "-" & ITRVDate & ".pdf"
                                ' As in the "143" branch, the AY-suffixed name decides whether
                                ' anything is written, so one file per PAN and AY is kept for this
                                ' mail type.
                                If Dir(sTemp, FileAttribute.Normal) = "" Then
                                    If msg.FindAllAttachments(0).FileName.EndsWith(".pdf") Then
                                        Dim fs As System.IO.FileStream = System.IO.File.OpenWrite(sTemp)
                                        msg.FindAllAttachments(0).Save(fs)
                                        fs.Close()

                                        If IsDate(AssesseeDOB) Then
                                            PDFPassword = ""
                                            strPassword = ""
                                            PDFPassword = LCase(strAssesseeName) & CDate(AssesseeDOB).ToString("ddMMyyyy")
                                        End If

                                        Dim newFile As System.IO.FileInfo
                                        newFile = New System.IO.FileInfo(strSavePath)
                                        'set length of file in variable FLen
                                        Dim FLen As Long = newFile.Length

                                        If newFile.Length > 0 Then
                                            Reader.Close()
                                            cmdFind = Nothing
                                            Exit For
                                        Else
                                            File.Delete(strSavePath)
                                        End If
                                    ElseIf msg.FindAllAttachments(0).FileName.EndsWith(".zip") Then
                                        Dim fs As System.IO.FileStream = System.IO.File.OpenWrite(DBPath & "Document Manager\Intimation\AY-" & AY & "\" & FileNamePart(msg.FindAllAttachments(0).FileName))
                                        msg.FindAllAttachments(0).Save(fs)
                                        fs.Close()
                                        ' ZIP.UnZip receives the saved zip, the AY folder and
                                        ' sTemp; the next line joins that folder with whatever
                                        ' sTemp then holds.
                                        Call ZIP.UnZip(DBPath & "Document Manager\Intimation\AY-" & AY & "\" & FileNamePart(msg.FindAllAttachments(0).FileName), DBPath & "Document Manager\Intimation\AY-" & AY & "\", sTemp)
                                        sTemp = DBPath & "Document Manager\Intimation\AY-" & AY & "\" & sTemp

                                        If IsDate(AssesseeDOB) Then
                                            PDFPassword = ""

                                            PDFPassword = LCase(strAssesseeName) & CDate(AssesseeDOB).ToString("ddMMyyyy")
                                        End If
                                        File.Delete(DBPath & "Document Manager\Intimation\AY-" & AY & "\" & FileNamePart(msg.FindAllAttachments(0).FileName))

                                        Dim newFile As System.IO.FileInfo
                                        newFile = New System.IO.FileInfo(strSavePath)
                                        'set length of file in variable FLen
                                        Dim FLen As Long = newFile.Length

                                        If newFile.Length > 0 Then
                                            Reader.Close()
                                            cmdFind = Nothing
                                            Exit For
                                        Else
                                            File.Delete(strSavePath)
                                        End If
                                    ElseIf msg.FindAllAttachments(0).FileName.EndsWith(".dat") Then
                                        ' ".dat" attachments are again saved under a ".zip" name
                                        ' and unpacked like zip attachments.
                                        Dim fs As System.IO.FileStream = System.IO.File.OpenWrite(DBPath & "Document Manager\Intimation\AY-" & AY & "\" & FileNamePart(msg.FindAllAttachments(0).FileName.Replace(".dat", ".zip")))
                                        msg.FindAllAttachments(0).Save(fs)
                                        fs.Close()
                                        Call ZIP.UnZip(DBPath & "Document Manager\Intimation\AY-" & AY & "\" & FileNamePart(msg.FindAllAttachments(0).FileName.Replace(".dat", ".zip")), DBPath & "Document Manager\Intimation\AY-" & AY & "\", sTemp)
                                        sTemp = DBPath & "Document Manager\Intimation\AY-" & AY & "\" & sTemp

                                        If IsDate(AssesseeDOB) Then
                                            PDFPassword = ""

                                            PDFPassword = LCase(strAssesseeName) & CDate(AssesseeDOB).ToString("ddMMyyyy")
                                        End If
                                        File.Delete(DBPath & "Document Manager\Intimation\AY-" & AY & "\" & FileNamePart(msg.FindAllAttachments(0).FileName.Replace(".dat", ".zip")))

                                        Dim newFile As System.IO.FileInfo
                                        newFile = New System.IO.FileInfo(strSavePath)
                                        'set length of file in variable FLen
                                        Dim FLen As Long = newFile.Length

                                        If newFile.Length > 0 Then
                                            Reader.Close()
                                            cmdFind = Nothing
                                            Exit For
                                        Else
                                            File.Delete(strSavePath)
                                        End If
                                    End If
                                End If
                            End If
                        End If
                        Reader.Close()
                        cmdFind = Nothing
                    Next
                Else

                    ' Unmatched sender in the "245" branch, recorded with AssesseeNo -1 and the
                    ' fixed company text.
                    AssesseeNo = -1
                    ' strPan still has % in place of the mask, so that pattern text (e.g.
                    ' "ABC%4F") is stored as PAN and, through FileNamePart, used in the file name.
                    strAssesseeName = strPan
                    AssesseeDOB = ""
                    strCompany = "Unknown - Not Present In Master"

                    If AY <> "" Then
                        strSql = "Select * From [AssesseeDocumentManager] Where  PAN =@PAN And ReceiptDate =@ReceiptDate And MailType = 'Intimation U/S 245' And AY =@AY"
                    Else
                        strSql = "Select * From [AssesseeDocumentManager] Where  PAN =@PAN And ReceiptDate =@ReceiptDate And MailType = 'Intimation U/S 245'"
                    End If
                    cmdFind = New SqlCommand(strSql, cnTPIT)
                    cmdFind.Parameters.AddWithValue("@PAN", If(strAssesseeName, ""))
                    cmdFind.Parameters.AddWithValue("@ReceiptDate", ITRVDate)
                    cmdFind.Parameters.AddWithValue("@AY", If(AY, ""))
                    Reader = cmdFind.ExecuteReader
                    If Reader.HasRows = False Then
                        strSql = "Insert into [AssesseeDocumentManager] (AssesseeNo,PAN,Assessee_Name,ReceiptDate,MailType,MailSubject,MailRemark,AY) Values (@AssesseeNo,@PAN,@AssesseeName,@ReceiptDate,'Intimation U/S 245',@MailSubject,'',@AY )"
                        cmdTPIT = New SqlCommand(strSql, cnTPIT)
                        cmdTPIT.Parameters.AddWithValue("@AssesseeNo", AssesseeNo)
                        cmdTPIT.Parameters.AddWithValue("@PAN", If(strAssesseeName, ""))
                        cmdTPIT.Parameters.AddWithValue("@AssesseeName", If(strCompany, ""))
                        cmdTPIT.Parameters.AddWithValue("@ReceiptDate", ITRVDate)
                        cmdTPIT.Parameters.AddWithValue("@MailSubject", Subject.ToString())
                        cmdTPIT.Parameters.AddWithValue("@AY", If(AY, ""))
                        cmdTPIT.ExecuteNonQuery()
                        sTemp = ""
                        If msg.FindAllAttachments.Count > 0 Then
                            If Not Directory.Exists(DBPath & "Document Manager") Then
                                Directory.CreateDirectory(DBPath & "Document Manager")
                            End If
                            If Not Directory.Exists(DBPath & "Document Manager\Intimation") Then
                                Directory.CreateDirectory(DBPath & "Document Manager\Intimation")
                            End If
                            If Not Directory.Exists(DBPath & "Document Manager\Intimation\AY-" & AY) Then
                                Directory.CreateDirectory(DBPath & "Document Manager\Intimation\AY-" & AY)
                            End If
                            ' The whole attachment is saved under a date-suffixed ".pdf" name
                            ' without any type check.
                            sTemp = DBPath & "Document Manager\Intimation\AY-" & AY & "\" & AssesseeNo.ToString & "-Intimation245-" & FileNamePart(strAssesseeName) & "-" & ITRVDate & ".pdf"

                            If Dir(sTemp, FileAttribute.Normal) = "" Then
                                Dim fs As System.IO.FileStream = System.IO.File.OpenWrite(sTemp)
                                msg.FindAllAttachments(0).Save(fs)
                                fs.Close()
                            End If
                        End If
                    End If
                    Reader.Close()
                    cmdFind = Nothing


                End If
            ElseIf Left(msg.Headers.Subject.ToUpper.Replace("FW:", "").Trim(), 43).ToUpper() = Left(txtITRV.Trim(), 43).ToUpper() Or Left(msg.Headers.Subject.ToUpper.Replace("FWD:", "").Trim(), 43).ToUpper() = Left(txtITRV.Trim(), 43).ToUpper() Then
                Subject = msg.Headers.Subject.ToString.Replace("FW:", "").Trim().Trim()
                Subject = Subject.Replace("Fw:", "").Trim().Trim()
                Subject = Subject.Replace("Fwd:", "").Trim().Trim()
                Subject = Subject.Replace("FWD:", "").Trim().Trim()
                Subject = Subject.Replace("[Bulk]", "").Trim()
                Subject = Subject.Replace("[BULK]", "").Trim()
                Subject = Subject.Replace("[Spam]", "").Trim()
                Subject = Subject.Replace("[SPAM]", "").Trim()
                ' The acknowledgement number, identifier and AY are read by word position from
                ' this split, so extra or missing words before them shift every lookup.
                arr = Split(Subject, " ")
                ' AckNo is the tenth word of the cleaned subject.
                AckNo = arr(9)
                ' The last six characters of AckNo are read as day, month and two-digit year:
                ' "DDMMYY" becomes "DD/MM/20YY", which is stored as ReturnDate.
                ITRV = Right(AckNo, 6)
                ITRV = ITRV.Substring(0, 2) & "/" & ITRV.Substring(2, 2) & "/20" & ITRV.Substring(4, 2)

                ' "XXX" is replaced first and then every remaining "X", so "ABCXXXXX4F" becomes
                ' "ABC%XX4F" and then "ABC%%%4F". Any X among the unmasked characters also turns
                ' into %.
                strPan = Replace(Replace(arr(12).ToUpper(), "XXX", "%"), "X", "%")
                ' AY is the first four of the last nine subject characters, i.e. the ninth- to
                ' sixth-from-last characters.
                AY = FileNamePart(Right(Subject, 9).Substring(0, 4))
                SubjectBulk = msg.MessagePart.Body
                ITRVDate = msg.Headers.DateSent.ToString("dd-MM-yyyy")

                ' Unlike the intimation branches, the whole of strPan is passed to
                ' dtAssessee.Select as a single LIKE condition.
                If dtAssessee.Select("PAN Like '" & strPan & "'").Length > 0 Then
                    ' Int16 counter; the upper bound comes from a fresh Select with the same
                    ' filter.
                    For iRows As Int16 = 0 To dtAssessee.Select("PAN Like '" & strPan & "'").Length - 1
                        AssesseeNo = Val(dtAssessee.Select("PAN Like '" & strPan & "'")(iRows)("AssesseeNo"))
                        strAssesseeName = dtAssessee.Select("PAN Like '" & strPan & "'")(iRows)("PAN")
                        AssesseeDOB = IIf(IsDBNull(dtAssessee.Select("PAN Like '" & strPan & "'")(iRows)("DOB")), "", dtAssessee.Select("PAN Like '" & strPan & "'")(iRows)("DOB"))
                        strCompany = dtAssessee.Select("PAN Like '" & strPan & "'")(iRows)("AssesseeName")
                        If AssesseeDOB = "" Then Continue For
                        If AY <> "" Then
                            ' The duplicate check here also requires the same AckNo, so two
                            ' acknowledgements for one PAN on one day are filed separately.
                            strSql = "Select * From [AssesseeDocumentManager] Where  PAN =@PAN And ReceiptDate =@ReceiptDate And MailType ='ITR-V (e-Return Ack)' And AckNo =@AckNo And AY =@AY"
                        Else
                            strSql = "Select * From [AssesseeDocumentManager] Where  PAN =@PAN And ReceiptDate =@ReceiptDate And MailType ='ITR-V (e-Return Ack)' And AckNo =@AckNo"
                        End If
                        cmdFind = New SqlCommand(strSql, cnTPIT)
                        cmdFind.Parameters.AddWithValue("@PAN", If(strAssesseeName, ""))
                        cmdFind.Parameters.AddWithValue("@ReceiptDate", ITRVDate)
                        cmdFind.Parameters.AddWithValue("@AckNo", If(AckNo, ""))
                        cmdFind.Parameters.AddWithValue("@AY", If(AY, ""))
                        Reader = cmdFind.ExecuteReader
                        If Reader.HasRows = False Then
                            ' Besides the common columns, the row stores AckNo and the ReturnDate
                            ' derived from it.
                            strSql = "Insert into [AssesseeDocumentManager] (AssesseeNo,PAN,Assessee_Name,ReceiptDate,MailType,MailSubject,MailRemark,AY,AckNo,ReturnDate) Values (@AssesseeNo,@PAN,@AssesseeName,@ReceiptDate,'ITR-V (e-Return Ack)',@MailSubject,'',@AY,@AckNo,@ReturnDate)"
                            cmdTPIT = New SqlCommand(strSql, cnTPIT)
                            cmdTPIT.Parameters.AddWithValue("@AssesseeNo", AssesseeNo)
                            cmdTPIT.Parameters.AddWithValue("@PAN", If(strAssesseeName, ""))
                            cmdTPIT.Parameters.AddWithValue("@AssesseeName", If(strCompany, ""))
                            cmdTPIT.Parameters.AddWithValue("@ReceiptDate", ITRVDate)
                            cmdTPIT.Parameters.AddWithValue("@MailSubject", Subject.ToString())
                            cmdTPIT.Parameters.AddWithValue("@AY", If(AY, ""))
                            cmdTPIT.Parameters.AddWithValue("@AckNo", If(AckNo, ""))
                            cmdTPIT.Parameters.AddWithValue("@ReturnDate", If(ITRV, ""))
                            cmdTPIT.ExecuteNonQuery()
                            sTemp = ""
                            If msg.FindAllAttachments.Count > 0 Then
                                ' ITR-V files go to DBPath\e-Return Ack\AY-<AY> rather than under
                                ' Document Manager.
                                If Not Directory.Exists(DBPath & "e-Return Ack") Then
                                    Directory.CreateDirectory(DBPath & "e-Return Ack")
                                End If
                                If Not Directory.Exists(DBPath & "e-Return Ack\AY-" & AY) Then
                                    Directory.CreateDirectory(DBPath & "e-Return Ack\AY-" & AY)
                                End If
                                ' sTemp ends in "-Ack-<PAN>.pdf" and is what goes to ZIP.UnZip;
                                ' strSavePath adds the receipt date before ".pdf".
                                sTemp = DBPath & "e-Return Ack\AY-" & AY & "\" & AssesseeNo.ToString & "-Ack-" & strAssesseeName & ".pdf"
                                strSavePath = DBPath & "e-Return Ack\AY-" & AY & "\" & AssesseeNo.ToString & "-Ack-" & strAssesseeName & "-" & ITRVDate & ".pdf"
                                ' Unlike the intimation branches, the presence test here uses the
                                ' date-suffixed strSavePath.
                                If Dir(strSavePath, FileAttribute.Normal) = "" Then
                                    ' The attachment is treated as a zip without checking its
                                    ' extension: it is saved under its own sanitized name and then
                                    ' unpacked.
                                    Dim fs As System.IO.FileStream = System.IO.File.OpenWrite(DBPath & "e-Return Ack\AY-" & AY & "\" & FileNamePart(msg.FindAllAttachments(0).FileName))
                                    msg.FindAllAttachments(0).Save(fs)
                                    fs.Close()

                                    ' The folder passed here is where the content is unpacked;
                                    ' sTemp is then joined to that same folder.
                                    Call ZIP.UnZip(DBPath & "e-Return Ack\AY-" & AY & "\" & FileNamePart(msg.FindAllAttachments(0).FileName), DBPath & "e-Return Ack\AY-" & AY & "\", sTemp)

                                    sTemp = DBPath & "e-Return Ack\AY-" & AY & "\" & sTemp

                                    If IsDate(AssesseeDOB) Then
                                        PDFPassword = ""
                                        PDFPassword = LCase(strAssesseeName) & CDate(AssesseeDOB).ToString("ddMMyyyy")
                                    End If
                                    ' Removes the downloaded archive once it has been unpacked.
                                    File.Delete(DBPath & "e-Return Ack\AY-" & AY & "\" & FileNamePart(msg.FindAllAttachments(0).FileName))

                                    Dim newFile As System.IO.FileInfo
                                    newFile = New System.IO.FileInfo(strSavePath)
                                    'set length of file in variable FLen
                                    Dim FLen As Long = newFile.Length

                                    ' As elsewhere, a non-empty file at strSavePath stops the loop
                                    ' over the remaining matching master rows.
                                    If newFile.Length > 0 Then
                                        Reader.Close()
                                        cmdFind = Nothing
                                        Exit For
                                    Else
                                        File.Delete(strSavePath)
                                    End If
                                End If
                            End If
                        End If
                        Reader.Close()
                        cmdFind = Nothing
                    Next
                Else
                    ' Unmatched sender: recorded with AssesseeNo -1 and the fixed company text.
                    AssesseeNo = -1
                    ' The thirteenth word is stored unmodified, e.g. "ABCXXXXX4F" with its mask,
                    ' in the PAN column.
                    strAssesseeName = arr(12)
                    AssesseeDOB = ""
                    strCompany = "Unknown - Not Present In Master"

                    If AY <> "" Then
                        ' This check leaves out AckNo, so for an unmatched sender a second
                        ' acknowledgement on the same day (and same AY, when present) is treated
                        ' as already filed.
                        strSql = "Select * From [AssesseeDocumentManager] Where  PAN =@PAN And ReceiptDate =@ReceiptDate And MailType ='ITR-V (e-Return Ack)' And AY =@AY"
                    Else
                        strSql = "Select * From [AssesseeDocumentManager] Where  PAN =@PAN And ReceiptDate =@ReceiptDate And MailType ='ITR-V (e-Return Ack)'"
                    End If
                    cmdFind = New SqlCommand(strSql, cnTPIT)
                    cmdFind.Parameters.AddWithValue("@PAN", If(strAssesseeName, ""))
                    cmdFind.Parameters.AddWithValue("@ReceiptDate", ITRVDate)
                    cmdFind.Parameters.AddWithValue("@AY", If(AY, ""))
                    Reader = cmdFind.ExecuteReader
                    If Reader.HasRows = False Then
                        ' The insert still stores AckNo and ReturnDate taken from the subject.
                        strSql = "Insert into [AssesseeDocumentManager] (AssesseeNo,PAN,Assessee_Name,ReceiptDate,MailType,MailSubject,MailRemark,AY,AckNo,ReturnDate) Values (@AssesseeNo,@PAN,@AssesseeName,@ReceiptDate,'ITR-V (e-Return Ack)',@MailSubject,'',@AY,@AckNo,@ReturnDate)"
                        cmdTPIT = New SqlCommand(strSql, cnTPIT)
                        cmdTPIT.Parameters.AddWithValue("@AssesseeNo", AssesseeNo)
                        cmdTPIT.Parameters.AddWithValue("@PAN", If(strAssesseeName, ""))
                        cmdTPIT.Parameters.AddWithValue("@AssesseeName", If(strCompany, ""))
                        cmdTPIT.Parameters.AddWithValue("@ReceiptDate", ITRVDate)
                        cmdTPIT.Parameters.AddWithValue("@MailSubject", Subject.ToString())
                        cmdTPIT.Parameters.AddWithValue("@AY", If(AY, ""))
                        cmdTPIT.Parameters.AddWithValue("@AckNo", If(AckNo, ""))
                        cmdTPIT.Parameters.AddWithValue("@ReturnDate", If(ITRV, ""))
                        cmdTPIT.ExecuteNonQuery()
                        sTemp = ""
                        If msg.FindAllAttachments.Count > 0 Then
                            If Not Directory.Exists(DBPath & "e-Return Ack") Then
                                Directory.CreateDirectory(DBPath & "e-Return Ack")
                            End If
                            If Not Directory.Exists(DBPath & "e-Return Ack\AY-" & AY) Then
                                Directory.CreateDirectory(DBPath & "e-Return Ack\AY-" & AY)
                            End If
                            ' The attachment is stored as it arrived, under a date-suffixed ".zip"
                            ' name, without unpacking.
                            sTemp = DBPath & "e-Return Ack\AY-" & AY & "\" & AssesseeNo.ToString & "-Ack-" & FileNamePart(strAssesseeName) & "-" & ITRVDate & ".zip"
                            If Dir(sTemp, FileAttribute.Normal) = "" Then
                                Dim fs As System.IO.FileStream = System.IO.File.OpenWrite(sTemp)
                                msg.FindAllAttachments(0).Save(fs)
                                fs.Close()
                            End If
                        End If
                    End If

                    Reader.Close()
                    cmdFind = Nothing
                End If
            ElseIf msg.Headers.Subject.ToUpper.Replace("[SPAM]", "").Trim().ToUpper() = "Confirmation on submission of IT Return".ToUpper() Or msg.Headers.Subject.ToUpper.Replace("[Spam]", "").Trim().ToUpper() = "Confirmation on submission of IT Return".ToUpper() Or msg.Headers.Subject.ToUpper.Replace("[BULK]", "").Trim().ToUpper() = "Confirmation on submission of IT Return".ToUpper() Or msg.Headers.Subject.ToUpper.Replace("[Bulk]", "").Trim().ToUpper() = "Confirmation on submission of IT Return".ToUpper() Or msg.Headers.Subject.ToUpper.Replace("FW:", "").Trim().ToUpper() = "Confirmation on submission of IT Return".ToUpper() Or msg.Headers.Subject.ToUpper.Replace("FWD:", "").Trim().ToUpper() = "Confirmation on submission of IT Return".ToUpper() Then
                ' Nothing is recorded for a confirmation mail without an attachment, because this
                ' branch reads its data from the attachment name.
                If msg.FindAllAttachments.Count > 0 Then
                    ' Subject is only trimmed here, so any tag or forward marker stays in the
                    ' stored MailSubject.
                    Subject = msg.Headers.Subject.Trim()
                    AckFileName = msg.FindAllAttachments(0).FileName
                    ' The attachment name is split on underscores: the first part begins with the
                    ' return date and the third part holds the masked identifier.
                    arr = Split(AckFileName, "_")
                    ' No acknowledgement number is read in this branch; the empty AckNo still
                    ' takes part in the duplicate check and the insert.
                    AckNo = ""
                    ' The first ten characters are read by position as year (0-3), month (5-6) and
                    ' day (8-9), so "YYYY-MM-DD" becomes "DD/MM/YYYY".
                    ITRV = Left(arr(0), 10)
                    ITRV = ITRV.Substring(8, 2) & "/" & ITRV.Substring(5, 2) & "/" & ITRV.Substring(0, 4)

                    ' The same X-to-% replacement as the ITR-V branch, applied to the third
                    ' underscore-separated part.
                    strPan = Replace(Replace(arr(2).ToUpper(), "XXX", "%"), "X", "%")
                    SubjectBulk = msg.MessagePart.Body
                    ' An empty body leaves AY unset. Nothing compares equal to "" in Visual Basic,
                    ' so the AY condition is then dropped from the duplicate check.
                    If SubjectBulk <> "" Then
                        ' AY is the four characters that begin five positions before "has been",
                        ' so text of the form "YYYY has been" yields "YYYY".
                        AY = FileNamePart(SubjectBulk.ToString.Substring(SubjectBulk.ToString.IndexOf("has been") - 5, 4))
                    End If

                    ITRVDate = msg.Headers.DateSent.ToString("dd-MM-yyyy")

                    ' Whole-pattern filter, as in the ITR-V branch.
                    If dtAssessee.Select("PAN Like '" & strPan & "'").Length > 0 Then
                        For iRows As Int16 = 0 To dtAssessee.Select("PAN Like '" & strPan & "'").Length - 1
                            AssesseeNo = Val(dtAssessee.Select("PAN Like '" & strPan & "'")(iRows)("AssesseeNo"))
                            strAssesseeName = dtAssessee.Select("PAN Like '" & strPan & "'")(iRows)("PAN")
                            AssesseeDOB = IIf(IsDBNull(dtAssessee.Select("PAN Like '" & strPan & "'")(iRows)("DOB")), "", dtAssessee.Select("PAN Like '" & strPan & "'")(iRows)("DOB"))
                            strCompany = dtAssessee.Select("PAN Like '" & strPan & "'")(iRows)("AssesseeName")
                            If AssesseeDOB = "" Then Continue For
                            If AY <> "" Then
                                ' Both variants compare AckNo with this branch's empty value under
                                ' the ITR-V mail type. A confirmation and an ITR-V mail for the
                                ' same PAN and day therefore form separate rows whenever the ITR-V
                                ' AckNo is not empty.
                                strSql = "Select * From [AssesseeDocumentManager] Where  PAN =@PAN And ReceiptDate =@ReceiptDate And MailType ='ITR-V (e-Return Ack)' And AckNo =@AckNo And AY  =@AY"
                            Else
                                strSql = "Select * From [AssesseeDocumentManager] Where  PAN =@PAN And ReceiptDate =@ReceiptDate And MailType ='ITR-V (e-Return Ack)' And AckNo =@AckNo"
                            End If
                            cmdFind = New SqlCommand(strSql, cnTPIT)
                            cmdFind.Parameters.AddWithValue("@PAN", If(strAssesseeName, ""))
                            cmdFind.Parameters.AddWithValue("@ReceiptDate", ITRVDate)
                            cmdFind.Parameters.AddWithValue("@AckNo", If(AckNo, ""))
                            cmdFind.Parameters.AddWithValue("@AY", If(AY, ""))
                            Reader = cmdFind.ExecuteReader
                            If Reader.HasRows = False Then
                                Reader.Close()
                                ' Inserted under the ITR-V mail type, with an empty AckNo and the
                                ' ReturnDate read from the attachment name.
                                strSql = "Insert into [AssesseeDocumentManager] (AssesseeNo,PAN,Assessee_Name,ReceiptDate,MailType,MailSubject,MailRemark,AY,AckNo,ReturnDate) Values (@AssesseeNo,@PAN,@AssesseeName,@ReceiptDate,'ITR-V (e-Return Ack)',@MailSubject,'',@AY,@AckNo,@ReturnDate)"
                                cmdTPIT = New SqlCommand(strSql, cnTPIT)
                                cmdTPIT.Parameters.AddWithValue("@AssesseeNo", AssesseeNo)
                                cmdTPIT.Parameters.AddWithValue("@PAN", If(strAssesseeName, ""))
                                cmdTPIT.Parameters.AddWithValue("@AssesseeName", If(strCompany, ""))
                                cmdTPIT.Parameters.AddWithValue("@ReceiptDate", ITRVDate)
                                cmdTPIT.Parameters.AddWithValue("@MailSubject", Subject.ToString())
                                cmdTPIT.Parameters.AddWithValue("@AY", If(AY, ""))
                                cmdTPIT.Parameters.AddWithValue("@AckNo", If(AckNo, ""))
                                cmdTPIT.Parameters.AddWithValue("@ReturnDate", If(ITRV, ""))
                                cmdTPIT.ExecuteNonQuery()
                                sTemp = ""
                                If msg.FindAllAttachments.Count > 0 Then
                                    If Not Directory.Exists(DBPath & "e-Return Ack") Then
                                        Directory.CreateDirectory(DBPath & "e-Return Ack")
                                    End If
                                    If Not Directory.Exists(DBPath & "e-Return Ack\AY-" & AY) Then
                                        Directory.CreateDirectory(DBPath & "e-Return Ack\AY-" & AY)
                                    End If

                                    ' Same name pair as the ITR-V branch, so a file already saved
                                    ' from either kind of mail for that PAN and date blocks this
                                    ' one.
                                    sTemp = DBPath & "e-Return Ack\AY-" & AY & "\" & AssesseeNo.ToString & "-Ack-" & strAssesseeName & ".pdf"
                                    strSavePath = DBPath & "e-Return Ack\AY-" & AY & "\" & AssesseeNo.ToString & "-Ack-" & strAssesseeName & "-" & ITRVDate & ".pdf"
                                    If Dir(strSavePath, FileAttribute.Normal) = "" Then
                                        ' Here the extension is checked: a ".zip" is unpacked as
                                        ' in the ITR-V branch and a ".pdf" is written directly;
                                        ' any other type saves nothing.
                                        If msg.FindAllAttachments(0).FileName.EndsWith(".zip") Then
                                            Dim fs As System.IO.FileStream = System.IO.File.OpenWrite(DBPath & "e-Return Ack\AY-" & AY & "\" & FileNamePart(msg.FindAllAttachments(0).FileName))
                                            msg.FindAllAttachments(0).Save(fs)
                                            fs.Close()
                                            Call ZIP.UnZip(DBPath & "e-Return Ack\AY-" & AY & "\" & FileNamePart(msg.FindAllAttachments(0).FileName), DBPath & "e-Return Ack\AY-" & AY & "\", sTemp)

                                            sTemp = DBPath & "e-Return Ack\AY-" & AY & "\" & sTemp

                                            If IsDate(AssesseeDOB) Then
                                                PDFPassword = ""

                                                PDFPassword = LCase(strAssesseeName) & CDate(AssesseeDOB).ToString("ddMMyyyy")
                                            End If
                                            File.Delete(DBPath & "e-Return Ack\AY-" & AY & "\" & FileNamePart(msg.FindAllAttachments(0).FileName))

                                            Dim newFile As System.IO.FileInfo
                                            newFile = New System.IO.FileInfo(strSavePath)
                                            'set length of file in variable FLen
                                            Dim FLen As Long = newFile.Length

                                            If newFile.Length > 0 Then
                                                Reader.Close()
                                                cmdFind = Nothing
                                                Exit For
                                            Else
                                                File.Delete(strSavePath)
                                            End If

                                        ElseIf msg.FindAllAttachments(0).FileName.EndsWith(".pdf") Then
                                            ' A ".pdf" attachment is written straight to sTemp,
                                            ' the name without a date.
                                            Dim fs As System.IO.FileStream = System.IO.File.OpenWrite(sTemp)
                                            msg.FindAllAttachments(0).Save(fs)
                                            fs.Close()
                                            ' Polls Dir until it lists sTemp, so the steps below
                                            ' run only after the saved file is visible.
                                            Do Until Dir(sTemp, FileAttribute.Normal) <> ""
                                            Loop

                                            If IsDate(AssesseeDOB) Then
                                                strPassword = ""
                                                PDFPassword = ""
                                                PDFPassword = LCase(strAssesseeName) & CDate(AssesseeDOB).ToString("ddMMyyyy")
                                            End If

                                            Dim newFile As System.IO.FileInfo
                                            newFile = New System.IO.FileInfo(strSavePath)
                                            'set length of file in variable FLen
                                            Dim FLen As Long = newFile.Length

                                            ' A non-empty file at strSavePath ends the loop over
                                            ' matching master rows.
                                            If newFile.Length > 0 Then
                                                Reader.Close()
                                                cmdFind = Nothing
                                                Exit For
                                            Else
                                                File.Delete(strSavePath)
                                            End If

                                        End If
                                    End If
                                End If
                            End If
                            Reader.Close()
                            cmdFind = Nothing
                        Next
                    Else
                        ' Unmatched sender in the confirmation branch, recorded with AssesseeNo -1
                        ' and the fixed company text.
                        AssesseeNo = -1
                        ' An attachment name with more than five underscore parts takes its PAN
                        ' text from the thirteenth part, otherwise from the third; either way it
                        ' is stored unmodified.
                        If arr.Length > 5 Then
                            strAssesseeName = arr(12)
                        Else
                            strAssesseeName = arr(2)
                        End If

                        AssesseeDOB = ""
                        strCompany = "Unknown - Not Present In Master"

                        If AY <> "" Then
                            strSql = "Select * From [AssesseeDocumentManager] Where  PAN =@PAN And ReceiptDate =@ReceiptDate And MailType ='ITR-V (e-Return Ack)' And AY =@AY"
                        Else
                            strSql = "Select * From [AssesseeDocumentManager] Where  PAN =@PAN And ReceiptDate =@ReceiptDate And MailType ='ITR-V (e-Return Ack)'"
                        End If
                        cmdFind = New SqlCommand(strSql, cnTPIT)
                        cmdFind.Parameters.AddWithValue("@PAN", If(strAssesseeName, ""))
                        cmdFind.Parameters.AddWithValue("@ReceiptDate", ITRVDate)
                        cmdFind.Parameters.AddWithValue("@AY", If(AY, ""))
                        Reader = cmdFind.ExecuteReader
                        If Reader.HasRows = False Then
                            Reader.Close()
                            strSql = "Insert into [AssesseeDocumentManager] (AssesseeNo,PAN,Assessee_Name,ReceiptDate,MailType,MailSubject,MailRemark,AY,AckNo,ReturnDate) Values (@AssesseeNo,@PAN,@AssesseeName,@ReceiptDate,'ITR-V (e-Return Ack)',@MailSubject,'',@AY,@AckNo,@ReturnDate)"
                            cmdTPIT = New SqlCommand(strSql, cnTPIT)
                            cmdTPIT.Parameters.AddWithValue("@AssesseeNo", AssesseeNo)
                            cmdTPIT.Parameters.AddWithValue("@PAN", If(strAssesseeName, ""))
                            cmdTPIT.Parameters.AddWithValue("@AssesseeName", If(strCompany, ""))
                            cmdTPIT.Parameters.AddWithValue("@ReceiptDate", ITRVDate)
                            cmdTPIT.Parameters.AddWithValue("@MailSubject", Subject.ToString())
                            cmdTPIT.Parameters.AddWithValue("@AY", If(AY, ""))
                            cmdTPIT.Parameters.AddWithValue("@AckNo", If(AckNo, ""))
                            cmdTPIT.Parameters.AddWithValue("@ReturnDate", If(ITRV, ""))
                            cmdTPIT.ExecuteNonQuery()
                            sTemp = ""
                            If msg.FindAllAttachments.Count > 0 Then
                                If Not Directory.Exists(DBPath & "e-Return Ack") Then
                                    Directory.CreateDirectory(DBPath & "e-Return Ack")
                                End If
                                If Not Directory.Exists(DBPath & "e-Return Ack\AY-" & AY) Then
                                    Directory.CreateDirectory(DBPath & "e-Return Ack\AY-" & AY)
                                End If
                                ' Stored as it arrived under a date-suffixed ".zip" name, even
                                ' when the attachment is a PDF.
                                sTemp = DBPath & "e-Return Ack\AY-" & AY & "\" & AssesseeNo.ToString & "-Ack-" & FileNamePart(strAssesseeName) & "-" & ITRVDate & ".zip"
                                If Dir(sTemp, FileAttribute.Normal) = "" Then
                                    Dim fs As System.IO.FileStream = System.IO.File.OpenWrite(sTemp)
                                    msg.FindAllAttachments(0).Save(fs)
                                    fs.Close()
                                End If
                            End If

                        End If

                        Reader.Close()
                        cmdFind = Nothing
                    End If
                End If
            ElseIf (Left(msg.Headers.Subject.ToUpper.Replace("FW:", "").Trim(), txtITRVReceipt.Trim().Length) = txtITRVReceipt.Trim().ToUpper Or Left(msg.Headers.Subject.ToUpper.Replace("FWD:", "").Trim(), txtITRVReceipt.Trim().Length) = txtITRVReceipt.Trim().ToUpper) And msg.Headers.Subject.Contains("Receipt") Then
                Subject = msg.Headers.Subject.ToString.Replace("FW:", "").Trim()
                Subject = Subject.Replace("Fw:", "").Trim()
                Subject = Subject.Replace("Fwd:", "").Trim()
                Subject = Subject.Replace("FWD:", "").Trim()
                Subject = Subject.Replace("[Bulk]", "").Trim()
                Subject = Subject.Replace("[BULK]", "").Trim()
                Subject = Subject.Replace("[Spam]", "").Trim()
                Subject = Subject.Replace("[SPAM]", "").Trim()
                arr = Split(Subject, " ")
                ' The sixth word, with its five-X mask turned into %, as in the "143" branch.
                strPan = Replace(arr(5).ToUpper(), "XXXXX", "%")
                ' AY is the first four characters of the eighth word.
                AY = FileNamePart(arr(7).Substring(0, 4))
                SubjectBulk = msg.MessagePart.Body
                ITRVDate = msg.Headers.DateSent.ToString("dd-MM-yyyy")

                ' Same first-three/last-two filter as the intimation branches.
                If dtAssessee.Select("PAN Like '" & strPan.Substring(0, 3) & "%' And PAN Like '%" & strPan.Substring(4, 2) & "'").Length > 0 Then
                    For iRows As Int16 = 0 To dtAssessee.Select("PAN Like '" & strPan.Substring(0, 3) & "%' And PAN Like '%" & strPan.Substring(4, 2) & "'").Length - 1
                        AssesseeNo = Val(dtAssessee.Select("PAN Like '" & strPan.Substring(0, 3) & "%' And PAN Like '%" & strPan.Substring(4, 2) & "'")(iRows)("AssesseeNo"))
                        strAssesseeName = dtAssessee.Select("PAN Like '" & strPan.Substring(0, 3) & "%' And PAN Like '%" & strPan.Substring(4, 2) & "'")(iRows)("PAN")
                        AssesseeDOB = IIf(IsDBNull(dtAssessee.Select("PAN Like '" & strPan.Substring(0, 3) & "%' And PAN Like '%" & strPan.Substring(4, 2) & "'")(iRows)("DOB")), "", dtAssessee.Select("PAN Like '" & strPan.Substring(0, 3) & "%' And PAN Like '%" & strPan.Substring(4, 2) & "'")(iRows)("DOB"))
                        strCompany = dtAssessee.Select("PAN Like '" & strPan.Substring(0, 3) & "%' And PAN Like '%" & strPan.Substring(4, 2) & "'")(iRows)("AssesseeName")
                        If AssesseeDOB = "" Then Continue For
                        If AY <> "" Then
                            ' The duplicate key is PAN, receipt date, the fixed 'E-Receipt of
                            ' ITR-V' type and AY when present.
                            strSql = "Select * From [AssesseeDocumentManager] Where  PAN =@PAN And ReceiptDate =@ReceiptDate And MailType = 'E-Receipt of ITR-V' And AY =@AY"
                        Else
                            strSql = "Select * From [AssesseeDocumentManager] Where  PAN =@PAN And ReceiptDate =@ReceiptDate And MailType = 'E-Receipt of ITR-V'"
                        End If

                        cmdFind = New SqlCommand(strSql, cnTPIT)
                        cmdFind.Parameters.AddWithValue("@PAN", If(strAssesseeName, ""))
                        cmdFind.Parameters.AddWithValue("@ReceiptDate", ITRVDate)
                        cmdFind.Parameters.AddWithValue("@AY", If(AY, ""))
                        Reader = cmdFind.ExecuteReader
                        If Reader.HasRows = False Then
                            Reader.Close()
                            ' AckNo and ReturnDate are stored as empty literals for receipts.
                            strSql = "Insert into [AssesseeDocumentManager] (AssesseeNo,PAN,Assessee_Name,ReceiptDate,MailType,MailSubject,MailRemark,AY,AckNo,ReturnDate) Values (@AssesseeNo,@PAN,@AssesseeName,@ReceiptDate,'E-Receipt of ITR-V',@MailSubject,'',@AY,'','')"
                            cmdTPIT = New SqlCommand(strSql, cnTPIT)
                            cmdTPIT.Parameters.AddWithValue("@AssesseeNo", AssesseeNo)
                            cmdTPIT.Parameters.AddWithValue("@PAN", If(strAssesseeName, ""))
                            cmdTPIT.Parameters.AddWithValue("@AssesseeName", If(strCompany, ""))
                            cmdTPIT.Parameters.AddWithValue("@ReceiptDate", ITRVDate)
                            cmdTPIT.Parameters.AddWithValue("@MailSubject", Subject.ToString())
                            cmdTPIT.Parameters.AddWithValue("@AY", If(AY, ""))
                            cmdTPIT.ExecuteNonQuery()

                            sTemp = ""
                            If msg.FindAllAttachments.Count > 0 Then
                                ' Receipts are filed beside acknowledgements in e-Return
                                ' Ack\AY-<AY>.
                                If Not Directory.Exists(DBPath & "e-Return Ack") Then
                                    Directory.CreateDirectory(DBPath & "e-Return Ack")
                                End If
                                If Not Directory.Exists(DBPath & "e-Return Ack\AY-" & AY) Then
                                    Directory.CreateDirectory(DBPath & "e-Return Ack\AY-" & AY)
                                End If
                                ' Receipt names use "-Receipt-", so they do not collide with
                                ' "-Ack-" files in the same folder.
                                sTemp = DBPath & "e-Return Ack\AY-" & AY & "\" & AssesseeNo.ToString & "-Receipt-" & strAssesseeName & ".pdf"
                                strSavePath = DBPath & "e-Return Ack\AY-" & AY & "\" & AssesseeNo.ToString & "-Receipt-" & strAssesseeName & "-" & ITRVDate & ".pdf"
                                ' As in the acknowledgement branches, the date-suffixed name
                                ' decides whether the attachment is handled.
                                If Dir(strSavePath, FileAttribute.Normal) = "" Then
                                    If msg.FindAllAttachments(0).FileName.EndsWith(".pdf") Then
                                        Dim fs As System.IO.FileStream = System.IO.File.OpenWrite(sTemp)
                                        msg.FindAllAttachments(0).Save(fs)
                                        fs.Close()

                                        ' Waits until Dir lists the PDF just written before going
                                        ' on.
                                        Do Until Dir(sTemp, FileAttribute.Normal) <> ""
                                        Loop

                                        If IsDate(AssesseeDOB) Then
                                            strPassword = ""
                                            PDFPassword = ""

                                            PDFPassword = LCase(strAssesseeName) & CDate(AssesseeDOB).ToString("ddMMyyyy")
                                        End If
                                        Dim newFile As System.IO.FileInfo
                                        newFile = New System.IO.FileInfo(strSavePath)
                                        ' This variant checks that strSavePath exists before
                                        ' reading its length.
                                        If newFile.Exists = True Then
                                            'set length of file in variable FLen
                                            Dim FLen As Long = newFile.Length

                                            If newFile.Length > 0 Then
                                                Reader.Close()
                                                cmdFind = Nothing
                                                Exit For
                                            Else
                                                File.Delete(strSavePath)
                                            End If
                                        End If


                                    ElseIf msg.FindAllAttachments(0).FileName.EndsWith(".zip") Then
                                        ' A zip receipt is saved, unpacked into the AY folder and
                                        ' then removed, as in the other zip handling.
                                        Dim fs As System.IO.FileStream = System.IO.File.OpenWrite(DBPath & "e-Return Ack\AY-" & AY & "\" & FileNamePart(msg.FindAllAttachments(0).FileName))
                                        msg.FindAllAttachments(0).Save(fs)
                                        fs.Close()
                                        Call ZIP.UnZip(DBPath & "e-Return Ack\AY-" & AY & "\" & FileNamePart(msg.FindAllAttachments(0).FileName), DBPath & "e-Return Ack\AY-" & AY & "\", sTemp)
                                        sTemp = DBPath & "e-Return Ack\AY-" & AY & "\" & sTemp

                                        If IsDate(AssesseeDOB) Then
                                            PDFPassword = ""
                                            PDFPassword = LCase(strAssesseeName) & CDate(AssesseeDOB).ToString("ddMMyyyy")
                                        End If
                                        File.Delete(DBPath & "e-Return Ack\AY-" & AY & "\" & FileNamePart(msg.FindAllAttachments(0).FileName))

                                        Dim newFile As System.IO.FileInfo
                                        newFile = New System.IO.FileInfo(strSavePath)
                                        'set length of file in variable FLen
                                        Dim FLen As Long = newFile.Length

                                        If newFile.Length > 0 Then
                                            Reader.Close()
                                            cmdFind = Nothing
                                            Exit For
                                        Else
                                            File.Delete(strSavePath)
                                        End If
                                    ElseIf msg.FindAllAttachments(0).FileName.EndsWith(".dat") Then
                                        ' ".dat" receipts are saved under a ".zip" name and
                                        ' unpacked the same way.
                                        Dim fs As System.IO.FileStream = System.IO.File.OpenWrite(DBPath & "e-Return Ack\AY-" & AY & "\" & FileNamePart(msg.FindAllAttachments(0).FileName.Replace(".dat", ".zip")))
                                        msg.FindAllAttachments(0).Save(fs)
                                        fs.Close()

                                        Call ZIP.UnZip(DBPath & "e-Return Ack\AY-" & AY & "\" & FileNamePart(msg.FindAllAttachments(0).FileName.Replace(".dat", ".zip")), DBPath & "e-Return Ack\AY-" & AY & "\", sTemp)
                                        sTemp = DBPath & "e-Return Ack\AY-" & AY & "\" & sTemp

                                        If IsDate(AssesseeDOB) Then
                                            PDFPassword = ""
                                            PDFPassword = LCase(strAssesseeName) & CDate(AssesseeDOB).ToString("ddMMyyyy")
                                        End If
                                        File.Delete(DBPath & "e-Return Ack\AY-" & AY & "\" & FileNamePart(msg.FindAllAttachments(0).FileName.Replace(".dat", ".zip")))

                                        Dim newFile As System.IO.FileInfo
                                        newFile = New System.IO.FileInfo(strSavePath)
                                        'set length of file in variable FLen
                                        Dim FLen As Long = newFile.Length

                                        If newFile.Length > 0 Then
                                            Reader.Close()
                                            cmdFind = Nothing
                                            Exit For
                                        Else
                                            File.Delete(strSavePath)
                                        End If
                                    End If
                                End If
                            End If
                        End If
                        Reader.Close()
                        cmdFind = Nothing
                    Next
                Else

                    ' Unmatched receipt sender, stored with the raw sixth word as PAN.
                    AssesseeNo = -1
                    strAssesseeName = arr(5)
                    AssesseeDOB = ""
                    strCompany = "Unknown - Not Present In Master"

                    If AY <> "" Then
                        strSql = "Select * From [AssesseeDocumentManager] Where  PAN =@PAN And ReceiptDate =@ReceiptDate And MailType = 'E-Receipt of ITR-V' And AY =@AY"
                    Else
                        strSql = "Select * From [AssesseeDocumentManager] Where  PAN =@PAN And ReceiptDate =@ReceiptDate And MailType = 'E-Receipt of ITR-V' "
                    End If
                    cmdFind = New SqlCommand(strSql, cnTPIT)
                    cmdFind.Parameters.AddWithValue("@PAN", If(strAssesseeName, ""))
                    cmdFind.Parameters.AddWithValue("@ReceiptDate", ITRVDate)
                    cmdFind.Parameters.AddWithValue("@AY", If(AY, ""))
                    Reader = cmdFind.ExecuteReader
                    If Reader.HasRows = False Then
                        strSql = "Insert into [AssesseeDocumentManager] (AssesseeNo,PAN,Assessee_Name,ReceiptDate,MailType,MailSubject,MailRemark,AY,AckNo,ReturnDate) Values (@AssesseeNo,@PAN,@AssesseeName,@ReceiptDate,'E-Receipt of ITR-V',@MailSubject,'',@AY,'','')"
                        cmdTPIT = New SqlCommand(strSql, cnTPIT)
                        cmdTPIT.Parameters.AddWithValue("@AssesseeNo", AssesseeNo)
                        cmdTPIT.Parameters.AddWithValue("@PAN", If(strAssesseeName, ""))
                        cmdTPIT.Parameters.AddWithValue("@AssesseeName", If(strCompany, ""))
                        cmdTPIT.Parameters.AddWithValue("@ReceiptDate", ITRVDate)
                        cmdTPIT.Parameters.AddWithValue("@MailSubject", Subject.ToString())
                        cmdTPIT.Parameters.AddWithValue("@AY", If(AY, ""))
                        cmdTPIT.ExecuteNonQuery()
                        sTemp = ""
                        If msg.FindAllAttachments.Count > 0 Then
                            If Not Directory.Exists(DBPath & "e-Return Ack") Then
                                Directory.CreateDirectory(DBPath & "e-Return Ack")
                            End If
                            If Not Directory.Exists(DBPath & "e-Return Ack\AY-" & AY) Then
                                Directory.CreateDirectory(DBPath & "e-Return Ack\AY-" & AY)
                            End If
                            ' The unmatched receipt attachment is saved unopened under a
                            ' date-suffixed ".pdf" name.
                            sTemp = DBPath & "e-Return Ack\AY-" & AY & "\" & AssesseeNo.ToString & "-Receipt-" & FileNamePart(strAssesseeName) & "-" & ITRVDate & ".pdf"
                            If Dir(sTemp, FileAttribute.Normal) = "" Then
                                Dim fs As System.IO.FileStream = System.IO.File.OpenWrite(sTemp)
                                msg.FindAllAttachments(0).Save(fs)
                                fs.Close()
                            End If
                        End If
                    End If
                    Reader.Close()
                    cmdFind = Nothing

                End If
            ElseIf Left(msg.Headers.Subject.ToUpper.Replace("FW:", "").Trim(), txtITRVReceipt.Trim().Length) = txtITRVReceipt.Trim().ToUpper Or Left(msg.Headers.Subject.ToUpper.Replace("FWD:", "").Trim(), txtITRVReceipt.Trim().Length) = txtITRVReceipt.Trim().ToUpper Then
                Subject = msg.Headers.Subject.ToString.Replace("FW:", "").Trim()
                Subject = Subject.Replace("Fw:", "").Trim()
                Subject = Subject.Replace("Fwd:", "").Trim()
                Subject = Subject.Replace("FWD:", "").Trim()
                Subject = Subject.Replace("[Bulk]", "").Trim()
                Subject = Subject.Replace("[BULK]", "").Trim()
                Subject = Subject.Replace("[Spam]", "").Trim()
                Subject = Subject.Replace("[SPAM]", "").Trim()
                ' Index into the subject where the identifier starts.
                Dim pYear As Int16
                ' The identifier is located by the lowercase "xxxxx" in the subject and taken to
                ' start three characters earlier. A subject without that mask gives IndexOf -1 and
                ' pYear -4, and the Substring below then fails.
                pYear = Subject.IndexOf("xxxxx") - 3
                ' For "ABCxxxxx4F" the uppercased text "ABCXXXXX4F" becomes "ABC%4F".
                strPan = Replace(Subject.Substring(pYear, 10).ToUpper(), "XXXXX", "%")
                ' AY is read as in the "143" branch: the first four of the last seven subject
                ' characters.
                AY = FileNamePart(Right(Subject, 7).Substring(0, 4))
                SubjectBulk = msg.MessagePart.Body
                ITRVDate = msg.Headers.DateSent.ToString("dd-MM-yyyy")

                ' With strPan "ABC%4F", Substring(0, 4) is "ABC%" and Substring(3, 3) is "%4F", so
                ' this filter equals the first-three/last-two filter of the other branches.
                If dtAssessee.Select("PAN Like '" & strPan.Substring(0, 4) & "' And PAN Like '" & strPan.Substring(3, 3) & "'").Length > 0 Then
                    For iRows As Int16 = 0 To dtAssessee.Select("PAN Like '" & strPan.Substring(0, 4) & "' And PAN Like '" & strPan.Substring(3, 3) & "'").Length - 1
                        AssesseeNo = Val(dtAssessee.Select("PAN Like '" & strPan.Substring(0, 4) & "' And PAN Like '" & strPan.Substring(3, 3) & "'")(iRows)("AssesseeNo"))
                        strAssesseeName = dtAssessee.Select("PAN Like '" & strPan.Substring(0, 4) & "' And PAN Like '" & strPan.Substring(3, 3) & "'")(iRows)("PAN")
                        AssesseeDOB = IIf(IsDBNull(dtAssessee.Select("PAN Like '" & strPan.Substring(0, 4) & "' And PAN Like '" & strPan.Substring(3, 3) & "'")(iRows)("DOB")), "", dtAssessee.Select("PAN Like '" & strPan.Substring(0, 4) & "' And PAN Like '" & strPan.Substring(3, 3) & "'")(iRows)("DOB"))
                        strCompany = dtAssessee.Select("PAN Like '" & strPan.Substring(0, 4) & "' And PAN Like '" & strPan.Substring(3, 3) & "'")(iRows)("AssesseeName")
                        If AssesseeDOB = "" Then Continue For
                        If AY <> "" Then
                            ' The duplicate key uses the fixed 'Rectification Order u/s 154' type.
                            strSql = "Select * From [AssesseeDocumentManager] Where  PAN =@PAN And ReceiptDate =@ReceiptDate And MailType = 'Rectification Order u/s 154' And AY =@AY"
                        Else
                            strSql = "Select * From [AssesseeDocumentManager] Where  PAN =@PAN And ReceiptDate =@ReceiptDate And MailType = 'Rectification Order u/s 154'"
                        End If

                        cmdFind = New SqlCommand(strSql, cnTPIT)
                        cmdFind.Parameters.AddWithValue("@PAN", If(strAssesseeName, ""))
                        cmdFind.Parameters.AddWithValue("@ReceiptDate", ITRVDate)
                        cmdFind.Parameters.AddWithValue("@AY", If(AY, ""))
                        Reader = cmdFind.ExecuteReader
                        If Reader.HasRows = False Then
                            Reader.Close()
                            ' AckNo and ReturnDate are stored as empty literals, as for receipts.
                            strSql = "Insert into [AssesseeDocumentManager] (AssesseeNo,PAN,Assessee_Name,ReceiptDate,MailType,MailSubject,MailRemark,AY,AckNo,ReturnDate) Values (@AssesseeNo,@PAN,@AssesseeName,@ReceiptDate,'Rectification Order u/s 154',@MailSubject,'',@AY,'','')"
                            cmdTPIT = New SqlCommand(strSql, cnTPIT)
                            cmdTPIT.Parameters.AddWithValue("@AssesseeNo", AssesseeNo)
                            cmdTPIT.Parameters.AddWithValue("@PAN", If(strAssesseeName, ""))
                            cmdTPIT.Parameters.AddWithValue("@AssesseeName", If(strCompany, ""))
                            cmdTPIT.Parameters.AddWithValue("@ReceiptDate", ITRVDate)
                            cmdTPIT.Parameters.AddWithValue("@MailSubject", Subject.ToString())
                            cmdTPIT.Parameters.AddWithValue("@AY", If(AY, ""))
                            cmdTPIT.ExecuteNonQuery()

                            sTemp = ""
                            If msg.FindAllAttachments.Count > 0 Then
                                ' Rectification files share the Intimation folders with the
                                ' intimation branches.
                                If Not Directory.Exists(DBPath & "Document Manager") Then
                                    Directory.CreateDirectory(DBPath & "Document Manager")
                                End If
                                If Not Directory.Exists(DBPath & "Document Manager\Intimation") Then
                                    Directory.CreateDirectory(DBPath & "Document Manager\Intimation")
                                End If
                                If Not Directory.Exists(DBPath & "Document Manager\Intimation\AY-" & AY) Then
                                    Directory.CreateDirectory(DBPath & "Document Manager\Intimation\AY-" & AY)
                                End If
                                ' "-Intimation154-" names: sTemp ends in AY and strSavePath in the
                                ' receipt date.
                                sTemp = DBPath & "Document Manager\Intimation\AY-" & AY & "\" & AssesseeNo.ToString & "-Intimation154-" & strAssesseeName & "-" & AY & ".pdf"
                                strSavePath = DBPath & "Document Manager\Intimation\AY-" & AY & "\" & AssesseeNo.ToString & "-Intimation154-" & strAssesseeName & "-" & ITRVDate & ".pdf"

                                ' This branch tests the date-suffixed strSavePath, whereas the
                                ' "143" and "245" branches test the AY-suffixed name.
                                If Dir(strSavePath, FileAttribute.Normal) = "" Then
                                    If msg.FindAllAttachments(0).FileName.EndsWith(".pdf") Then
                                        Dim fs As System.IO.FileStream = System.IO.File.OpenWrite(sTemp)
                                        msg.FindAllAttachments(0).Save(fs)
                                        fs.Close()

                                        ' Waits until the written PDF is listed by Dir.
                                        Do Until Dir(sTemp, FileAttribute.Normal) <> ""
                                        Loop

                                        If IsDate(AssesseeDOB) Then
                                            strPassword = ""
                                            PDFPassword = ""
                                            PDFPassword = LCase(strAssesseeName) & CDate(AssesseeDOB).ToString("ddMMyyyy")
                                        End If

                                        Dim newFile As System.IO.FileInfo
                                        newFile = New System.IO.FileInfo(strSavePath)
                                        'set length of file in variable FLen
                                        Dim FLen As Long = newFile.Length

                                        If newFile.Length > 0 Then
                                            Reader.Close()
                                            cmdFind = Nothing
                                            Exit For
                                        Else
                                            File.Delete(strSavePath)
                                        End If
                                    ElseIf msg.FindAllAttachments(0).FileName.EndsWith(".zip") Then
                                        ' A zip rectification order is saved, unpacked and removed
                                        ' in the Intimation AY folder.
                                        Dim fs As System.IO.FileStream = System.IO.File.OpenWrite(DBPath & "Document Manager\Intimation\AY-" & AY & "\" & FileNamePart(msg.FindAllAttachments(0).FileName))
                                        msg.FindAllAttachments(0).Save(fs)
                                        fs.Close()

                                        Call ZIP.UnZip(DBPath & "Document Manager\Intimation\AY-" & AY & "\" & FileNamePart(msg.FindAllAttachments(0).FileName), DBPath & "Document Manager\Intimation\AY-" & AY & "\", sTemp)

                                        sTemp = DBPath & "Document Manager\Intimation\AY-" & AY & "\" & sTemp

                                        If IsDate(AssesseeDOB) Then
                                            PDFPassword = ""
                                            PDFPassword = LCase(strAssesseeName) & CDate(AssesseeDOB).ToString("ddMMyyyy")
                                        End If
                                        File.Delete(DBPath & "Document Manager\Intimation\AY-" & AY & "\" & FileNamePart(msg.FindAllAttachments(0).FileName))

                                        Dim newFile As System.IO.FileInfo
                                        newFile = New System.IO.FileInfo(strSavePath)
                                        'set length of file in variable FLen
                                        Dim FLen As Long = newFile.Length

                                        If newFile.Length > 0 Then
                                            Reader.Close()
                                            cmdFind = Nothing
                                            Exit For
                                        Else
                                            File.Delete(strSavePath)
                                        End If
                                    ElseIf msg.FindAllAttachments(0).FileName.EndsWith(".dat") Then
                                        ' ".dat" attachments are saved under a ".zip" name and
                                        ' unpacked.
                                        Dim fs As System.IO.FileStream = System.IO.File.OpenWrite(DBPath & "Document Manager\Intimation\AY-" & AY & "\" & FileNamePart(msg.FindAllAttachments(0).FileName.Replace(".dat", ".zip")))
                                        msg.FindAllAttachments(0).Save(fs)
                                        fs.Close()

                                        Call ZIP.UnZip(DBPath & "Document Manager\Intimation\AY-" & AY & "\" & FileNamePart(msg.FindAllAttachments(0).FileName.Replace(".dat", ".zip")), DBPath & "Document Manager\Intimation\AY-" & AY & "\", sTemp)

                                        sTemp = DBPath & "Document Manager\Intimation\AY-" & AY & "\" & sTemp

                                        If IsDate(AssesseeDOB) Then
                                            PDFPassword = ""
                                            PDFPassword = LCase(strAssesseeName) & CDate(AssesseeDOB).ToString("ddMMyyyy")
                                        End If
                                        File.Delete(DBPath & "Document Manager\Intimation\AY-" & AY & "\" & FileNamePart(msg.FindAllAttachments(0).FileName.Replace(".dat", ".zip")))

                                        Dim newFile As System.IO.FileInfo
                                        newFile = New System.IO.FileInfo(strSavePath)
                                        'set length of file in variable FLen
                                        Dim FLen As Long = newFile.Length

                                        If newFile.Length > 0 Then
                                            Reader.Close()
                                            cmdFind = Nothing
                                            Exit For
                                        Else
                                            File.Delete(strSavePath)
                                        End If
                                    End If
                                End If
                            End If
                        End If
                        Reader.Close()
                        cmdFind = Nothing
                    Next
                Else

                    ' Unmatched sender for a rectification order, recorded with AssesseeNo -1.
                    AssesseeNo = -1
                    ' The ten characters at pYear are stored uppercased but unreplaced, e.g.
                    ' "ABCXXXXX4F".
                    strAssesseeName = Subject.Substring(pYear, 10).ToUpper()
                    AssesseeDOB = ""
                    strCompany = "Unknown - Not Present In Master"

                    If AY <> "" Then
                        strSql = "Select * From [AssesseeDocumentManager] Where  PAN =@PAN And ReceiptDate =@ReceiptDate And MailType = 'Rectification Order u/s 154' And AY =@AY"
                    Else
                        strSql = "Select * From [AssesseeDocumentManager] Where  PAN =@PAN And ReceiptDate =@ReceiptDate And MailType = 'Rectification Order u/s 154' "
                    End If
                    cmdFind = New SqlCommand(strSql, cnTPIT)
                    cmdFind.Parameters.AddWithValue("@PAN", If(strAssesseeName, ""))
                    cmdFind.Parameters.AddWithValue("@ReceiptDate", ITRVDate)
                    cmdFind.Parameters.AddWithValue("@AY", If(AY, ""))
                    Reader = cmdFind.ExecuteReader
                    If Reader.HasRows = False Then
                        strSql = "Insert into [AssesseeDocumentManager] (AssesseeNo,PAN,Assessee_Name,ReceiptDate,MailType,MailSubject,MailRemark,AY,AckNo,ReturnDate) Values (@AssesseeNo,@PAN,@AssesseeName,@ReceiptDate,'Rectification Order u/s 154',@MailSubject,'',@AY,'','')"
                        cmdTPIT = New SqlCommand(strSql, cnTPIT)
                        cmdTPIT.Parameters.AddWithValue("@AssesseeNo", AssesseeNo)
                        cmdTPIT.Parameters.AddWithValue("@PAN", If(strAssesseeName, ""))
                        cmdTPIT.Parameters.AddWithValue("@AssesseeName", If(strCompany, ""))
                        cmdTPIT.Parameters.AddWithValue("@ReceiptDate", ITRVDate)
                        cmdTPIT.Parameters.AddWithValue("@MailSubject", Subject.ToString())
                        cmdTPIT.Parameters.AddWithValue("@AY", If(AY, ""))
                        cmdTPIT.ExecuteNonQuery()
                        sTemp = ""
                        If msg.FindAllAttachments.Count > 0 Then
                            If Not Directory.Exists(DBPath & "Document Manager") Then
                                Directory.CreateDirectory(DBPath & "Document Manager")
                            End If
                            If Not Directory.Exists(DBPath & "Document Manager\Intimation") Then
                                Directory.CreateDirectory(DBPath & "Document Manager\Intimation")
                            End If
                            If Not Directory.Exists(DBPath & "Document Manager\Intimation\AY-" & AY) Then
                                Directory.CreateDirectory(DBPath & "Document Manager\Intimation\AY-" & AY)
                            End If
                            ' Both names are built from the sanitized PAN text, but only the
                            ' AY-suffixed sTemp is checked and written.
                            sTemp = DBPath & "Document Manager\Intimation\AY-" & AY & "\" & AssesseeNo.ToString & "-Intimation154-" & FileNamePart(strAssesseeName) & "-" & AY & ".pdf"
                            strSavePath = DBPath & "Document Manager\Intimation\AY-" & AY & "\" & AssesseeNo.ToString & "-Intimation154-" & FileNamePart(strAssesseeName) & "-" & ITRVDate & ".pdf"

                            If Dir(sTemp, FileAttribute.Normal) = "" Then
                                Dim fs As System.IO.FileStream = System.IO.File.OpenWrite(sTemp)
                                msg.FindAllAttachments(0).Save(fs)
                                fs.Close()
                            End If
                        End If
                    End If
                    Reader.Close()
                    cmdFind = Nothing
                End If
            Else
                ' Fallback for any subject no earlier branch took. InStr returns a non-zero
                ' position, read as True, when the uppercased subject contains "PAN". The Then and
                ' Else parts both file the mail as 'Others' through the same steps.
                If InStr(msg.Headers.Subject.ToUpper.Replace("FW:", "").Trim(), "PAN") Then
                    Subject = msg.Headers.Subject.ToString.Replace("FW:", "").Trim()
                    Subject = Subject.Replace("Fw:", "").Trim()
                    Subject = Subject.Replace("FWD:", "").Trim()
                    Subject = Subject.Replace("Fwd:", "").Trim()
                    Subject = Subject.Replace("[Bulk]", "").Trim()
                    Subject = Subject.Replace("[BULK]", "").Trim()
                    Subject = Subject.Replace("[Spam]", "").Trim()
                    Subject = Subject.Replace("[SPAM]", "").Trim()

                    ' Takes the 11 characters after "PAN": InStr is 1-based, so InStr + 2 is the
                    ' 0-based index just past "PAN". For "PAN ABCxxxxx4F" that gives "
                    ' ABCxxxxx4F", which is trimmed, uppercased and turned into "ABC%4F".
                    strPan = Replace(Subject.Substring(InStr(Subject, "PAN") + 2, 11).Trim().ToUpper(), "XXXXX", "%")
                    ' In the 'Others' handling the AY is read from the text body.
                    SubjectBulk = MailRemark
                    ' InStr + 14 is the 0-based index of the final space of "Assessment Year ", so
                    ' the five characters read are that space and the next four: "Assessment Year
                    ' YYYY-YY" gives " YYYY", trimmed to "YYYY".
                    AY = SubjectBulk.Substring(InStr(SubjectBulk, "Assessment Year ") + 14, 5).Trim()
                    ' Colons and dashes are dropped before the numeric test below.
                    AY = AY.Replace(":", "")
                    AY = AY.Replace("-", "")

                    ' If the first read is not numeric (including when "Assessment Year " is
                    ' absent and InStr returns 0), the value is read again after "Year ".
                    If Not IsNumeric(AY) Then
                        ' InStr + 3 is again the index of the space after "Year", so "Year YYYY"
                        ' gives "YYYY".
                        AY = SubjectBulk.Substring(InStr(SubjectBulk, "Year ") + 3, 5).Trim()
                        AY = AY.Replace(":", "")
                        AY = AY.Replace("-", "")
                    End If

                    ' A value that is still not numeric is replaced by a fixed placeholder text,
                    ' which then names the AY folder and fills the AY column.
                    If Not IsNumeric(AY) Then AY = "Unkonwn"
                    ITRVDate = msg.Headers.DateSent.ToString("dd-MM-yyyy")

                    ' Filters on the first three and last two characters; Right is used because
                    ' the pattern length depends on what followed "PAN".
                    If dtAssessee.Select("PAN Like '" & strPan.Substring(0, 3) & "%' And PAN Like '%" & Right(strPan, 2) & "'").Length > 0 Then
                        For iRows As Integer = 0 To dtAssessee.Select("PAN Like '" & strPan.Substring(0, 3) & "%' And PAN Like '%" & Right(strPan, 2) & "'").Length - 1
                            AssesseeNo = Val(dtAssessee.Select("PAN Like '" & strPan.Substring(0, 3) & "%' And PAN Like '%" & Right(strPan, 2) & "'")(iRows)("AssesseeNo"))
                            strAssesseeName = dtAssessee.Select("PAN Like '" & strPan.Substring(0, 3) & "%' And PAN Like '%" & Right(strPan, 2) & "'")(iRows)("PAN")
                            AssesseeDOB = IIf(IsDBNull(dtAssessee.Select("PAN Like '" & strPan.Substring(0, 3) & "%' And PAN Like '%" & Right(strPan, 2) & "'")(iRows)("DOB")), "", dtAssessee.Select("PAN Like '" & strPan.Substring(0, 3) & "%' And PAN Like '%" & Right(strPan, 2) & "'")(iRows)("DOB"))
                            strCompany = dtAssessee.Select("PAN Like '" & strPan.Substring(0, 3) & "%' And PAN Like '%" & Right(strPan, 2) & "'")(iRows)("AssesseeName")
                            If AssesseeDOB = "" Then Continue For
                            If AY <> "" Then
                                ' The duplicate key uses the fixed 'Others' type.
                                strSql = "Select * From [AssesseeDocumentManager] Where  PAN =@PAN And ReceiptDate =@ReceiptDate And MailType ='Others' And AY =@AY"
                            Else
                                strSql = "Select * From [AssesseeDocumentManager] Where  PAN =@PAN And ReceiptDate =@ReceiptDate And MailType ='Others'"
                            End If
                            cmdFind = New SqlCommand(strSql, cnTPIT)
                            cmdFind.Parameters.AddWithValue("@PAN", If(strAssesseeName, ""))
                            cmdFind.Parameters.AddWithValue("@ReceiptDate", ITRVDate)
                            cmdFind.Parameters.AddWithValue("@AY", If(AY, ""))
                            Reader = cmdFind.ExecuteReader
                            If Reader.HasRows = False Then
                                ' AckNo and ReturnDate are empty literals for 'Others' rows.
                                strSql = "Insert into [AssesseeDocumentManager] (AssesseeNo,PAN,Assessee_Name,ReceiptDate,MailType,MailSubject,MailRemark,AY,AckNo,ReturnDate) Values (@AssesseeNo,@PAN,@AssesseeName,@ReceiptDate,'Others',@MailSubject,'',@AY,'','')"
                                cmdTPIT = New SqlCommand(strSql, cnTPIT)
                                cmdTPIT.Parameters.AddWithValue("@AssesseeNo", AssesseeNo)
                                cmdTPIT.Parameters.AddWithValue("@PAN", If(strAssesseeName, ""))
                                cmdTPIT.Parameters.AddWithValue("@AssesseeName", If(strCompany, ""))
                                cmdTPIT.Parameters.AddWithValue("@ReceiptDate", ITRVDate)
                                cmdTPIT.Parameters.AddWithValue("@MailSubject", Subject.ToString())
                                cmdTPIT.Parameters.AddWithValue("@AY", If(AY, ""))
                                cmdTPIT.ExecuteNonQuery()
                                sTemp = ""
                                ' 'Others' files go to DBPath\Document Manager\Others\AY-<AY>.
                                If msg.FindAllAttachments.Count > 0 Then
                                    If Not Directory.Exists(DBPath & "Document Manager") Then
                                        Directory.CreateDirectory(DBPath & "Document Manager")
                                    End If
                                    If Not Directory.Exists(DBPath & "Document Manager\Others") Then
                                        Directory.CreateDirectory(DBPath & "Document Manager\Others")
                                    End If
                                    If Not Directory.Exists(DBPath & "Document Manager\Others\AY-" & AY) Then
                                        Directory.CreateDirectory(DBPath & "Document Manager\Others\AY-" & AY)
                                    End If
                                    ' sTemp ends in "-Others-<PAN>.pdf"; strSavePath adds the
                                    ' receipt date.
                                    sTemp = DBPath & "Document Manager\Others\AY-" & AY & "\" & AssesseeNo.ToString & "-Others-" & strAssesseeName & ".pdf"
                                    strSavePath = DBPath & "Document Manager\Others\AY-" & AY & "\" & AssesseeNo.ToString & "-Others-" & strAssesseeName & "-" & ITRVDate & ".pdf"
                                    ' The date-suffixed name decides whether the attachment is
                                    ' written.
                                    If Dir(strSavePath, FileAttribute.Normal) = "" Then
                                        ' Whatever its type, the attachment is written under the
                                        ' ".pdf" name in sTemp; the 'Others' handling never
                                        ' unzips.
                                        Dim fs As System.IO.FileStream = System.IO.File.OpenWrite(sTemp)
                                        msg.FindAllAttachments(0).Save(fs)
                                        fs.Close()

                                        If IsDate(AssesseeDOB) Then
                                            PDFPassword = ""
                                            PDFPassword = LCase(strAssesseeName) & CDate(AssesseeDOB).ToString("ddMMyyyy")
                                        End If

                                        Dim newFile As System.IO.FileInfo
                                        newFile = New System.IO.FileInfo(strSavePath)
                                        'set length of file in variable FLen
                                        Dim FLen As Long = newFile.Length

                                        ' A non-empty file at strSavePath ends the loop over
                                        ' matching master rows.
                                        If newFile.Length > 0 Then
                                            Reader.Close()
                                            cmdFind = Nothing
                                            Exit For
                                        Else
                                            File.Delete(strSavePath)
                                        End If
                                    End If
                                End If
                            End If
                            Reader.Close()
                            cmdFind = Nothing
                        Next
                    Else
                        ' Unmatched sender in the 'Others' handling, recorded with AssesseeNo -1.
                        AssesseeNo = -1
                        ' The 11-character chunk after "PAN" is trimmed but neither uppercased nor
                        ' masked, e.g. "ABCxxxxx4F".
                        strAssesseeName = Subject.Substring(InStr(Subject, "PAN") + 2, 11).Trim()
                        AssesseeDOB = ""
                        strCompany = "Unknown - Not Present In Master"
                        If AY <> "" Then
                            strSql = "Select * From [AssesseeDocumentManager] Where  PAN =@PAN And ReceiptDate =@ReceiptDate And MailType ='Others' And AY =@AY"
                        Else
                            strSql = "Select * From [AssesseeDocumentManager] Where  PAN =@PAN And ReceiptDate =@ReceiptDate And MailType ='Others'"
                        End If
                        cmdFind = New SqlCommand(strSql, cnTPIT)
                        cmdFind.Parameters.AddWithValue("@PAN", If(strAssesseeName, ""))
                        cmdFind.Parameters.AddWithValue("@ReceiptDate", ITRVDate)
                        cmdFind.Parameters.AddWithValue("@AY", If(AY, ""))
                        Reader = cmdFind.ExecuteReader
                        If Reader.HasRows = False Then
                            Reader.Close()
                            strSql = "Insert into [AssesseeDocumentManager] (AssesseeNo,PAN,Assessee_Name,ReceiptDate,MailType,MailSubject,MailRemark,AY,AckNo,ReturnDate) Values (@AssesseeNo,@PAN,@AssesseeName,@ReceiptDate,'Others',@MailSubject,'',@AY,'','')"
                            cmdTPIT = New SqlCommand(strSql, cnTPIT)
                            cmdTPIT.Parameters.AddWithValue("@AssesseeNo", AssesseeNo)
                            cmdTPIT.Parameters.AddWithValue("@PAN", If(strAssesseeName, ""))
                            cmdTPIT.Parameters.AddWithValue("@AssesseeName", If(strCompany, ""))
                            cmdTPIT.Parameters.AddWithValue("@ReceiptDate", ITRVDate)
                            cmdTPIT.Parameters.AddWithValue("@MailSubject", Subject.ToString())
                            cmdTPIT.Parameters.AddWithValue("@AY", If(AY, ""))
                            cmdTPIT.ExecuteNonQuery()
                            sTemp = ""
                            If msg.FindAllAttachments.Count > 0 Then
                                If Not Directory.Exists(DBPath & "Document Manager") Then
                                    Directory.CreateDirectory(DBPath & "Document Manager")
                                End If
                                If Not Directory.Exists(DBPath & "Document Manager\Others") Then
                                    Directory.CreateDirectory(DBPath & "Document Manager\Others")
                                End If
                                If Not Directory.Exists(DBPath & "Document Manager\Others\AY-" & AY) Then
                                    Directory.CreateDirectory(DBPath & "Document Manager\Others\AY-" & AY)
                                End If
                                ' The sanitized, date-suffixed name is both the presence check and
                                ' the write target.
                                sTemp = DBPath & "Document Manager\Others\AY-" & AY & "\" & AssesseeNo.ToString & "-Others-" & FileNamePart(strAssesseeName) & "-" & ITRVDate & ".pdf"
                                If Dir(sTemp, FileAttribute.Normal) = "" Then
                                    Dim fs As System.IO.FileStream = System.IO.File.OpenWrite(sTemp)
                                    msg.FindAllAttachments(0).Save(fs)
                                    fs.Close()
                                End If
                            End If
                        End If
                        Reader.Close()
                        cmdFind = Nothing
                    End If
                Else
                    ' Subjects without "PAN" go through the same steps as the part above.
                    Subject = msg.Headers.Subject.ToString.Replace("FW:", "").Trim()
                    Subject = Subject.Replace("Fw:", "").Trim()
                    Subject = Subject.Replace("FWD:", "").Trim()
                    Subject = Subject.Replace("Fwd:", "").Trim()
                    Subject = Subject.Replace("[Bulk]", "").Trim()
                    Subject = Subject.Replace("[BULK]", "").Trim()
                    Subject = Subject.Replace("[Spam]", "").Trim()
                    Subject = Subject.Replace("[SPAM]", "").Trim()

                    ' With no "PAN" in the subject InStr returns 0, so the 11 characters read
                    ' start at index 2 of the subject.
                    strPan = Replace(Subject.Substring(InStr(Subject, "PAN") + 2, 11).Trim().ToUpper(), "XXXXX", "%")
                    SubjectBulk = MailRemark
                    ' AY is read from the body exactly as in the part above, with the same "Year "
                    ' fallback and placeholder.
                    AY = SubjectBulk.Substring(InStr(SubjectBulk, "Assessment Year ") + 14, 5).Trim()
                    AY = AY.Replace(":", "")
                    AY = AY.Replace("-", "")

                    If Not IsNumeric(AY) Then
                        AY = SubjectBulk.Substring(InStr(SubjectBulk, "Year ") + 3, 5).Trim()
                        AY = AY.Replace(":", "")
                        AY = AY.Replace("-", "")
                    End If

                    If Not IsNumeric(AY) Then AY = "Unkonwn"
                    ITRVDate = msg.Headers.DateSent.ToString("dd-MM-yyyy")

                    ' The same first-three/last-two filter built from strPan.
                    If dtAssessee.Select("PAN Like '" & strPan.Substring(0, 3) & "%' And PAN Like '%" & Right(strPan, 2) & "'").Length > 0 Then
                        For iRows As Integer = 0 To dtAssessee.Select("PAN Like '" & strPan.Substring(0, 3) & "%' And PAN Like '%" & Right(strPan, 2) & "'").Length - 1
                            AssesseeNo = Val(dtAssessee.Select("PAN Like '" & strPan.Substring(0, 3) & "%' And PAN Like '%" & Right(strPan, 2) & "'")(iRows)("AssesseeNo"))
                            strAssesseeName = dtAssessee.Select("PAN Like '" & strPan.Substring(0, 3) & "%' And PAN Like '%" & Right(strPan, 2) & "'")(iRows)("PAN")
                            AssesseeDOB = IIf(IsDBNull(dtAssessee.Select("PAN Like '" & strPan.Substring(0, 3) & "%' And PAN Like '%" & Right(strPan, 2) & "'")(iRows)("DOB")), "", dtAssessee.Select("PAN Like '" & strPan.Substring(0, 3) & "%' And PAN Like '%" & Right(strPan, 2) & "'")(iRows)("DOB"))
                            strCompany = dtAssessee.Select("PAN Like '" & strPan.Substring(0, 3) & "%' And PAN Like '%" & Right(strPan, 2) & "'")(iRows)("AssesseeName")
                            If AssesseeDOB = "" Then Continue For
                            If AY <> "" Then
                                strSql = "Select * From [AssesseeDocumentManager] Where  PAN =@PAN And ReceiptDate =@ReceiptDate And MailType ='Others' And AY =@AY"
                            Else
                                strSql = "Select * From [AssesseeDocumentManager] Where  PAN =@PAN And ReceiptDate =@ReceiptDate And MailType ='Others'"
                            End If
                            cmdFind = New SqlCommand(strSql, cnTPIT)
                            cmdFind.Parameters.AddWithValue("@PAN", If(strAssesseeName, ""))
                            cmdFind.Parameters.AddWithValue("@ReceiptDate", ITRVDate)
                            cmdFind.Parameters.AddWithValue("@AY", If(AY, ""))
                            Reader = cmdFind.ExecuteReader
                            If Reader.HasRows = False Then
                                strSql = "Insert into [AssesseeDocumentManager] (AssesseeNo,PAN,Assessee_Name,ReceiptDate,MailType,MailSubject,MailRemark,AY,AckNo,ReturnDate) Values (@AssesseeNo,@PAN,@AssesseeName,@ReceiptDate,'Others',@MailSubject,'',@AY,'','')"
                                cmdTPIT = New SqlCommand(strSql, cnTPIT)
                                cmdTPIT.Parameters.AddWithValue("@AssesseeNo", AssesseeNo)
                                cmdTPIT.Parameters.AddWithValue("@PAN", If(strAssesseeName, ""))
                                cmdTPIT.Parameters.AddWithValue("@AssesseeName", If(strCompany, ""))
                                cmdTPIT.Parameters.AddWithValue("@ReceiptDate", ITRVDate)
                                cmdTPIT.Parameters.AddWithValue("@MailSubject", Subject.ToString())
                                cmdTPIT.Parameters.AddWithValue("@AY", If(AY, ""))
                                cmdTPIT.ExecuteNonQuery()
                                sTemp = ""
                                If msg.FindAllAttachments.Count > 0 Then
                                    If Not Directory.Exists(DBPath & "Document Manager") Then
                                        Directory.CreateDirectory(DBPath & "Document Manager")
                                    End If
                                    If Not Directory.Exists(DBPath & "Document Manager\Others") Then
                                        Directory.CreateDirectory(DBPath & "Document Manager\Others")
                                    End If
                                    If Not Directory.Exists(DBPath & "Document Manager\Others\AY-" & AY) Then
                                        Directory.CreateDirectory(DBPath & "Document Manager\Others\AY-" & AY)
                                    End If
                                    ' Same "-Others-" name pair as the part above.
                                    sTemp = DBPath & "Document Manager\Others\AY-" & AY & "\" & AssesseeNo.ToString & "-Others-" & strAssesseeName & ".pdf"
                                    strSavePath = DBPath & "Document Manager\Others\AY-" & AY & "\" & AssesseeNo.ToString & "-Others-" & strAssesseeName & "-" & ITRVDate & ".pdf"
                                    If Dir(strSavePath, FileAttribute.Normal) = "" Then
                                        Dim fs As System.IO.FileStream = System.IO.File.OpenWrite(sTemp)
                                        msg.FindAllAttachments(0).Save(fs)
                                        fs.Close()

                                        If IsDate(AssesseeDOB) Then
                                            PDFPassword = ""
                                            PDFPassword = LCase(strAssesseeName) & CDate(AssesseeDOB).ToString("ddMMyyyy")
                                        End If

                                        Dim newFile As System.IO.FileInfo
                                        newFile = New System.IO.FileInfo(strSavePath)
                                        'set length of file in variable FLen
                                        Dim FLen As Long = newFile.Length

                                        If newFile.Length > 0 Then
                                            Reader.Close()
                                            cmdFind = Nothing
                                            Exit For
                                        Else
                                            File.Delete(strSavePath)
                                        End If
                                    End If
                                End If
                            End If
                            Reader.Close()
                            cmdFind = Nothing
                        Next
                    Else
                        ' Unmatched sender, recorded with AssesseeNo -1 and the trimmed
                        ' 11-character chunk as PAN.
                        AssesseeNo = -1
                        strAssesseeName = Subject.Substring(InStr(Subject, "PAN") + 2, 11).Trim()
                        AssesseeDOB = ""
                        strCompany = "Unknown - Not Present In Master"
                        If AY <> "" Then
                            strSql = "Select * From [AssesseeDocumentManager] Where  PAN =@PAN And ReceiptDate =@ReceiptDate And MailType ='Others' And AY =@AY"
                        Else
                            strSql = "Select * From [AssesseeDocumentManager] Where  PAN =@PAN And ReceiptDate =@ReceiptDate And MailType ='Others'"
                        End If
                        cmdFind = New SqlCommand(strSql, cnTPIT)
                        cmdFind.Parameters.AddWithValue("@PAN", If(strAssesseeName, ""))
                        cmdFind.Parameters.AddWithValue("@ReceiptDate", ITRVDate)
                        cmdFind.Parameters.AddWithValue("@AY", If(AY, ""))
                        Reader = cmdFind.ExecuteReader
                        If Reader.HasRows = False Then
                            Reader.Close()
                            strSql = "Insert into [AssesseeDocumentManager] (AssesseeNo,PAN,Assessee_Name,ReceiptDate,MailType,MailSubject,MailRemark,AY,AckNo,ReturnDate) Values (@AssesseeNo,@PAN,@AssesseeName,@ReceiptDate,'Others',@MailSubject,'',@AY,'','')"
                            cmdTPIT = New SqlCommand(strSql, cnTPIT)
                            cmdTPIT.Parameters.AddWithValue("@AssesseeNo", AssesseeNo)
                            cmdTPIT.Parameters.AddWithValue("@PAN", If(strAssesseeName, ""))
                            cmdTPIT.Parameters.AddWithValue("@AssesseeName", If(strCompany, ""))
                            cmdTPIT.Parameters.AddWithValue("@ReceiptDate", ITRVDate)
                            cmdTPIT.Parameters.AddWithValue("@MailSubject", Subject.ToString())
                            cmdTPIT.Parameters.AddWithValue("@AY", If(AY, ""))
                            cmdTPIT.ExecuteNonQuery()
                            sTemp = ""
                            If msg.FindAllAttachments.Count > 0 Then
                                If Not Directory.Exists(DBPath & "Document Manager") Then
                                    Directory.CreateDirectory(DBPath & "Document Manager")
                                End If
                                If Not Directory.Exists(DBPath & "Document Manager\Others") Then
                                    Directory.CreateDirectory(DBPath & "Document Manager\Others")
                                End If
                                If Not Directory.Exists(DBPath & "Document Manager\Others\AY-" & AY) Then
                                    Directory.CreateDirectory(DBPath & "Document Manager\Others\AY-" & AY)
                                End If
                                ' Saved under the sanitized, date-suffixed ".pdf" name when not
                                ' already present.
                                sTemp = DBPath & "Document Manager\Others\AY-" & AY & "\" & AssesseeNo.ToString & "-Others-" & FileNamePart(strAssesseeName) & "-" & ITRVDate & ".pdf"
                                If Dir(sTemp, FileAttribute.Normal) = "" Then
                                    Dim fs As System.IO.FileStream = System.IO.File.OpenWrite(sTemp)
                                    msg.FindAllAttachments(0).Save(fs)
                                    fs.Close()
                                End If
                            End If
                        End If
                        ' Closing the reader here leaves cnTPIT free for the next message.
                        Reader.Close()
                        cmdFind = Nothing
                    End If
                End If
            End If


        End If


    End Sub

    ''' <summary>
    ''' Makes a string usable as a single file or folder name. Each character listed by
    ''' Path.GetInvalidFileNameChars becomes "_", so "YYYY/YY" turns into "YYYY_YY" and a path
    ''' separator cannot add a folder level. It is applied to AY values, attachment names and PAN
    ''' text taken from mail.
    ''' </summary>
    Private Function FileNamePart(ByVal value As String) As String
        ' Nothing comes back unchanged; when concatenated with & it contributes an empty piece to
        ' the path.
        If value Is Nothing Then Return value
        For Each c As Char In Path.GetInvalidFileNameChars()
            value = value.Replace(c, "_"c)
        Next
        ' "." and ".." survive the loop because dots are valid characters, but as whole names they
        ' mean the current and parent folder, so they become "_".
        If value = "." OrElse value = ".." Then value = "_"
        ' Any other text, including an empty string, is returned with only the invalid characters
        ' replaced.
        Return value
    End Function

End Class
