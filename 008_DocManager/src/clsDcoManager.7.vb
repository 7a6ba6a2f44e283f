' Files one Outlook mail item into the AssesseeDocumentManager table and into a folder tree under
' DBPath. CheckIntimationAndAcknowledgement picks a mail type from the cleaned subject, or, as a
' last resort, from the sender and the attachment name. It then pulls a masked PAN and an AY value
' out of the subject, body or attachment name and turns the PAN into a filter over the in-memory
' dtAssessee table. For each candidate row it queries cnTPIT for an existing record with the same
' PAN, receipt date, mail type and, when known, AY, and inserts one if none exists. It then writes
' the first attachment into a per-type, per-AY folder, unzipping ZIP and .dat files, and stops at
' the first candidate whose dated output file has content. It depends on state prepared elsewhere:
' an open cnTPIT, a loaded dtAssessee, DBPath, mskSearchDate, the txtIntimation, txtITRV and
' txtITRVReceipt texts, and the strSql variable declared outside this method.
Imports System.Data.SqlClient
Imports System.IO
Imports Microsoft.Office.Interop


Partial Public Class clsDcoManager


    ''' <summary>
    ''' Branches are tested in a fixed order and only the first match runs, so an early, broad test
    ''' claims mails that a later branch would also accept. For example, a subject containing both
    ''' "143" and "245" is filed only as the first type, and any subject with "PAN" that misses the
    ''' earlier patterns ends up as 'Others'. Every branch follows the same order: parse the mail,
    ''' match candidates, check for an existing row, insert, then save files. The database row is
    ''' therefore always written before any file is attempted.
    ''' </summary>
    Private Sub CheckIntimationAndAcknowledgement(ByVal oMailItem As Outlook.MailItem)

        ' Under Resume Next, a statement that raises is skipped and execution carries on with the
        ' next statement. Examples are Substring on a subject that is too short, FileInfo.Length
        ' on a file that does not exist, or SaveAsFile on a path that cannot be written. Variables
        ' that statement would have set keep their previous values, and no exception ever reaches
        ' the caller.
        On Error Resume Next
        ' Every call blocks the calling thread for 500 ms before any property of the item is read.
        ' Filing 120 mails therefore costs at least 60 seconds of sleep on top of the real work.
        Threading.Thread.Sleep(500)
        Dim lngAssesseeNo As Long
        ' Declared as Object, so members called on it directly, such as Substring in the later
        ' branches, are bound at run time. Most branches call ToString first and work on the
        ' resulting String.
        Dim strBODY As Object
        Dim cmdSqlInsert As New SqlCommand
        Dim cmdSql As New SqlCommand
        ' One reader variable serves every branch. An open SqlDataReader occupies cnTPIT, so each
        ' path closes it before the insert command runs and again at the end of each candidate
        ' pass.
        Dim drAssessee As SqlDataReader
        ' strAckDate carries the value bound to @AY and used as the suffix of the "AY-" folder.
        ' strPdfInti is the first file written or extracted. strpdf143 is the dated output name
        ' whose size decides success in every branch, not only the 143 branch.
        Dim strMainSubject, strAckNo, strBodyCode, strPan, strAckDate, strDOB, strPdfInti, strpdf143 As String
        Dim strSubjects() As String
        Dim strName, strPanNo As String
        ' Reset to an empty string before each call that receives it; no branch assigns it any
        ' other value.
        Dim strPassword As String = ""
        ' strDOBDDMMYYY is built as the lower-cased PAN followed by the DOB in ddMMyyyy form.
        ' strReturnDate is dd/MM/yyyy text stored in the ReturnDate column by the acknowledgement
        ' branches.
        Dim strDOBDDMMYYY, strReceiptDate, strReturnDate As String
        Dim intAttachment As Integer

        ' Attachment indexes in the Outlook object model start at 1, so the loop runs from 1 to
        ' Count and does nothing for an item without attachments.
        For intAttachment = 1 To oMailItem.Attachments.Count
            ' A file name that differs from its own GetFileName result contains directory parts:
            ' for "sub\notice.pdf" GetFileName returns "notice.pdf". The whole item is then
            ' skipped before any row or file is written. Later code joins attachment names
            ' directly onto folder paths for SaveAsFile.
            If oMailItem.Attachments(intAttachment).FileName <> Path.GetFileName(oMailItem.Attachments(intAttachment).FileName) Then
                Exit Sub
            End If
        Next

        ' Only items received after the date in mskSearchDate are handled, and CDate converts that
        ' value under the current culture. The subject test compares a String with Nothing, which
        ' VB treats as equal to "", so an empty subject is skipped as well.
        If oMailItem.ReceivedTime > CDate(mskSearchDate) And oMailItem.Subject <> Nothing Then
            ' String.Replace is case-sensitive, so only the exact spellings listed are stripped.
            ' "FW:" is removed wherever it occurs, not only at the start, and Trim after each step
            ' drops the spaces the removal leaves behind.
            strMainSubject = oMailItem.Subject.ToString.Replace("FW:", "").Trim
            strMainSubject = strMainSubject.Replace("FWD:", "").Trim
            strMainSubject = strMainSubject.Replace("Fw:", "").Trim
            strMainSubject = strMainSubject.Replace("Fwd:", "").Trim
            strMainSubject = strMainSubject.Replace("[Bulk]", "").Trim
            strMainSubject = strMainSubject.Replace("[BULK]", "").Trim
            strMainSubject = strMainSubject.Replace("[Spam]", "").Trim
            strMainSubject = strMainSubject.Replace("[SPAM]", "").Trim

            'Check For Intimation U/S 143
            If Left(strMainSubject.ToUpper.Trim, txtIntimation.Trim.Length) = txtIntimation.Trim.ToUpper Or strMainSubject.Contains("143") = True Then
                ' Reached when the cleaned, upper-cased subject begins with the trimmed
                ' txtIntimation text, or when the subject contains "143" anywhere. The second test
                ' is not anchored, so "143" inside any longer number in the subject also routes
                ' the mail here.
                Dim I As Integer
                Dim strAssesseesearch As String
                Dim cmdInsert As SqlCommand
                Dim fin1 As IO.FileInfo
                Dim lFin1 As Long
                Dim fin2 As IO.FileInfo
                Dim lFin2 As Long
                Dim fin3 As IO.FileInfo
                Dim lFin3 As Long
                Dim fin4 As IO.FileInfo
                Dim lFin4 As Long
                Dim fin5 As IO.FileInfo
                Dim lFin5 As Long
                Dim fin6 As IO.FileInfo
                Dim lFin6 As Long

                strMainSubject = oMailItem.Subject.ToString.Replace("FW:", "").Trim
                strMainSubject = strMainSubject.Replace("FWD:", "").Trim
                strMainSubject = strMainSubject.Replace("Fw:", "").Trim
                strMainSubject = strMainSubject.Replace("Fwd:", "").Trim
                strMainSubject = strMainSubject.Replace("[Bulk]", "").Trim
                strMainSubject = strMainSubject.Replace("[BULK]", "").Trim
                strMainSubject = strMainSubject.Replace("[Spam]", "").Trim
                strMainSubject = strMainSubject.Replace("[SPAM]", "").Trim
                ' Split on a single space keeps empty tokens where there are doubled spaces. The
                ' fixed index 5 used next therefore assumes single spacing, and an extra space
                ' earlier in the subject moves the masked PAN to another token.
                strSubjects = Split(strMainSubject, " ")

                ' The sixth word is taken as the masked PAN and its five-X run collapsed to "%": a
                ' token "ABCXXXXX9Z" becomes "ABC%9Z". ToUpper runs first, so a lower-case mask in
                ' the subject is caught too.
                strPan = Replace(strSubjects(5).ToUpper, "XXXXX", "%")
                ' Takes the last seven characters of the cleaned subject and keeps the first four;
                ' a subject ending in "2023-24" yields "2023". Any trailing punctuation shifts the
                ' slice, so a subject ending "2023-24)" yields "023-".
                strAckDate = Right(strMainSubject, 7).Substring(0, 4)
                ' The body text is kept for the name test on candidates and for nothing else in
                ' this branch's matching.
                strBODY = oMailItem.Body
                strBodyCode = strBODY.ToString.Substring(5, 6)
                ' The receipt date is stored and matched as dd-MM-yyyy text, not as a date value.
                ' The existence query therefore compares strings, and a row stored with any other
                ' layout would not be found.
                strReceiptDate = oMailItem.ReceivedTime.ToString("dd-MM-yyyy")

                ' The first three characters and the two after the wildcard become two Like
                ' conditions. For "ABC%9Z" the filter is "PAN Like 'ABC%' And PAN Like '%9Z'",
                ' which matches every PAN starting ABC and ending 9Z, so several assessees can be
                ' candidates for one mail.
                strAssesseesearch = "PAN Like '" & strPan.Substring(0, 3) & "%' And PAN Like '%" & strPan.Substring(4, 2) & "'"
                If dtAssessee.Select(strAssesseesearch).Length > 0 Then
                    For I = 0 To dtAssessee.Select(strAssesseesearch).Length - 1
                        ' Val reads the leading digits of the text and gives 0 for a non-numeric
                        ' value, so a bad AssesseeNo appears as 0 in the inserted row and in the
                        ' file names.
                        lngAssesseeNo = Val(dtAssessee.Select(strAssesseesearch)(I)("AssesseeNo").ToString)
                        strPanNo = dtAssessee.Select(strAssesseesearch)(I)("PAN").ToString
                        strDOB = dtAssessee.Select(strAssesseesearch)(I)("DOB").ToString
                        strName = dtAssessee.Select(strAssesseesearch)(I)("AssesseeName").ToString
                        ' The name test applies only when more than one row matched; a single
                        ' candidate is accepted without it. With several candidates, a row
                        ' survives only if the upper-cased body contains the first five characters
                        ' of its name: for a name "SAMPLENAME" the body must contain "SAMPL".
                        If strName.Length > 5 And dtAssessee.Select(strAssesseesearch).Length > 1 Then
                            If strBODY.ToString.ToUpper.Contains(strName.Substring(0, 5).ToUpper) = False Then
                                Continue For
                            End If
                        End If
                        ' Candidates without a DOB are skipped. If every candidate lacks a DOB,
                        ' the mail leaves no row and no file.
                        If strDOB = "" Then
                            Continue For
                        End If
                        ' When an AY value was parsed it becomes part of the lookup key, so one
                        ' PAN, receipt date and mail type under two AY values gives two rows. With
                        ' an empty value the AY column is not part of the match.
                        If strAckDate <> "" Then
                            strSql = "Select * From [AssesseeDocumentManager] Where PAN =@PAN And ReceiptDate =@ReceiptDate And MailType =@MailType And AY =@AY"
                        Else
                            strSql = "Select * From [AssesseeDocumentManager] Where PAN =@PAN And ReceiptDate =@ReceiptDate And MailType =@MailType"
                        End If
                        ' A fresh command is created on cnTPIT for each candidate. The connection
                        ' must already be open, since nothing in this method opens it.
                        cmdSql = New SqlCommand(strSql, cnTPIT)
                        cmdSql.Parameters.AddWithValue("@PAN", strPanNo)
                        cmdSql.Parameters.AddWithValue("@ReceiptDate", strReceiptDate)
                        ' MailType is the first 21 characters of the cleaned subject. Subjects
                        ' that agree in those characters share a type and are treated as
                        ' duplicates of each other, and a subject shorter than 21 characters makes
                        ' Substring raise.
                        cmdSql.Parameters.AddWithValue("@MailType", strMainSubject.Substring(0, 21).ToString)
                        ' @AY is added in both cases; when the chosen query text has no @AY, the
                        ' parameter is simply not referenced.
                        cmdSql.Parameters.AddWithValue("@AY", strAckDate)
                        ' Only HasRows is read from this result, so the query serves purely as an
                        ' existence check on the key built above.
                        drAssessee = cmdSql.ExecuteReader
                        'Check Assessee Id
                        If drAssessee.HasRows = False Then
                            ' The reader is closed before the insert executes, because the insert
                            ' runs on the same connection.
                            drAssessee.Close()
                            ' MailRemark is written as an empty literal. This insert has no AckNo
                            ' or ReturnDate columns, unlike the inserts in most of the later
                            ' branches.
                            strSql = "Insert into [AssesseeDocumentManager] (AssesseeNo,PAN,Assessee_Name,ReceiptDate,MailType,MailSubject,MailRemark,AY) Values (@AssesseeNo,@PAN,@AssesseeName,@ReceiptDate,@MailType,@MailSubject,'',@AY )"
                            cmdInsert = New SqlCommand(strSql, cnTPIT)
                            cmdInsert.Parameters.AddWithValue("@AssesseeNo", lngAssesseeNo)
                            cmdInsert.Parameters.AddWithValue("@PAN", strPanNo)
                            cmdInsert.Parameters.AddWithValue("@AssesseeName", strName)
                            cmdInsert.Parameters.AddWithValue("@ReceiptDate", strReceiptDate)
                            cmdInsert.Parameters.AddWithValue("@MailType", strMainSubject.Substring(0, 21).ToString)
                            cmdInsert.Parameters.AddWithValue("@MailSubject", strMainSubject.ToString)
                            cmdInsert.Parameters.AddWithValue("@AY", strAckDate)
                            ' The row is committed before any file work, so a failure while saving
                            ' or unzipping still leaves the row. A later run over the same mail
                            ' then finds that row and takes the existing-record path below.
                            cmdInsert.ExecuteNonQuery()
                            strPdfInti = ""
                            If oMailItem.Attachments.Count > 0 Then
                                ' Paths are built by plain concatenation, so DBPath must end with
                                ' a directory separator. The resulting layout is DBPath\Document
                                ' Manager\Intimation\AY-<AY>\.
                                If Directory.Exists(DBPath & "Document Manager") = False Then
                                    Directory.CreateDirectory(DBPath & "Document Manager")
                                End If
                                If Directory.Exists(DBPath & "Document Manager\Intimation") = False Then
                                    Directory.CreateDirectory(DBPath & "Document Manager\Intimation")
                                End If
                                If Directory.Exists(DBPath & "Document Manager\Intimation\AY-" & strAckDate) = False Then
                                    Directory.CreateDirectory(DBPath & "Document Manager\Intimation\AY-" & strAckDate)
                                End If
                                ' The two names differ only in their last part. AssesseeNo 42, AY
                                ' 2023 and receipt date 05-07-2023 give
                                ' "42-Intimation-<PAN>-2023.pdf" for strPdfInti and
                                ' "42-Intimation-<PAN>-05-07-2023.pdf" for strpdf143.
                                strPdfInti = DBPath & "Document Manager\Intimation\AY-" & strAckDate & "\" & lngAssesseeNo.ToString & "-Intimation-" & strPanNo & "-" & strAckDate & ".pdf"
                                strpdf143 = DBPath & "Document Manager\Intimation\AY-" & strAckDate & "\" & lngAssesseeNo.ToString & "-Intimation-" & strPanNo & "-" & strReceiptDate & ".pdf"
                                ' Dir returns "" when no file matches the path. On this new-row
                                ' path the save is attempted only while the AY-named file is
                                ' absent, so a file left by an earlier mail for the same assessee
                                ' and AY stops this one.
                                If Dir(strPdfInti) = "" Then
                                    ' Only the first attachment is looked at, and EndsWith is
                                    ' case-sensitive. A name ending ".PDF" matches none of the
                                    ' three cases, and nothing is saved.
                                    If oMailItem.Attachments(1).FileName.EndsWith(".pdf") Then
                                        ' The attachment is written under the AY-named path; the
                                        ' dated path is produced from it in the next steps.
                                        oMailItem.Attachments(1).SaveAsFile(strPdfInti)
                                        If IsDate(strDOB) Then
                                            strDOBDDMMYYY = ""
                                            strPassword = ""
                                            ' For PAN "ABCDE1234F" and DOB 09-03-1980 the string
                                            ' is "abcde1234f09031980". IsDate guards CDate, so a
                                            ' DOB text that does not parse skips this whole block
                                            ' and no dated file is produced.
                                            strDOBDDMMYYY = LCase(strPanNo) & CDate(strDOB).ToString("ddMMyyyy")
                                            ' AddPassword receives the saved file, the dated
                                            ' target name, the DOB-based string and the empty
                                            ' strPassword. Whatever it does, the outcome below is
                                            ' judged only by the size of strpdf143.
                                            Call AddPassword(strPdfInti, strpdf143, strDOBDDMMYYY, strPassword) 'Creating PDF at right folder green web
                                            ' FileInfo.Length raises for a missing file, and that
                                            ' error is skipped. A non-empty dated file closes the
                                            ' reader and ends the candidate loop through Exit For,
                                            ' so any remaining candidates for this mail are not
                                            ' processed.
                                            fin1 = New IO.FileInfo(strpdf143)
                                            lFin1 = fin1.Length
                                            If fin1.Length > 0 Then
                                                drAssessee.Close()
                                                cmdSql = Nothing
                                                Exit For
                                            Else
                                                ' An empty dated file is removed so that later Dir
                                                ' checks do not mistake it for a filed document, and
                                                ' a later candidate or mail can write it again.
                                                File.Delete(strpdf143)
                                            End If
                                        End If
                                    ElseIf oMailItem.Attachments(1).FileName.EndsWith(".zip") Then
                                        ' A ZIP attachment is first saved under its own name
                                        ' inside the AY folder, and that folder is also the
                                        ' extraction target.
                                        oMailItem.Attachments(1).SaveAsFile(DBPath & "Document Manager\Intimation\AY-" & strAckDate & "\" & oMailItem.Attachments(1).FileName)
                                        ' strPdfInti goes in as the third argument, and afterwards
                                        ' the code treats it as the name of a file inside the AY
                                        ' folder. The AY-named path built above is therefore
                                        ' replaced by whatever UnZip leaves in this variable.
                                        Call ZIP.UnZip(DBPath & "Document Manager\Intimation\AY-" & strAckDate & "\" & oMailItem.Attachments(1).FileName, DBPath & "Document Manager\Intimation\AY-" & strAckDate & "\", strPdfInti)
                                        ' Joins the AY folder path to the name returned through
                                        ' UnZip, giving the extracted file's full path.
                                        strPdfInti = DBPath & "Document Manager\Intimation\AY-" & strAckDate & "\" & strPdfInti
                                        If IsDate(strDOB) Then
                                            strDOBDDMMYYY = ""
                                            strPassword = ""
                                            strDOBDDMMYYY = LCase(strPanNo) & CDate(strDOB).ToString("ddMMyyyy")
                                        End If
                                        ' The saved archive is deleted after extraction, so only
                                        ' the unpacked content stays in the folder.
                                        File.Delete(DBPath & "Document Manager\Intimation\AY-" & strAckDate & "\" & oMailItem.Attachments(1).FileName)

                                        ' As in the PDF case, only the size of strpdf143 decides
                                        ' whether the candidate search stops.
                                        fin2 = New IO.FileInfo(strpdf143)
                                        lFin2 = fin2.Length
                                        If fin2.Length > 0 Then
                                            drAssessee.Close()
                                            cmdSql = Nothing
                                            Exit For
                                        Else
                                            File.Delete(strpdf143)
                                        End If
                                    ElseIf oMailItem.Attachments(1).FileName.EndsWith(".dat") Then
                                        ' A .dat attachment is saved with ".dat" swapped for
                                        ' ".zip" ("notice.dat" becomes "notice.zip") and from then
                                        ' on handled exactly like a ZIP. The same swapped name is
                                        ' used to delete it afterwards. Replace swaps every ".dat"
                                        ' in the name, not only the ending.
                                        oMailItem.Attachments(1).SaveAsFile(DBPath & "Document Manager\Intimation\AY-" & strAckDate & "\" & oMailItem.Attachments(1).FileName.Replace(".dat", ".zip"))
                                        Call ZIP.UnZip(DBPath & "Document Manager\Intimation\AY-" & strAckDate & "\" & oMailItem.Attachments(1).FileName.Replace(".dat", ".zip"), DBPath & "Document Manager\Intimation\AY-" & strAckDate & "\", strPdfInti)
                                        strPdfInti = DBPath & "Document Manager\Intimation\AY-" & strAckDate & "\" & strPdfInti
                                        If IsDate(strDOB) Then
                                            strDOBDDMMYYY = ""
                                            strPassword = ""
                                            strDOBDDMMYYY = LCase(strPanNo) & CDate(strDOB).ToString("ddMMyyyy")
                                        End If
                                        File.Delete(DBPath & "Document Manager\Intimation\AY-" & strAckDate & "\" & oMailItem.Attachments(1).FileName.Replace(".dat", ".zip"))

                                        fin3 = New IO.FileInfo(strpdf143)
                                        lFin3 = fin3.Length
                                        If fin3.Length > 0 Then
                                            drAssessee.Close()
                                            cmdSql = Nothing
                                            Exit For
                                        Else
                                            File.Delete(strpdf143)
                                        End If
                                    End If
                                End If
                            End If
                        Else
                            ' When a row already exists no insert is made, but the file steps
                            ' still run. A mail whose row was written earlier but whose file never
                            ' appeared can therefore still produce the file.
                            strPdfInti = ""
                            If oMailItem.Attachments.Count > 0 Then
                                If Directory.Exists(DBPath & "Document Manager") = False Then
                                    Directory.CreateDirectory(DBPath & "Document Manager")
                                End If
                                If Directory.Exists(DBPath & "Document Manager\Intimation") = False Then
                                    Directory.CreateDirectory(DBPath & "Document Manager\Intimation")
                                End If
                                If Directory.Exists(DBPath & "Document Manager\Intimation\AY-" & strAckDate) = False Then
                                    Directory.CreateDirectory(DBPath & "Document Manager\Intimation\AY-" & strAckDate)
                                End If
                                strPdfInti = DBPath & "Document Manager\Intimation\AY-" & strAckDate & "\" & lngAssesseeNo.ToString & "-Intimation-" & strPanNo & "-" & strAckDate & ".pdf"
                                strpdf143 = DBPath & "Document Manager\Intimation\AY-" & strAckDate & "\" & lngAssesseeNo.ToString & "-Intimation-" & strPanNo & "-" & strReceiptDate & ".pdf"
                                ' On this path both the AY-named and the dated file must be absent
                                ' before anything is saved. The new-row path above tests only the
                                ' AY-named file.
                                If Dir(strPdfInti) = "" And Dir(strpdf143) = "" Then
                                    If oMailItem.Attachments(1).FileName.EndsWith(".pdf") Then
                                        oMailItem.Attachments(1).SaveAsFile(strPdfInti)
                                        If IsDate(strDOB) Then
                                            strDOBDDMMYYY = ""
                                            strPassword = ""
                                            strDOBDDMMYYY = LCase(strPanNo) & CDate(strDOB).ToString("ddMMyyyy")
                                            Call AddPassword(strPdfInti, strpdf143, strDOBDDMMYYY, strPassword)
                                            fin4 = New IO.FileInfo(strpdf143)
                                            lFin4 = fin4.Length
                                            If fin4.Length > 0 Then
                                                drAssessee.Close()
                                                cmdSql = Nothing
                                                Exit For
                                            Else
                                                File.Delete(strpdf143)
                                            End If
                                        End If
                                    ElseIf oMailItem.Attachments(1).FileName.EndsWith(".zip") Then
                                        oMailItem.Attachments(1).SaveAsFile(DBPath & "Document Manager\Intimation\AY-" & strAckDate & "\" & oMailItem.Attachments(1).FileName)
                                        Call ZIP.UnZip(DBPath & "Document Manager\Intimation\AY-" & strAckDate & "\" & oMailItem.Attachments(1).FileName, DBPath & "Document Manager\Intimation\AY-" & strAckDate & "\", strPdfInti)
                                        strPdfInti = DBPath & "Document Manager\Intimation\AY-" & strAckDate & "\" & strPdfInti
                                        If IsDate(strDOB) Then
                                            strDOBDDMMYYY = ""
                                            strPassword = ""
                                            strDOBDDMMYYY = LCase(strPanNo) & CDate(strDOB).ToString("ddMMyyyy")
                                        End If
                                        File.Delete(DBPath & "Document Manager\Intimation\AY-" & strAckDate & "\" & oMailItem.Attachments(1).FileName)
                                        fin5 = New IO.FileInfo(strpdf143)
                                        lFin5 = fin5.Length
                                        If fin5.Length > 0 Then
                                            drAssessee.Close()
                                            cmdSql = Nothing
                                            Exit For
                                        Else
                                            File.Delete(strpdf143)
                                        End If
                                    ElseIf oMailItem.Attachments(1).FileName.EndsWith(".dat") Then
                                        oMailItem.Attachments(1).SaveAsFile(DBPath & "Document Manager\Intimation\AY-" & strAckDate & "\" & oMailItem.Attachments(1).FileName.Replace(".dat", ".zip"))
                                        Call ZIP.UnZip(DBPath & "Document Manager\Intimation\AY-" & strAckDate & "\" & oMailItem.Attachments(1).FileName.Replace(".dat", ".zip"), DBPath & "Document Manager\Intimation\AY-" & strAckDate & "\", strPdfInti)
                                        strPdfInti = DBPath & "Document Manager\Intimation\AY-" & strAckDate & "\" & strPdfInti
                                        If IsDate(strDOB) Then
                                            strDOBDDMMYYY = ""
                                            strPassword = ""
                                            strDOBDDMMYYY = LCase(strPanNo) & CDate(strDOB).ToString("ddMMyyyy")
                                        End If
                                        File.Delete(DBPath & "Document Manager\Intimation\AY-" & strAckDate & "\" & oMailItem.Attachments(1).FileName.Replace(".dat", ".zip"))
                                        fin6 = New IO.FileInfo(strpdf143)
                                        lFin6 = fin6.Length
                                        If fin6.Length > 0 Then
                                            drAssessee.Close()
                                            cmdSql = Nothing
                                            Exit For
                                        Else
                                            File.Delete(strpdf143)
                                        End If
                                    End If
                                End If
                            End If
                        End If


                        ' Closing again after each pass frees cnTPIT for the next candidate's
                        ' query. SqlDataReader.Close on a reader that is already closed has no
                        ' effect, so this does not clash with the closes inside the branches.
                        drAssessee.Close()
                        ' Only the reference is dropped; the connection itself stays open for the
                        ' next pass and the next mail.
                        cmdSql = Nothing
                    Next
                End If

                'Check Intimation U/S 245
            ElseIf Left(strMainSubject.ToUpper.Trim, txtIntimation.Trim.Length) = txtIntimation.Trim.ToUpper Or strMainSubject.ToUpper.Contains("245") = True Then
                ' The previous branch already takes every subject that starts with txtIntimation.
                ' This branch is therefore reached only by subjects that contain "245" (compared
                ' in upper case), do not contain "143", and do not start with that text.
                Dim intI, I As Integer
                Dim strAssesseesearch As String
                Dim fin1 As IO.FileInfo
                Dim lFin1 As Long
                Dim fin2 As IO.FileInfo
                Dim lFin2 As Long
                Dim fin3 As IO.FileInfo
                Dim lFin3 As Long
                Dim fin4 As IO.FileInfo
                Dim lFin4 As Long
                Dim fin5 As IO.FileInfo
                Dim lFin5 As Long
                Dim fin6 As IO.FileInfo
                Dim lFin6 As Long

                strMainSubject = oMailItem.Subject.ToString.Replace("FW:", "").Trim
                strMainSubject = strMainSubject.Replace("FWD:", "").Trim
                strMainSubject = strMainSubject.Replace("Fw:", "").Trim
                strMainSubject = strMainSubject.Replace("Fwd:", "").Trim
                strMainSubject = strMainSubject.Replace("[Bulk]", "").Trim
                strMainSubject = strMainSubject.Replace("[BULK]", "").Trim
                strMainSubject = strMainSubject.Replace("[Spam]", "").Trim
                strMainSubject = strMainSubject.Replace("[SPAM]", "").Trim
                strBODY = oMailItem.Body
                ' Here the masked PAN comes from the body, not the subject. The search looks for
                ' lower-case "xxxxx" and steps back three characters to where the PAN starts.
                intI = strBODY.ToString.IndexOf("xxxxx") - 3
                ' IndexOf returns -1 when the mask is absent, giving -4, and a mask within the
                ' first three characters also gives a negative start. In either case the method
                ' ends with nothing written.
                If intI < 0 Then
                    Exit Sub
                End If
                ' Ten characters from that start are taken and the mask collapsed, so "ABCxxxxx9Z"
                ' becomes "ABC%9Z". An upper-case mask in the body is not found by the search
                ' above.
                strPan = Replace(strBODY.ToString.Substring(intI, 10), "xxxxx", "%")
                ' Four characters starting five past "Year" are taken as the AY: for "Year
                ' 2023-24" the index lands on "2" and yields "2023". If "Year" is missing, the
                ' index becomes 4 and characters 4 to 7 of the body are used.
                intI = strBODY.ToString.IndexOf("Year") + 5
                strAckDate = strBODY.ToString.Substring(intI, 4)

                strBodyCode = strBODY.ToString.Substring(5, 6)
                strReceiptDate = oMailItem.ReceivedTime.ToString("dd-MM-yyyy")

                ' Same two-part Like filter as the 143 branch, built from the body-derived
                ' pattern.
                strAssesseesearch = "PAN Like '" & strPan.Substring(0, 3) & "%' And PAN Like '%" & strPan.Substring(4, 2) & "'"
                If dtAssessee.Select(strAssesseesearch).Length > 0 Then
                    For I = 0 To dtAssessee.Select(strAssesseesearch).Length - 1
                        lngAssesseeNo = Val(dtAssessee.Select(strAssesseesearch)(I)("AssesseeNo"))
                        strPanNo = dtAssessee.Select(strAssesseesearch)(I)("PAN")
                        ' IIf evaluates both arguments before choosing, so the DOB field is read
                        ' twice. A DBNull value becomes "" and is then skipped by the DOB test
                        ' below.
                        strDOB = IIf(IsDBNull(dtAssessee.Select(strAssesseesearch)(I)("DOB")), "", dtAssessee.Select(strAssesseesearch)(I)("DOB"))
                        strName = dtAssessee.Select(strAssesseesearch)(I)("AssesseeName")
                        If strName.Length > 5 And dtAssessee.Select(strAssesseesearch).Length > 1 Then
                            If strBODY.ToString.ToUpper.Contains(strName.Substring(0, 5).ToUpper) = False Then
                                Continue For
                            End If
                        End If
                        If strDOB = "" Then
                            Continue For
                        End If

                        ' The mail type is fixed text here rather than taken from the subject, so
                        ' every mail in this branch is checked for duplicates under the same type
                        ' whatever its subject wording.
                        If strAckDate <> "" Then
                            strSql = "Select * From [AssesseeDocumentManager] Where PAN =@PAN And ReceiptDate =@ReceiptDate And MailType ='Intimation U/S 245' And AY =@AY"
                        Else
                            strSql = "Select * From [AssesseeDocumentManager] Where PAN =@PAN And ReceiptDate =@ReceiptDate And MailType ='Intimation U/S 245'"
                        End If
                        cmdSql = New SqlCommand(strSql, cnTPIT)
                        cmdSql.Parameters.AddWithValue("@PAN", strPanNo)
                        cmdSql.Parameters.AddWithValue("@ReceiptDate", strReceiptDate)
                        cmdSql.Parameters.AddWithValue("@AY", strAckDate)
                        drAssessee = cmdSql.ExecuteReader
                        'Check Assessee Id
                        If drAssessee.HasRows = False Then
                            drAssessee.Close()
                            ' The insert writes the same fixed type text, so rows from this branch
                            ' are found again by the lookup above.
                            strSql = "Insert into [AssesseeDocumentManager] (AssesseeNo,PAN,Assessee_Name,ReceiptDate,MailType,MailSubject,MailRemark,AY) Values (@AssesseeNo,@PAN,@AssesseeName,@ReceiptDate,'Intimation U/S 245',@MailSubject,'',@AY )"
                            cmdSqlInsert = New SqlCommand(strSql, cnTPIT)
                            cmdSqlInsert.Parameters.AddWithValue("@AssesseeNo", lngAssesseeNo)
                            cmdSqlInsert.Parameters.AddWithValue("@PAN", strPanNo)
                            cmdSqlInsert.Parameters.AddWithValue("@AssesseeName", strName)
                            cmdSqlInsert.Parameters.AddWithValue("@ReceiptDate", strReceiptDate)
                            cmdSqlInsert.Parameters.AddWithValue("@MailSubject", strMainSubject.ToString)
                            cmdSqlInsert.Parameters.AddWithValue("@AY", strAckDate)
                            cmdSqlInsert.ExecuteNonQuery()
                            strPdfInti = ""
                            If oMailItem.Attachments.Count > 0 Then
                                If Directory.Exists(DBPath & "Document Manager") = False Then
                                    Directory.CreateDirectory(DBPath & "Document Manager")
                                End If
                                If Directory.Exists(DBPath & "Document Manager\Intimation") = False Then
                                    Directory.CreateDirectory(DBPath & "Document Manager\Intimation")
                                End If
                                If Directory.Exists(DBPath & "Document Manager\Intimation\AY-" & strAckDate) = False Then
                                    Directory.CreateDirectory(DBPath & "Document Manager\Intimation\AY-" & strAckDate)
                                End If
                                ' Files carry the "-Intimation245-" marker inside the shared
                                ' Intimation AY folder, so they sit beside the 143 files without
                                ' name clashes.
                                strPdfInti = DBPath & "Document Manager\Intimation\AY-" & strAckDate & "\" & lngAssesseeNo.ToString & "-Intimation245-" & strPanNo & "-" & strAckDate & ".pdf"
                                strpdf143 = DBPath & "Document Manager\Intimation\AY-" & strAckDate & "\" & lngAssesseeNo.ToString & "-Intimation245-" & strPanNo & "-" & strReceiptDate & ".pdf"
                                ' As in the 143 branch, only the AY-named file is tested on this
                                ' new-row path.
                                If Dir(strPdfInti) = "" Then
                                    If oMailItem.Attachments(1).FileName.EndsWith(".pdf") Then
                                        ' The PDF is saved under the AY-named path, while the size
                                        ' test further down reads the dated path.
                                        oMailItem.Attachments(1).SaveAsFile(strPdfInti)
                                        If IsDate(strDOB) Then
                                            strDOBDDMMYYY = ""
                                            strPassword = ""
                                            strDOBDDMMYYY = LCase(strPanNo) & CDate(strDOB).ToString("ddMMyyyy")
                                            fin1 = New IO.FileInfo(strpdf143)
                                            lFin1 = fin1.Length
                                            If fin1.Length > 0 Then
                                                drAssessee.Close()
                                                cmdSql = Nothing
                                                Exit For
                                            Else
                                                File.Delete(strpdf143)
                                            End If
                                        End If
                                    ElseIf oMailItem.Attachments(1).FileName.EndsWith(".zip") Then
                                        ' ZIP handling matches the 143 branch: save under the
                                        ' attachment's own name, extract into the same AY folder,
                                        ' then delete the archive.
                                        oMailItem.Attachments(1).SaveAsFile(DBPath & "Document Manager\Intimation\AY-" & strAckDate & "\" & oMailItem.Attachments(1).FileName)
                                        Call ZIP.UnZip(DBPath & "Document Manager\Intimation\AY-" & strAckDate & "\" & oMailItem.Attachments(1).FileName, DBPath & "Document Manager\Intimation\AY-" & strAckDate & "\", strPdfInti)
                                        ' The extracted name comes back through strPdfInti and is
                                        ' prefixed with the AY folder.
                                        strPdfInti = DBPath & "Document Manager\Intimation\AY-" & strAckDate & "\" & strPdfInti
                                        If IsDate(strDOB) Then
                                            strDOBDDMMYYY = ""
                                            strPassword = ""
                                            strDOBDDMMYYY = LCase(strPanNo) & CDate(strDOB).ToString("ddMMyyyy")
                                        End If
                                        File.Delete(DBPath & "Document Manager\Intimation\AY-" & strAckDate & "\" & oMailItem.Attachments(1).FileName)
                                        fin2 = New IO.FileInfo(strpdf143)
                                        lFin2 = fin2.Length
                                        If fin2.Length > 0 Then
                                            drAssessee.Close()
                                            cmdSql = Nothing
                                            Exit For
                                        Else
                                            File.Delete(strpdf143)
                                        End If
                                    ElseIf oMailItem.Attachments(1).FileName.EndsWith(".dat") Then
                                        ' The .dat case renames to .zip before both extraction and
                                        ' deletion, as in the 143 branch.
                                        oMailItem.Attachments(1).SaveAsFile(DBPath & "Document Manager\Intimation\AY-" & strAckDate & "\" & oMailItem.Attachments(1).FileName.Replace(".dat", ".zip"))
                                        Call ZIP.UnZip(DBPath & "Document Manager\Intimation\AY-" & strAckDate & "\" & oMailItem.Attachments(1).FileName.Replace(".dat", ".zip"), DBPath & "Document Manager\Intimation\AY-" & strAckDate & "\", strPdfInti)
                                        strPdfInti = DBPath & "Document Manager\Intimation\AY-" & strAckDate & "\" & strPdfInti
                                        If IsDate(strDOB) Then
                                            strDOBDDMMYYY = ""
                                            strPassword = ""
                                            strDOBDDMMYYY = LCase(strPanNo) & CDate(strDOB).ToString("ddMMyyyy")
                                        End If
                                        File.Delete(DBPath & "Document Manager\Intimation\AY-" & strAckDate & "\" & oMailItem.Attachments(1).FileName.Replace(".dat", ".zip"))
                                        fin3 = New IO.FileInfo(strpdf143)
                                        lFin3 = fin3.Length
                                        If fin3.Length > 0 Then
                                            drAssessee.Close()
                                            cmdSql = Nothing
                                            Exit For
                                        Else
                                            File.Delete(strpdf143)
                                        End If
                                    End If
                                End If
                            End If
                        Else
                            ' Existing row for this PAN, receipt date, type and AY: nothing is
                            ' inserted, but the file steps below still run.
                            strPdfInti = ""
                            If oMailItem.Attachments.Count > 0 Then
                                If Directory.Exists(DBPath & "Document Manager") = False Then
                                    Directory.CreateDirectory(DBPath & "Document Manager")
                                End If
                                If Directory.Exists(DBPath & "Document Manager\Intimation") = False Then
                                    Directory.CreateDirectory(DBPath & "Document Manager\Intimation")
                                End If
                                If Directory.Exists(DBPath & "Document Manager\Intimation\AY-" & strAckDate) = False Then
                                    Directory.CreateDirectory(DBPath & "Document Manager\Intimation\AY-" & strAckDate)
                                End If
                                strPdfInti = DBPath & "Document Manager\Intimation\AY-" & strAckDate & "\" & lngAssesseeNo.ToString & "-Intimation245-" & strPanNo & "-" & strAckDate & ".pdf"
                                strpdf143 = DBPath & "Document Manager\Intimation\AY-" & strAckDate & "\" & lngAssesseeNo.ToString & "-Intimation245-" & strPanNo & "-" & strReceiptDate & ".pdf"
                                ' Both the AY-named and the dated "-Intimation245-" files must be
                                ' absent here before anything is saved.
                                If Dir(strPdfInti) = "" And Dir(strpdf143) = "" Then
                                    If oMailItem.Attachments(1).FileName.EndsWith(".pdf") Then
                                        oMailItem.Attachments(1).SaveAsFile(strPdfInti)
                                        If IsDate(strDOB) Then
                                            strDOBDDMMYYY = ""
                                            strPassword = ""
                                            strDOBDDMMYYY = LCase(strPanNo) & CDate(strDOB).ToString("ddMMyyyy")
                                            fin4 = New IO.FileInfo(strpdf143)
                                            lFin4 = fin4.Length
                                            If fin4.Length > 0 Then
                                                drAssessee.Close()
                                                cmdSql = Nothing
                                                Exit For
                                            Else
                                                File.Delete(strpdf143)
                                            End If
                                        End If
                                    ElseIf oMailItem.Attachments(1).FileName.EndsWith(".zip") Then
                                        oMailItem.Attachments(1).SaveAsFile(DBPath & "Document Manager\Intimation\AY-" & strAckDate & "\" & oMailItem.Attachments(1).FileName)
                                        Call ZIP.UnZip(DBPath & "Document Manager\Intimation\AY-" & strAckDate & "\" & oMailItem.Attachments(1).FileName, DBPath & "Document Manager\Intimation\AY-" & strAckDate & "\", strPdfInti)
                                        strPdfInti = DBPath & "Document Manager\Intimation\AY-" & strAckDate & "\" & strPdfInti
                                        If IsDate(strDOB) Then
                                            strDOBDDMMYYY = ""
                                            strPassword = ""
                                            strDOBDDMMYYY = LCase(strPanNo) & CDate(strDOB).ToString("ddMMyyyy")
                                        End If
                                        File.Delete(DBPath & "Document Manager\Intimation\AY-" & strAckDate & "\" & oMailItem.Attachments(1).FileName)
                                        fin5 = New IO.FileInfo(strpdf143)
                                        lFin5 = fin5.Length
                                        If fin5.Length > 0 Then
                                            drAssessee.Close()
                                            cmdSql = Nothing
                                            Exit For
                                        Else
                                            File.Delete(strpdf143)
                                        End If
                                    ElseIf oMailItem.Attachments(1).FileName.EndsWith(".dat") Then
                                        oMailItem.Attachments(1).SaveAsFile(DBPath & "Document Manager\Intimation\AY-" & strAckDate & "\" & oMailItem.Attachments(1).FileName.Replace(".dat", ".zip"))
                                        Call ZIP.UnZip(DBPath & "Document Manager\Intimation\AY-" & strAckDate & "\" & oMailItem.Attachments(1).FileName.Replace(".dat", ".zip"), DBPath & "Document Manager\Intimation\AY-" & strAckDate & "\", strPdfInti)
                                        strPdfInti = DBPath & "Document Manager\Intimation\AY-" & strAckDate & "\" & strPdfInti
                                        If IsDate(strDOB) Then
                                            strDOBDDMMYYY = ""
                                            strPassword = ""
                                            strDOBDDMMYYY = LCase(strPanNo) & CDate(strDOB).ToString("ddMMyyyy")
                                        End If
                                        File.Delete(DBPath & "Document Manager\Intimation\AY-" & strAckDate & "\" & oMailItem.Attachments(1).FileName.Replace(".dat", ".zip"))
                                        fin6 = New IO.FileInfo(strpdf143)
                                        lFin6 = fin6.Length
                                        If fin6.Length > 0 Then
                                            drAssessee.Close()
                                            cmdSql = Nothing
                                            Exit For
                                        Else
                                            File.Delete(strpdf143)
                                        End If
                                    End If
                                End If
                            End If
                        End If


                        drAssessee.Close()
                        cmdSql = Nothing
                    Next
                End If

                'Check ITR-V (e-Return Ack)
            ElseIf Left(strMainSubject.ToUpper.Trim, 43).ToUpper = Left(txtITRV.Trim, 43).ToUpper Then
                ' Compares only the first 43 characters of the upper-cased cleaned subject with
                ' the first 43 of txtITRV. If txtITRV is shorter, say 30 characters, Left returns
                ' all 30, so the subject must then match that text and be exactly 30 characters
                ' long.
                Dim I As Integer
                Dim strAssesseesearch As String
                Dim fin1 As IO.FileInfo
                Dim lFin1 As Long
                Dim fin2 As IO.FileInfo
                Dim lFin2 As Long

                strMainSubject = oMailItem.Subject.ToString.Replace("FW:", "").Trim
                strMainSubject = strMainSubject.Replace("Fw:", "").Trim
                strMainSubject = strMainSubject.Replace("FWD:", "").Trim
                strMainSubject = strMainSubject.Replace("Fwd:", "").Trim
                strMainSubject = strMainSubject.Replace("[Bulk]", "").Trim
                strMainSubject = strMainSubject.Replace("[BULK]", "").Trim
                strMainSubject = strMainSubject.Replace("[Spam]", "").Trim
                strMainSubject = strMainSubject.Replace("[SPAM]", "").Trim
                ' Words 9 and 12 are read below, so the subject needs at least 13 space-separated
                ' words; fewer makes the index raise, leaving the ack number or PAN unset.
                strSubjects = Split(strMainSubject, " ")

                ' The tenth word is stored as AckNo and becomes part of the lookup key below.
                strAckNo = strSubjects(9)
                ' The last six characters of the ack number are read as ddMMyy and rewritten with
                ' a "20" century, so an ack number ending "150723" gives the ReturnDate
                ' "15/07/2023".
                strReturnDate = Right(strAckNo, 6)
                strReturnDate = strReturnDate.Substring(0, 2) & "/" & strReturnDate.Substring(2, 2) & "/20" & strReturnDate.Substring(4, 2)
                ' Every X becomes a wildcard: runs of "XXX" collapse to "%" first, then any
                ' remaining "X" is replaced. "ABCXXXXX9Z" becomes "ABC%XX9Z" and then "ABC%%%9Z",
                ' which Like treats the same as "ABC%9Z". An X in the visible part of the PAN is
                ' also turned into a wildcard.
                strPan = Replace(Replace(strSubjects(12).ToUpper, "XXX", "%"), "X", "%")
                ' The AY is the first four of the last nine characters of the subject, so a
                ' subject ending "2023-2024" gives "2023".
                strAckDate = Right(strMainSubject, 9).Substring(0, 4)
                strBODY = oMailItem.Body

                strReceiptDate = oMailItem.ReceivedTime.ToString("dd-MM-yyyy")
                ' The whole pattern is used in a single Like condition, so the visible characters
                ' on both sides of the mask must match at their positions.
                strAssesseesearch = "PAN Like '" & strPan & "'"

                If dtAssessee.Select(strAssesseesearch).Length > 0 Then
                    For I = 0 To dtAssessee.Select(strAssesseesearch).Length - 1
                        lngAssesseeNo = Val(dtAssessee.Select(strAssesseesearch)(I)("AssesseeNo"))
                        strPanNo = CStr(dtAssessee.Select(strAssesseesearch)(I)("PAN"))
                        strDOB = IIf(IsDBNull(dtAssessee.Select(strAssesseesearch)(I)("DOB")), "", dtAssessee.Select(strAssesseesearch)(I)("DOB"))
                        strName = CStr(dtAssessee.Select(strAssesseesearch)(I)("AssesseeName"))
                        If strName.Length > 5 And dtAssessee.Select(strAssesseesearch).Length > 1 Then
                            If strBODY.ToString.ToUpper.Contains(strName.Substring(0, 5).ToUpper) = False Then
                                Continue For
                            End If
                        End If
                        ' Rows without a DOB are skipped only when exactly two candidates matched.
                        ' With one candidate, or with three or more, such a row goes on to the
                        ' insert; because IsDate("") is False, no DOB-based string is built for
                        ' it.
                        If strDOB = "" And dtAssessee.Select(strAssesseesearch).Length = 2 Then
                            Continue For
                        End If


                        ' AckNo is part of the key here, so two acknowledgements for one PAN on
                        ' the same receipt date are kept as separate rows.
                        If strAckDate <> "" Then
                            strSql = "Select * From [AssesseeDocumentManager] Where PAN =@PAN And ReceiptDate =@ReceiptDate And MailType ='ITR-V (e-Return Ack)' And AckNo =@AckNo And AY =@AY"
                        Else
                            strSql = "Select * From [AssesseeDocumentManager] Where PAN =@PAN And ReceiptDate =@ReceiptDate And MailType ='ITR-V (e-Return Ack)' And AckNo =@AckNo"
                        End If
                        cmdSql = New SqlCommand(strSql, cnTPIT)
                        cmdSql.Parameters.AddWithValue("@PAN", strPanNo)
                        cmdSql.Parameters.AddWithValue("@ReceiptDate", strReceiptDate)
                        cmdSql.Parameters.AddWithValue("@AckNo", strAckNo)
                        cmdSql.Parameters.AddWithValue("@AY", strAckDate)
                        drAssessee = cmdSql.ExecuteReader
                        'Check Assessee Id
                        If drAssessee.HasRows = False Then
                            drAssessee.Close()
                            ' The ack number and the ReturnDate derived from it are stored with
                            ' the row, alongside the fixed type text.
                            strSql = "Insert into [AssesseeDocumentManager] (AssesseeNo,PAN,Assessee_Name,ReceiptDate,MailType,MailSubject,MailRemark,AY,AckNo,ReturnDate) Values (@AssesseeNo,@PAN,@AssesseeName,@ReceiptDate,'ITR-V (e-Return Ack)',@MailSubject,'',@AY,@AckNo,@ReturnDate)"
                            cmdSqlInsert = New SqlCommand(strSql, cnTPIT)
                            cmdSqlInsert.Parameters.AddWithValue("@AssesseeNo", lngAssesseeNo)
                            cmdSqlInsert.Parameters.AddWithValue("@PAN", strPanNo)
                            cmdSqlInsert.Parameters.AddWithValue("@AssesseeName", strName)
                            cmdSqlInsert.Parameters.AddWithValue("@ReceiptDate", strReceiptDate)
                            cmdSqlInsert.Parameters.AddWithValue("@MailSubject", strMainSubject.ToString)
                            cmdSqlInsert.Parameters.AddWithValue("@AY", strAckDate)
                            cmdSqlInsert.Parameters.AddWithValue("@AckNo", strAckNo)
                            cmdSqlInsert.Parameters.AddWithValue("@ReturnDate", strReturnDate)
                            cmdSqlInsert.ExecuteNonQuery()
                            strPdfInti = ""
                            If oMailItem.Attachments.Count > 0 Then
                                ' Acknowledgements are stored under DBPath\e-Return Ack\AY-<AY>\
                                ' rather than under Document Manager.
                                If Directory.Exists(DBPath & "e-Return Ack") = False Then
                                    Directory.CreateDirectory(DBPath & "e-Return Ack")
                                End If

                                If Directory.Exists(DBPath & "e-Return Ack\AY-" & strAckDate) = False Then
                                    Directory.CreateDirectory(DBPath & "e-Return Ack\AY-" & strAckDate)
                                End If

                                ' The names are "<AssesseeNo>-Ack-<PAN>.pdf" and
                                ' "<AssesseeNo>-Ack-<PAN>-<dd-MM-yyyy>.pdf". Only the dated one is
                                ' checked with Dir below.
                                strPdfInti = DBPath & "e-Return Ack\AY-" & strAckDate & "\" & lngAssesseeNo.ToString & "-Ack-" & strPanNo & ".pdf"
                                strpdf143 = DBPath & "e-Return Ack\AY-" & strAckDate & "\" & lngAssesseeNo.ToString & "-Ack-" & strPanNo & "-" & strReceiptDate & ".pdf"


                                ' A dated file for this assessee and receipt date, from this
                                ' branch or from the confirmation branch, stops any further save.
                                If Dir(strpdf143) = "" Then
                                    ' No extension test is made: the first attachment is always
                                    ' saved under its own name and passed to UnZip, so this branch
                                    ' expects an archive.
                                    oMailItem.Attachments(1).SaveAsFile(DBPath & "e-Return Ack\AY-" & strAckDate & "\" & oMailItem.Attachments(1).FileName)
                                    Call ZIP.UnZip(DBPath & "e-Return Ack\AY-" & strAckDate & "\" & oMailItem.Attachments(1).FileName, DBPath & "e-Return Ack\AY-" & strAckDate & "\", strPdfInti)
                                    strPdfInti = DBPath & "e-Return Ack\AY-" & strAckDate & "\" & strPdfInti
                                    If IsDate(strDOB) Then
                                        strDOBDDMMYYY = ""
                                        strPassword = ""
                                        strDOBDDMMYYY = LCase(strPanNo) & CDate(strDOB).ToString("ddMMyyyy")
                                    End If
                                    File.Delete(DBPath & "e-Return Ack\AY-" & strAckDate & "\" & oMailItem.Attachments(1).FileName)

                                    ' The dated file's size again decides whether the candidate
                                    ' loop ends for this mail.
                                    fin1 = New IO.FileInfo(strpdf143)
                                    lFin1 = fin1.Length

                                    If fin1.Length > 0 Then
                                        drAssessee.Close()
                                        cmdSql = Nothing
                                        Exit For
                                    Else
                                        File.Delete(strpdf143)
                                    End If
                                End If
                            End If
                        Else
                            ' Existing-row path: the same archive handling runs without an insert.
                            strPdfInti = ""
                            If oMailItem.Attachments.Count > 0 Then
                                If Directory.Exists(DBPath & "e-Return Ack") = False Then
                                    Directory.CreateDirectory(DBPath & "e-Return Ack")
                                End If

                                If Directory.Exists(DBPath & "e-Return Ack\AY-" & strAckDate) = False Then
                                    Directory.CreateDirectory(DBPath & "e-Return Ack\AY-" & strAckDate)
                                End If

                                strPdfInti = DBPath & "e-Return Ack\AY-" & strAckDate & "\" & lngAssesseeNo.ToString & "-Ack-" & strPanNo & ".pdf"
                                strpdf143 = DBPath & "e-Return Ack\AY-" & strAckDate & "\" & lngAssesseeNo.ToString & "-Ack-" & strPanNo & "-" & strReceiptDate & ".pdf"
                                ' Gated only on the dated name, exactly as on the new-row path
                                ' above.
                                If Dir(strpdf143) = "" Then
                                    oMailItem.Attachments(1).SaveAsFile(DBPath & "e-Return Ack\AY-" & strAckDate & "\" & oMailItem.Attachments(1).FileName)
                                    Call ZIP.UnZip(DBPath & "e-Return Ack\AY-" & strAckDate & "\" & oMailItem.Attachments(1).FileName, DBPath & "e-Return Ack\AY-" & strAckDate & "\", strPdfInti)
                                    strPdfInti = DBPath & "e-Return Ack\AY-" & strAckDate & "\" & strPdfInti
                                    If IsDate(strDOB) Then
                                        strDOBDDMMYYY = ""
                                        strPassword = ""
                                        strDOBDDMMYYY = LCase(strPanNo) & CDate(strDOB).ToString("ddMMyyyy")
                                    End If
                                    File.Delete(DBPath & "e-Return Ack\AY-" & strAckDate & "\" & oMailItem.Attachments(1).FileName)

                                    fin2 = New IO.FileInfo(strpdf143)
                                    lFin2 = fin2.Length

                                    If fin2.Length > 0 Then
                                        drAssessee.Close()
                                        cmdSql = Nothing
                                        Exit For
                                    Else
                                        File.Delete(strpdf143)
                                    End If
                                End If
                            End If
                        End If

                        drAssessee.Close()
                        cmdSql = Nothing
                    Next
                End If

                'Check e-Return Acknowledgement for Regularise PAN
            ElseIf oMailItem.Subject.ToUpper().Replace("Spam", "").Trim().ToUpper() = "Confirmation on submission of IT Return".ToUpper() Or _
            oMailItem.Subject.ToUpper().Replace("SPAM", "").Trim().ToUpper() = "Confirmation on submission of IT Return".ToUpper() Or _
            oMailItem.Subject.ToUpper().Replace("BULK", "").Trim().ToUpper() = "Confirmation on submission of IT Return".ToUpper() Or _
            oMailItem.Subject.ToUpper().Replace("[Bulk]", "").Trim().ToUpper() = "Confirmation on submission of IT Return".ToUpper() Or _
            oMailItem.Subject.ToUpper().Replace("FW:", "").Trim().ToUpper() = "Confirmation on submission of IT Return".ToUpper() Or _
            oMailItem.Subject.ToUpper().Replace("FWD:", "").Trim().ToUpper() = "Confirmation on submission of IT Return".ToUpper() Then
                ' Matches when the subject, upper-cased and with one marker or prefix removed,
                ' equals the fixed text exactly. Only one removal is applied per comparison, so a
                ' subject carrying both a forward prefix and a marker matches none of them.
                Dim I As Integer
                Dim strMail, strAssesseesearch As String
                Dim fin1 As IO.FileInfo
                Dim lFin1 As Long
                Dim fin2 As IO.FileInfo
                Dim lFin2 As Long
                Dim fin3 As IO.FileInfo
                Dim lFin3 As Long
                Dim fin4 As IO.FileInfo
                Dim lFin4 As Long

                ' Everything in this branch depends on the first attachment's name, so a mail
                ' without attachments leaves nothing behind.
                If oMailItem.Attachments.Count > 0 Then
                    strMainSubject = oMailItem.Subject.ToString
                    strMail = oMailItem.Attachments(1).FileName

                    ' The attachment name is split on underscores. Part 0 supplies the return date
                    ' and part 2 the masked PAN, so at least three parts are needed.
                    strSubjects = Split(strMail, "_")
                    ' AckNo stays empty in this branch, so both the lookup and the insert use ""
                    ' for it.
                    strAckNo = ""
                    strReturnDate = Left(strSubjects(0), 10)
                    ' A yyyy-MM-dd prefix that IsDate accepts is reordered by position, so
                    ' "2023-07-15" becomes "15/07/2023". IsDate follows the current culture's date
                    ' rules.
                    If IsDate(strReturnDate) = True And Len(strReturnDate) = 10 Then
                        strReturnDate = strReturnDate.Substring(8, 2) & "/" & strReturnDate.Substring(5, 2) & "/" & strReturnDate.Substring(0, 4)
                    Else
                        ' Otherwise the first eight characters are read as ddMMyyyy digits, so
                        ' "15072023" becomes "15/07/2023".
                        strReturnDate = strReturnDate.Substring(0, 2) & "/" & strReturnDate.Substring(2, 2) & "/" & strReturnDate.Substring(4, 4)
                    End If
                    ' Same X-to-wildcard conversion as the ITR-V branch, applied to the part taken
                    ' from the attachment name.
                    strPan = Replace(Replace(strSubjects(2).ToUpper, "XXX", "%"), "X", "%")
                    strBODY = oMailItem.Body
                    ' The AY is the four characters starting five before "has been" in the body,
                    ' so "... 2023 has been ..." yields "2023". Without "has been" the start index
                    ' is -6, Substring raises, and strAckDate keeps its earlier value, which is
                    ' Nothing on a fresh call.
                    strAckDate = strBODY.ToString.Substring(strBODY.ToString.IndexOf("has been") - 5, 4)

                    strReceiptDate = oMailItem.ReceivedTime.ToString("dd-MM-yyyy")

                    strAssesseesearch = "PAN Like '" & strPan & "'"

                    ' IsDate on the dd-MM-yyyy receipt text depends on the current culture's day
                    ' and month order; when it rejects the text, nothing is filed.
                    If dtAssessee.Select(strAssesseesearch).Length > 0 And IsDate(strReceiptDate) Then
                        For I = 0 To dtAssessee.Select(strAssesseesearch).Length - 1
                            lngAssesseeNo = Val(dtAssessee.Select(strAssesseesearch)(I)("AssesseeNo"))
                            strPanNo = dtAssessee.Select(strAssesseesearch)(I)("PAN").ToString
                            strDOB = dtAssessee.Select(strAssesseesearch)(I)("DOB").ToString
                            strName = dtAssessee.Select(strAssesseesearch)(I)("AssesseeName").ToString
                            If strName.Length > 5 And dtAssessee.Select(strAssesseesearch).Length > 1 Then
                                If strBODY.ToString.ToUpper.Contains(strName.Substring(0, 5).ToUpper) = False Then
                                    Continue For
                                End If
                            End If
                            If strDOB = "" Then
                                Continue For
                            End If

                            ' The type text is the same as in the ITR-V branch. Rows from either
                            ' branch for the same PAN, receipt date and AY can therefore satisfy
                            ' each other's lookup whenever their AckNo values are equal; here
                            ' AckNo is always "".
                            If strAckDate <> "" Then
                                strSql = "Select * From [AssesseeDocumentManager] Where PAN =@PAN And ReceiptDate =@ReceiptDate And MailType ='ITR-V (e-Return Ack)' And AckNo =@AckNo And AY =@AY"
                            Else
                                strSql = "Select * From [AssesseeDocumentManager] Where PAN =@PAN And ReceiptDate =@ReceiptDate And MailType ='ITR-V (e-Return Ack)' And AckNo =@AckNo"
                            End If

                            cmdSql = New SqlCommand(strSql, cnTPIT)
                            cmdSql.Parameters.AddWithValue("@PAN", strPanNo)
                            cmdSql.Parameters.AddWithValue("@ReceiptDate", strReceiptDate)
                            cmdSql.Parameters.AddWithValue("@AckNo", strAckNo)
                            cmdSql.Parameters.AddWithValue("@AY", strAckDate)
                            drAssessee = cmdSql.ExecuteReader
                            'Check Assessee Id

                            If drAssessee.HasRows = False Then
                                drAssessee.Close()
                                strSql = "Insert into [AssesseeDocumentManager] (AssesseeNo,PAN,Assessee_Name,ReceiptDate,MailType,MailSubject,MailRemark,AY,AckNo,ReturnDate) Values (@AssesseeNo,@PAN,@AssesseeName,@ReceiptDate,'ITR-V (e-Return Ack)',@MailSubject,'',@AY,@AckNo,@ReturnDate)"

                                cmdSqlInsert = New SqlCommand(strSql, cnTPIT)
                                cmdSqlInsert.Parameters.AddWithValue("@AssesseeNo", lngAssesseeNo)
                                cmdSqlInsert.Parameters.AddWithValue("@PAN", strPanNo)
                                cmdSqlInsert.Parameters.AddWithValue("@AssesseeName", strName)
                                cmdSqlInsert.Parameters.AddWithValue("@ReceiptDate", strReceiptDate)
                                cmdSqlInsert.Parameters.AddWithValue("@MailSubject", strMainSubject.ToString)
                                cmdSqlInsert.Parameters.AddWithValue("@AY", strAckDate)
                                cmdSqlInsert.Parameters.AddWithValue("@AckNo", strAckNo)
                                cmdSqlInsert.Parameters.AddWithValue("@ReturnDate", strReturnDate)
                                cmdSqlInsert.ExecuteNonQuery()
                                strPdfInti = ""
                                If oMailItem.Attachments.Count > 0 Then

                                    If Directory.Exists(DBPath & "e-Return Ack") = False Then
                                        Directory.CreateDirectory(DBPath & "e-Return Ack")
                                    End If

                                    If Directory.Exists(DBPath & "e-Return Ack\AY-" & strAckDate) = False Then
                                        Directory.CreateDirectory(DBPath & "e-Return Ack\AY-" & strAckDate)
                                    End If

                                    ' These are the same "-Ack-" names and folder as in the ITR-V
                                    ' branch. For one assessee and receipt date both branches
                                    ' therefore aim at the same dated file, and the Dir test lets
                                    ' only the first one write it.
                                    strPdfInti = DBPath & "e-Return Ack\AY-" & strAckDate & "\" & lngAssesseeNo.ToString & "-Ack-" & strPanNo & ".pdf"
                                    strpdf143 = DBPath & "e-Return Ack\AY-" & strAckDate & "\" & lngAssesseeNo.ToString & "-Ack-" & strPanNo & "-" & strReceiptDate & ".pdf"


                                    ' Only the dated file is tested, so an undated "-Ack-" file
                                    ' left by the other branch does not block this save.
                                    If Dir(strpdf143) = "" Then

                                        ' ZIP and PDF are handled here, tested in that order; any
                                        ' other extension writes no file.
                                        If oMailItem.Attachments(1).FileName.EndsWith(".zip") Then
                                            oMailItem.Attachments(1).SaveAsFile(DBPath & "e-Return Ack\AY-" & strAckDate & "\" & oMailItem.Attachments(1).FileName)
                                            Call ZIP.UnZip(DBPath & "e-Return Ack\AY-" & strAckDate & "\" & oMailItem.Attachments(1).FileName, DBPath & "e-Return Ack\AY-" & strAckDate & "\", strPdfInti)
                                            strPdfInti = DBPath & "e-Return Ack\AY-" & strAckDate & "\" & strPdfInti

                                            ' The extracted file is copied to the dated name.
                                            ' File.Copy without overwrite raises if the target
                                            ' exists, which the Dir test above has just ruled out.
                                            File.Copy(strPdfInti, strpdf143)
                                            File.Delete(DBPath & "e-Return Ack\AY-" & strAckDate & "\" & oMailItem.Attachments(1).FileName)

                                            fin1 = New IO.FileInfo(strpdf143)
                                            lFin1 = fin1.Length

                                            If fin1.Length > 0 Then
                                                drAssessee.Close()
                                                cmdSql = Nothing
                                                Exit For
                                            Else
                                                File.Delete(strpdf143)
                                            End If
                                        ElseIf oMailItem.Attachments(1).FileName.EndsWith(".pdf") Then
                                            ' A PDF is saved under the undated name, and the dated
                                            ' file is then checked as in the other branches.
                                            oMailItem.Attachments(1).SaveAsFile(strPdfInti)
                                            If IsDate(strDOB) Then
                                                strDOBDDMMYYY = ""
                                                strPassword = ""
                                                strDOBDDMMYYY = LCase(strPanNo) & CDate(strDOB).ToString("ddMMyyyy")

                                                fin2 = New IO.FileInfo(strpdf143)
                                                lFin2 = fin2.Length

                                                If fin2.Length > 0 Then
                                                    drAssessee.Close()
                                                    cmdSql = Nothing
                                                    Exit For
                                                Else
                                                    File.Delete(strpdf143)
                                                End If
                                            End If
                                        End If
                                    End If
                                End If
                            Else
                                ' Existing row: the same two attachment types are handled without
                                ' inserting.
                                strPdfInti = ""
                                If oMailItem.Attachments.Count > 0 Then

                                    If Directory.Exists(DBPath & "e-Return Ack") = False Then
                                        Directory.CreateDirectory(DBPath & "e-Return Ack")
                                    End If

                                    If Directory.Exists(DBPath & "e-Return Ack\AY-" & strAckDate) = False Then
                                        Directory.CreateDirectory(DBPath & "e-Return Ack\AY-" & strAckDate)
                                    End If

                                    strPdfInti = DBPath & "e-Return Ack\AY-" & strAckDate & "\" & lngAssesseeNo.ToString & "-Ack-" & strPanNo & ".pdf"
                                    strpdf143 = DBPath & "e-Return Ack\AY-" & strAckDate & "\" & lngAssesseeNo.ToString & "-Ack-" & strPanNo & "-" & strReceiptDate & ".pdf"

                                    ' Gated on the dated name alone, as on the new-row path.
                                    If Dir(strpdf143) = "" Then
                                        If oMailItem.Attachments(1).FileName.EndsWith(".zip") Then
                                            oMailItem.Attachments(1).SaveAsFile(DBPath & "e-Return Ack\AY-" & strAckDate & "\" & oMailItem.Attachments(1).FileName)
                                            Call ZIP.UnZip(DBPath & "e-Return Ack\AY-" & strAckDate & "\" & oMailItem.Attachments(1).FileName, DBPath & "e-Return Ack\AY-" & strAckDate & "\", strPdfInti)
                                            strPdfInti = DBPath & "e-Return Ack\AY-" & strAckDate & "\" & strPdfInti

                                            File.Copy(strPdfInti, strpdf143)
                                            File.Delete(DBPath & "e-Return Ack\AY-" & strAckDate & "\" & oMailItem.Attachments(1).FileName)
                                            ' On this path the extracted file is deleted after
                                            ' copying, so only the dated file stays; the new-row
                                            ' path above keeps both.
                                            File.Delete(strPdfInti)

                                            fin3 = New IO.FileInfo(strpdf143)
                                            lFin3 = fin3.Length

                                            If fin3.Length > 0 Then
                                                drAssessee.Close()
                                                cmdSql = Nothing
                                                Exit For
                                            Else
                                                File.Delete(strpdf143)
                                            End If
                                        ElseIf oMailItem.Attachments(1).FileName.EndsWith(".pdf") Then
                                            oMailItem.Attachments(1).SaveAsFile(strPdfInti)
                                            If IsDate(strDOB) Then
                                                strDOBDDMMYYY = ""
                                                strPassword = ""
                                                strDOBDDMMYYY = LCase(strPanNo) & CDate(strDOB).ToString("ddMMyyyy")

                                                fin4 = New IO.FileInfo(strpdf143)
                                                lFin4 = fin4.Length

                                                If fin4.Length > 0 Then
                                                    drAssessee.Close()
                                                    cmdSql = Nothing
                                                    Exit For
                                                Else
                                                    File.Delete(strpdf143)
                                                End If
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                            drAssessee.Close()
                            cmdSql = Nothing
                        Next
                    End If
                End If

                'Check Receipt of ITR-V
            ElseIf (Left(oMailItem.Subject.ToUpper.ToString().Replace("FW:", "").Trim(), txtITRVReceipt.Trim().Length) = txtITRVReceipt.Trim().ToUpper() Or _
            Left(oMailItem.Subject.ToUpper().Replace("FWD:", "").Trim(), txtITRVReceipt.Trim().Length) = txtITRVReceipt.Trim().ToUpper()) And _
            oMailItem.Subject.ToString().Contains("Receipt") = True Then
                ' Taken when the subject, upper-cased with "FW:" or "FWD:" removed, starts with
                ' the trimmed txtITRVReceipt text. The original subject must also contain
                ' "Receipt" with exactly that capitalisation.
                Dim I As Integer
                Dim strAssesseesearch As String
                Dim fin1 As IO.FileInfo
                Dim lFin1 As Long
                Dim fin2 As IO.FileInfo
                Dim lFin2 As Long
                Dim fin3 As IO.FileInfo
                Dim lFin3 As Long
                Dim fin4 As IO.FileInfo
                Dim lFin4 As Long
                Dim fin5 As IO.FileInfo
                Dim lFin5 As Long
                Dim fin6 As IO.FileInfo
                Dim lFin6 As Long

                strMainSubject = oMailItem.Subject.Replace("FW:", "").Trim
                strMainSubject = strMainSubject.Replace("FWD:", "").Trim
                strMainSubject = strMainSubject.Replace("Fw:", "").Trim
                strMainSubject = strMainSubject.Replace("[Bulk]", "").Trim
                strMainSubject = strMainSubject.Replace("[BULK]", "").Trim
                strMainSubject = strMainSubject.Replace("[Spam]", "").Trim
                strMainSubject = strMainSubject.Replace("[SPAM]", "").Trim

                strSubjects = Split(strMainSubject, " ")
                ' Placeholder PAN used when the subject has eight or fewer words. It still
                ' produces a filter below, so a short subject is matched against PANs that start
                ' "AAA" and end "A1".
                strPan = "AAAAA1111A"
                ' With nine or more words, word 5 is the masked PAN unless it is the literal word
                ' "PAN", in which case word 6 is used.
                If strSubjects.Length > 8 Then
                    strPan = Replace(strSubjects(5).ToUpper, "XXXXX", "%")
                    If strPan = "PAN" Then
                        strPan = Replace(strSubjects(6).ToUpper, "XXXXX", "%")
                    End If
                    ' The AY is the first four characters of word 7, or of word 8 when word 7
                    ' begins with "A.Y.". For example, words 7 and 8 of "A.Y. 2023-24" give
                    ' "2023". With eight or fewer words strAckDate is never assigned.
                    strAckDate = strSubjects(7).Substring(0, 4)
                    If strAckDate = "A.Y." Then
                        strAckDate = strSubjects(8).Substring(0, 4)
                    End If
                End If
                strBODY = oMailItem.Body

                strReceiptDate = oMailItem.ReceivedTime.ToString("dd-MM-yyyy")

                ' The filter is built only from a pattern of six or more characters. The first
                ' part drops the wildcard before taking three characters, and the second reads
                ' positions 4 and 5 of the masked text, so "ABC%9Z" gives "PAN Like 'ABC%' And PAN
                ' Like '%9Z'".
                If strPan.Length >= 6 Then
                    strAssesseesearch = "PAN Like '" & strPan.Replace("%", "").Substring(0, 3) & "%' And PAN Like '%" & strPan.Substring(4, 2) & "'"
                End If

                ' Same per-candidate loop as before, with one extra rule for exactly two
                ' candidates just below.
                If dtAssessee.Select(strAssesseesearch).Length > 0 Then
                    For I = 0 To dtAssessee.Select(strAssesseesearch).Length - 1
                        lngAssesseeNo = Val(dtAssessee.Select(strAssesseesearch)(I)("AssesseeNo"))
                        strPanNo = CStr(dtAssessee.Select(strAssesseesearch)(I)("PAN"))
                        strDOB = IIf(IsDBNull(dtAssessee.Select(strAssesseesearch)(I)("DOB")), "", dtAssessee.Select(strAssesseesearch)(I)("DOB"))
                        strName = CStr(dtAssessee.Select(strAssesseesearch)(I)("AssesseeName"))
                        If strName.Length > 5 And dtAssessee.Select(strAssesseesearch).Length > 1 Then
                            If strBODY.ToString.ToUpper.Contains(strName.Substring(0, 5).ToUpper) = False Then
                                Continue For
                            End If
                        End If
                        ' When exactly two rows matched and the current one has no DOB, this pass
                        ' switches to the second row's values. If row 0 lacks a DOB, pass 0 files
                        ' row 1; pass 1 then reads row 1 again and finds the row written in pass 0
                        ' through the lookup.
                        If strDOB = "" And dtAssessee.Select(strAssesseesearch).Length = 2 Then
                            lngAssesseeNo = Val(dtAssessee.Select(strAssesseesearch)(1)("AssesseeNo"))
                            strPanNo = CStr(dtAssessee.Select(strAssesseesearch)(1)("PAN"))
                            strDOB = IIf(IsDBNull(dtAssessee.Select(strAssesseesearch)(1)("DOB")), "", dtAssessee.Select(strAssesseesearch)(1)("DOB"))
                            strName = CStr(dtAssessee.Select(strAssesseesearch)(1)("AssesseeName"))
                        End If

                        ' An unassigned strAckDate is Nothing, which VB compares equal to "", so
                        ' the query without AY is used when the subject was too short to give one.
                        If strAckDate <> "" Then
                            strSql = "Select * From [AssesseeDocumentManager] Where PAN =@PAN And ReceiptDate =@ReceiptDate And MailType ='E-Receipt of ITR-V' And AY =@AY"
                        Else
                            strSql = "Select * From [AssesseeDocumentManager] Where PAN =@PAN And ReceiptDate =@ReceiptDate And MailType ='E-Receipt of ITR-V'"
                        End If
                        cmdSql = New SqlCommand(strSql, cnTPIT)
                        cmdSql.Parameters.AddWithValue("@PAN", strPanNo)
                        cmdSql.Parameters.AddWithValue("@ReceiptDate", strReceiptDate)
                        ' Appending "" turns a Nothing strAckDate into an empty string before it
                        ' is bound.
                        cmdSql.Parameters.AddWithValue("@AY", strAckDate & "")
                        drAssessee = cmdSql.ExecuteReader
                        'Check Assessee Id
                        If drAssessee.HasRows = False Then
                            drAssessee.Close()
                            ' Receipt rows store AckNo and ReturnDate as empty text.
                            strSql = "Insert into [AssesseeDocumentManager] (AssesseeNo,PAN,Assessee_Name,ReceiptDate,MailType,MailSubject,MailRemark,AY,AckNo,ReturnDate) Values (@AssesseeNo,@PAN,@AssesseeName,@ReceiptDate,'E-Receipt of ITR-V',@MailSubject,'',@AY,'','')"
                            cmdSqlInsert = New SqlCommand(strSql, cnTPIT)
                            cmdSqlInsert.Parameters.AddWithValue("@AssesseeNo", lngAssesseeNo)
                            cmdSqlInsert.Parameters.AddWithValue("@PAN", strPanNo)
                            cmdSqlInsert.Parameters.AddWithValue("@AssesseeName", strName)
                            cmdSqlInsert.Parameters.AddWithValue("@ReceiptDate", strReceiptDate)
                            cmdSqlInsert.Parameters.AddWithValue("@MailSubject", strMainSubject.ToString)
                            cmdSqlInsert.Parameters.AddWithValue("@AY", strAckDate & "")
                            cmdSqlInsert.ExecuteNonQuery()
                            ' The attachment's extension chooses among three paths; only the PDF
                            ' path also checks the attachment count.
                            strPdfInti = ""
                            'valid in case if mail is not of TP
                            If oMailItem.Attachments(1).FileName.EndsWith(".pdf") Then
                                If oMailItem.Attachments.Count > 0 Then
                                    If Directory.Exists(DBPath & "e-Return Ack") = False Then
                                        Directory.CreateDirectory(DBPath & "e-Return Ack")
                                    End If

                                    If Directory.Exists(DBPath & "e-Return Ack\AY-" & strAckDate) = False Then
                                        Directory.CreateDirectory(DBPath & "e-Return Ack\AY-" & strAckDate)
                                    End If

                                    ' The files are "-Receipt-" names in the e-Return Ack AY
                                    ' folder, one undated and one with the receipt date.
                                    strPdfInti = DBPath & "e-Return Ack\AY-" & strAckDate & "\" & lngAssesseeNo.ToString & "-Receipt-" & strPanNo & ".pdf"
                                    strpdf143 = DBPath & "e-Return Ack\AY-" & strAckDate & "\" & lngAssesseeNo.ToString & "-Receipt-" & strPanNo & "-" & strReceiptDate & ".pdf"
                                    If Dir(strpdf143) = "" Then
                                        ' A PDF goes to the undated name; the size test below
                                        ' reads the dated name.
                                        oMailItem.Attachments(1).SaveAsFile(strPdfInti)
                                        If IsDate(strDOB) Then
                                            strDOBDDMMYYY = ""
                                            strPassword = ""
                                            strDOBDDMMYYY = LCase(strPanNo) & CDate(strDOB).ToString("ddMMyyyy")

                                            fin1 = New IO.FileInfo(strpdf143)
                                            lFin1 = fin1.Length
                                            If fin1.Length > 0 Then
                                                drAssessee.Close()
                                                cmdSql = Nothing
                                                Exit For
                                            Else
                                                File.Delete(strpdf143)
                                            End If
                                        End If
                                    End If
                                End If
                            ElseIf oMailItem.Attachments(1).FileName.EndsWith(".zip") Then
                                ' For ZIP, the folders are created here because this path does not
                                ' pass through the PDF block's setup.
                                If Directory.Exists(DBPath & "e-Return Ack") = False Then
                                    Directory.CreateDirectory(DBPath & "e-Return Ack")
                                End If

                                If Directory.Exists(DBPath & "e-Return Ack\AY-" & strAckDate) = False Then
                                    Directory.CreateDirectory(DBPath & "e-Return Ack\AY-" & strAckDate)
                                End If
                                ' The same undated and dated "-Receipt-" names as the PDF path.
                                strPdfInti = DBPath & "e-Return Ack\AY-" & strAckDate & "\" & lngAssesseeNo.ToString & "-Receipt-" & strPanNo & ".pdf"

                                strpdf143 = DBPath & "e-Return Ack\AY-" & strAckDate & "\" & lngAssesseeNo.ToString & "-Receipt-" & strPanNo & "-" & strReceiptDate & ".pdf"
                                If Dir(strpdf143) = "" Then
                                    ' Archive saved under its own name, extracted into the AY
                                    ' folder, then deleted after extraction.
                                    oMailItem.Attachments(1).SaveAsFile(DBPath & "e-Return Ack\AY-" & strAckDate & "\" & oMailItem.Attachments(1).FileName)
                                    Call ZIP.UnZip(DBPath & "e-Return Ack\AY-" & strAckDate & "\" & oMailItem.Attachments(1).FileName, DBPath & "e-Return Ack\AY-" & strAckDate & "\", strPdfInti)
                                    strPdfInti = DBPath & "e-Return Ack\AY-" & strAckDate & "\" & strPdfInti
                                    If IsDate(strDOB) Then
                                        strDOBDDMMYYY = ""
                                        strPassword = ""
                                        strDOBDDMMYYY = LCase(strPanNo) & CDate(strDOB).ToString("ddMMyyyy")
                                    End If
                                    File.Delete(DBPath & "e-Return Ack\AY-" & strAckDate & "\" & oMailItem.Attachments(1).FileName)

                                    fin2 = New IO.FileInfo(strpdf143)
                                    lFin2 = fin2.Length
                                    If fin2.Length > 0 Then
                                        drAssessee.Close()
                                        cmdSql = Nothing
                                        Exit For
                                    Else
                                        File.Delete(strpdf143)
                                    End If

                                End If
                            ElseIf oMailItem.Attachments(1).FileName.EndsWith(".dat") Then
                                ' The .dat path repeats the ZIP steps with the saved file renamed
                                ' to .zip.
                                If Directory.Exists(DBPath & "e-Return Ack") = False Then
                                    Directory.CreateDirectory(DBPath & "e-Return Ack")
                                End If

                                If Directory.Exists(DBPath & "e-Return Ack\AY-" & strAckDate) = False Then
                                    Directory.CreateDirectory(DBPath & "e-Return Ack\AY-" & strAckDate)
                                End If
                                strPdfInti = DBPath & "e-Return Ack\AY-" & strAckDate & "\" & lngAssesseeNo.ToString & "-Receipt-" & strPanNo & ".pdf"

                                strpdf143 = DBPath & "e-Return Ack\AY-" & strAckDate & "\" & lngAssesseeNo.ToString & "-Receipt-" & strPanNo & "-" & strReceiptDate & ".pdf"
                                If Dir(strpdf143) = "" Then
                                    ' The renamed archive is what UnZip opens and what is deleted
                                    ' afterwards.
                                    oMailItem.Attachments(1).SaveAsFile(DBPath & "e-Return Ack\AY-" & strAckDate & "\" & oMailItem.Attachments(1).FileName.Replace(".dat", ".zip"))
                                    Call ZIP.UnZip(DBPath & "e-Return Ack\AY-" & strAckDate & "\" & oMailItem.Attachments(1).FileName.Replace(".dat", ".zip"), DBPath & "e-Return Ack\AY-" & strAckDate & "\", strPdfInti)
                                    strPdfInti = DBPath & "e-Return Ack\AY-" & strAckDate & "\" & strPdfInti
                                    If IsDate(strDOB) Then
                                        strDOBDDMMYYY = ""
                                        strPassword = ""
                                        strDOBDDMMYYY = LCase(strPanNo) & CDate(strDOB).ToString("ddMMyyyy")
                                    End If
                                    File.Delete(DBPath & "e-Return Ack\AY-" & strAckDate & "\" & oMailItem.Attachments(1).FileName.Replace(".dat", ".zip"))

                                    fin3 = New IO.FileInfo(strpdf143)
                                    lFin3 = fin3.Length
                                    If fin3.Length > 0 Then
                                        drAssessee.Close()
                                        cmdSql = Nothing
                                        Exit For
                                    Else
                                        File.Delete(strpdf143)
                                    End If

                                End If
                            End If
                        Else
                            ' Existing row: the same three attachment types are handled without
                            ' inserting.
                            strPdfInti = ""
                            'valid in case if mail is not of TP
                            If oMailItem.Attachments(1).FileName.EndsWith(".pdf") Then
                                If oMailItem.Attachments.Count > 0 Then
                                    If Directory.Exists(DBPath & "e-Return Ack") = False Then
                                        Directory.CreateDirectory(DBPath & "e-Return Ack")
                                    End If

                                    If Directory.Exists(DBPath & "e-Return Ack\AY-" & strAckDate) = False Then
                                        Directory.CreateDirectory(DBPath & "e-Return Ack\AY-" & strAckDate)
                                    End If

                                    strPdfInti = DBPath & "e-Return Ack\AY-" & strAckDate & "\" & lngAssesseeNo.ToString & "-Receipt-" & strPanNo & ".pdf"
                                    strpdf143 = DBPath & "e-Return Ack\AY-" & strAckDate & "\" & lngAssesseeNo.ToString & "-Receipt-" & strPanNo & "-" & strReceiptDate & ".pdf"
                                    If Dir(strpdf143) = "" Then
                                        oMailItem.Attachments(1).SaveAsFile(strPdfInti)
                                        If IsDate(strDOB) Then
                                            strDOBDDMMYYY = ""
                                            strPassword = ""
                                            strDOBDDMMYYY = LCase(strPanNo) & CDate(strDOB).ToString("ddMMyyyy")
                                            fin4 = New IO.FileInfo(strpdf143)
                                            lFin4 = fin4.Length
                                            If fin4.Length > 0 Then
                                                drAssessee.Close()
                                                cmdSql = Nothing
                                                Exit For
                                            Else
                                                File.Delete(strpdf143)
                                            End If
                                        End If
                                    End If
                                End If
                            ElseIf oMailItem.Attachments(1).FileName.EndsWith(".zip") Then
                                If Directory.Exists(DBPath & "e-Return Ack") = False Then
                                    Directory.CreateDirectory(DBPath & "e-Return Ack")
                                End If

                                If Directory.Exists(DBPath & "e-Return Ack\AY-" & strAckDate) = False Then
                                    Directory.CreateDirectory(DBPath & "e-Return Ack\AY-" & strAckDate)
                                End If
                                strPdfInti = DBPath & "e-Return Ack\AY-" & strAckDate & "\" & lngAssesseeNo.ToString & "-Receipt-" & strPanNo & ".pdf"

                                strpdf143 = DBPath & "e-Return Ack\AY-" & strAckDate & "\" & lngAssesseeNo.ToString & "-Receipt-" & strPanNo & "-" & strReceiptDate & ".pdf"
                                If Dir(strpdf143) = "" Then
                                    oMailItem.Attachments(1).SaveAsFile(DBPath & "e-Return Ack\AY-" & strAckDate & "\" & oMailItem.Attachments(1).FileName)
                                    Call ZIP.UnZip(DBPath & "e-Return Ack\AY-" & strAckDate & "\" & oMailItem.Attachments(1).FileName, DBPath & "e-Return Ack\AY-" & strAckDate & "\", strPdfInti)
                                    strPdfInti = DBPath & "e-Return Ack\AY-" & strAckDate & "\" & strPdfInti
                                    If IsDate(strDOB) Then
                                        strDOBDDMMYYY = ""
                                        strPassword = ""
                                        strDOBDDMMYYY = LCase(strPanNo) & CDate(strDOB).ToString("ddMMyyyy")
                                    End If
                                    File.Delete(DBPath & "e-Return Ack\AY-" & strAckDate & "\" & oMailItem.Attachments(1).FileName)

                                    fin5 = New IO.FileInfo(strpdf143)
                                    lFin5 = fin5.Length
                                    If fin5.Length > 0 Then
                                        drAssessee.Close()
                                        cmdSql = Nothing
                                        Exit For
                                    Else
                                        File.Delete(strpdf143)
                                    End If

                                End If
                            ElseIf oMailItem.Attachments(1).FileName.EndsWith(".dat") Then
                                If Directory.Exists(DBPath & "e-Return Ack") = False Then
                                    Directory.CreateDirectory(DBPath & "e-Return Ack")
                                End If

                                If Directory.Exists(DBPath & "e-Return Ack\AY-" & strAckDate) = False Then
                                    Directory.CreateDirectory(DBPath & "e-Return Ack\AY-" & strAckDate)
                                End If
                                strPdfInti = DBPath & "e-Return Ack\AY-" & strAckDate & "\" & lngAssesseeNo.ToString & "-Receipt-" & strPanNo & ".pdf"

                                strpdf143 = DBPath & "e-Return Ack\AY-" & strAckDate & "\" & lngAssesseeNo.ToString & "-Receipt-" & strPanNo & "-" & strReceiptDate & ".pdf"
                                If Dir(strpdf143) = "" Then
                                    oMailItem.Attachments(1).SaveAsFile(DBPath & "e-Return Ack\AY-" & strAckDate & "\" & oMailItem.Attachments(1).FileName.Replace(".dat", ".zip"))
                                    Call ZIP.UnZip(DBPath & "e-Return Ack\AY-" & strAckDate & "\" & oMailItem.Attachments(1).FileName.Replace(".dat", ".zip"), DBPath & "e-Return Ack\AY-" & strAckDate & "\", strPdfInti)
                                    strPdfInti = DBPath & "e-Return Ack\AY-" & strAckDate & "\" & strPdfInti
                                    If IsDate(strDOB) Then
                                        strDOBDDMMYYY = ""
                                        strPassword = ""
                                        strDOBDDMMYYY = LCase(strPanNo) & CDate(strDOB).ToString("ddMMyyyy")
                                    End If
                                    File.Delete(DBPath & "e-Return Ack\AY-" & strAckDate & "\" & oMailItem.Attachments(1).FileName.Replace(".dat", ".zip"))

                                    fin6 = New IO.FileInfo(strpdf143)
                                    lFin6 = fin6.Length
                                    If fin6.Length > 0 Then
                                        drAssessee.Close()
                                        cmdSql = Nothing
                                        Exit For
                                    Else
                                        File.Delete(strpdf143)
                                    End If

                                End If
                            End If
                        End If
                        drAssessee.Close()
                        cmdSql = Nothing
                    Next
                End If

                'Check Rectification Order u/s 154
            ElseIf Left(oMailItem.Subject.ToUpper.ToString().Replace("FW:", "").Trim(), "Income Tax Return for PAN".Trim().Length) = "Income Tax Return for PAN".Trim().Trim().ToUpper() Or _
            Left(oMailItem.Subject.ToUpper().Replace("FWD:", "").Trim(), "Income Tax Return for PAN".Trim().Length) = "Income Tax Return for PAN".Trim().ToUpper() Then
                ' Reached when the upper-cased subject, with "FW:" or "FWD:" removed, starts with
                ' "INCOME TAX RETURN FOR PAN". Rows are filed as 'Rectification Order u/s 154'.
                Dim intI As Short
                Dim I As Integer
                Dim strAssesseesearch As String
                Dim fin1 As IO.FileInfo
                Dim lFin1 As Long
                Dim fin2 As IO.FileInfo
                Dim lFin2 As Long
                Dim fin3 As IO.FileInfo
                Dim lFin3 As Long
                Dim fin4 As IO.FileInfo
                Dim lFin4 As Long
                Dim fin5 As IO.FileInfo
                Dim lFin5 As Long
                Dim fin6 As IO.FileInfo
                Dim lFin6 As Long

                strMainSubject = oMailItem.Subject.Replace("FW:", "").Trim
                strMainSubject = strMainSubject.Replace("FWD:", "").Trim
                strMainSubject = strMainSubject.Replace("Fw:", "").Trim
                strMainSubject = strMainSubject.Replace("[Bulk]", "").Trim
                strMainSubject = strMainSubject.Replace("[BULK]", "").Trim
                strMainSubject = strMainSubject.Replace("[Spam]", "").Trim
                strMainSubject = strMainSubject.Replace("[SPAM]", "").Trim

                ' The mask is searched for in lower case in the subject. A missing mask gives -4,
                ' so Substring raises and strPan stays unassigned.
                intI = strMainSubject.IndexOf("xxxxx") - 3
                ' For "ABCxxxxx9Z" in the subject, ten characters from three before the mask give
                ' "ABC%9Z".
                strPan = Replace(strMainSubject.Substring(intI, 10), "xxxxx", "%")
                ' The same seven-then-four slice as the 143 branch: a subject ending "2023-24"
                ' gives "2023".
                strAckDate = Right(strMainSubject, 7).Substring(0, 4)
                strBODY = oMailItem.Body

                strReceiptDate = oMailItem.ReceivedTime.ToString("dd-MM-yyyy")
                ' Both Like patterns carry the wildcard from the masked text: Substring(0,4) of
                ' "ABC%9Z" is "ABC%" and Substring(3,3) is "%9Z", giving "PAN Like 'ABC%' And PAN
                ' Like '%9Z'". This depends on the wildcard sitting at position 3.
                strAssesseesearch = "PAN Like '" & strPan.Substring(0, 4) & "' And PAN Like '" & strPan.Substring(3, 3) & "'"

                If dtAssessee.Select(strAssesseesearch).Length > 0 Then
                    For I = 0 To dtAssessee.Select(strAssesseesearch).Length - 1
                        lngAssesseeNo = Val(dtAssessee.Select(strAssesseesearch)(I)("AssesseeNo"))
                        strPanNo = CStr(dtAssessee.Select(strAssesseesearch)(I)("PAN"))
                        strDOB = IIf(IsDBNull(dtAssessee.Select(strAssesseesearch)(I)("DOB")), "", dtAssessee.Select(strAssesseesearch)(I)("DOB"))
                        strName = CStr(dtAssessee.Select(strAssesseesearch)(I)("AssesseeName"))
                        If strName.Length > 5 And dtAssessee.Select(strAssesseesearch).Length > 1 Then
                            If strBODY.ToString.ToUpper.Contains(strName.Substring(0, 5).ToUpper) = False Then
                                Continue For
                            End If
                        End If
                        If strDOB = "" Then
                            Continue For
                        End If
                        ' The fixed type text keeps these rows apart from the 143 and 245 rows for
                        ' the same PAN and day.
                        If strAckDate <> "" Then
                            strSql = "Select * From [AssesseeDocumentManager] Where PAN =@PAN And ReceiptDate =@ReceiptDate And MailType ='Rectification Order u/s 154' And AY=@AY"
                        Else
                            strSql = "Select * From [AssesseeDocumentManager] Where PAN =@PAN And ReceiptDate =@ReceiptDate And MailType ='Rectification Order u/s 154'"
                        End If


                        cmdSql = New SqlCommand(strSql, cnTPIT)
                        cmdSql.Parameters.AddWithValue("@PAN", strPanNo)
                        cmdSql.Parameters.AddWithValue("@ReceiptDate", strReceiptDate)
                        cmdSql.Parameters.AddWithValue("@AY", strAckDate)
                        drAssessee = cmdSql.ExecuteReader
                        'Check Assessee Id
                        If drAssessee.HasRows = False Then
                            drAssessee.Close()
                            ' The insert stores empty AckNo and ReturnDate, as in the receipt
                            ' branch.
                            strSql = "Insert into [AssesseeDocumentManager] (AssesseeNo,PAN,Assessee_Name,ReceiptDate,MailType,MailSubject,MailRemark,AY,AckNo,ReturnDate) Values (@AssesseeNo,@PAN,@AssesseeName,@ReceiptDate,'Rectification Order u/s 154',@MailSubject,'',@AY,'','')"
                            cmdSqlInsert = New SqlCommand(strSql, cnTPIT)
                            cmdSqlInsert.Parameters.AddWithValue("@AssesseeNo", lngAssesseeNo)
                            cmdSqlInsert.Parameters.AddWithValue("@PAN", strPanNo)
                            cmdSqlInsert.Parameters.AddWithValue("@AssesseeName", strName)
                            cmdSqlInsert.Parameters.AddWithValue("@ReceiptDate", strReceiptDate)
                            cmdSqlInsert.Parameters.AddWithValue("@MailSubject", strMainSubject.ToString)
                            cmdSqlInsert.Parameters.AddWithValue("@AY", strAckDate)
                            cmdSqlInsert.ExecuteNonQuery()
                            ' The extension chooses among three paths, and only the PDF path
                            ' checks the attachment count.
                            strPdfInti = ""
                            'valid in case if mail is not of TP
                            If oMailItem.Attachments(1).FileName.EndsWith(".pdf") Then
                                If oMailItem.Attachments.Count > 0 Then
                                    ' Rectification files share the Intimation AY folder with the
                                    ' 143 and 245 files and are told apart by the
                                    ' "-Intimation154-" marker.
                                    If Directory.Exists(DBPath & "Document Manager") = False Then
                                        Directory.CreateDirectory(DBPath & "Document Manager")
                                    End If
                                    If Directory.Exists(DBPath & "Document Manager\Intimation") = False Then
                                        Directory.CreateDirectory(DBPath & "Document Manager\Intimation")
                                    End If
                                    If Directory.Exists(DBPath & "Document Manager\Intimation\AY-" & strAckDate) = False Then
                                        Directory.CreateDirectory(DBPath & "Document Manager\Intimation\AY-" & strAckDate)
                                    End If

                                    strPdfInti = DBPath & "Document Manager\Intimation\AY-" & strAckDate & "\" & lngAssesseeNo.ToString & "-Intimation154-" & strPanNo & "-" & strAckDate & ".pdf"
                                    strpdf143 = DBPath & "Document Manager\Intimation\AY-" & strAckDate & "\" & lngAssesseeNo.ToString & "-Intimation154-" & strPanNo & "-" & strReceiptDate & ".pdf"
                                    ' Only the dated name is tested with Dir in this branch, on
                                    ' both the new-row and the existing-row path.
                                    If Dir(strpdf143) = "" Then
                                        oMailItem.Attachments(1).SaveAsFile(strPdfInti)
                                        If IsDate(strDOB) Then
                                            strDOBDDMMYYY = ""
                                            strPassword = ""
                                            strDOBDDMMYYY = LCase(strPanNo) & CDate(strDOB).ToString("ddMMyyyy")

                                            fin1 = New IO.FileInfo(strpdf143)
                                            lFin1 = fin1.Length
                                            If fin1.Length > 0 Then
                                                drAssessee.Close()
                                                cmdSql = Nothing
                                                Exit For
                                            Else
                                                File.Delete(strpdf143)
                                            End If
                                        End If

                                    End If
                                End If
                            ElseIf oMailItem.Attachments(1).FileName.EndsWith(".zip") Then
                                If Directory.Exists(DBPath & "Document Manager") = False Then
                                    Directory.CreateDirectory(DBPath & "Document Manager")
                                End If
                                If Directory.Exists(DBPath & "Document Manager\Intimation") = False Then
                                    Directory.CreateDirectory(DBPath & "Document Manager\Intimation")
                                End If
                                If Directory.Exists(DBPath & "Document Manager\Intimation\AY-" & strAckDate) = False Then
                                    Directory.CreateDirectory(DBPath & "Document Manager\Intimation\AY-" & strAckDate)
                                End If

                                strPdfInti = DBPath & "Document Manager\Intimation\AY-" & strAckDate & "\" & lngAssesseeNo.ToString & "-Intimation154-" & strPanNo & "-" & strAckDate & ".pdf"
                                strpdf143 = DBPath & "Document Manager\Intimation\AY-" & strAckDate & "\" & lngAssesseeNo.ToString & "-Intimation154-" & strPanNo & "-" & strReceiptDate & ".pdf"
                                If Dir(strpdf143) = "" Then
                                    ' ZIP steps as in the 143 branch, inside the Intimation AY
                                    ' folder.
                                    oMailItem.Attachments(1).SaveAsFile(DBPath & "Document Manager\Intimation\AY-" & strAckDate & "\" & oMailItem.Attachments(1).FileName)
                                    Call ZIP.UnZip(DBPath & "Document Manager\Intimation\AY-" & strAckDate & "\" & oMailItem.Attachments(1).FileName, DBPath & "Document Manager\Intimation\AY-" & strAckDate & "\", strPdfInti)
                                    strPdfInti = DBPath & "Document Manager\Intimation\AY-" & strAckDate & "\" & strPdfInti
                                    If IsDate(strDOB) Then
                                        strDOBDDMMYYY = ""
                                        strPassword = ""
                                        strDOBDDMMYYY = LCase(strPanNo) & CDate(strDOB).ToString("ddMMyyyy")
                                    End If
                                    File.Delete(DBPath & "Document Manager\Intimation\AY-" & strAckDate & "\" & oMailItem.Attachments(1).FileName)

                                    fin2 = New IO.FileInfo(strpdf143)
                                    lFin2 = fin2.Length
                                    If fin2.Length > 0 Then
                                        drAssessee.Close()
                                        cmdSql = Nothing
                                        Exit For
                                    Else
                                        File.Delete(strpdf143)
                                    End If

                                End If

                            ElseIf oMailItem.Attachments(1).FileName.EndsWith(".dat") Then
                                If Directory.Exists(DBPath & "Document Manager") = False Then
                                    Directory.CreateDirectory(DBPath & "Document Manager")
                                End If
                                If Directory.Exists(DBPath & "Document Manager\Intimation") = False Then
                                    Directory.CreateDirectory(DBPath & "Document Manager\Intimation")
                                End If
                                If Directory.Exists(DBPath & "Document Manager\Intimation\AY-" & strAckDate) = False Then
                                    Directory.CreateDirectory(DBPath & "Document Manager\Intimation\AY-" & strAckDate)
                                End If

                                strPdfInti = DBPath & "Document Manager\Intimation\AY-" & strAckDate & "\" & lngAssesseeNo.ToString & "-Intimation154-" & strPanNo & "-" & strAckDate & ".pdf"
                                strpdf143 = DBPath & "Document Manager\Intimation\AY-" & strAckDate & "\" & lngAssesseeNo.ToString & "-Intimation154-" & strPanNo & "-" & strReceiptDate & ".pdf"
                                If Dir(strpdf143) = "" Then
                                    ' .dat is renamed to .zip before extraction and deletion.
                                    oMailItem.Attachments(1).SaveAsFile(DBPath & "Document Manager\Intimation\AY-" & strAckDate & "\" & oMailItem.Attachments(1).FileName.Replace(".dat", ".zip"))
                                    Call ZIP.UnZip(DBPath & "Document Manager\Intimation\AY-" & strAckDate & "\" & oMailItem.Attachments(1).FileName.Replace(".dat", ".zip"), DBPath & "Document Manager\Intimation\AY-" & strAckDate & "\", strPdfInti)
                                    strPdfInti = DBPath & "Document Manager\Intimation\AY-" & strAckDate & "\" & strPdfInti
                                    If IsDate(strDOB) Then
                                        strDOBDDMMYYY = ""
                                        strPassword = ""
                                        strDOBDDMMYYY = LCase(strPanNo) & CDate(strDOB).ToString("ddMMyyyy")
                                    End If
                                    File.Delete(DBPath & "Document Manager\Intimation\AY-" & strAckDate & "\" & oMailItem.Attachments(1).FileName.Replace(".dat", ".zip"))

                                    fin3 = New IO.FileInfo(strpdf143)
                                    lFin3 = fin3.Length
                                    If fin3.Length > 0 Then
                                        drAssessee.Close()
                                        cmdSql = Nothing
                                        Exit For
                                    Else
                                        File.Delete(strpdf143)
                                    End If

                                End If
                            End If
                        Else
                            ' Existing row: same three paths, no insert.
                            strPdfInti = ""
                            'valid in case if mail is not of TP
                            If oMailItem.Attachments(1).FileName.EndsWith(".pdf") Then
                                If oMailItem.Attachments.Count > 0 Then
                                    If Directory.Exists(DBPath & "Document Manager") = False Then
                                        Directory.CreateDirectory(DBPath & "Document Manager")
                                    End If
                                    If Directory.Exists(DBPath & "Document Manager\Intimation") = False Then
                                        Directory.CreateDirectory(DBPath & "Document Manager\Intimation")
                                    End If
                                    If Directory.Exists(DBPath & "Document Manager\Intimation\AY-" & strAckDate) = False Then
                                        Directory.CreateDirectory(DBPath & "Document Manager\Intimation\AY-" & strAckDate)
                                    End If

                                    strPdfInti = DBPath & "Document Manager\Intimation\AY-" & strAckDate & "\" & lngAssesseeNo.ToString & "-Intimation154-" & strPanNo & "-" & strAckDate & ".pdf"
                                    strpdf143 = DBPath & "Document Manager\Intimation\AY-" & strAckDate & "\" & lngAssesseeNo.ToString & "-Intimation154-" & strPanNo & "-" & strReceiptDate & ".pdf"
                                    If Dir(strpdf143) = "" Then
                                        oMailItem.Attachments(1).SaveAsFile(strPdfInti)
                                        If IsDate(strDOB) Then
                                            strDOBDDMMYYY = ""
                                            strPassword = ""
                                            strDOBDDMMYYY = LCase(strPanNo) & CDate(strDOB).ToString("ddMMyyyy")

                                            fin4 = New IO.FileInfo(strpdf143)
                                            lFin4 = fin4.Length
                                            If fin4.Length > 0 Then
                                                drAssessee.Close()
                                                cmdSql = Nothing
                                                Exit For
                                            Else
                                                File.Delete(strpdf143)
                                            End If
                                        End If
                                    End If
                                End If
                            ElseIf oMailItem.Attachments(1).FileName.EndsWith(".zip") Then
                                If Directory.Exists(DBPath & "Document Manager") = False Then
                                    Directory.CreateDirectory(DBPath & "Document Manager")
                                End If
                                If Directory.Exists(DBPath & "Document Manager\Intimation") = False Then
                                    Directory.CreateDirectory(DBPath & "Document Manager\Intimation")
                                End If
                                If Directory.Exists(DBPath & "Document Manager\Intimation\AY-" & strAckDate) = False Then
                                    Directory.CreateDirectory(DBPath & "Document Manager\Intimation\AY-" & strAckDate)
                                End If

                                strPdfInti = DBPath & "Document Manager\Intimation\AY-" & strAckDate & "\" & lngAssesseeNo.ToString & "-Intimation154-" & strPanNo & "-" & strAckDate & ".pdf"
                                strpdf143 = DBPath & "Document Manager\Intimation\AY-" & strAckDate & "\" & lngAssesseeNo.ToString & "-Intimation154-" & strPanNo & "-" & strReceiptDate & ".pdf"
                                If Dir(strpdf143) = "" Then
                                    oMailItem.Attachments(1).SaveAsFile(DBPath & "Document Manager\Intimation\AY-" & strAckDate & "\" & oMailItem.Attachments(1).FileName)
                                    Call ZIP.UnZip(DBPath & "Document Manager\Intimation\AY-" & strAckDate & "\" & oMailItem.Attachments(1).FileName, DBPath & "Document Manager\Intimation\AY-" & strAckDate & "\", strPdfInti)
                                    strPdfInti = DBPath & "Document Manager\Intimation\AY-" & strAckDate & "\" & strPdfInti
                                    If IsDate(strDOB) Then
                                        strDOBDDMMYYY = ""
                                        strPassword = ""
                                        strDOBDDMMYYY = LCase(strPanNo) & CDate(strDOB).ToString("ddMMyyyy")
                                    End If
                                    File.Delete(DBPath & "Document Manager\Intimation\AY-" & strAckDate & "\" & oMailItem.Attachments(1).FileName)

                                    fin5 = New IO.FileInfo(strpdf143)
                                    lFin5 = fin5.Length
                                    If fin5.Length > 0 Then
                                        drAssessee.Close()
                                        cmdSql = Nothing
                                        Exit For
                                    Else
                                        File.Delete(strpdf143)
                                    End If

                                End If

                            ElseIf oMailItem.Attachments(1).FileName.EndsWith(".dat") Then
                                If Directory.Exists(DBPath & "Document Manager") = False Then
                                    Directory.CreateDirectory(DBPath & "Document Manager")
                                End If
                                If Directory.Exists(DBPath & "Document Manager\Intimation") = False Then
                                    Directory.CreateDirectory(DBPath & "Document Manager\Intimation")
                                End If
                                If Directory.Exists(DBPath & "Document Manager\Intimation\AY-" & strAckDate) = False Then
                                    Directory.CreateDirectory(DBPath & "Document Manager\Intimation\AY-" & strAckDate)
                                End If

                                strPdfInti = DBPath & "Document Manager\Intimation\AY-" & strAckDate & "\" & lngAssesseeNo.ToString & "-Intimation154-" & strPanNo & "-" & strAckDate & ".pdf"
                                strpdf143 = DBPath & "Document Manager\Intimation\AY-" & strAckDate & "\" & lngAssesseeNo.ToString & "-Intimation154-" & strPanNo & "-" & strReceiptDate & ".pdf"
                                If Dir(strpdf143) = "" Then
                                    oMailItem.Attachments(1).SaveAsFile(DBPath & "Document Manager\Intimation\AY-" & strAckDate & "\" & oMailItem.Attachments(1).FileName.Replace(".dat", ".zip"))
                                    Call ZIP.UnZip(DBPath & "Document Manager\Intimation\AY-" & strAckDate & "\" & oMailItem.Attachments(1).FileName.Replace(".dat", ".zip"), DBPath & "Document Manager\Intimation\AY-" & strAckDate & "\", strPdfInti)
                                    strPdfInti = DBPath & "Document Manager\Intimation\AY-" & strAckDate & "\" & strPdfInti
                                    If IsDate(strDOB) Then
                                        strDOBDDMMYYY = ""
                                        strPassword = ""
                                        strDOBDDMMYYY = LCase(strPanNo) & CDate(strDOB).ToString("ddMMyyyy")
                                    End If
                                    File.Delete(DBPath & "Document Manager\Intimation\AY-" & strAckDate & "\" & oMailItem.Attachments(1).FileName.Replace(".dat", ".zip"))

                                    fin6 = New IO.FileInfo(strpdf143)
                                    lFin6 = fin6.Length
                                    If fin6.Length > 0 Then
                                        drAssessee.Close()
                                        cmdSql = Nothing
                                        Exit For
                                    Else
                                        File.Delete(strpdf143)
                                    End If

                                End If
                            End If
                        End If

                        drAssessee.Close()
                        cmdSql = Nothing
                    Next
                End If

                'Check confirmation of rectified return upload
            ElseIf oMailItem.Subject.ToString().Replace("FW:", "").Trim().ToUpper() = UCase("Confirmation on Rectified IT return upload.") Then
                ' Requires an exact match on the upper-cased subject after only "FW:" is removed,
                ' so any other prefix or marker keeps the mail out of this branch. Matching mails
                ' are filed as 'Others'.
                Dim I As Integer
                Dim strAssesseesearch, strPanYear As String
                Dim fin1 As IO.FileInfo
                Dim lFin1 As Long
                Dim fin2 As IO.FileInfo
                Dim lFin2 As Long
                Dim fin3 As IO.FileInfo
                Dim lFin3 As Long
                Dim fin4 As IO.FileInfo
                Dim lFin4 As Long

                ' This cleaned subject is what gets stored and searched for "A.Y." below; the
                ' branch test itself used the raw subject.
                strMainSubject = oMailItem.Subject.ToString.Replace("FW:", "").Trim
                strMainSubject = strMainSubject.Replace("Fw:", "").Trim
                strMainSubject = strMainSubject.Replace("[Bulk]", "").Trim
                strMainSubject = strMainSubject.Replace("[BULK]", "").Trim
                strMainSubject = strMainSubject.Replace("[Spam]", "").Trim
                strMainSubject = strMainSubject.Replace("[SPAM]", "").Trim
                strBODY = oMailItem.Body
                ' InStr is 1-based, so subtracting 3 and using the result as a 0-based start
                ' begins two characters before the first "XXXXXX". Nineteen characters are kept,
                ' for example "ABXXXXXX9Z for 2023": the ten-character masked PAN plus nine more.
                strPanYear = strBODY.Substring(InStr(strBODY, "XXXXXX") - 3, 19).Trim
                ' The first ten characters with the six-X mask collapsed, so "ABXXXXXX9Z" becomes
                ' "AB%9Z".
                strPan = strPanYear.Substring(0, 10).Replace("XXXXXX", "%")
                ' The last four characters of the 19-character slice are tried as the AY first, so
                ' "... for 2023" gives "2023".
                strAckDate = Right(strPanYear, 4)
                If Not IsNumeric(strAckDate) Then
                    ' Fallback: InStr plus 3, used as a 0-based start, lands on the space after
                    ' "Year". Five characters are taken and trimmed, so "Year 2023-24" gives
                    ' "2023", and colons and hyphens are then stripped.
                    strAckDate = strBODY.Substring(InStr(strBODY, "Year ") + 3, 5).Trim
                    strAckDate = strAckDate.Replace(":", "")
                    strAckDate = strAckDate.Replace("-", "")
                End If
                ' If the AY is still empty, the four characters right after "A.Y." in the subject
                ' are tried.
                If strAckDate = "" Then
                    strAckDate = strMainSubject.Substring(InStr(strMainSubject, "A.Y.") + 3, 4).Trim
                End If
                ' Anything that is not numeric at this point becomes "Unknown", which is both the
                ' stored AY and the folder suffix "AY-Unknown".
                If Not IsNumeric(strAckDate) Then
                    strAckDate = "Unknown"
                End If

                strReceiptDate = oMailItem.ReceivedTime.ToString("dd-MM-yyyy")
                ' Only two leading and two trailing characters are used, so "AB%9Z" gives "PAN
                ' Like 'AB%' And PAN Like '%9Z'".
                strAssesseesearch = "PAN Like '" & strPan.Substring(0, 2) & "%' And PAN Like '%" & Right(strPan, 2) & "'"
                If dtAssessee.Select(strAssesseesearch).Length > 0 Then
                    For I = 0 To dtAssessee.Select(strAssesseesearch).Length - 1
                        lngAssesseeNo = Val(dtAssessee.Select(strAssesseesearch)(I)("AssesseeNo"))
                        strPanNo = CStr(dtAssessee.Select(strAssesseesearch)(I)("PAN"))
                        strDOB = IIf(IsDBNull(dtAssessee.Select(strAssesseesearch)(I)("DOB")), "", dtAssessee.Select(strAssesseesearch)(I)("DOB"))
                        strName = CStr(dtAssessee.Select(strAssesseesearch)(I)("AssesseeName"))
                        If strName.Length > 5 And dtAssessee.Select(strAssesseesearch).Length > 1 Then
                            If strBODY.ToString.ToUpper.Contains(strName.Substring(0, 5).ToUpper) = False Then
                                Continue For
                            End If
                        End If
                        If strDOB = "" Then
                            Continue For
                        End If

                        ' Because "Unknown" is non-empty, the AY query is always used once the
                        ' fallbacks above have run.
                        If strAckDate <> "" Then
                            strSql = "Select * From [AssesseeDocumentManager] Where PAN =@PAN And ReceiptDate =@ReceiptDate And MailType ='Others' And AY =@AY"
                        Else
                            strSql = "Select * From [AssesseeDocumentManager] Where PAN =@PAN And ReceiptDate =@ReceiptDate And MailType ='Others'"
                        End If
                        cmdSql = New SqlCommand(strSql, cnTPIT)
                        cmdSql.Parameters.AddWithValue("@PAN", strPanNo)
                        cmdSql.Parameters.AddWithValue("@ReceiptDate", strReceiptDate)
                        cmdSql.Parameters.AddWithValue("@AY", strAckDate)
                        drAssessee = cmdSql.ExecuteReader
                        'Check Assessee Id
                        If drAssessee.HasRows = False Then
                            drAssessee.Close()
                            ' The row is filed under the general 'Others' type, which it shares
                            ' with the PAN and fallback branches further down.
                            strSql = "Insert into [AssesseeDocumentManager] (AssesseeNo,PAN,Assessee_Name,ReceiptDate,MailType,MailSubject,MailRemark,AY,AckNo,ReturnDate) Values (@AssesseeNo,@PAN,@AssesseeName,@ReceiptDate,'Others',@MailSubject,'',@AY,'','')"
                            cmdSqlInsert = New SqlCommand(strSql, cnTPIT)
                            cmdSqlInsert.Parameters.AddWithValue("@AssesseeNo", lngAssesseeNo)
                            cmdSqlInsert.Parameters.AddWithValue("@PAN", strPanNo)
                            cmdSqlInsert.Parameters.AddWithValue("@AssesseeName", strName)
                            cmdSqlInsert.Parameters.AddWithValue("@ReceiptDate", strReceiptDate)
                            cmdSqlInsert.Parameters.AddWithValue("@MailSubject", strMainSubject.ToString)
                            cmdSqlInsert.Parameters.AddWithValue("@AY", strAckDate)
                            cmdSqlInsert.ExecuteNonQuery()
                            strPdfInti = ""
                            If oMailItem.Attachments.Count > 0 Then
                                ' Files are stored under Document Manager\Others\AY-<AY>\ with
                                ' "-Others-" names.
                                If Directory.Exists(DBPath & "Document Manager") = False Then
                                    Directory.CreateDirectory(DBPath & "Document Manager")
                                End If
                                If Directory.Exists(DBPath & "Document Manager\Others") = False Then
                                    Directory.CreateDirectory(DBPath & "Document Manager\Others")
                                End If
                                If Directory.Exists(DBPath & "Document Manager\Others\AY-" & strAckDate) = False Then
                                    Directory.CreateDirectory(DBPath & "Document Manager\Others\AY-" & strAckDate)
                                End If

                                ' The undated and dated "-Others-" names are the same ones the
                                ' later 'Others' branches use, so all of them compete for one
                                ' dated file per assessee and day.
                                strPdfInti = DBPath & "Document Manager\Others\AY-" & strAckDate & "\" & lngAssesseeNo.ToString & "-Others-" & strPanNo & ".pdf"
                                strpdf143 = DBPath & "Document Manager\Others\AY-" & strAckDate & "\" & lngAssesseeNo.ToString & "-Others-" & strPanNo & "-" & strReceiptDate & ".pdf"

                                ' Only PDF and ZIP attachments are handled here; any other type
                                ' leaves the row without a file.
                                If Dir(strpdf143) = "" Then
                                    If oMailItem.Attachments(1).FileName.EndsWith(".pdf") Then
                                        oMailItem.Attachments(1).SaveAsFile(strPdfInti)
                                        If IsDate(strDOB) Then
                                            strDOBDDMMYYY = ""
                                            strPassword = ""
                                            strDOBDDMMYYY = LCase(strPanNo) & CDate(strDOB).ToString("ddMMyyyy")
                                            fin1 = New IO.FileInfo(strpdf143)
                                            lFin1 = fin1.Length
                                            If fin1.Length > 0 Then
                                                drAssessee.Close()
                                                cmdSql = Nothing
                                                Exit For
                                            Else
                                                File.Delete(strpdf143)
                                            End If
                                        End If
                                    ElseIf oMailItem.Attachments(1).FileName.EndsWith(".zip") Then
                                        ' ZIP steps as elsewhere, inside the Others AY folder.
                                        oMailItem.Attachments(1).SaveAsFile(DBPath & "Document Manager\Others\AY-" & strAckDate & "\" & oMailItem.Attachments(1).FileName)
                                        Call ZIP.UnZip(DBPath & "Document Manager\Others\AY-" & strAckDate & "\" & oMailItem.Attachments(1).FileName, DBPath & "Document Manager\Others\AY-" & strAckDate & "\", strPdfInti)
                                        strPdfInti = DBPath & "Document Manager\Others\AY-" & strAckDate & "\" & strPdfInti
                                        If IsDate(strDOB) Then
                                            strDOBDDMMYYY = ""
                                            strPassword = ""
                                            strDOBDDMMYYY = LCase(strPanNo) & CDate(strDOB).ToString("ddMMyyyy")
                                        End If
                                        File.Delete(DBPath & "Document Manager\Others\AY-" & strAckDate & "\" & oMailItem.Attachments(1).FileName)

                                        fin2 = New IO.FileInfo(strpdf143)
                                        lFin2 = fin2.Length
                                        If fin2.Length > 0 Then
                                            drAssessee.Close()
                                            cmdSql = Nothing
                                            Exit For
                                        Else
                                            File.Delete(strpdf143)
                                        End If
                                    End If
                                End If
                            End If
                        Else
                            ' Existing row: same PDF and ZIP paths, no insert.
                            strPdfInti = ""
                            If oMailItem.Attachments.Count > 0 Then
                                If Directory.Exists(DBPath & "Document Manager") = False Then
                                    Directory.CreateDirectory(DBPath & "Document Manager")
                                End If
                                If Directory.Exists(DBPath & "Document Manager\Others") = False Then
                                    Directory.CreateDirectory(DBPath & "Document Manager\Others")
                                End If
                                If Directory.Exists(DBPath & "Document Manager\Others\AY-" & strAckDate) = False Then
                                    Directory.CreateDirectory(DBPath & "Document Manager\Others\AY-" & strAckDate)
                                End If

                                strPdfInti = DBPath & "Document Manager\Others\AY-" & strAckDate & "\" & lngAssesseeNo.ToString & "-Others-" & strPanNo & ".pdf"
                                strpdf143 = DBPath & "Document Manager\Others\AY-" & strAckDate & "\" & lngAssesseeNo.ToString & "-Others-" & strPanNo & "-" & strReceiptDate & ".pdf"

                                ' Dated-name gate, as on the new-row path.
                                If Dir(strpdf143) = "" Then
                                    If oMailItem.Attachments(1).FileName.EndsWith(".pdf") Then
                                        oMailItem.Attachments(1).SaveAsFile(strPdfInti)
                                        If IsDate(strDOB) Then
                                            strDOBDDMMYYY = ""
                                            strPassword = ""
                                            strDOBDDMMYYY = LCase(strPanNo) & CDate(strDOB).ToString("ddMMyyyy")
                                            fin3 = New IO.FileInfo(strpdf143)
                                            lFin3 = fin3.Length
                                            If fin3.Length > 0 Then
                                                drAssessee.Close()
                                                cmdSql = Nothing
                                                Exit For
                                            Else
                                                File.Delete(strpdf143)
                                            End If
                                        End If
                                    ElseIf oMailItem.Attachments(1).FileName.EndsWith(".zip") Then
                                        oMailItem.Attachments(1).SaveAsFile(DBPath & "Document Manager\Others\AY-" & strAckDate & "\" & oMailItem.Attachments(1).FileName)
                                        Call ZIP.UnZip(DBPath & "Document Manager\Others\AY-" & strAckDate & "\" & oMailItem.Attachments(1).FileName, DBPath & "Document Manager\Others\AY-" & strAckDate & "\", strPdfInti)
                                        strPdfInti = DBPath & "Document Manager\Others\AY-" & strAckDate & "\" & strPdfInti
                                        If IsDate(strDOB) Then
                                            strDOBDDMMYYY = ""
                                            strPassword = ""
                                            strDOBDDMMYYY = LCase(strPanNo) & CDate(strDOB).ToString("ddMMyyyy")
                                        End If
                                        File.Delete(DBPath & "Document Manager\Others\AY-" & strAckDate & "\" & oMailItem.Attachments(1).FileName)

                                        fin4 = New IO.FileInfo(strpdf143)
                                        lFin4 = fin4.Length
                                        If fin4.Length > 0 Then
                                            drAssessee.Close()
                                            cmdSql = Nothing
                                            Exit For
                                        Else
                                            File.Delete(strpdf143)
                                        End If
                                    End If
                                End If
                            End If
                        End If
                        drAssessee.Close()
                        cmdSql = Nothing
                    Next
                End If

            ElseIf oMailItem.Subject.ToString().ToUpper.Contains("COMMUNICATION U/S 139(9)") Then
                ' Taken when the upper-cased subject contains "COMMUNICATION U/S 139(9)" anywhere.
                ' Rows are filed as 'Defective' under Document Manager\Defective.
                Dim I As Integer
                Dim strAssesseesearch As String
                Dim fin1 As IO.FileInfo
                Dim lFin1 As Long
                Dim fin2 As IO.FileInfo
                Dim lFin2 As Long
                Dim fin3 As IO.FileInfo
                Dim lFin3 As Long
                Dim fin4 As IO.FileInfo
                Dim lFin4 As Long

                strMainSubject = oMailItem.Subject.ToString.Replace("FW:", "").Trim
                strMainSubject = strMainSubject.Replace("Fw:", "").Trim
                strMainSubject = strMainSubject.Replace("[Bulk]", "").Trim
                strMainSubject = strMainSubject.Replace("[BULK]", "").Trim
                strMainSubject = strMainSubject.Replace("[Spam]", "").Trim
                strMainSubject = strMainSubject.Replace("[SPAM]", "").Trim
                strBODY = oMailItem.Body
                ' InStr gives the 1-based position of "PAN", so adding 2 and using it as a 0-based
                ' start points just past the word. Eleven characters are trimmed and the
                ' lower-case mask collapsed, so " ABCxxxxx9Z" gives "ABC%9Z".
                strPan = Replace(strMainSubject.Substring(InStr(strMainSubject, "PAN") + 2, 11).Trim, "xxxxx", "%")
                ' The last seven characters of the subject are the first AY candidate.
                strAckDate = Right(strMainSubject, 7)
                ' They are kept only if IsNumeric accepts them; text such as "2023-24" is
                ' rejected, and the body is searched instead.
                If IsNumeric(strAckDate) = False Then
                    ' If the body has no "Year ", InStr gives 0 and characters 3 to 7 of the body
                    ' are taken.
                    strAckDate = strBODY.Substring(InStr(strBODY, "Year ") + 3, 5).Trim
                    strAckDate = strAckDate.Replace(":", "")
                    strAckDate = strAckDate.Replace("-", "")
                End If
                If strAckDate = "" Then
                    strAckDate = strMainSubject.Substring(InStr(strMainSubject, "A.Y.") + 3, 4).Trim
                End If
                If Not IsNumeric(strAckDate) Then
                    strAckDate = "Unknown"
                End If

                strReceiptDate = oMailItem.ReceivedTime.ToString("dd-MM-yyyy")
                ' This filter uses = instead of Like, so "%" in strPan is compared as a literal
                ' character and the stored PAN must equal the masked text exactly.
                strAssesseesearch = "PAN = '" & strPan & "'"
                If dtAssessee.Select(strAssesseesearch).Length > 0 Then
                    For I = 0 To dtAssessee.Select(strAssesseesearch).Length - 1
                        lngAssesseeNo = Val(dtAssessee.Select(strAssesseesearch)(I)("AssesseeNo").ToString)
                        strPanNo = dtAssessee.Select(strAssesseesearch)(I)("PAN").ToString
                        strDOB = dtAssessee.Select(strAssesseesearch)(I)("DOB").ToString
                        strName = dtAssessee.Select(strAssesseesearch)(I)("AssesseeName").ToString
                        If strName.Length > 5 And dtAssessee.Select(strAssesseesearch).Length > 1 Then
                            If strBODY.ToString.ToUpper.Contains(strName.Substring(0, 5).ToUpper) = False Then
                                Continue For
                            End If
                        End If
                        If strDOB = "" Then
                            Continue For
                        End If
                        If strAckDate <> "" Then
                            ' The AY query is used whenever the value is non-empty, which includes
                            ' "Unknown".
                            strSql = "Select * From [AssesseeDocumentManager] Where PAN =@PAN And ReceiptDate =@ReceiptDate And MailType ='Defective' And AY =@AY"
                        Else
                            strSql = "Select * From [AssesseeDocumentManager] Where PAN =@PAN And ReceiptDate =@ReceiptDate And MailType ='Defective'"
                        End If
                        cmdSql = New SqlCommand(strSql, cnTPIT)
                        cmdSql.Parameters.AddWithValue("@PAN", strPanNo)
                        cmdSql.Parameters.AddWithValue("@ReceiptDate", strReceiptDate)
                        cmdSql.Parameters.AddWithValue("@AY", strAckDate)
                        drAssessee = cmdSql.ExecuteReader
                        'Check Assessee Id
                        If drAssessee.HasRows = False Then
                            drAssessee.Close()
                            ' Inserted with the fixed 'Defective' type and empty AckNo and
                            ' ReturnDate.
                            strSql = "Insert into [AssesseeDocumentManager] (AssesseeNo,PAN,Assessee_Name,ReceiptDate,MailType,MailSubject,MailRemark,AY,AckNo,ReturnDate) Values (@AssesseeNo,@PAN,@AssesseeName,@ReceiptDate,'Defective',@MailSubject,'',@AY,'','')"
                            cmdSqlInsert = New SqlCommand(strSql, cnTPIT)
                            cmdSqlInsert.Parameters.AddWithValue("@AssesseeNo", lngAssesseeNo)
                            cmdSqlInsert.Parameters.AddWithValue("@PAN", strPanNo)
                            cmdSqlInsert.Parameters.AddWithValue("@AssesseeName", strName)
                            cmdSqlInsert.Parameters.AddWithValue("@ReceiptDate", strReceiptDate)
                            cmdSqlInsert.Parameters.AddWithValue("@MailSubject", strMainSubject.ToString)
                            cmdSqlInsert.Parameters.AddWithValue("@AY", strAckDate)
                            cmdSqlInsert.ExecuteNonQuery()
                            strPdfInti = ""
                            If oMailItem.Attachments.Count > 0 Then
                                If Directory.Exists(DBPath & "Document Manager") = False Then
                                    Directory.CreateDirectory(DBPath & "Document Manager")
                                End If
                                ' The Defective folder and its AY subfolder are created on demand
                                ' before any file is written.
                                If Directory.Exists(DBPath & "Document Manager\Defective") = False Then
                                    Directory.CreateDirectory(DBPath & "Document Manager\Defective")
                                End If
                                If Directory.Exists(DBPath & "Document Manager\Defective\AY-" & strAckDate) = False Then
                                    Directory.CreateDirectory(DBPath & "Document Manager\Defective\AY-" & strAckDate)
                                End If

                                ' The names use the "-Defective-" marker, one undated and one
                                ' carrying the receipt date.
                                strPdfInti = DBPath & "Document Manager\Defective\AY-" & strAckDate & "\" & lngAssesseeNo.ToString & "-Defective-" & strPanNo & ".pdf"
                                strpdf143 = DBPath & "Document Manager\Defective\AY-" & strAckDate & "\" & lngAssesseeNo.ToString & "-Defective-" & strPanNo & "-" & strReceiptDate & ".pdf"


                                ' Only the dated name gates the save.
                                If Dir(strpdf143) = "" Then

                                    If oMailItem.Attachments(1).FileName.EndsWith(".pdf") Then
                                        oMailItem.Attachments(1).SaveAsFile(strPdfInti)
                                        If IsDate(strDOB) Then
                                            strDOBDDMMYYY = ""
                                            strPassword = ""
                                            strDOBDDMMYYY = LCase(strPanNo) & CDate(strDOB).ToString("ddMMyyyy")

                                            fin1 = New IO.FileInfo(strpdf143)
                                            lFin1 = fin1.Length

                                            If fin1.Length > 0 Then
                                                drAssessee.Close()
                                                cmdSql = Nothing
                                                Exit For
                                            Else
                                                File.Delete(strpdf143)
                                            End If

                                        End If
                                    ElseIf oMailItem.Attachments(1).FileName.EndsWith(".zip") Then
                                        ' ZIP steps inside the Defective AY folder.
                                        oMailItem.Attachments(1).SaveAsFile(DBPath & "Document Manager\Defective\AY-" & strAckDate & "\" & oMailItem.Attachments(1).FileName)
                                        Call ZIP.UnZip(DBPath & "Document Manager\Defective\AY-" & strAckDate & "\" & oMailItem.Attachments(1).FileName, DBPath & "Document Manager\Defective\AY-" & strAckDate & "\", strPdfInti)
                                        strPdfInti = DBPath & "Document Manager\Defective\AY-" & strAckDate & "\" & strPdfInti
                                        If IsDate(strDOB) Then
                                            strDOBDDMMYYY = ""
                                            strPassword = ""
                                            strDOBDDMMYYY = LCase(strPanNo) & CDate(strDOB).ToString("ddMMyyyy")
                                        End If
                                        File.Delete(DBPath & "Document Manager\Defective\AY-" & strAckDate & "\" & oMailItem.Attachments(1).FileName)


                                        fin2 = New IO.FileInfo(strpdf143)
                                        lFin2 = fin2.Length

                                        If fin2.Length > 0 Then
                                            drAssessee.Close()
                                            cmdSql = Nothing
                                            Exit For
                                        Else
                                            File.Delete(strpdf143)
                                        End If

                                    End If
                                End If
                            End If
                        Else
                            ' Existing row: same PDF and ZIP paths, no insert.
                            strPdfInti = ""
                            If oMailItem.Attachments.Count > 0 Then
                                If Directory.Exists(DBPath & "Document Manager") = False Then
                                    Directory.CreateDirectory(DBPath & "Document Manager")
                                End If
                                If Directory.Exists(DBPath & "Document Manager\Defective") = False Then
                                    Directory.CreateDirectory(DBPath & "Document Manager\Defective")
                                End If
                                If Directory.Exists(DBPath & "Document Manager\Defective\AY-" & strAckDate) = False Then
                                    Directory.CreateDirectory(DBPath & "Document Manager\Defective\AY-" & strAckDate)
                                End If

                                strPdfInti = DBPath & "Document Manager\Defective\AY-" & strAckDate & "\" & lngAssesseeNo.ToString & "-Defective-" & strPanNo & ".pdf"
                                strpdf143 = DBPath & "Document Manager\Defective\AY-" & strAckDate & "\" & lngAssesseeNo.ToString & "-Defective-" & strPanNo & "-" & strReceiptDate & ".pdf"


                                If Dir(strpdf143) = "" Then

                                    If oMailItem.Attachments(1).FileName.EndsWith(".pdf") Then
                                        oMailItem.Attachments(1).SaveAsFile(strPdfInti)
                                        If IsDate(strDOB) Then
                                            strDOBDDMMYYY = ""
                                            strPassword = ""
                                            strDOBDDMMYYY = LCase(strPanNo) & CDate(strDOB).ToString("ddMMyyyy")

                                            fin3 = New IO.FileInfo(strpdf143)
                                            lFin3 = fin3.Length
                                            If fin3.Length > 0 Then
                                                drAssessee.Close()
                                                cmdSql = Nothing
                                                Exit For
                                            Else
                                                File.Delete(strpdf143)
                                            End If
                                        End If
                                    ElseIf oMailItem.Attachments(1).FileName.EndsWith(".zip") Then
                                        oMailItem.Attachments(1).SaveAsFile(DBPath & "Document Manager\Defective\AY-" & strAckDate & "\" & oMailItem.Attachments(1).FileName)
                                        Call ZIP.UnZip(DBPath & "Document Manager\Defective\AY-" & strAckDate & "\" & oMailItem.Attachments(1).FileName, DBPath & "Document Manager\Defective\AY-" & strAckDate & "\", strPdfInti)
                                        strPdfInti = DBPath & "Document Manager\Defective\AY-" & strAckDate & "\" & strPdfInti
                                        If IsDate(strDOB) Then
                                            strDOBDDMMYYY = ""
                                            strPassword = ""
                                            strDOBDDMMYYY = LCase(strPanNo) & CDate(strDOB).ToString("ddMMyyyy")

                                        End If
                                        File.Delete(DBPath & "Document Manager\Defective\AY-" & strAckDate & "\" & oMailItem.Attachments(1).FileName)

                                        fin4 = New IO.FileInfo(strpdf143)
                                        lFin4 = fin4.Length
                                        If fin4.Length > 0 Then
                                            drAssessee.Close()
                                            cmdSql = Nothing
                                            Exit For
                                        Else
                                            File.Delete(strpdf143)
                                        End If

                                    End If
                                End If
                            End If
                        End If
                        drAssessee.Close()
                        cmdSql = Nothing
                    Next
                End If

            ElseIf InStr(oMailItem.Subject.ToString.Replace("FW:", "").Trim, "PAN") <> 0 Then
                ' Catch-all for any subject that still contains "PAN" (case-sensitive, after
                ' removing "FW:"). Matching mails are filed as 'Others'.
                Dim I As Integer
                Dim strAssesseesearch As String
                Dim fin1 As IO.FileInfo
                Dim lFin1 As Long
                Dim fin2 As IO.FileInfo
                Dim lFin2 As Long
                Dim fin3 As IO.FileInfo
                Dim lFin3 As Long
                Dim fin4 As IO.FileInfo
                Dim lFin4 As Long

                ' Cleaned the same way as the 139(9) branch; this text is stored and searched for
                ' "A.Y.".
                strMainSubject = oMailItem.Subject.ToString.Replace("FW:", "").Trim
                strMainSubject = strMainSubject.Replace("Fw:", "").Trim
                strMainSubject = strMainSubject.Replace("[Bulk]", "").Trim
                strMainSubject = strMainSubject.Replace("[BULK]", "").Trim
                strMainSubject = strMainSubject.Replace("[Spam]", "").Trim
                strMainSubject = strMainSubject.Replace("[SPAM]", "").Trim

                ' PAN extraction is the same as in the 139(9) branch.
                strPan = Replace(strMainSubject.Substring(InStr(strMainSubject, "PAN") + 2, 11).Trim, "xxxxx", "%")
                ' A trailing "%" is appended and colons and hyphens are removed, so "ABC%9Z"
                ' becomes "ABC%9Z%" and Right(strPan, 2) below gives "Z%".
                strPan = strPan + "%" : strPan = strPan.Replace(":", "") : strPan = strPan.Replace("-", "")
                strBODY = oMailItem.Body
                ' The AY search runs only for a non-empty body; otherwise strAckDate stays
                ' Nothing, which the tests below treat as "".
                If strBODY <> "" Then
                    ' "Assessment Year " is 16 characters, so InStr plus 14 used as a 0-based
                    ' start lands on its trailing space. Five characters " 2023" then trim to
                    ' "2023".
                    strAckDate = strBODY.Substring(InStr(strBODY, "Assessment Year ") + 14, 5).Trim
                    strAckDate = strAckDate.Replace(":", "") : strAckDate = strAckDate.Replace("-", "")
                    If Not IsNumeric(strAckDate) Then
                        ' Second try on the shorter "Year " text, using the same offset logic as
                        ' the earlier branches.
                        strAckDate = strBODY.Substring(InStr(strBODY, "Year ") + 3, 5).Trim
                        strAckDate = strAckDate.Replace(":", "") : strAckDate = strAckDate.Replace("-", "")
                    End If
                End If

                ' If the body gave nothing, the four characters after "A.Y." in the subject are
                ' tried.
                If strAckDate = "" Then
                    strAckDate = strMainSubject.Substring(InStr(strMainSubject, "A.Y.") + 3, 4).Trim
                End If
                ' Non-numeric results become "Unknown" and are used as the AY and the folder
                ' suffix.
                If Not IsNumeric(strAckDate) Then
                    strAckDate = "Unknown"
                End If
                strReceiptDate = oMailItem.ReceivedTime.ToString("dd-MM-yyyy")
                ' For "ABC%9Z%" this gives "PAN Like 'ABC%' And PAN Like '%Z%'", which matches any
                ' PAN that begins ABC and contains Z, a wider set than the filters in the earlier
                ' branches.
                strAssesseesearch = "PAN Like '" & strPan.Substring(0, 3) & "%' And PAN Like '%" & Right(strPan, 2) & "'"
                If dtAssessee.Select(strAssesseesearch).Length > 0 Then
                    For I = 0 To dtAssessee.Select(strAssesseesearch).Length - 1
                        lngAssesseeNo = Val(dtAssessee.Select(strAssesseesearch)(I)("AssesseeNo").ToString)
                        strPanNo = dtAssessee.Select(strAssesseesearch)(I)("PAN").ToString
                        strDOB = dtAssessee.Select(strAssesseesearch)(I)("DOB").ToString
                        strName = dtAssessee.Select(strAssesseesearch)(I)("AssesseeName").ToString
                        If strName.Length > 5 And dtAssessee.Select(strAssesseesearch).Length > 1 Then
                            If strBODY.ToString.ToUpper.Contains(strName.Substring(0, 5).ToUpper) = False Then
                                Continue For
                            End If
                        End If
                        If strDOB = "" Then
                            Continue For
                        End If

                        If strAckDate <> "" Then
                            ' The key is PAN, receipt date, 'Others' and AY, shared with the
                            ' rectified-upload branch.
                            strSql = "Select * From [AssesseeDocumentManager] Where PAN =@PAN And ReceiptDate =@ReceiptDate And MailType ='Others' And AY =@AY"
                        Else
                            strSql = "Select * From [AssesseeDocumentManager] Where PAN =@PAN And ReceiptDate =@ReceiptDate And MailType ='Others'"
                        End If
                        cmdSql = New SqlCommand(strSql, cnTPIT)
                        cmdSql.Parameters.AddWithValue("@PAN", strPanNo)
                        cmdSql.Parameters.AddWithValue("@ReceiptDate", strReceiptDate)
                        cmdSql.Parameters.AddWithValue("@AY", strAckDate)
                        drAssessee = cmdSql.ExecuteReader
                        'Check Assessee Id
                        If drAssessee.HasRows = False Then
                            drAssessee.Close()
                            strSql = "Insert into [AssesseeDocumentManager] (AssesseeNo,PAN,Assessee_Name,ReceiptDate,MailType,MailSubject,MailRemark,AY,AckNo,ReturnDate) Values (@AssesseeNo,@PAN,@AssesseeName,@ReceiptDate,'Others',@MailSubject,'',@AY,'','')"
                            cmdSqlInsert = New SqlCommand(strSql, cnTPIT)
                            cmdSqlInsert.Parameters.AddWithValue("@AssesseeNo", lngAssesseeNo)
                            cmdSqlInsert.Parameters.AddWithValue("@PAN", strPanNo)
                            cmdSqlInsert.Parameters.AddWithValue("@AssesseeName", strName)
                            cmdSqlInsert.Parameters.AddWithValue("@ReceiptDate", strReceiptDate)
                            cmdSqlInsert.Parameters.AddWithValue("@MailSubject", strMainSubject.ToString)
                            cmdSqlInsert.Parameters.AddWithValue("@AY", strAckDate)
                            cmdSqlInsert.ExecuteNonQuery()
                            strPdfInti = ""
                            If oMailItem.Attachments.Count > 0 Then
                                If Directory.Exists(DBPath & "Document Manager") = False Then
                                    Directory.CreateDirectory(DBPath & "Document Manager")
                                End If
                                If Directory.Exists(DBPath & "Document Manager\Others") = False Then
                                    Directory.CreateDirectory(DBPath & "Document Manager\Others")
                                End If
                                If Directory.Exists(DBPath & "Document Manager\Others\AY-" & strAckDate) = False Then
                                    Directory.CreateDirectory(DBPath & "Document Manager\Others\AY-" & strAckDate)
                                End If

                                ' Same Others folder and names as the rectified-upload branch.
                                strPdfInti = DBPath & "Document Manager\Others\AY-" & strAckDate & "\" & lngAssesseeNo.ToString & "-Others-" & strPanNo & ".pdf"
                                strpdf143 = DBPath & "Document Manager\Others\AY-" & strAckDate & "\" & lngAssesseeNo.ToString & "-Others-" & strPanNo & "-" & strReceiptDate & ".pdf"


                                ' Dated-name gate before saving.
                                If Dir(strpdf143) = "" Then

                                    If oMailItem.Attachments(1).FileName.EndsWith(".pdf") Then
                                        oMailItem.Attachments(1).SaveAsFile(strPdfInti)
                                        If IsDate(strDOB) Then
                                            strDOBDDMMYYY = ""
                                            strPassword = ""
                                            strDOBDDMMYYY = LCase(strPanNo) & CDate(strDOB).ToString("ddMMyyyy")
                                            fin1 = New IO.FileInfo(strpdf143)
                                            lFin1 = fin1.Length
                                            If fin1.Length > 0 Then
                                                drAssessee.Close()
                                                cmdSql = Nothing
                                                Exit For
                                            Else
                                                File.Delete(strpdf143)
                                            End If
                                        End If
                                    ElseIf oMailItem.Attachments(1).FileName.EndsWith(".zip") Then
                                        ' ZIP steps inside the Others AY folder.
                                        oMailItem.Attachments(1).SaveAsFile(DBPath & "Document Manager\Others\AY-" & strAckDate & "\" & oMailItem.Attachments(1).FileName)
                                        Call ZIP.UnZip(DBPath & "Document Manager\Others\AY-" & strAckDate & "\" & oMailItem.Attachments(1).FileName, DBPath & "Document Manager\Others\AY-" & strAckDate & "\", strPdfInti)
                                        strPdfInti = DBPath & "Document Manager\Others\AY-" & strAckDate & "\" & strPdfInti
                                        If IsDate(strDOB) Then
                                            strDOBDDMMYYY = ""
                                            strPassword = ""
                                            strDOBDDMMYYY = LCase(strPanNo) & CDate(strDOB).ToString("ddMMyyyy")
                                        End If
                                        File.Delete(DBPath & "Document Manager\Others\AY-" & strAckDate & "\" & oMailItem.Attachments(1).FileName)

                                        fin2 = New IO.FileInfo(strpdf143)
                                        lFin2 = fin2.Length
                                        If fin2.Length > 0 Then
                                            drAssessee.Close()
                                            cmdSql = Nothing
                                            Exit For
                                        Else
                                            File.Delete(strpdf143)
                                        End If
                                    End If
                                End If
                            End If
                        Else
                            ' Existing row: same PDF and ZIP paths, no insert.
                            strPdfInti = ""
                            If oMailItem.Attachments.Count > 0 Then
                                If Directory.Exists(DBPath & "Document Manager") = False Then
                                    Directory.CreateDirectory(DBPath & "Document Manager")
                                End If
                                If Directory.Exists(DBPath & "Document Manager\Others") = False Then
                                    Directory.CreateDirectory(DBPath & "Document Manager\Others")
                                End If
                                If Directory.Exists(DBPath & "Document Manager\Others\AY-" & strAckDate) = False Then
                                    Directory.CreateDirectory(DBPath & "Document Manager\Others\AY-" & strAckDate)
                                End If

                                strPdfInti = DBPath & "Document Manager\Others\AY-" & strAckDate & "\" & lngAssesseeNo.ToString & "-Others-" & strPanNo & ".pdf"
                                strpdf143 = DBPath & "Document Manager\Others\AY-" & strAckDate & "\" & lngAssesseeNo.ToString & "-Others-" & strPanNo & "-" & strReceiptDate & ".pdf"


                                If Dir(strpdf143) = "" Then

                                    If oMailItem.Attachments(1).FileName.EndsWith(".pdf") Then
                                        oMailItem.Attachments(1).SaveAsFile(strPdfInti)
                                        If IsDate(strDOB) Then
                                            strDOBDDMMYYY = ""
                                            strPassword = ""
                                            strDOBDDMMYYY = LCase(strPanNo) & CDate(strDOB).ToString("ddMMyyyy")
                                            fin3 = New IO.FileInfo(strpdf143)
                                            lFin3 = fin3.Length
                                            If fin3.Length > 0 Then
                                                drAssessee.Close()
                                                cmdSql = Nothing
                                                Exit For
                                            Else
                                                File.Delete(strpdf143)
                                            End If
                                        End If
                                    ElseIf oMailItem.Attachments(1).FileName.EndsWith(".zip") Then
                                        oMailItem.Attachments(1).SaveAsFile(DBPath & "Document Manager\Others\AY-" & strAckDate & "\" & oMailItem.Attachments(1).FileName)
                                        Call ZIP.UnZip(DBPath & "Document Manager\Others\AY-" & strAckDate & "\" & oMailItem.Attachments(1).FileName, DBPath & "Document Manager\Others\AY-" & strAckDate & "\", strPdfInti)
                                        strPdfInti = DBPath & "Document Manager\Others\AY-" & strAckDate & "\" & strPdfInti
                                        If IsDate(strDOB) Then
                                            strDOBDDMMYYY = ""
                                            strPassword = ""
                                            strDOBDDMMYYY = LCase(strPanNo) & CDate(strDOB).ToString("ddMMyyyy")
                                        End If
                                        File.Delete(DBPath & "Document Manager\Others\AY-" & strAckDate & "\" & oMailItem.Attachments(1).FileName)

                                        fin4 = New IO.FileInfo(strpdf143)
                                        lFin4 = fin4.Length
                                        If fin4.Length > 0 Then
                                            drAssessee.Close()
                                            cmdSql = Nothing
                                            Exit For
                                        Else
                                            File.Delete(strpdf143)
                                        End If
                                    End If
                                End If
                            End If
                        End If
                        drAssessee.Close()
                        cmdSql = Nothing
                    Next
                End If
            Else
                'check odd mails
                Dim intLoop, I As Integer
                ' Fallback for mails that matched no subject pattern above; everything here is
                ' driven by the sender and the attachment names.
                Dim strAssesseesearch As String
                Dim cmdInsert As SqlCommand
                Dim fin1 As IO.FileInfo
                Dim lFin1 As Long
                Dim fin2 As IO.FileInfo
                Dim lFin2 As Long
                Dim fin3 As IO.FileInfo
                Dim lFin3 As Long
                Dim fin4 As IO.FileInfo
                Dim lFin4 As Long

                ' Only items with attachments whose sender address contains the domain fragment
                ' tested here are processed; all others leave no row and no file.
                If oMailItem.Attachments.Count > 0 And oMailItem.SenderEmailAddress.Contains("gov.in").ToString Then
                    ' The first attachment's name must contain a hyphen, since the PAN is read
                    ' from the part after the first hyphen.
                    If oMailItem.Attachments(1).FileName.ToString.Contains("-") Then
                        ' This cleaned subject is stored with the row and searched for "A.Y."
                        ' below.
                        strMainSubject = oMailItem.Subject.ToString.Replace("FW:", "").Trim
                        strMainSubject = oMailItem.Subject.Replace("Fw:", "").Trim
                        strMainSubject = strMainSubject.Replace("[Bulk]", "").Trim
                        strMainSubject = strMainSubject.Replace("[BULK]", "").Trim
                        strMainSubject = strMainSubject.Replace("[Spam]", "").Trim
                        strMainSubject = strMainSubject.Replace("[SPAM]", "").Trim

                        ' The guard above already puts a hyphen in attachment 1, so this loop
                        ' always stops with intLoop = 1. intLoop keeps that value and later
                        ' selects the attachment to save.
                        For intLoop = 1 To oMailItem.Attachments.Count
                            If Split(oMailItem.Attachments(intLoop).FileName.ToString, "-").Length > 1 Then
                                ' For "Notice-ABCxxxxx9Z-2023.pdf" the second part is
                                ' "ABCxxxxx9Z".
                                strPan = Split(oMailItem.Attachments(intLoop).FileName.ToString, "-")(1)
                                Exit For
                            End If
                        Next
                        ' The lower-case mask is collapsed, so "ABCxxxxx9Z" becomes "ABC%9Z".
                        strPan = Replace(strPan, "xxxxx", "%")
                        ' A trailing wildcard is appended and colons and hyphens are stripped,
                        ' giving "ABC%9Z%".
                        strPan = strPan + "%" : strPan = strPan.Replace(":", "") : strPan = strPan.Replace("-", "")
                        strBODY = oMailItem.Body
                        If strBODY <> "" Then
                            ' The AY is read from the body exactly as in the PAN branch.
                            strAckDate = strBODY.Substring(InStr(strBODY, "Assessment Year ") + 14, 5).Trim
                            strAckDate = strAckDate.Replace(":", "") : strAckDate = strAckDate.Replace("-", "")
                            If Not IsNumeric(strAckDate) Then
                                strAckDate = strBODY.Substring(InStr(strBODY, "Year ") + 3, 5).Trim
                                strAckDate = strAckDate.Replace(":", "") : strAckDate = strAckDate.Replace("-", "")
                            End If
                        End If

                        ' Subject fallback after "A.Y.", used when the body gave nothing.
                        If strAckDate = "" Then
                            strAckDate = strMainSubject.Substring(InStr(strMainSubject, "A.Y.") + 3, 4).Trim
                        End If
                        ' Besides being numeric, the AY must begin with "2"; anything else becomes
                        ' "Unknown".
                        If Not IsNumeric(strAckDate) Or strAckDate.StartsWith("2") = False Then
                            strAckDate = "Unknown"
                        End If
                        strReceiptDate = oMailItem.ReceivedTime.ToString("dd-MM-yyyy")
                        ' Same wide filter as the PAN branch: "ABC%9Z%" gives "PAN Like 'ABC%' And
                        ' PAN Like '%Z%'".
                        strAssesseesearch = "PAN Like '" & strPan.Substring(0, 3) & "%' And PAN Like '%" & Right(strPan, 2) & "'"
                        ' There is no name test in this branch, so every row matching the filter
                        ' is a candidate unless it lacks a DOB.
                        If dtAssessee.Select(strAssesseesearch).Length > 0 Then
                            For I = 0 To dtAssessee.Select(strAssesseesearch).Length - 1
                                lngAssesseeNo = Val(dtAssessee.Select(strAssesseesearch)(I)("AssesseeNo"))
                                strPanNo = dtAssessee.Select(strAssesseesearch)(I)("PAN")
                                strDOB = IIf(IsDBNull(dtAssessee.Select(strAssesseesearch)(I)("DOB")), "", dtAssessee.Select(strAssesseesearch)(I)("DOB"))
                                strName = dtAssessee.Select(strAssesseesearch)(I)("AssesseeName")
                                If strDOB = "" Then
                                    Continue For
                                End If
                                If strAckDate <> "" Then
                                    strSql = "Select * From [AssesseeDocumentManager] Where PAN =@PAN And ReceiptDate =@ReceiptDate And MailType ='Others' And AY =@AY"
                                Else
                                    strSql = "Select * From [AssesseeDocumentManager] Where PAN =@PAN And ReceiptDate =@ReceiptDate And MailType ='Others'"
                                End If
                                cmdSql = New SqlCommand(strSql, cnTPIT)
                                cmdSql.Parameters.AddWithValue("@PAN", strPanNo)
                                cmdSql.Parameters.AddWithValue("@ReceiptDate", strReceiptDate)
                                cmdSql.Parameters.AddWithValue("@AY", strAckDate)
                                ' The existence check uses the 'Others' type and is shared with
                                ' the two 'Others' branches above.
                                drAssessee = cmdSql.ExecuteReader
                                'Check Assessee Id
                                If drAssessee.HasRows = False Then
                                    drAssessee.Close()
                                    strSql = "Insert into [AssesseeDocumentManager] (AssesseeNo,PAN,Assessee_Name,ReceiptDate,MailType,MailSubject,MailRemark,AY,AckNo,ReturnDate) Values (@AssesseeNo,@PAN,@AssesseeName,@ReceiptDate,'Others',@MailSubject,'',@AY,'','')"
                                    cmdInsert = New SqlCommand(strSql, cnTPIT)
                                    cmdInsert.Parameters.AddWithValue("@AssesseeNo", lngAssesseeNo)
                                    cmdInsert.Parameters.AddWithValue("@PAN", strPanNo)
                                    cmdInsert.Parameters.AddWithValue("@AssesseeName", strName)
                                    cmdInsert.Parameters.AddWithValue("@ReceiptDate", strReceiptDate)
                                    cmdInsert.Parameters.AddWithValue("@MailSubject", strMainSubject.ToString)
                                    cmdInsert.Parameters.AddWithValue("@AY", strAckDate)
                                    cmdInsert.ExecuteNonQuery()
                                    strPdfInti = ""
                                    If oMailItem.Attachments.Count > 0 Then
                                        If Directory.Exists(DBPath & "Document Manager") = False Then
                                            Directory.CreateDirectory(DBPath & "Document Manager")
                                        End If
                                        If Directory.Exists(DBPath & "Document Manager\Others") = False Then
                                            Directory.CreateDirectory(DBPath & "Document Manager\Others")
                                        End If
                                        If Directory.Exists(DBPath & "Document Manager\Others\AY-" & strAckDate) = False Then
                                            Directory.CreateDirectory(DBPath & "Document Manager\Others\AY-" & strAckDate)
                                        End If

                                        ' The same Others names, so a file from any 'Others'
                                        ' branch for this assessee and day stops this save.
                                        strPdfInti = DBPath & "Document Manager\Others\AY-" & strAckDate & "\" & lngAssesseeNo.ToString & "-Others-" & strPanNo & ".pdf"
                                        strpdf143 = DBPath & "Document Manager\Others\AY-" & strAckDate & "\" & lngAssesseeNo.ToString & "-Others-" & strPanNo & "-" & strReceiptDate & ".pdf"

                                        ' Dated-name gate before saving.
                                        If Dir(strpdf143) = "" Then

                                            ' intLoop selects the attachment, which is the same
                                            ' one the PAN was read from.
                                            If oMailItem.Attachments(intLoop).FileName.EndsWith(".pdf") Then
                                                oMailItem.Attachments(intLoop).SaveAsFile(strPdfInti)
                                                If IsDate(strDOB) Then
                                                    strDOBDDMMYYY = ""
                                                    strPassword = ""
                                                    strDOBDDMMYYY = LCase(strPanNo) & CDate(strDOB).ToString("ddMMyyyy")


                                                    fin1 = New IO.FileInfo(strpdf143)
                                                    lFin1 = fin1.Length
                                                    If fin1.Length > 0 Then
                                                        drAssessee.Close()
                                                        cmdSql = Nothing
                                                        Exit For
                                                    Else
                                                        File.Delete(strpdf143)
                                                    End If
                                                End If

                                            ElseIf oMailItem.Attachments(intLoop).FileName.EndsWith(".zip") Then
                                                ' ZIP steps use the same attachment index for
                                                ' saving, extraction and deletion.
                                                oMailItem.Attachments(intLoop).SaveAsFile(DBPath & "Document Manager\Others\AY-" & strAckDate & "\" & oMailItem.Attachments(intLoop).FileName)
                                                Call ZIP.UnZip(DBPath & "Document Manager\Others\AY-" & strAckDate & "\" & oMailItem.Attachments(intLoop).FileName, DBPath & "Document Manager\Others\AY-" & strAckDate & "\", strPdfInti)
                                                strPdfInti = DBPath & "Document Manager\Others\AY-" & strAckDate & "\" & strPdfInti
                                                If IsDate(strDOB) Then
                                                    strDOBDDMMYYY = ""
                                                    strPassword = ""
                                                    strDOBDDMMYYY = LCase(strPanNo) & CDate(strDOB).ToString("ddMMyyyy")
                                                End If
                                                File.Delete(DBPath & "Document Manager\Others\AY-" & strAckDate & "\" & oMailItem.Attachments(intLoop).FileName)

                                                fin2 = New IO.FileInfo(strpdf143)
                                                lFin2 = fin2.Length
                                                If fin2.Length > 0 Then
                                                    drAssessee.Close()
                                                    cmdSql = Nothing
                                                    Exit For
                                                Else
                                                    File.Delete(strpdf143)
                                                End If
                                            End If
                                        End If
                                    End If
                                Else
                                    ' Existing row: same PDF and ZIP handling, no insert.
                                    strPdfInti = ""
                                    If oMailItem.Attachments.Count > 0 Then
                                        If Directory.Exists(DBPath & "Document Manager") = False Then
                                            Directory.CreateDirectory(DBPath & "Document Manager")
                                        End If
                                        If Directory.Exists(DBPath & "Document Manager\Others") = False Then
                                            Directory.CreateDirectory(DBPath & "Document Manager\Others")
                                        End If
                                        If Directory.Exists(DBPath & "Document Manager\Others\AY-" & strAckDate) = False Then
                                            Directory.CreateDirectory(DBPath & "Document Manager\Others\AY-" & strAckDate)
                                        End If

                                        strPdfInti = DBPath & "Document Manager\Others\AY-" & strAckDate & "\" & lngAssesseeNo.ToString & "-Others-" & strPanNo & ".pdf"
                                        strpdf143 = DBPath & "Document Manager\Others\AY-" & strAckDate & "\" & lngAssesseeNo.ToString & "-Others-" & strPanNo & "-" & strReceiptDate & ".pdf"

                                        If Dir(strpdf143) = "" Then

                                            ' The extension test again uses intLoop rather than a
                                            ' fixed first attachment.
                                            If oMailItem.Attachments(intLoop).FileName.EndsWith(".pdf") Then
                                                oMailItem.Attachments(intLoop).SaveAsFile(strPdfInti)
                                                If IsDate(strDOB) Then
                                                    strDOBDDMMYYY = ""
                                                    strPassword = ""
                                                    strDOBDDMMYYY = LCase(strPanNo) & CDate(strDOB).ToString("ddMMyyyy")


                                                    fin3 = New IO.FileInfo(strpdf143)
                                                    lFin3 = fin3.Length
                                                    If fin3.Length > 0 Then
                                                        drAssessee.Close()
                                                        cmdSql = Nothing
                                                        Exit For
                                                    Else
                                                        File.Delete(strpdf143)
                                                    End If
                                                End If
                                            ElseIf oMailItem.Attachments(intLoop).FileName.EndsWith(".zip") Then
                                                oMailItem.Attachments(intLoop).SaveAsFile(DBPath & "Document Manager\Others\AY-" & strAckDate & "\" & oMailItem.Attachments(intLoop).FileName)
                                                Call ZIP.UnZip(DBPath & "Document Manager\Others\AY-" & strAckDate & "\" & oMailItem.Attachments(intLoop).FileName, DBPath & "Document Manager\Others\AY-" & strAckDate & "\", strPdfInti)
                                                strPdfInti = DBPath & "Document Manager\Others\AY-" & strAckDate & "\" & strPdfInti
                                                If IsDate(strDOB) Then
                                                    strDOBDDMMYYY = ""
                                                    strPassword = ""
                                                    strDOBDDMMYYY = LCase(strPanNo) & CDate(strDOB).ToString("ddMMyyyy")
                                                End If
                                                File.Delete(DBPath & "Document Manager\Others\AY-" & strAckDate & "\" & oMailItem.Attachments(intLoop).FileName)

                                                fin4 = New IO.FileInfo(strpdf143)
                                                lFin4 = fin4.Length
                                                If fin4.Length > 0 Then
                                                    drAssessee.Close()
                                                    cmdSql = Nothing
                                                    Exit For
                                                Else
                                                    File.Delete(strpdf143)
                                                End If
                                            End If
                                        End If
                                    End If
                                End If
                                drAssessee.Close()
                                cmdSql = Nothing
                            Next
                        End If
                    End If
                End If
            End If
        End If
        ' Normal completion leaves here, so the message below is not shown.
        Exit Sub
ErrorLine:
        ' Shows the error text together with the sender address and subject; this runs only when
        ' control reaches the ErrorLine label.
        MsgBox(Err.Description & " From - " & oMailItem.SenderEmailAddress & "/ Subject -" & oMailItem.Subject)
    End Sub

End Class
