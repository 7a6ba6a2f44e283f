' Files one downloaded mail message into the assessee document store. The subject is tested
' against a chain of notice and acknowledgement patterns, and the chosen branch reads a PAN, an AY
' value and sometimes an acknowledgement number from the subject, the body or the first
' attachment's name. The PAN is often masked, so it becomes a LIKE filter on the in-memory
' dtAssessee table, and each candidate row with a DOB is checked against [AssesseeDocumentManager]
' for a row with the same PAN, receipt date and mail type before one is inserted through
' cnQUATAZA. Only after that insert are the attachments written below DBPath, in several branches
' unzipped first, and the result's size checked. When no master row matches, most branches record
' the message against assessee number -1 instead. AddDocumentParameters binds every query's values
' by position, PathPart makes parsed text usable as a file name, and cnQUATAZA must already be
' open because nothing here opens it.
Imports System.IO
Imports System.Data.SqlClient

Partial Public Class clsDcoManager

#Region " Check Intimation and Acknowledgement"

    ''' <summary>
    ''' Handles one message: msg supplies the subject, sent time and attachments, and msgBody
    ''' supplies the text searched for names, years and numbers in most branches. The E-Receipt and
    ''' rectification branches read msg.TextBody instead, and the confirmation branch falls back to
    ''' msg.HTMLBody when msgBody is empty. At most one subject branch runs, the first in the
    ''' If/ElseIf chain whose test passes. The effects are rows inserted into
    ''' [AssesseeDocumentManager] and files created or deleted below DBPath. A repeated call for the
    ''' same message finds the row inserted the first time, so both the insert and the file work are
    ''' skipped.
    ''' </summary>
    Private Sub CheckIntimationAndAcknowledgementPop3SSLIMAP(ByVal msg As CDO.Message, Optional msgBody As String = "")
        ' With On Error Resume Next, a statement that raises an error is skipped and execution
        ' carries on with the next one, so a failed Substring, array index or database call does
        ' not stop the routine. The target variable keeps whatever it held before, which may be
        ' Nothing or a value left by an earlier step or loop pass. Anyone changing this code
        ' should expect partial work, such as a row inserted without its file, rather than an
        ' exception reaching the caller.
        On Error Resume Next
        Dim lngAssesseeNo As Long
        Dim strAckNo, strMsgBody As String
        ' Held as Object, so members such as Substring called on it in the 139(9) branches are
        ' resolved at run time. It is loaded from strMsgBody, msgBody, msg.TextBody or
        ' msg.HTMLBody depending on the branch.
        Dim varMailContents As Object
        ' cmdS runs the duplicate-check SELECT and cmdI runs the INSERT. Every branch assigns a
        ' New SqlCommand to each before using it, so the instances created on these lines are
        ' replaced.
        Dim cmdS As New SqlCommand
        Dim cmdI As New SqlCommand
        ' Reader over the duplicate-check result. It is closed before the INSERT and again after
        ' each candidate, because SqlClient will not run another command on cnQUATAZA while a
        ' reader on it is open, unless multiple active result sets are enabled.
        Dim drAssessee As SqlDataReader

        Dim arrMailSubject() As String
        Dim strMailSubject, strFindAssessee As String
        Dim strDOB, strPAN, strName, strMailName As String
        Dim strPassword As String
        Dim strZipFileComment As String = ""

        Dim iCtr As Integer
        Dim strReceiptDate As String

        Dim arrFileName() As String
        Dim IBodyPart As CDO.IBodyPart

        Dim fl As FileInfo
        Dim flSize As Long

        ' strFilePath names a document by its AY or acknowledgement value, or holds the extracted
        ' entry name after an unzip. strOrigFilePath names the same document by its receipt date.
        ' The size checks after the saves read strOrigFilePath.
        Dim strFilePath, strOrigFilePath As String

        ' strAckNo holds an AY value in the intimation branches, where it is bound to the AY
        ' column. In the ITR-V and confirmation branches it holds an acknowledgement number bound
        ' to AckNo. strAckNo1 is the acknowledgement number read in the ITR Intimation branch.
        Dim strAssessmentYear, strAckNo1, strReturnDate, strFileName, strMailType As String

        ' Copied once so every branch reads the same body text. Because msgBody defaults to "", a
        ' caller that passes no body sends the message into the empty-body paths below.
        strMsgBody = msgBody
        ' Before anything is recorded, the whole message is rejected if any attachment name would
        ' be changed by PathPart. That happens when the name holds a character not allowed in a
        ' file name, such as ':' or '\', or consists only of dots. As a result, the attachment
        ' names later joined into SaveToFile paths carry no directory separators.
        For Each IBodyPart In msg.Attachments
            If PathPart(IBodyPart.FileName) <> IBodyPart.FileName Then Exit Sub
        Next
        ' Messages sent on or before mskSearchDate are ignored entirely. The comparison is strict,
        ' so a message sent at exactly that moment is skipped too.
        If msg.SentOn > mskSearchDate Then

            ' First branch. After an upper-case "FW:" or "FWD:" is removed, the subject must begin
            ' with the trimmed txtIntimation text, compared in upper case, and the original
            ' subject must contain "143". Left is cut to the length of txtIntimation, so a shorter
            ' subject just fails the comparison instead of raising an error.
            If (Left(msg.Subject.ToUpper.Replace("FW:", "").Trim, txtIntimation.Trim.Length) = txtIntimation.Trim.ToUpper _
                Or Left(msg.Subject.ToUpper.Replace("FWD:", "").Trim, txtIntimation.Trim.Length) = txtIntimation.Trim.ToUpper) _
                And msg.Subject.Contains("143") Then

                ' Forward and bulk/spam tags are stripped only in the spellings listed, and
                ' case-sensitively, so a lower-case "fw:" would survive and shift the word
                ' positions used below. Each Replace is followed by Trim so the split starts at
                ' the first real word.
                strMailSubject = msg.Subject.ToString.Replace("FW:", "").Trim
                strMailSubject = strMailSubject.Replace("Fw:", "").Trim
                strMailSubject = strMailSubject.Replace("FWD:", "").Trim
                strMailSubject = strMailSubject.Replace("Fwd:", "").Trim
                strMailSubject = strMailSubject.Replace("[Bulk]", "").Trim
                strMailSubject = strMailSubject.Replace("[BULK]", "").Trim
                strMailSubject = strMailSubject.Replace("[Spam]", "").Trim
                strMailSubject = strMailSubject.Replace("[SPAM]", "").Trim
                ' Split uses a single space. Two adjacent spaces produce an empty element, which
                ' moves every later word up one index, so the fixed positions below depend on the
                ' subject keeping its usual spacing.
                arrMailSubject = Split(Trim(strMailSubject), " ")
                ' The sixth word is the masked PAN. For a token "ABCXXXXX1D" the five upper-case
                ' X's collapse into one wildcard, giving "ABC%1D", which the lookup below splits
                ' into a prefix and a suffix.
                strPAN = Replace(arrMailSubject(5).ToUpper, "XXXXX", "%")

                ' Takes the last seven characters of the cleaned subject and keeps the first four,
                ' so a subject ending in "ABCD-EF" yields "ABCD". This value is bound to the AY
                ' column and names the AY- folder.
                strAckNo = PathPart(Microsoft.VisualBasic.Right(strMailSubject, 7).Substring(0, 4))

                varMailContents = strMsgBody
                ' With an empty body, this block is skipped, including the assignment of
                ' strReceiptDate. The receipt date passed to the queries is then Nothing, which
                ' AddDocumentParameters sends as "".
                If Not varMailContents = "" Then
                    ' A six-character slice of the body, indexes 5 to 10, used just below to
                    ' decide whether the greeting must be searched for a name.
                    strMailName = varMailContents.ToString.Substring(5, 6)

                    ' The receipt date as dd-MM-yyyy text. It is part of the duplicate key
                    ' compared with the ReceiptDate column and part of the file names, where
                    ' hyphens, unlike slashes, keep the name valid.
                    strReceiptDate = msg.SentOn.ToString("dd-MM-yyyy")

                    ' When the slice holds "--", the name is read after "Dear". IndexOf plus 5
                    ' skips the four letters and the space after them, and the text up to the
                    ' first comma is kept, so "Dear Customer Name, ..." gives "Customer Name".
                    If strMailName.Contains("--") Then
                        If varMailContents.ToString.Contains("Dear") Then
                            Dim varIndex As Integer
                            varIndex = varMailContents.ToString.IndexOf("Dear")
                            strMailName = Trim(varMailContents.ToString.Substring(varIndex + 5))
                            Dim strNames As String() = strMailName.Split(CType(",", Char))
                            strMailName = Trim(strNames(0))
                        End If
                    End If
                End If

                ' DataTable.Select accepts a LIKE wildcard only at the start or end of a pattern,
                ' so the masked PAN is matched as two conditions joined by And. With "ABC%1D",
                ' Substring(0, 3) is "ABC" and Substring(4, 2) is "1D", giving PAN Like 'ABC%' And
                ' PAN Like '%1D'. A PAN shorter than six characters makes Substring fail, and
                ' strFindAssessee keeps its previous value.
                strFindAssessee = "PAN Like '" & strPAN.Substring(0, 3) & "%' And PAN Like '%" & strPAN.Substring(4, 2) & "'"
                ' Rows found in the master table go through the per-assessee path below. With
                ' none, the Else further down records the message against assessee number -1.
                If dtAssessee.Select(strFindAssessee).Length > 0 Then
                    ' Select is evaluated again for the loop bound and for every column read
                    ' below. iCtr indexes the same filtered result in each of those calls.
                    For iCtr = 0 To dtAssessee.Select(strFindAssessee).Length - 1
                        ' Val reads the leading number of the AssesseeNo text, or gives 0 when
                        ' there is none. The number becomes the first part of every file name for
                        ' this assessee.
                        lngAssesseeNo = Val(dtAssessee.Select(strFindAssessee)(iCtr)("AssesseeNo").ToString)
                        ' The masked PAN is replaced by the matched row's full PAN, so the
                        ' queries, file names and password below use the real value.
                        strPAN = dtAssessee.Select(strFindAssessee)(iCtr)("PAN").ToString
                        ' ToString turns a DBNull DOB into "", which the next test treats as
                        ' missing.
                        strDOB = dtAssessee.Select(strFindAssessee)(iCtr)("DOB").ToString
                        strName = dtAssessee.Select(strFindAssessee)(iCtr)("AssesseeName")
                        ' Rows without a DOB are skipped and nothing is recorded for them. Only
                        ' rows with a DOB reach the duplicate check and the file handling.
                        If strDOB = "" Then

                        Else
                            ' When strAckNo is empty, the AY condition is dropped.
                            ' AddDocumentParameters still adds @p3, but the shorter text does not
                            ' refer to it.
                            If strAckNo <> "" Then
                                strSql = "Select * From [AssesseeDocumentManager] Where PAN =@p0 And ReceiptDate =@p1 And MailType = @p2 And AY =@p3"
                            Else
                                strSql = "Select * From [AssesseeDocumentManager] Where PAN =@p0 And ReceiptDate =@p1 And MailType = @p2"
                            End If

                            cmdS = New SqlClient.SqlCommand(strSql, cnQUATAZA)
                            ' Binding by position: @p0 is the PAN, @p1 the receipt date, @p2 the
                            ' first 21 characters of the cleaned subject used as the mail type,
                            ' and @p3 the AY value. If the subject is shorter than 21 characters,
                            ' Substring fails and the whole call is skipped, leaving cmdS without
                            ' parameters.
                            AddDocumentParameters(cmdS, strPAN, strReceiptDate, strMailSubject.Substring(0, 21).ToString, strAckNo)
                            drAssessee = cmdS.ExecuteReader
                            ' No row with this key means the message has not yet been filed for
                            ' this assessee, so the row is inserted and the file work runs. When a
                            ' row exists, both are skipped.
                            If drAssessee.HasRows = False Then
                                ' The reader must be closed before cmdI runs on the same
                                ' connection.
                                drAssessee.Close()
                                ' MailRemark is written as an empty literal. The other seven
                                ' columns take @p0 to @p6 in column order.
                                strSql = "Insert into [AssesseeDocumentManager] (AssesseeNo,PAN,Assessee_Name,ReceiptDate,MailType,MailSubject,MailRemark,AY) Values (@p0,@p1,@p2,@p3,@p4,@p5,'',@p6 )"
                                cmdI = New SqlClient.SqlCommand(strSql, cnQUATAZA)
                                ' Binds @p0 assessee number, @p1 PAN, @p2 name, @p3 receipt date,
                                ' @p4 the 21-character mail type, @p5 the whole cleaned subject
                                ' and @p6 the AY value. The parameter names come from argument
                                ' positions, so the argument order must follow the placeholders.
                                AddDocumentParameters(cmdI, lngAssesseeNo, strPAN, strName, strReceiptDate, strMailSubject.Substring(0, 21).ToString, strMailSubject.ToString, strAckNo)
                                ' The row is committed before any file is written. If saving or
                                ' unzipping then fails, the row stays without its document, and a
                                ' later run will not retry, because the duplicate check now finds
                                ' the row.
                                cmdI.ExecuteNonQuery()

                                strFilePath = ""
                                ' Folders are created top-down, DBPath\Document Manager, then
                                ' Intimation, then AY-<value>, so SaveToFile and UnZip have an
                                ' existing target. DBPath is joined without a separator, so it has
                                ' to end with one.
                                If Not Directory.Exists(DBPath & "Document Manager") Then
                                    Directory.CreateDirectory(DBPath & "Document Manager")
                                End If
                                If Not Directory.Exists(DBPath & "Document Manager\Intimation") Then
                                    Directory.CreateDirectory(DBPath & "Document Manager\Intimation")
                                End If
                                If Not Directory.Exists(DBPath & "Document Manager\Intimation\AY-" & strAckNo) Then
                                    Directory.CreateDirectory(DBPath & "Document Manager\Intimation\AY-" & strAckNo)
                                End If
                                ' For assessee 12, PAN P and AY value A, this gives
                                ' ...\AY-A\12-Intimation-P-A.pdf. The next line builds the same
                                ' name with the receipt date in place of the trailing A.
                                strFilePath = DBPath & "Document Manager\Intimation\AY-" & strAckNo & "\" & lngAssesseeNo.ToString & "-" & "Intimation" & "-" & strPAN & "-" & strAckNo & ".pdf"
                                strOrigFilePath = DBPath & "Document Manager\Intimation\AY-" & strAckNo & "\" & lngAssesseeNo.ToString & "-" & "Intimation" & "-" & strPAN & "-" & strReceiptDate & ".pdf"
                                ' Dir returns "" when no file matches, so the attachments are
                                ' handled only while the AY-keyed name does not exist yet.
                                If Not Dir(strFilePath) <> "" Then
                                    If msg.Attachments.Count > 0 Then
                                        ' CDO attachment collections start at 1, so Item(1) is the
                                        ' first attachment, and its extension alone picks the
                                        ' handling for all of them. EndsWith is case-sensitive, so
                                        ' a ".PDF" name matches none of the three tests and
                                        ' nothing is saved.
                                        If msg.Attachments.Item(1).FileName.EndsWith(".pdf") Then
                                            For Each IBodyPart In msg.Attachments
                                                ' Every attachment is written to the same
                                                ' strFilePath, so with several attachments the one
                                                ' name is reused for each.
                                                IBodyPart.SaveToFile(strFilePath)
                                            Next
                                            ' IsDate guards CDate, so a DOB text that does not
                                            ' parse as a date skips the AddPassword call.
                                            If IsDate(strDOB) Then
                                                strPassword = ""
                                                strZipFileComment = ""
                                                ' The password is the PAN in lower case followed by
                                                ' the DOB as eight digits: two for the day, two for
                                                ' the month and four for the year.
                                                strPassword = LCase(strPAN) & CDate(strDOB).ToString("ddMMyyyy")
                                                ' AddPassword receives the AY-named file, the
                                                ' receipt-dated name, the password and an empty
                                                ' comment. The size check below reads
                                                ' strOrigFilePath, the second argument here.
                                                AddPassword(strFilePath, strOrigFilePath, strPassword, strZipFileComment)
                                            End If
                                            ' The receipt-dated file decides the outcome. If it
                                            ' has content, the reader is closed and Exit For
                                            ' leaves the iCtr loop, so later candidate assessees
                                            ' for the same masked PAN are not filed. An empty file
                                            ' is deleted and the loop moves on to the next
                                            ' candidate.
                                            fl = New System.IO.FileInfo(strOrigFilePath)
                                            flSize = fl.Length
                                            If fl.Length > 0 Then
                                                drAssessee.Close()
                                                cmdS = Nothing
                                                Exit For
                                            Else
                                                System.IO.File.Delete(strOrigFilePath)
                                            End If
                                        ElseIf msg.Attachments.Item(1).FileName.EndsWith(".zip") Then
                                            'Save Zip file
                                            For Each IBodyPart In msg.Attachments
                                                ' Zip attachments are saved under their own names in
                                                ' the AY folder and extracted there. UnZip gets
                                                ' strFilePath as its third argument, and the next
                                                ' line rebuilds strFilePath as the folder plus
                                                ' whatever that variable holds after the call.
                                                IBodyPart.SaveToFile(DBPath & "Document Manager\Intimation\AY-" & strAckNo & "\" & IBodyPart.FileName)
                                                ZIP.UnZip(DBPath & "Document Manager\Intimation\AY-" & strAckNo & "\" & IBodyPart.FileName, DBPath & "Document Manager\Intimation\AY-" & strAckNo & "\", strFilePath)
                                                strFilePath = DBPath & "Document Manager\Intimation\AY-" & strAckNo & "\" & strFilePath
                                            Next
                                            If IsDate(strDOB) Then
                                                strPassword = ""
                                                strZipFileComment = ""
                                                strPassword = LCase(strPAN) & CDate(strDOB).ToString("ddMMyyyy")
                                                AddPassword(strFilePath, strOrigFilePath, strPassword, strZipFileComment)
                                            End If
                                            ' Removes the downloaded zip. Its name comes from
                                            ' IBodyPart, which still refers to the part the loop
                                            ' visited last.
                                            System.IO.File.Delete(DBPath & "Document Manager\Intimation\AY-" & strAckNo & "\" & IBodyPart.FileName)
                                            fl = New System.IO.FileInfo(strOrigFilePath)
                                            flSize = fl.Length
                                            If fl.Length > 0 Then
                                                drAssessee.Close()
                                                cmdS = Nothing
                                                Exit For
                                            Else
                                                System.IO.File.Delete(strOrigFilePath)
                                            End If
                                        ElseIf msg.Attachments.Item(1).FileName.EndsWith(".dat") Then
                                            'Save Zip file
                                            For Each IBodyPart In msg.Attachments
                                                ' A .dat attachment is stored with ".dat" replaced
                                                ' by ".zip" and then extracted like the .zip case.
                                                ' Replace changes every ".dat" in the name, not only
                                                ' the extension, so "a.dat.dat" would be stored as
                                                ' "a.zip.zip".
                                                IBodyPart.SaveToFile(DBPath & "Document Manager\Intimation\AY-" & strAckNo & "\" & IBodyPart.FileName.Replace(".dat", ".zip"))
                                                ZIP.UnZip(DBPath & "Document Manager\Intimation\AY-" & strAckNo & "\" & IBodyPart.FileName.Replace(".dat", ".zip"), DBPath & "Document Manager\Intimation\AY-" & strAckNo & "\", strFilePath)
                                                strFilePath = DBPath & "Document Manager\Intimation\AY-" & strAckNo & "\" & strFilePath
                                            Next
                                            If IsDate(strDOB) Then
                                                strPassword = ""
                                                strZipFileComment = ""
                                                strPassword = LCase(strPAN) & CDate(strDOB).ToString("ddMMyyyy")
                                                AddPassword(strFilePath, strOrigFilePath, strPassword, strZipFileComment)
                                            End If
                                            ' Deletes the renamed zip, using the same Replace so
                                            ' the name matches the one saved above.
                                            System.IO.File.Delete(DBPath & "Document Manager\Intimation\AY-" & strAckNo & "\" & IBodyPart.FileName.Replace(".dat", ".zip"))
                                            fl = New System.IO.FileInfo(strOrigFilePath)
                                            flSize = fl.Length
                                            If fl.Length > 0 Then
                                                drAssessee.Close()
                                                cmdS = Nothing
                                                Exit For
                                            Else
                                                System.IO.File.Delete(strOrigFilePath)
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                            ' Closing the reader and clearing cmdS after each candidate lets the
                            ' next pass build a fresh command and reader on cnQUATAZA.
                            drAssessee.Close()
                            cmdS = Nothing
                        End If
                    Next
                Else
                    ' No master row matched. The message is recorded against assessee number -1,
                    ' with the sixth subject word as the PAN, passed through PathPart, and with no
                    ' DOB, so no password step applies.
                    lngAssesseeNo = -1
                    strPAN = PathPart(arrMailSubject(5))
                    strDOB = ""

                    ' strName is set only when the body contains "Dear". Otherwise it is still
                    ' Nothing from its declaration, and AddDocumentParameters stores "" as the
                    ' name.
                    If Not varMailContents = "" Then

                        strReceiptDate = msg.SentOn.ToString("dd-MM-yyyy")

                        If varMailContents.ToString.Contains("Dear") Then
                            Dim varIndex As Integer
                            varIndex = varMailContents.ToString.IndexOf("Dear")
                            strName = Trim(varMailContents.ToString.Substring(varIndex + 5))
                            Dim strNames As String() = strName.Split(CType(",", Char))
                            strName = Trim(strNames(0))
                        End If
                    End If
                    If strAckNo <> "" Then
                        strSql = "Select * From [AssesseeDocumentManager] Where PAN =@p0 And ReceiptDate =@p1 And MailType = @p2 And AY =@p3"
                    Else
                        strSql = "Select * From [AssesseeDocumentManager] Where PAN =@p0 And ReceiptDate =@p1 And MailType = @p2"
                    End If

                    cmdS = New SqlClient.SqlCommand(strSql, cnQUATAZA)
                    ' Same key as the matched path but with the unmatched PAN text, so a later
                    ' message for the same unknown PAN, date and mail type counts as already
                    ' filed.
                    AddDocumentParameters(cmdS, strPAN, strReceiptDate, strMailSubject.Substring(0, 21).ToString, strAckNo)
                    drAssessee = cmdS.ExecuteReader
                    If drAssessee.HasRows = False Then
                        drAssessee.Close()
                        strSql = "Insert into [AssesseeDocumentManager] (AssesseeNo,PAN,Assessee_Name,ReceiptDate,MailType,MailSubject,MailRemark,AY) Values (@p0,@p1,@p2,@p3,@p4,@p5,'',@p6 )"
                        cmdI = New SqlClient.SqlCommand(strSql, cnQUATAZA)
                        AddDocumentParameters(cmdI, lngAssesseeNo, strPAN, strName, strReceiptDate, strMailSubject.Substring(0, 21).ToString, strMailSubject.ToString, strAckNo)
                        cmdI.ExecuteNonQuery()

                        strFilePath = ""
                        If Not Directory.Exists(DBPath & "Document Manager") Then
                            Directory.CreateDirectory(DBPath & "Document Manager")
                        End If
                        If Not Directory.Exists(DBPath & "Document Manager\Intimation") Then
                            Directory.CreateDirectory(DBPath & "Document Manager\Intimation")
                        End If
                        If Not Directory.Exists(DBPath & "Document Manager\Intimation\AY-" & strAckNo) Then
                            Directory.CreateDirectory(DBPath & "Document Manager\Intimation\AY-" & strAckNo)
                        End If
                        ' Unknown assessees get a -1 prefix and the receipt date, for example
                        ' ...\AY-A\-1-Intimation-P-dd-MM-yyyy.pdf. Attachments are stored as they
                        ' arrive, with no zip handling or size check.
                        strFilePath = DBPath & "Document Manager\Intimation\AY-" & strAckNo & "\" & lngAssesseeNo.ToString & "-" & "Intimation" & "-" & strPAN & "-" & strReceiptDate & ".pdf"
                        If Not Dir(strFilePath) <> "" Then
                            If msg.Attachments.Count > 0 Then
                                For Each IBodyPart In msg.Attachments
                                    IBodyPart.SaveToFile(strFilePath)
                                Next
                            End If
                        End If
                    End If
                    ' The reader is closed here whether or not the insert ran.
                    drAssessee.Close()
                    cmdS = Nothing
                End If


            ElseIf (Left(msg.Subject.ToUpper.Replace("FW:", "").Trim, txtIntimation.Trim.Length) = txtIntimation.Trim.ToUpper _
                    Or Left(msg.Subject.ToUpper.Replace("FWD:", "").Trim, txtIntimation.Trim.Length) = txtIntimation.Trim.ToUpper) _
                    And msg.Subject.Contains("143") Then
                'OLD FORMAT
                strMailSubject = msg.Subject.ToString.Replace("FW:", "").Trim
                ' Same tag stripping as the first branch. This block then reads the PAN and the AY
                ' value from the body text instead of the subject.
                strMailSubject = strMailSubject.Replace("Fw:", "").Trim
                strMailSubject = strMailSubject.Replace("FWD:", "").Trim
                strMailSubject = strMailSubject.Replace("Fwd:", "").Trim
                strMailSubject = strMailSubject.Replace("[Bulk]", "").Trim
                strMailSubject = strMailSubject.Replace("[BULK]", "").Trim
                strMailSubject = strMailSubject.Replace("[Spam]", "").Trim
                strMailSubject = strMailSubject.Replace("[SPAM]", "").Trim
                varMailContents = strMsgBody
                ' The slice starts three characters before the lower-case "xxxxx" mask. With
                ' "ABCxxxxx1D" in the body, the ten characters taken are exactly that token, and
                ' replacing the mask gives "ABC%1D". Without "xxxxx", IndexOf gives -1, the start
                ' becomes -4, Substring fails and strPAN keeps its previous value.
                iCtr = varMailContents.ToString.IndexOf("xxxxx") - 3
                strPAN = PathPart(Replace(varMailContents.ToString.Substring(iCtr, 10), "xxxxx", "%"))

                ' IndexOf("Year") plus 5 skips the four letters and one separator, and four
                ' characters are kept, so "Year ABCD" yields "ABCD". The value is bound to AY and
                ' names the AY- folder.
                iCtr = varMailContents.ToString.IndexOf("Year") + 5
                strAckNo = PathPart(varMailContents.ToString.Substring(iCtr, 4))
                strMailName = varMailContents.ToString.Substring(5, 6)
                strReceiptDate = msg.SentOn.ToString("dd-MM-yyyy")
                ' Same prefix-and-suffix filter as the first branch, built from the PAN read from
                ' the body.
                strFindAssessee = "PAN Like '" & strPAN.Substring(0, 3) & "%' And PAN Like '%" & strPAN.Substring(4, 2) & "'"
                If dtAssessee.Select(strFindAssessee).Length > 0 Then
                    For iCtr = 0 To dtAssessee.Select(strFindAssessee).Length - 1
                        lngAssesseeNo = Val(dtAssessee.Select(strFindAssessee)(iCtr)("AssesseeNo"))
                        strPAN = dtAssessee.Select(strFindAssessee)(iCtr)("PAN")
                        ' IIf evaluates both the DBNull test and the column value, then returns ""
                        ' for a null DOB so the empty test below can skip the row.
                        strDOB = IIf(IsDBNull(dtAssessee.Select(strFindAssessee)(iCtr)("DOB")) = True, "", dtAssessee.Select(strFindAssessee)(iCtr)("DOB"))
                        strName = dtAssessee.Select(strFindAssessee)(iCtr)("AssesseeName")
                        If strDOB = "" Then

                        Else
                            If strAckNo <> "" Then
                                ' The mail type is a fixed literal here, so three parameters are
                                ' enough: @p0 PAN, @p1 receipt date and @p2 AY.
                                strSql = "Select * From [AssesseeDocumentManager] Where PAN =@p0 And ReceiptDate =@p1 And MailType = 'Intimation U/S 245' And AY =@p2"
                            Else
                                strSql = "Select * From [AssesseeDocumentManager] Where PAN =@p0 And ReceiptDate =@p1 And MailType = 'Intimation U/S 245'"
                            End If

                            cmdS = New SqlClient.SqlCommand(strSql, cnQUATAZA)
                            AddDocumentParameters(cmdS, strPAN, strReceiptDate, strAckNo)
                            drAssessee = cmdS.ExecuteReader
                            If drAssessee.HasRows = False Then
                                drAssessee.Close()
                                ' The insert also fixes the mail type in its text, which moves the
                                ' subject to @p4 and the AY value to @p5.
                                strSql = "Insert into [AssesseeDocumentManager] (AssesseeNo,PAN,Assessee_Name,ReceiptDate,MailType,MailSubject,MailRemark,AY) Values (@p0,@p1,@p2,@p3,'Intimation U/S 245',@p4,'',@p5 )"
                                cmdI = New SqlClient.SqlCommand(strSql, cnQUATAZA)
                                AddDocumentParameters(cmdI, lngAssesseeNo, strPAN, strName, strReceiptDate, strMailSubject.ToString, strAckNo)
                                cmdI.ExecuteNonQuery()

                                strFilePath = ""
                                If Not Directory.Exists(DBPath & "Document Manager") Then
                                    Directory.CreateDirectory(DBPath & "Document Manager")
                                End If
                                If Not Directory.Exists(DBPath & "Document Manager\Intimation") Then
                                    Directory.CreateDirectory(DBPath & "Document Manager\Intimation")
                                End If
                                If Not Directory.Exists(DBPath & "Document Manager\Intimation\AY-" & strAckNo) Then
                                    Directory.CreateDirectory(DBPath & "Document Manager\Intimation\AY-" & strAckNo)
                                End If

                                ' Files in this branch use the Intimation245 tag, for example
                                ' 12-Intimation245-P-A.pdf, in the same AY folder as the
                                ' Intimation files.
                                strFilePath = DBPath & "Document Manager\Intimation\AY-" & strAckNo & "\" & lngAssesseeNo.ToString & "-" & "Intimation245" & "-" & strPAN & "-" & strAckNo & ".pdf"
                                strOrigFilePath = DBPath & "Document Manager\Intimation\AY-" & strAckNo & "\" & lngAssesseeNo.ToString & "-" & "Intimation245" & "-" & strPAN & "-" & strReceiptDate & ".pdf"
                                If Not Dir(strFilePath) <> "" Then
                                    If msg.Attachments.Count > 0 Then

                                        ' Same dispatch on the first attachment's extension as the
                                        ' first branch: a .pdf is saved directly, a .zip is
                                        ' extracted, and a .dat is renamed to .zip and extracted.
                                        If msg.Attachments.Item(1).FileName.EndsWith(".pdf") Then
                                            'Save PDF file
                                            For Each IBodyPart In msg.Attachments
                                                IBodyPart.SaveToFile(strFilePath)
                                            Next
                                            If IsDate(strDOB) Then
                                                strPassword = ""
                                                strZipFileComment = ""
                                                strPassword = LCase(strPAN) & CDate(strDOB).ToString("ddMMyyyy")
                                            End If
                                            ' The size check reads strOrigFilePath, the
                                            ' receipt-dated name. When it has content the iCtr
                                            ' loop ends; otherwise that name is deleted and the
                                            ' next candidate is tried.
                                            fl = New System.IO.FileInfo(strOrigFilePath)
                                            flSize = fl.Length
                                            If fl.Length > 0 Then
                                                drAssessee.Close()
                                                cmdS = Nothing
                                                Exit For
                                            Else
                                                System.IO.File.Delete(strOrigFilePath)
                                            End If
                                        ElseIf msg.Attachments.Item(1).FileName.EndsWith(".zip") Then
                                            'Save Zip file
                                            For Each IBodyPart In msg.Attachments
                                                IBodyPart.SaveToFile(DBPath & "Document Manager\Intimation\AY-" & strAckNo & "\" & IBodyPart.FileName)
                                                ZIP.UnZip(DBPath & "Document Manager\Intimation\AY-" & strAckNo & "\" & IBodyPart.FileName, DBPath & "Document Manager\Intimation\AY-" & strAckNo & "\", strFilePath)
                                                strFilePath = DBPath & "Document Manager\Intimation\AY-" & strAckNo & "\" & strFilePath
                                            Next
                                            If IsDate(strDOB) Then
                                                strPassword = ""
                                                strZipFileComment = ""
                                                strPassword = LCase(strPAN) & CDate(strDOB).ToString("ddMMyyyy")
                                            End If
                                            System.IO.File.Delete(DBPath & "Document Manager\Intimation\AY-" & strAckNo & "\" & IBodyPart.FileName)
                                            fl = New System.IO.FileInfo(strOrigFilePath)
                                            flSize = fl.Length
                                            If fl.Length > 0 Then
                                                drAssessee.Close()
                                                cmdS = Nothing
                                                Exit For
                                            Else
                                                System.IO.File.Delete(strOrigFilePath)
                                            End If
                                        ElseIf msg.Attachments.Item(1).FileName.EndsWith(".dat") Then
                                            'Save Zip file
                                            For Each IBodyPart In msg.Attachments
                                                IBodyPart.SaveToFile(DBPath & "Document Manager\Intimation\AY-" & strAckNo & "\" & IBodyPart.FileName.Replace(".dat", ".zip"))
                                                ZIP.UnZip(DBPath & "Document Manager\Intimation\AY-" & strAckNo & "\" & IBodyPart.FileName.Replace(".dat", ".zip"), DBPath & "Document Manager\Intimation\AY-" & strAckNo & "\", strFilePath)
                                                strFilePath = DBPath & "Document Manager\Intimation\AY-" & strAckNo & "\" & strFilePath
                                            Next
                                            If IsDate(strDOB) Then
                                                strPassword = ""
                                                strZipFileComment = ""
                                                strPassword = LCase(strPAN) & CDate(strDOB).ToString("ddMMyyyy")
                                            End If
                                            System.IO.File.Delete(DBPath & "Document Manager\Intimation\AY-" & strAckNo & "\" & IBodyPart.FileName.Replace(".dat", ".zip"))
                                            fl = New System.IO.FileInfo(strOrigFilePath)
                                            flSize = fl.Length
                                            If fl.Length > 0 Then
                                                drAssessee.Close()
                                                cmdS = Nothing
                                                Exit For
                                            Else
                                                System.IO.File.Delete(strOrigFilePath)
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                            drAssessee.Close()
                            cmdS = Nothing
                        End If
                    Next
                Else
                    ' Unmatched PAN: assessee number -1 and the fixed name "Unknown - Not Present
                    ' In Master". strPAN keeps the text read from the body, including the % left
                    ' by the mask, so the % goes into the stored PAN and into the file name below.
                    lngAssesseeNo = -1
                    strPAN = strPAN
                    strDOB = ""
                    strName = "Unknown - Not Present In Master"
                    If strAckNo <> "" Then
                        strSql = "Select * From [AssesseeDocumentManager] Where PAN =@p0 And ReceiptDate =@p1 And MailType = 'Intimation U/S 245' And AY =@p2"
                    Else
                        strSql = "Select * From [AssesseeDocumentManager] Where PAN =@p0 And ReceiptDate =@p1 And MailType = 'Intimation U/S 245'"
                    End If

                    cmdS = New SqlClient.SqlCommand(strSql, cnQUATAZA)
                    AddDocumentParameters(cmdS, strPAN, strReceiptDate, strAckNo)
                    drAssessee = cmdS.ExecuteReader
                    If drAssessee.HasRows = False Then
                        drAssessee.Close()
                        strSql = "Insert into [AssesseeDocumentManager] (AssesseeNo,PAN,Assessee_Name,ReceiptDate,MailType,MailSubject,MailRemark,AY) Values (@p0,@p1,@p2,@p3,'Intimation U/S 245',@p4,'',@p5 )"
                        cmdI = New SqlClient.SqlCommand(strSql, cnQUATAZA)
                        AddDocumentParameters(cmdI, lngAssesseeNo, strPAN, strName, strReceiptDate, strMailSubject.ToString, strAckNo)
                        cmdI.ExecuteNonQuery()

                        strFilePath = ""
                        If Not Directory.Exists(DBPath & "Document Manager") Then
                            Directory.CreateDirectory(DBPath & "Document Manager")
                        End If
                        If Not Directory.Exists(DBPath & "Document Manager\Intimation") Then
                            Directory.CreateDirectory(DBPath & "Document Manager\Intimation")
                        End If
                        If Not Directory.Exists(DBPath & "Document Manager\Intimation\AY-" & strAckNo) Then
                            Directory.CreateDirectory(DBPath & "Document Manager\Intimation\AY-" & strAckNo)
                        End If

                        ' Stored as -1-Intimation245-<PAN>-<receipt date>.pdf, with the
                        ' attachments saved unchanged.
                        strFilePath = DBPath & "Document Manager\Intimation\AY-" & strAckNo & "\" & lngAssesseeNo.ToString & "-" & "Intimation245" & "-" & strPAN & "-" & strReceiptDate & ".pdf"

                        If Not Dir(strFilePath) <> "" Then
                            If msg.Attachments.Count > 0 Then

                                For Each IBodyPart In msg.Attachments
                                    IBodyPart.SaveToFile(strFilePath)
                                Next
                            End If


                        End If
                    End If
                    drAssessee.Close()
                    cmdS = Nothing
                End If
            ElseIf msg.Subject.Contains("Your ITR Intimation") Then

                ' Branch for subjects containing "Your ITR Intimation" anywhere. Every value here
                ' is read from labelled fields in the body.
                strMailSubject = msg.Subject.ToString.Replace("FW:", "").Trim
                strMailSubject = strMailSubject.Replace("Fw:", "").Trim
                strMailSubject = strMailSubject.Replace("FWD:", "").Trim
                strMailSubject = strMailSubject.Replace("Fwd:", "").Trim
                strMailSubject = strMailSubject.Replace("[Bulk]", "").Trim
                strMailSubject = strMailSubject.Replace("[BULK]", "").Trim
                strMailSubject = strMailSubject.Replace("[Spam]", "").Trim
                strMailSubject = strMailSubject.Replace("[SPAM]", "").Trim
                varMailContents = strMsgBody
                ' IndexOf("PAN") plus 5 skips the label and two more characters, and thirteen
                ' characters are taken to cover the value with its punctuation. Colons and line
                ' breaks are removed next. If "PAN" is absent, IndexOf gives -1 and the slice
                ' starts at index 4 without any error.
                iCtr = varMailContents.ToString.IndexOf("PAN") + 5

                strPAN = varMailContents.ToString.Substring(iCtr, 13)
                strPAN = strPAN.Replace(":", "")
                ' PathPart runs last so the cleaned PAN can also be used in file names.
                strPAN = PathPart(strPAN.Replace(Environment.NewLine, String.Empty))
                ' The four characters after "A.Y." and one separator become the AY value: "A.Y.
                ' ABCD" gives "ABCD".
                iCtr = varMailContents.ToString.IndexOf("A.Y.") + 5
                strAckNo = PathPart(varMailContents.ToString.Substring(iCtr, 4))
                ' IndexOf("Name :") plus 8 skips the six-character label and two more characters
                ' before taking 13 characters, from which line breaks are then removed.
                iCtr = varMailContents.ToString.IndexOf("Name :") + 8
                strMailName = varMailContents.ToString.Substring(iCtr, 13)
                strMailName = strMailName.Replace(Environment.NewLine, String.Empty)
                ' The acknowledgement number starts 12 characters after the start of "Ack. No. :",
                ' two characters past the end of the ten-character label, and fifteen characters
                ' are kept. If the label is absent, the text from index 11 is taken instead,
                ' without error.
                iCtr = varMailContents.ToString.IndexOf("Ack. No. :") + 12

                strAckNo1 = varMailContents.ToString.Substring(iCtr, 15)

                strReceiptDate = msg.SentOn.ToString("dd-MM-yyyy")
                ' The same filter as the first branch: the first three characters as a prefix and
                ' the characters at indexes 4 and 5 as a suffix.
                strFindAssessee = "PAN Like '" & strPAN.Substring(0, 3) & "%' And PAN Like '%" & strPAN.Substring(4, 2) & "'"
                If dtAssessee.Select(strFindAssessee).Length > 0 Then
                    For iCtr = 0 To dtAssessee.Select(strFindAssessee).Length - 1
                        lngAssesseeNo = Val(dtAssessee.Select(strFindAssessee)(iCtr)("AssesseeNo"))
                        strPAN = dtAssessee.Select(strFindAssessee)(iCtr)("PAN")
                        strDOB = IIf(IsDBNull(dtAssessee.Select(strFindAssessee)(iCtr)("DOB")) = True, "", dtAssessee.Select(strFindAssessee)(iCtr)("DOB"))
                        strName = dtAssessee.Select(strFindAssessee)(iCtr)("AssesseeName")
                        If strDOB = "" Then

                        Else
                            If strAckNo <> "" Then
                                ' The mail type 'ITR Intimation' is a literal. @p2 is the AY value
                                ' when one was read.
                                strSql = "Select * From [AssesseeDocumentManager] Where PAN =@p0 And ReceiptDate =@p1 And MailType = 'ITR Intimation' And AY =@p2"
                            Else
                                strSql = "Select * From [AssesseeDocumentManager] Where PAN =@p0 And ReceiptDate =@p1 And MailType = 'ITR Intimation'"
                            End If

                            cmdS = New SqlClient.SqlCommand(strSql, cnQUATAZA)
                            AddDocumentParameters(cmdS, strPAN, strReceiptDate, strAckNo)
                            drAssessee = cmdS.ExecuteReader
                            If drAssessee.HasRows = False Then
                                drAssessee.Close()
                                ' This insert also fills AckNo, from @p6.
                                strSql = "Insert into [AssesseeDocumentManager] (AssesseeNo,PAN,Assessee_Name,ReceiptDate,MailType,MailSubject,MailRemark,AY,AckNo) Values (@p0,@p1,@p2,@p3,'ITR Intimation',@p4,'',@p5,@p6 )"
                                cmdI = New SqlClient.SqlCommand(strSql, cnQUATAZA)
                                ' @p5 receives strAckNo, the AY value, and @p6 receives strAckNo1,
                                ' the acknowledgement number from the body.
                                AddDocumentParameters(cmdI, lngAssesseeNo, strPAN, strName, strReceiptDate, strMailSubject.ToString, strAckNo, strAckNo1)
                                cmdI.ExecuteNonQuery()

                                strFilePath = ""
                                If Not Directory.Exists(DBPath & "Document Manager") Then
                                    Directory.CreateDirectory(DBPath & "Document Manager")
                                End If
                                If Not Directory.Exists(DBPath & "Document Manager\Intimation") Then
                                    Directory.CreateDirectory(DBPath & "Document Manager\Intimation")
                                End If
                                If Not Directory.Exists(DBPath & "Document Manager\Intimation\AY-" & strAckNo) Then
                                    Directory.CreateDirectory(DBPath & "Document Manager\Intimation\AY-" & strAckNo)
                                End If

                                ' The file name carries the YourITRIntimation tag and the receipt
                                ' date, for example 12-YourITRIntimation-P-dd-MM-yyyy.pdf, in the
                                ' Intimation\AY folder.
                                strFilePath = DBPath & "Document Manager\Intimation\AY-" & strAckNo & "\" & lngAssesseeNo.ToString & "-" & "YourITRIntimation" & "-" & strPAN & "-" & strReceiptDate & ".pdf"

                                ' Attachment handling starts only when that dated name is not
                                ' already on disk.
                                If Not Dir(strFilePath) <> "" Then
                                    If msg.Attachments.Count > 0 Then

                                        If msg.Attachments.Item(1).FileName.EndsWith(".pdf") Then
                                            'Save PDF file
                                            For Each IBodyPart In msg.Attachments
                                                IBodyPart.SaveToFile(strFilePath)
                                            Next

                                            If IsDate(strDOB) Then
                                                strPassword = ""
                                                strZipFileComment = ""
                                                strPassword = LCase(strPAN) & CDate(strDOB).ToString("ddMMyyyy")
                                            End If
                                            fl = New System.IO.FileInfo(strOrigFilePath)
                                            flSize = fl.Length
                                            If fl.Length > 0 Then
                                                drAssessee.Close()
                                                cmdS = Nothing
                                                Exit For
                                            Else
                                                System.IO.File.Delete(strOrigFilePath)
                                            End If
                                        Else
                                            ' A first attachment that is not a PDF is tested for
                                            ' .zip and then for .dat. Any other extension saves
                                            ' nothing.
                                            If msg.Attachments.Item(1).FileName.EndsWith(".zip") Then
                                                'Save Zip file
                                                For Each IBodyPart In msg.Attachments
                                                    IBodyPart.SaveToFile(DBPath & "Document Manager\Intimation\AY-" & strAckNo & "\" & IBodyPart.FileName)
                                                    ZIP.UnZip(DBPath & "Document Manager\Intimation\AY-" & strAckNo & "\" & IBodyPart.FileName, DBPath & "Document Manager\Intimation\AY-" & strAckNo & "\", strFilePath)
                                                    strFilePath = DBPath & "Document Manager\Intimation\AY-" & strAckNo & "\" & strFilePath
                                                Next
                                                If IsDate(strDOB) Then
                                                    strPassword = ""
                                                    strZipFileComment = ""
                                                    strPassword = LCase(strPAN) & CDate(strDOB).ToString("ddMMyyyy")
                                                End If
                                                System.IO.File.Delete(DBPath & "Document Manager\Intimation\AY-" & strAckNo & "\" & IBodyPart.FileName)
                                                fl = New System.IO.FileInfo(strOrigFilePath)
                                                flSize = fl.Length
                                                If fl.Length > 0 Then
                                                    drAssessee.Close()
                                                    cmdS = Nothing
                                                    Exit For
                                                Else
                                                    System.IO.File.Delete(strOrigFilePath)
                                                End If
                                            ElseIf msg.Attachments.Item(1).FileName.EndsWith(".dat") Then
                                                'Save Zip file
                                                For Each IBodyPart In msg.Attachments
                                                    IBodyPart.SaveToFile(DBPath & "Document Manager\Intimation\AY-" & strAckNo & "\" & IBodyPart.FileName.Replace(".dat", ".zip"))
                                                    ZIP.UnZip(DBPath & "Document Manager\Intimation\AY-" & strAckNo & "\" & IBodyPart.FileName.Replace(".dat", ".zip"), DBPath & "Document Manager\Intimation\AY-" & strAckNo & "\", strFilePath)
                                                    strFilePath = DBPath & "Document Manager\Intimation\AY-" & strAckNo & "\" & strFilePath
                                                Next
                                                If IsDate(strDOB) Then
                                                    strPassword = ""
                                                    strZipFileComment = ""
                                                    strPassword = LCase(strPAN) & CDate(strDOB).ToString("ddMMyyyy")
                                                End If
                                                System.IO.File.Delete(DBPath & "Document Manager\Intimation\AY-" & strAckNo & "\" & IBodyPart.FileName.Replace(".dat", ".zip"))
                                                fl = New System.IO.FileInfo(strOrigFilePath)
                                                flSize = fl.Length
                                                If fl.Length > 0 Then
                                                    drAssessee.Close()
                                                    cmdS = Nothing
                                                    Exit For
                                                Else
                                                    System.IO.File.Delete(strOrigFilePath)
                                                End If
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                            drAssessee.Close()
                            cmdS = Nothing
                        End If
                    Next
                Else
                    ' Unmatched PAN: recorded under -1 with the fixed unknown-name text and the
                    ' PAN read from the body, and the attachments are saved unchanged under the
                    ' YourITRIntimation name.
                    lngAssesseeNo = -1
                    strPAN = strPAN
                    strDOB = ""
                    strName = "Unknown - Not Present In Master"
                    If strAckNo <> "" Then
                        strSql = "Select * From [AssesseeDocumentManager] Where PAN =@p0 And ReceiptDate =@p1 And MailType = 'ITR Intimation' And AY =@p2"
                    Else
                        strSql = "Select * From [AssesseeDocumentManager] Where PAN =@p0 And ReceiptDate =@p1 And MailType = 'ITR Intimation'"
                    End If

                    cmdS = New SqlClient.SqlCommand(strSql, cnQUATAZA)
                    AddDocumentParameters(cmdS, strPAN, strReceiptDate, strAckNo)
                    drAssessee = cmdS.ExecuteReader
                    If drAssessee.HasRows = False Then
                        drAssessee.Close()
                        strSql = "Insert into [AssesseeDocumentManager] (AssesseeNo,PAN,Assessee_Name,ReceiptDate,MailType,MailSubject,MailRemark,AY,AckNo) Values (@p0,@p1,@p2,@p3,'ITR Intimation',@p4,'',@p5,@p6 )"
                        cmdI = New SqlClient.SqlCommand(strSql, cnQUATAZA)
                        AddDocumentParameters(cmdI, lngAssesseeNo, strPAN, strName, strReceiptDate, strMailSubject.ToString, strAckNo, strAckNo1)
                        cmdI.ExecuteNonQuery()

                        strFilePath = ""
                        If Not Directory.Exists(DBPath & "Document Manager") Then
                            Directory.CreateDirectory(DBPath & "Document Manager")
                        End If
                        If Not Directory.Exists(DBPath & "Document Manager\Intimation") Then
                            Directory.CreateDirectory(DBPath & "Document Manager\Intimation")
                        End If
                        If Not Directory.Exists(DBPath & "Document Manager\Intimation\AY-" & strAckNo) Then
                            Directory.CreateDirectory(DBPath & "Document Manager\Intimation\AY-" & strAckNo)
                        End If
                        strFilePath = DBPath & "Document Manager\Intimation\AY-" & strAckNo & "\" & lngAssesseeNo.ToString & "-" & "YourITRIntimation" & "-" & strPAN & "-" & strReceiptDate & ".pdf"

                        If Not Dir(strFilePath) <> "" Then
                            If msg.Attachments.Count > 0 Then
                                For Each IBodyPart In msg.Attachments
                                    IBodyPart.SaveToFile(strFilePath)
                                Next
                            End If
                        End If
                    End If
                    drAssessee.Close()
                    cmdS = Nothing
                End If


            ElseIf Left(msg.Subject.ToUpper.Replace("FW:", "").Trim, 43).ToUpper = Left(txtITRV.Trim, 43).ToUpper _
                    Or Left(msg.Subject.ToUpper.Replace("FWD:", "").Trim, 43).ToUpper = Left(txtITRV.Trim, 43).ToUpper Then

                ' Branch for subjects whose first 43 characters, after an upper-case FW: or FWD:
                ' is removed, equal the first 43 characters of the trimmed txtITRV, compared in
                ' upper case. The repeated Trim has the same effect as a single one.
                strMailSubject = msg.Subject.ToString.Replace("FW:", "").Trim.Trim
                strMailSubject = strMailSubject.Replace("Fw:", "").Trim.Trim
                strMailSubject = strMailSubject.Replace("FWD:", "").Trim.Trim
                strMailSubject = strMailSubject.Replace("Fwd:", "").Trim.Trim
                strMailSubject = strMailSubject.Replace("[Bulk]", "").Trim
                strMailSubject = strMailSubject.Replace("[BULK]", "").Trim
                strMailSubject = strMailSubject.Replace("[Spam]", "").Trim
                strMailSubject = strMailSubject.Replace("[SPAM]", "").Trim

                ' Words are taken by fixed position: the tenth word is the acknowledgement number
                ' and the thirteenth is the masked PAN.
                arrMailSubject = Split(Trim(strMailSubject), " ")
                strAckNo = arrMailSubject(9)

                ' The last six characters of the acknowledgement number are read as day, month and
                ' two-digit year, so a tail "aabbcc" becomes "aa/bb/20cc" for the ReturnDate
                ' column.
                strReturnDate = Microsoft.VisualBasic.Right(strAckNo, 6)
                strReturnDate = strReturnDate.Substring(0, 2) & "/" & strReturnDate.Substring(2, 2) & "/" & "20" & strReturnDate.Substring(4, 2)

                ' Each "XXX" becomes % first, and any X still left then becomes %, so a run of
                ' five X's turns into "%%%", which LIKE treats like a single %. An X anywhere else
                ' in the token also becomes a wildcard.
                strPAN = Replace(Replace(arrMailSubject(12).ToUpper, "XXX", "%"), "X", "%")

                ' The last nine subject characters, keeping the first four, give the AY value: a
                ' subject ending "ABCD-EFGH" yields "ABCD".
                strAssessmentYear = PathPart(Microsoft.VisualBasic.Right(strMailSubject, 9).Substring(0, 4))

                varMailContents = strMsgBody
                strReceiptDate = msg.SentOn.ToString("dd-MM-yyyy")
                ' The whole converted token, wildcards included, is used here as one LIKE pattern
                ' instead of a prefix and a suffix.
                strFindAssessee = "PAN Like '" & strPAN & "'"
                If dtAssessee.Select(strFindAssessee).Length > 0 Then
                    For iCtr = 0 To dtAssessee.Select(strFindAssessee).Length - 1
                        lngAssesseeNo = Val(dtAssessee.Select(strFindAssessee)(iCtr)("AssesseeNo"))
                        strPAN = dtAssessee.Select(strFindAssessee)(iCtr)("PAN")
                        strDOB = IIf(IsDBNull(dtAssessee.Select(strFindAssessee)(iCtr)("DOB")) = True, "", dtAssessee.Select(strFindAssessee)(iCtr)("DOB"))
                        strName = dtAssessee.Select(strFindAssessee)(iCtr)("AssesseeName")
                        If strDOB = "" Then

                        Else
                            If Not strAssessmentYear = "" Then
                                ' Here the duplicate check also matches AckNo, so the same PAN and
                                ' date with a different acknowledgement number is filed again. @p2
                                ' is AckNo and @p3 is AY.
                                strSql = "Select  * From [AssesseeDocumentManager] Where PAN =@p0 And ReceiptDate =@p1 And MailType ='ITR-V (e-Return Ack)' And AckNo =@p2 And AY =@p3"

                            Else
                                strSql = "Select  * From [AssesseeDocumentManager] Where PAN =@p0 And ReceiptDate =@p1 And MailType ='ITR-V (e-Return Ack)' And AckNo =@p2"

                            End If
                            cmdS = New SqlClient.SqlCommand(strSql, cnQUATAZA)
                            AddDocumentParameters(cmdS, strPAN, strReceiptDate, strAckNo, strAssessmentYear)
                            drAssessee = cmdS.ExecuteReader
                            If drAssessee.HasRows = False Then
                                drAssessee.Close()
                                ' The insert fills AY from @p5, AckNo from @p6 and ReturnDate from
                                ' @p7, the dd/MM/20yy text built above.
                                strSql = "Insert into [AssesseeDocumentManager] (AssesseeNo,PAN,Assessee_Name,ReceiptDate,MailType,MailSubject,MailRemark,AY,AckNo,ReturnDate) Values (@p0,@p1,@p2,@p3,'ITR-V (e-Return Ack)',@p4,'',@p5,@p6,@p7)"
                                cmdI = New SqlClient.SqlCommand(strSql, cnQUATAZA)
                                AddDocumentParameters(cmdI, lngAssesseeNo, strPAN, strName, strReceiptDate, strMailSubject.ToString, strAssessmentYear, strAckNo, strReturnDate)
                                cmdI.ExecuteNonQuery()

                                strFilePath = ""
                                ' These documents go under DBPath\e-Return Ack\AY-<value>, not
                                ' under Document Manager.
                                If Not Directory.Exists(DBPath & "e-Return Ack") Then
                                    Directory.CreateDirectory(DBPath & "e-Return Ack")
                                End If
                                If Not Directory.Exists(DBPath & "e-Return Ack\AY-" & strAssessmentYear) Then
                                    Directory.CreateDirectory(DBPath & "e-Return Ack\AY-" & strAssessmentYear)
                                End If
                                ' For assessee 12 and PAN P the names are 12-Ack-P.pdf and
                                ' 12-Ack-P-<receipt date>.pdf. The existence test on the next
                                ' lines uses the dated name.
                                strFilePath = DBPath & "e-Return Ack\AY-" & strAssessmentYear & "\" & lngAssesseeNo.ToString & "-" & "Ack" & "-" & strPAN & ".pdf"
                                strOrigFilePath = DBPath & "e-Return Ack\AY-" & strAssessmentYear & "\" & lngAssesseeNo.ToString & "-" & "Ack" & "-" & strPAN & "-" & strReceiptDate & ".pdf"
                                If Not Dir(strOrigFilePath) <> "" Then
                                    If msg.Attachments.Count > 0 Then
                                        ' Every attachment here is treated as a zip whatever its
                                        ' extension: it is saved under its own name, extracted
                                        ' into the AY folder, and strFilePath is rebuilt from the
                                        ' value it holds after UnZip.
                                        For Each IBodyPart In msg.Attachments
                                            IBodyPart.SaveToFile(DBPath & "e-Return Ack\AY-" & strAssessmentYear & "\" & IBodyPart.FileName)
                                            ZIP.UnZip(DBPath & "e-Return Ack\AY-" & strAssessmentYear & "\" & IBodyPart.FileName, DBPath & "e-Return Ack\AY-" & strAssessmentYear & "\", strFilePath)
                                            strFilePath = DBPath & "e-Return Ack\AY-" & strAssessmentYear & "\" & strFilePath
                                        Next
                                        If IsDate(strDOB) Then
                                            strPassword = ""
                                            strZipFileComment = ""
                                            strPassword = LCase(strPAN) & CDate(strDOB).ToString("ddMMyyyy")
                                        End If
                                        ' The downloaded zip is removed after extraction.
                                        ' IBodyPart still refers to the last part visited.
                                        System.IO.File.Delete(DBPath & "e-Return Ack\AY-" & strAssessmentYear & "\" & IBodyPart.FileName)
                                        ' Success is judged on the dated file. With content, the
                                        ' iCtr loop ends; otherwise the empty file is removed and
                                        ' the next candidate is tried.
                                        fl = New System.IO.FileInfo(strOrigFilePath)
                                        flSize = fl.Length
                                        If fl.Length > 0 Then
                                            drAssessee.Close()
                                            cmdS = Nothing
                                            Exit For
                                        Else
                                            System.IO.File.Delete(strOrigFilePath)
                                        End If
                                    End If
                                End If
                            End If
                            drAssessee.Close()
                            cmdS = Nothing
                        End If


                    Next
                Else
                    ' Unmatched: the PAN is the thirteenth subject word as received, passed
                    ' through PathPart, so its X's stay in the stored value.
                    lngAssesseeNo = -1
                    strPAN = PathPart(arrMailSubject(12))
                    strDOB = ""
                    strName = "Unknown - Not Present In Master"

                    If Not strAssessmentYear = "" Then
                        ' This check leaves AckNo out: @p0 is the PAN, @p1 the date and @p2 the AY
                        ' value.
                        strSql = "Select * From [AssesseeDocumentManager] Where PAN =@p0 And ReceiptDate =@p1 And MailType ='ITR-V (e-Return Ack)' And AY =@p2"
                    Else
                        strSql = "Select * From [AssesseeDocumentManager] Where PAN =@p0 And ReceiptDate =@p1 And MailType ='ITR-V (e-Return Ack)'"

                    End If

                    cmdS = New SqlClient.SqlCommand(strSql, cnQUATAZA)
                    AddDocumentParameters(cmdS, strPAN, strReceiptDate, strAssessmentYear)
                    drAssessee = cmdS.ExecuteReader
                    If drAssessee.HasRows = False Then
                        drAssessee.Close()
                        strSql = "Insert into [AssesseeDocumentManager] (AssesseeNo,PAN,Assessee_Name,ReceiptDate,MailType,MailSubject,MailRemark,AY,AckNo,ReturnDate) Values (@p0,@p1,@p2,@p3,'ITR-V (e-Return Ack)',@p4,'',@p5,@p6,@p7)"
                        cmdI = New SqlClient.SqlCommand(strSql, cnQUATAZA)
                        AddDocumentParameters(cmdI, lngAssesseeNo, strPAN, strName, strReceiptDate, strMailSubject.ToString, strAssessmentYear, strAckNo, strReturnDate)
                        cmdI.ExecuteNonQuery()

                        strFilePath = ""
                        If Not Directory.Exists(DBPath & "e-Return Ack") Then
                            Directory.CreateDirectory(DBPath & "e-Return Ack")
                        End If
                        If Not Directory.Exists(DBPath & "e-Return Ack\AY-" & strAssessmentYear) Then
                            Directory.CreateDirectory(DBPath & "e-Return Ack\AY-" & strAssessmentYear)
                        End If
                        ' The unmatched copy is kept as the raw attachment with a .zip extension,
                        ' -1-Ack-<PAN>-<receipt date>.zip, and is not extracted.
                        strFilePath = DBPath & "e-Return Ack\AY-" & strAssessmentYear & "\" & lngAssesseeNo.ToString & "-" & "Ack" & "-" & strPAN & "-" & strReceiptDate & ".zip"
                        If Not Dir(strFilePath) <> "" Then
                            If msg.Attachments.Count > 0 Then
                                For Each IBodyPart In msg.Attachments
                                    IBodyPart.SaveToFile(strFilePath)
                                Next
                            End If
                        End If
                    End If
                    drAssessee.Close()
                    cmdS = Nothing
                End If


            ElseIf msg.Subject.ToUpper.Replace("[SPAM]", "").Trim.ToUpper = "Confirmation on submission of IT Return".ToUpper _
                        Or msg.Subject.ToUpper.Replace("[Spam]", "").Trim.ToUpper = "Confirmation on submission of IT Return".ToUpper _
                        Or msg.Subject.ToUpper.Replace("[BULK]", "").Trim.ToUpper = "Confirmation on submission of IT Return".ToUpper _
                        Or msg.Subject.ToUpper.Replace("[Bulk]", "").Trim.ToUpper = "Confirmation on submission of IT Return".ToUpper _
                        Or msg.Subject.ToUpper.Replace("FW:", "").Trim.ToUpper = "Confirmation on submission of IT Return".ToUpper _
                        Or msg.Subject.ToUpper.Replace("FWD:", "").Trim.ToUpper = "Confirmation on submission of IT Return".ToUpper Then


                ' Confirmation branch, for subjects that equal "Confirmation on submission of IT
                ' Return" once one of the listed tags is removed, compared in upper case. Without
                ' an attachment nothing is recorded, because the acknowledgement number, return
                ' date and PAN all come from the first attachment's name.
                If msg.Attachments.Count > 0 Then

                    'new format
                    'Subject: Confirmation on submission of IT Return
                    'Body: Dear Sir/Madam,
                    'Your return has been successfully submitted. Details of the return are-
                    'Validation details: Pan /TAN, Assessment Year, Acknowledgement No, Date of Submission

                    strMailSubject = msg.Subject.ToString
                    ' Item(1) is the first attachment. Its name is the source of the
                    ' acknowledgement number, the return date and the PAN.
                    strFileName = msg.Attachments(1).FileName


                    ' The name is split on underscores. For a name shaped
                    ' "YYYY-MM-DD_ACK_TOKEN_...", element 1 is the acknowledgement number, the
                    ' first ten characters of element 0 hold the date, and element 2 is the masked
                    ' PAN.
                    arrFileName = Split(strFileName, "_")
                    strAckNo = arrFileName(1)

                    strReturnDate = Microsoft.VisualBasic.Left(arrFileName(0), 10)
                    ' Characters 8-9, 5-6 and 0-3 of "YYYY-MM-DD" are rearranged into "DD/MM/YYYY"
                    ' for the ReturnDate column.
                    strReturnDate = strReturnDate.Substring(8, 2) & "/" & strReturnDate.Substring(5, 2) & "/" & strReturnDate.Substring(0, 4)

                    ' The same X-to-% conversion as the ITR-V branch.
                    strPAN = Replace(Replace(arrFileName(2).ToUpper, "XXX", "%"), "X", "%")

                    ' Reads the msgBody parameter directly; it holds the same text as strMsgBody.
                    varMailContents = msgBody.ToString

                    If Not varMailContents = "" Then

                        ' The AY value is the four characters that start five characters before
                        ' "has been", so the body has to read like "ABCD has been ..." with one
                        ' separator in between. Without "has been", IndexOf gives -1, the start
                        ' becomes -6, Substring fails and strAssessmentYear stays unset.
                        strAssessmentYear = PathPart(varMailContents.ToString.Substring(varMailContents.ToString.IndexOf("has been") - 5, 4))

                        strReceiptDate = msg.SentOn.ToString("dd-MM-yyyy")

                    Else

                        ' With no body text, the HTML body is searched instead, anchored on the
                        ' longer phrase "has been successfully submitted" with the same
                        ' five-character offset.
                        varMailContents = msg.HTMLBody

                        strAssessmentYear = PathPart(varMailContents.ToString.Substring(varMailContents.ToString.IndexOf("has been successfully submitted") - 5, 4))
                        strReceiptDate = msg.SentOn.ToString("dd-MM-yyyy")

                    End If

                    ' One LIKE pattern built from the converted token, as in the ITR-V branch.
                    strFindAssessee = "PAN Like '" & strPAN & "'"
                    If dtAssessee.Select(strFindAssessee).Length > 0 Then
                        For iCtr = 0 To dtAssessee.Select(strFindAssessee).Length - 1
                            lngAssesseeNo = Val(dtAssessee.Select(strFindAssessee)(iCtr)("AssesseeNo"))
                            strPAN = dtAssessee.Select(strFindAssessee)(iCtr)("PAN")
                            ' A DBNull DOB becomes "" through ToString, and the row is then
                            ' skipped below.
                            strDOB = dtAssessee.Select(strFindAssessee)(iCtr)("DOB").ToString
                            strName = dtAssessee.Select(strFindAssessee)(iCtr)("AssesseeName")
                            If strDOB = "" Then

                            Else

                                If Not strAssessmentYear = "" Then
                                    ' Same key and same 'ITR-V (e-Return Ack)' mail type as the
                                    ' ITR-V branch, so a confirmation and an ITR-V mail with the
                                    ' same PAN, date, acknowledgement number and AY count as one
                                    ' record.
                                    strSql = "Select  * From [AssesseeDocumentManager] Where PAN =@p0 And ReceiptDate =@p1 And MailType ='ITR-V (e-Return Ack)' And AckNo =@p2 And AY =@p3"

                                Else
                                    strSql = "Select  * From [AssesseeDocumentManager] Where PAN =@p0 And ReceiptDate =@p1 And MailType ='ITR-V (e-Return Ack)' And AckNo =@p2"

                                End If
                                cmdS = New SqlClient.SqlCommand(strSql, cnQUATAZA)
                                AddDocumentParameters(cmdS, strPAN, strReceiptDate, strAckNo, strAssessmentYear)
                                drAssessee = cmdS.ExecuteReader
                                If drAssessee.HasRows = False Then
                                    drAssessee.Close()

                                    ' The insert takes AY from @p5, AckNo from @p6 and ReturnDate
                                    ' from @p7, the date rebuilt from the attachment name.
                                    strSql = "Insert into [AssesseeDocumentManager] (AssesseeNo,PAN,Assessee_Name,ReceiptDate,MailType,MailSubject,MailRemark,AY,AckNo,ReturnDate) Values (@p0,@p1,@p2,@p3,'ITR-V (e-Return Ack)',@p4,'',@p5,@p6,@p7)"

                                    cmdI = New SqlClient.SqlCommand(strSql, cnQUATAZA)
                                    AddDocumentParameters(cmdI, lngAssesseeNo, strPAN, strName, strReceiptDate, strMailSubject.ToString, strAssessmentYear, strAckNo, strReturnDate)
                                    cmdI.ExecuteNonQuery()

                                    strFilePath = ""
                                    If Not Directory.Exists(DBPath & "e-Return Ack") Then
                                        Directory.CreateDirectory(DBPath & "e-Return Ack")
                                    End If
                                    If Not Directory.Exists(DBPath & "e-Return Ack\AY-" & strAssessmentYear) Then
                                        Directory.CreateDirectory(DBPath & "e-Return Ack\AY-" & strAssessmentYear)
                                    End If

                                    ' For assessee 12 and PAN P: 12-Ack-P.pdf and
                                    ' 12-Ack-P-<receipt date>.pdf in e-Return Ack\AY-<value>. The
                                    ' dated name is the one kept.
                                    strFilePath = DBPath & "e-Return Ack\AY-" & strAssessmentYear & "\" & lngAssesseeNo.ToString & "-" & "Ack" & "-" & strPAN & ".pdf"

                                    strOrigFilePath = DBPath & "e-Return Ack\AY-" & strAssessmentYear & "\" & lngAssesseeNo.ToString & "-" & "Ack" & "-" & strPAN & "-" & strReceiptDate & ".pdf"

                                    If Not Dir(strOrigFilePath) <> "" Then
                                        ' A .zip first attachment is extracted and its content
                                        ' copied to the dated name. A .pdf is saved under the
                                        ' undated name. Any other extension saves nothing.
                                        If msg.Attachments.Item(1).FileName.EndsWith(".zip") Then
                                            If msg.Attachments.Count > 0 Then
                                                For Each IBodyPart In msg.Attachments
                                                    IBodyPart.SaveToFile(DBPath & "e-Return Ack\AY-" & strAssessmentYear & "\" & IBodyPart.FileName)
                                                    ZIP.UnZip(DBPath & "e-Return Ack\AY-" & strAssessmentYear & "\" & IBodyPart.FileName, DBPath & "e-Return Ack\AY-" & strAssessmentYear & "\", strFilePath)
                                                    strFilePath = DBPath & "e-Return Ack\AY-" & strAssessmentYear & "\" & strFilePath
                                                Next
                                                ' After extraction, the content is copied to the
                                                ' dated name, then the downloaded zip and the
                                                ' extracted file are deleted, so only
                                                ' 12-Ack-P-<receipt date>.pdf remains. File.Copy
                                                ' fails if its target exists, and the Dir test above
                                                ' has just found no file there.
                                                System.IO.File.Copy(strFilePath, strOrigFilePath)
                                                System.IO.File.Delete(DBPath & "e-Return Ack\AY-" & strAssessmentYear & "\" & IBodyPart.FileName)
                                                System.IO.File.Delete(strFilePath)
                                                fl = New System.IO.FileInfo(strOrigFilePath)
                                                flSize = fl.Length
                                                If fl.Length > 0 Then
                                                    drAssessee.Close()
                                                    cmdS = Nothing
                                                    Exit For
                                                Else
                                                    System.IO.File.Delete(strOrigFilePath)
                                                End If
                                            End If
                                        Else

                                            ' A PDF attachment is written to strFilePath, the
                                            ' undated name.
                                            If msg.Attachments.Item(1).FileName.EndsWith(".pdf") Then
                                                If msg.Attachments.Count > 0 Then
                                                    For Each IBodyPart In msg.Attachments
                                                        IBodyPart.SaveToFile(strFilePath)
                                                    Next
                                                    If IsDate(strDOB) Then
                                                        strZipFileComment = ""
                                                        strPassword = ""
                                                        strPassword = LCase(strPAN) & CDate(strDOB).ToString("ddMMyyyy")
                                                    End If

                                                End If
                                                fl = New System.IO.FileInfo(strOrigFilePath)
                                                flSize = fl.Length
                                                If fl.Length > 0 Then
                                                    drAssessee.Close()
                                                    cmdS = Nothing
                                                    Exit For
                                                Else
                                                    System.IO.File.Delete(strOrigFilePath)
                                                End If
                                            End If

                                        End If
                                    End If
                                End If

                                drAssessee.Close()
                                cmdS = Nothing
                            End If
                        Next
                    Else
                        ' Unmatched: recorded under -1. The PAN is element 12 of the underscore
                        ' split when the name has more than ten pieces, otherwise element 2, taken
                        ' as received without the wildcard conversion.
                        lngAssesseeNo = -1

                        If arrFileName.Length > 10 Then
                            strPAN = arrFileName(12)
                        Else
                            strPAN = arrFileName(2)
                        End If

                        ' The name comes from the greeting after "Dear", up to the first comma.
                        ' When msgBody was empty, varMailContents holds the HTML body at this
                        ' point.
                        If Not varMailContents = "" Then
                            If varMailContents.ToString.Contains("Dear") Then
                                Dim varIndex As Integer
                                varIndex = varMailContents.ToString.IndexOf("Dear")
                                strName = Trim(varMailContents.ToString.Substring(varIndex + 5))
                                Dim strNames As String() = strName.Split(CType(",", Char))
                                strName = Trim(strNames(0))
                            End If

                        End If

                        strDOB = ""

                        If Not strAssessmentYear = "" Then
                            ' Without AckNo: @p0 is the PAN, @p1 the date and @p2 the AY value.
                            strSql = "Select * From [AssesseeDocumentManager] Where PAN =@p0 And ReceiptDate =@p1 And MailType ='ITR-V (e-Return Ack)' And AY=@p2"

                        Else
                            strSql = "Select * From [AssesseeDocumentManager] Where PAN =@p0 And ReceiptDate =@p1 And MailType ='ITR-V (e-Return Ack)'"

                        End If
                        cmdS = New SqlClient.SqlCommand(strSql, cnQUATAZA)
                        AddDocumentParameters(cmdS, strPAN, strReceiptDate, strAssessmentYear)
                        drAssessee = cmdS.ExecuteReader
                        If drAssessee.HasRows = False Then
                            drAssessee.Close()
                            strSql = "Insert into [AssesseeDocumentManager] (AssesseeNo,PAN,Assessee_Name,ReceiptDate,MailType,MailSubject,MailRemark,AY,AckNo,ReturnDate) Values (@p0,@p1,@p2,@p3,'ITR-V (e-Return Ack)',@p4,'',@p5,@p6,@p7)"

                            cmdI = New SqlClient.SqlCommand(strSql, cnQUATAZA)
                            AddDocumentParameters(cmdI, lngAssesseeNo, strPAN, strName, strReceiptDate, strMailSubject.ToString, strAssessmentYear, strAckNo, strReturnDate)
                            cmdI.ExecuteNonQuery()

                            strFilePath = ""
                            If Not Directory.Exists(DBPath & "e-Return Ack") Then
                                Directory.CreateDirectory(DBPath & "e-Return Ack")
                            End If
                            If Not Directory.Exists(DBPath & "e-Return Ack\AY-" & strAssessmentYear) Then
                                Directory.CreateDirectory(DBPath & "e-Return Ack\AY-" & strAssessmentYear)
                            End If

                            ' The attachment is saved as -1-Ack-<PAN>-<receipt date>.zip and then
                            ' extracted into the same AY folder. Unlike the matched path, the zip
                            ' itself is kept.
                            strFilePath = DBPath & "e-Return Ack\AY-" & strAssessmentYear & "\" & lngAssesseeNo.ToString & "-" & "Ack" & "-" & strPAN & "-" & strReceiptDate & ".zip"
                            If Not Dir(strFilePath) <> "" Then
                                If msg.Attachments.Count > 0 Then
                                    For Each IBodyPart In msg.Attachments
                                        IBodyPart.SaveToFile(strFilePath)
                                    Next
                                    ' UnZip gets the saved zip's path both as its source and as
                                    ' its third argument.
                                    ZIP.UnZip(strFilePath, DBPath & "e-Return Ack\AY-" & strAssessmentYear & "\", strFilePath)
                                End If
                            End If
                        End If
                        drAssessee.Close()
                        cmdS = Nothing
                    End If
                End If

            ElseIf (Left(msg.Subject.ToUpper.Replace("FW:", "").Trim, txtITRVReceipt.Trim.Length) = txtITRVReceipt.Trim.ToUpper _
                        Or Left(msg.Subject.ToUpper.Replace("FWD:", "").Trim, txtITRVReceipt.Trim.Length) = txtITRVReceipt.Trim.ToUpper) _
                        And msg.Subject.Contains("Receipt") Then


                ' E-Receipt branch, for subjects beginning with the trimmed txtITRVReceipt text,
                ' compared in upper case after FW: or FWD: is removed, and whose original subject
                ' contains "Receipt". Subjects with the same prefix but no "Receipt" go on to the
                ' rectification branch below.
                strMailSubject = msg.Subject.ToString.Replace("FW:", "").Trim
                strMailSubject = strMailSubject.Replace("Fw:", "").Trim
                strMailSubject = strMailSubject.Replace("FWD:", "").Trim
                strMailSubject = strMailSubject.Replace("Fwd:", "").Trim
                strMailSubject = strMailSubject.Replace("[Bulk]", "").Trim
                strMailSubject = strMailSubject.Replace("[BULK]", "").Trim
                strMailSubject = strMailSubject.Replace("[Spam]", "").Trim
                strMailSubject = strMailSubject.Replace("[SPAM]", "").Trim
                arrMailSubject = Split(Trim(strMailSubject), " ")

                ' The sixth word is the masked PAN, with five upper-case X's collapsed into %.
                strPAN = Replace(arrMailSubject(5).ToUpper, "XXXXX", "%")
                ' The first four characters of the eighth word become the AY value, so a word
                ' "ABCD-EF" gives "ABCD".
                strAssessmentYear = PathPart(arrMailSubject(7).Substring(0, 4))

                ' This branch reads the plain-text body from the message itself, not from msgBody.
                varMailContents = msg.TextBody.ToString
                strReceiptDate = msg.SentOn.ToString("dd-MM-yyyy")
                ' The same prefix-and-suffix filter as the first branch.
                strFindAssessee = "PAN Like '" & strPAN.Substring(0, 3) & "%' And PAN Like '%" & strPAN.Substring(4, 2) & "'"
                If dtAssessee.Select(strFindAssessee).Length > 0 Then
                    For iCtr = 0 To dtAssessee.Select(strFindAssessee).Length - 1
                        lngAssesseeNo = Val(dtAssessee.Select(strFindAssessee)(iCtr)("AssesseeNo"))
                        strPAN = dtAssessee.Select(strFindAssessee)(iCtr)("PAN")
                        strDOB = dtAssessee.Select(strFindAssessee)(iCtr)("DOB").ToString
                        strName = dtAssessee.Select(strFindAssessee)(iCtr)("AssesseeName")
                        If strDOB = "" Then

                        Else
                            If Not strAssessmentYear = "" Then
                                ' Mail type 'E-Receipt of ITR-V'. @p2 is the AY value when
                                ' present.
                                strSql = "Select * From [AssesseeDocumentManager] Where PAN =@p0 And ReceiptDate =@p1 And MailType = 'E-Receipt of ITR-V' And AY =@p2"

                            Else
                                strSql = "Select * From [AssesseeDocumentManager] Where PAN =@p0 And ReceiptDate =@p1 And MailType = 'E-Receipt of ITR-V'"
                            End If

                            cmdS = New SqlClient.SqlCommand(strSql, cnQUATAZA)
                            AddDocumentParameters(cmdS, strPAN, strReceiptDate, strAssessmentYear)
                            drAssessee = cmdS.ExecuteReader
                            If drAssessee.HasRows = False Then
                                drAssessee.Close()
                                ' AckNo and ReturnDate are written as empty literals, so only @p0
                                ' to @p5 are bound.
                                strSql = "Insert into [AssesseeDocumentManager] (AssesseeNo,PAN,Assessee_Name,ReceiptDate,MailType,MailSubject,MailRemark,AY,AckNo,ReturnDate) Values (@p0,@p1,@p2,@p3,'E-Receipt of ITR-V',@p4,'',@p5,'','')"
                                cmdI = New SqlClient.SqlCommand(strSql, cnQUATAZA)
                                AddDocumentParameters(cmdI, lngAssesseeNo, strPAN, strName, strReceiptDate, strMailSubject.ToString, strAssessmentYear)
                                cmdI.ExecuteNonQuery()

                                strFilePath = ""
                                If Not Directory.Exists(DBPath & "e-Return Ack") Then
                                    Directory.CreateDirectory(DBPath & "e-Return Ack")
                                End If
                                If Not Directory.Exists(DBPath & "e-Return Ack\AY-" & strAssessmentYear) Then
                                    Directory.CreateDirectory(DBPath & "e-Return Ack\AY-" & strAssessmentYear)
                                End If
                                ' For assessee 12 and PAN P: 12-Receipt-P.pdf and
                                ' 12-Receipt-P-<receipt date>.pdf under e-Return Ack\AY-<value>.
                                strFilePath = DBPath & "e-Return Ack\AY-" & strAssessmentYear & "\" & lngAssesseeNo.ToString & "-" & "Receipt" & "-" & strPAN & ".pdf"
                                strOrigFilePath = DBPath & "e-Return Ack\AY-" & strAssessmentYear & "\" & lngAssesseeNo.ToString & "-" & "Receipt" & "-" & strPAN & "-" & strReceiptDate & ".pdf"
                                ' The dated name is the existence test and, for PDFs, also the
                                ' save target.
                                If Not Dir(strOrigFilePath) <> "" Then
                                    If msg.Attachments.Count > 0 Then

                                        If msg.Attachments.Item(1).FileName.EndsWith(".pdf") Then
                                            'Save PDF file
                                            For Each IBodyPart In msg.Attachments
                                                ' Here the PDF is written straight to the dated
                                                ' name, so the size check below reads the file just
                                                ' saved.
                                                IBodyPart.SaveToFile(strOrigFilePath)
                                            Next

                                            If IsDate(strDOB) Then
                                                strZipFileComment = ""
                                                strPassword = ""
                                                strPassword = LCase(strPAN) & CDate(strDOB).ToString("ddMMyyyy")
                                            End If

                                            fl = New System.IO.FileInfo(strOrigFilePath)
                                            flSize = fl.Length
                                            If fl.Length > 0 Then
                                                drAssessee.Close()
                                                cmdS = Nothing
                                                Exit For
                                            Else
                                                System.IO.File.Delete(strOrigFilePath)
                                            End If
                                        ElseIf msg.Attachments.Item(1).FileName.EndsWith(".zip") Then
                                            'Save Zip file
                                            For Each IBodyPart In msg.Attachments
                                                ' Zip handling as in the first branch, but inside
                                                ' the e-Return Ack AY folder.
                                                IBodyPart.SaveToFile(DBPath & "e-Return Ack\AY-" & strAssessmentYear & "\" & IBodyPart.FileName)
                                                ZIP.UnZip(DBPath & "e-Return Ack\AY-" & strAssessmentYear & "\" & IBodyPart.FileName, DBPath & "e-Return Ack\AY-" & strAssessmentYear & "\", strFilePath)
                                                strFilePath = DBPath & "e-Return Ack\AY-" & strAssessmentYear & "\" & strFilePath
                                            Next
                                            If IsDate(strDOB) Then
                                                strPassword = ""
                                                strZipFileComment = ""
                                                strPassword = LCase(strPAN) & CDate(strDOB).ToString("ddMMyyyy")
                                            End If
                                            System.IO.File.Delete(DBPath & "e-Return Ack\AY-" & strAssessmentYear & "\" & IBodyPart.FileName)
                                            fl = New System.IO.FileInfo(strOrigFilePath)
                                            flSize = fl.Length
                                            If fl.Length > 0 Then
                                                drAssessee.Close()
                                                cmdS = Nothing
                                                Exit For
                                            Else
                                                System.IO.File.Delete(strOrigFilePath)
                                            End If
                                        ElseIf msg.Attachments.Item(0).FileName.EndsWith(".dat") Then
                                            'Save Zip file
                                            For Each IBodyPart In msg.Attachments
                                                IBodyPart.SaveToFile(DBPath & "e-Return Ack\AY-" & strAssessmentYear & "\" & IBodyPart.FileName.Replace(".dat", ".zip"))
                                                ZIP.UnZip(DBPath & "e-Return Ack\AY-" & strAssessmentYear & "\" & IBodyPart.FileName.Replace(".dat", ".zip"), DBPath & "e-Return Ack\AY-" & strAssessmentYear & "\", strFilePath)
                                                strFilePath = DBPath & "e-Return Ack\AY-" & strAssessmentYear & "\" & strFilePath
                                            Next
                                            If IsDate(strDOB) Then
                                                strPassword = ""
                                                strZipFileComment = ""
                                                strPassword = LCase(strPAN) & CDate(strDOB).ToString("ddMMyyyy")
                                            End If
                                            System.IO.File.Delete(DBPath & "e-Return Ack\AY-" & strAssessmentYear & "\" & IBodyPart.FileName.Replace(".dat", ".zip"))
                                            fl = New System.IO.FileInfo(strOrigFilePath)
                                            flSize = fl.Length
                                            If fl.Length > 0 Then
                                                drAssessee.Close()
                                                cmdS = Nothing
                                                Exit For
                                            Else
                                                System.IO.File.Delete(strOrigFilePath)
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                            ' Reader closed and command cleared after each candidate, as in the
                            ' other branches.
                            drAssessee.Close()
                            cmdS = Nothing
                        End If
                    Next
                Else
                    ' Unmatched: assessee number -1, with the sixth subject word as the PAN, left
                    ' unconverted apart from PathPart.
                    lngAssesseeNo = -1

                    strPAN = PathPart(arrMailSubject(5))

                    strDOB = ""

                    If Not varMailContents = "" Then
                        ' The name follows "Dear" or, when that is absent, "Mr / Ms / Messrs". For
                        ' the second label, IndexOf plus 12 here and plus 5 below skip 17
                        ' characters, the sixteen-character label and one separator, and the text
                        ' up to the first comma is kept.
                        If varMailContents.ToString.Contains("Dear") Or varMailContents.ToString.Contains("Mr / Ms / Messrs") Then
                            Dim varIndex As Integer
                            varIndex = varMailContents.ToString.IndexOf("Dear")
                            If varIndex = -1 Then
                                varIndex = varMailContents.ToString.IndexOf("Mr / Ms / Messrs") + 12
                            End If
                            strName = Trim(varMailContents.ToString.Substring(varIndex + 5))
                            Dim strNames As String() = strName.Split(CType(",", Char))
                            strName = Trim(strNames(0))
                        End If
                    End If

                    If Not strAssessmentYear = "" Then
                        strSql = "Select * From [AssesseeDocumentManager] Where PAN =@p0 And ReceiptDate =@p1 And MailType = 'E-Receipt of ITR-V' And AY =@p2"

                    Else
                        strSql = "Select * From [AssesseeDocumentManager] Where PAN =@p0 And ReceiptDate =@p1 And MailType = 'E-Receipt of ITR-V'"

                    End If
                    cmdS = New SqlClient.SqlCommand(strSql, cnQUATAZA)
                    AddDocumentParameters(cmdS, strPAN, strReceiptDate, strAssessmentYear)
                    drAssessee = cmdS.ExecuteReader
                    If drAssessee.HasRows = False Then
                        drAssessee.Close()
                        ' AckNo and ReturnDate are empty literals here too; @p5 is the AY value.
                        strSql = "Insert into [AssesseeDocumentManager] (AssesseeNo,PAN,Assessee_Name,ReceiptDate,MailType,MailSubject,MailRemark,AY,AckNo,ReturnDate) Values (@p0,@p1,@p2,@p3,'E-Receipt of ITR-V',@p4,'',@p5,'','')"
                        cmdI = New SqlClient.SqlCommand(strSql, cnQUATAZA)
                        AddDocumentParameters(cmdI, lngAssesseeNo, strPAN, strName, strReceiptDate, strMailSubject.ToString, strAssessmentYear)
                        cmdI.ExecuteNonQuery()


                        strFilePath = ""
                        If Not Directory.Exists(DBPath & "e-Return Ack") Then
                            Directory.CreateDirectory(DBPath & "e-Return Ack")
                        End If
                        If Not Directory.Exists(DBPath & "e-Return Ack\AY-" & strAssessmentYear) Then
                            Directory.CreateDirectory(DBPath & "e-Return Ack\AY-" & strAssessmentYear)
                        End If
                        ' Saved unchanged as -1-Receipt-<PAN>-<receipt date>.pdf.
                        strFilePath = DBPath & "e-Return Ack\AY-" & strAssessmentYear & "\" & lngAssesseeNo.ToString & "-" & "Receipt" & "-" & strPAN & "-" & strReceiptDate & ".pdf"
                        If Not Dir(strFilePath) <> "" Then
                            If msg.Attachments.Count > 0 Then
                                For Each IBodyPart In msg.Attachments
                                    IBodyPart.SaveToFile(strFilePath)
                                Next
                            End If
                        End If
                    End If
                    drAssessee.Close()
                    cmdS = Nothing
                End If

            ElseIf Left(msg.Subject.ToUpper.Replace("FW:", "").Trim, txtITRVReceipt.Trim.Length) = txtITRVReceipt.Trim.ToUpper _
                    Or Left(msg.Subject.ToUpper.Replace("FWD:", "").Trim, txtITRVReceipt.Trim.Length) = txtITRVReceipt.Trim.ToUpper _
                    Then

                'Rectification Order u/s 154

                strMailSubject = msg.Subject.ToString.Replace("FW:", "").Trim
                ' Rectification branch, reached when the subject starts with the txtITRVReceipt
                ' text but the Receipt branch above was not taken. The PAN is found inside the
                ' subject itself.
                strMailSubject = strMailSubject.Replace("Fw:", "").Trim
                strMailSubject = strMailSubject.Replace("FWD:", "").Trim
                strMailSubject = strMailSubject.Replace("Fwd:", "").Trim
                strMailSubject = strMailSubject.Replace("[Bulk]", "").Trim
                strMailSubject = strMailSubject.Replace("[BULK]", "").Trim
                strMailSubject = strMailSubject.Replace("[Spam]", "").Trim
                strMailSubject = strMailSubject.Replace("[SPAM]", "").Trim

                ' The start is three characters before the lower-case "xxxxx", and ten characters
                ' are taken: "ABCxxxxx1D" is upper-cased to "ABCXXXXX1D" and the mask becomes %,
                ' giving "ABC%1D". iCtr keeps this start offset for the unmatched path below.
                iCtr = strMailSubject.IndexOf("xxxxx") - 3
                strPAN = strMailSubject.Substring(iCtr, 10).ToUpper
                strPAN = Replace(strPAN, "XXXXX", "%")
                ' The last seven subject characters, keeping the first four, give the AY value, as
                ' in the first branch.
                strAssessmentYear = PathPart(Microsoft.VisualBasic.Right(strMailSubject, 7).Substring(0, 4))

                ' The plain-text body is read from the message, not from msgBody.
                varMailContents = msg.TextBody.ToString
                strReceiptDate = msg.SentOn.ToString("dd-MM-yyyy")

                ' The filter is built from overlapping slices. For "ABC%1D", Substring(0, 4) is
                ' "ABC%" and Substring(3, 3) is "%1D", giving PAN Like 'ABC%' And PAN Like '%1D';
                ' the wildcard inside each slice supplies its open end.
                strFindAssessee = "PAN Like '" & strPAN.Substring(0, 4) & "' And PAN Like '" & strPAN.Substring(3, 3) & "'"
                If dtAssessee.Select(strFindAssessee).Length > 0 Then
                    For iCtr = 0 To dtAssessee.Select(strFindAssessee).Length - 1
                        lngAssesseeNo = Val(dtAssessee.Select(strFindAssessee)(iCtr)("AssesseeNo"))
                        strPAN = dtAssessee.Select(strFindAssessee)(iCtr)("PAN")
                        strDOB = IIf(IsDBNull(dtAssessee.Select(strFindAssessee)(iCtr)("DOB")) = True, "", dtAssessee.Select(strFindAssessee)(iCtr)("DOB"))
                        strName = dtAssessee.Select(strFindAssessee)(iCtr)("AssesseeName")
                        If strDOB = "" Then

                        Else
                            If Not strAssessmentYear = "" Then
                                ' Mail type 'Rectification Order u/s 154' is a literal. @p2 is the
                                ' AY value when present.
                                strSql = "Select * From [AssesseeDocumentManager] Where PAN =@p0 And ReceiptDate =@p1 And MailType = 'Rectification Order u/s 154' And AY =@p2"
                            Else
                                strSql = "Select * From [AssesseeDocumentManager] Where PAN =@p0 And ReceiptDate =@p1 And MailType = 'Rectification Order u/s 154'"
                            End If
                            cmdS = New SqlClient.SqlCommand(strSql, cnQUATAZA)
                            AddDocumentParameters(cmdS, strPAN, strReceiptDate, strAssessmentYear)
                            drAssessee = cmdS.ExecuteReader
                            If drAssessee.HasRows = False Then
                                drAssessee.Close()
                                ' AckNo and ReturnDate are empty literals; @p5 is the AY value.
                                strSql = "Insert into [AssesseeDocumentManager] (AssesseeNo,PAN,Assessee_Name,ReceiptDate,MailType,MailSubject,MailRemark,AY,AckNo,ReturnDate) Values (@p0,@p1,@p2,@p3,'Rectification Order u/s 154',@p4,'',@p5,'','')"
                                cmdI = New SqlClient.SqlCommand(strSql, cnQUATAZA)
                                AddDocumentParameters(cmdI, lngAssesseeNo, strPAN, strName, strReceiptDate, strMailSubject.ToString, strAssessmentYear)
                                cmdI.ExecuteNonQuery()


                                strFilePath = ""
                                If Not Directory.Exists(DBPath & "Document Manager") Then
                                    Directory.CreateDirectory(DBPath & "Document Manager")
                                End If
                                If Not Directory.Exists(DBPath & "Document Manager\Intimation") Then
                                    Directory.CreateDirectory(DBPath & "Document Manager\Intimation")
                                End If
                                ' Rectification documents share the Document
                                ' Manager\Intimation\AY-<value> folder with the intimation files.
                                If Not Directory.Exists(DBPath & "Document Manager\Intimation\AY-" & strAssessmentYear) Then
                                    Directory.CreateDirectory(DBPath & "Document Manager\Intimation\AY-" & strAssessmentYear)
                                End If
                                ' For assessee 12 and PAN P: 12-Intimation154-P-<AY>.pdf and
                                ' 12-Intimation154-P-<receipt date>.pdf. The existence test uses
                                ' the dated name.
                                strFilePath = DBPath & "Document Manager\Intimation\AY-" & strAssessmentYear & "\" & lngAssesseeNo.ToString & "-" & "Intimation154" & "-" & strPAN & "-" & strAssessmentYear & ".pdf"
                                strOrigFilePath = DBPath & "Document Manager\Intimation\AY-" & strAssessmentYear & "\" & lngAssesseeNo.ToString & "-" & "Intimation154" & "-" & strPAN & "-" & strReceiptDate & ".pdf"
                                If Not Dir(strOrigFilePath) <> "" Then
                                    If msg.Attachments.Count > 0 Then
                                        If msg.Attachments.Item(1).FileName.EndsWith(".pdf") Then
                                            'Save PDF file
                                            For Each IBodyPart In msg.Attachments
                                                IBodyPart.SaveToFile(strFilePath)
                                            Next

                                            If IsDate(strDOB) Then
                                                strZipFileComment = ""
                                                strPassword = ""
                                                strPassword = LCase(strPAN) & CDate(strDOB).ToString("ddMMyyyy")
                                            End If

                                            fl = New System.IO.FileInfo(strOrigFilePath)
                                            flSize = fl.Length
                                            If fl.Length > 0 Then
                                                drAssessee.Close()
                                                cmdS = Nothing
                                                Exit For
                                            Else
                                                System.IO.File.Delete(strOrigFilePath)
                                            End If
                                        ElseIf msg.Attachments.Item(1).FileName.EndsWith(".zip") Then
                                            'Save Zip file
                                            For Each IBodyPart In msg.Attachments
                                                IBodyPart.SaveToFile(DBPath & "Document Manager\Intimation\AY-" & strAssessmentYear & "\" & IBodyPart.FileName)
                                                ZIP.UnZip(DBPath & "Document Manager\Intimation\AY-" & strAssessmentYear & "\" & IBodyPart.FileName, DBPath & "Document Manager\Intimation\AY-" & strAssessmentYear & "\", strFilePath)
                                                strFilePath = DBPath & "Document Manager\Intimation\AY-" & strAssessmentYear & "\" & strFilePath
                                            Next
                                            If IsDate(strDOB) Then
                                                strPassword = ""
                                                strZipFileComment = ""
                                                strPassword = LCase(strPAN) & CDate(strDOB).ToString("ddMMyyyy")
                                            End If
                                            System.IO.File.Delete(DBPath & "Document Manager\Intimation\AY-" & strAssessmentYear & "\" & IBodyPart.FileName)
                                            fl = New System.IO.FileInfo(strOrigFilePath)
                                            flSize = fl.Length
                                            If fl.Length > 0 Then
                                                drAssessee.Close()
                                                cmdS = Nothing
                                                Exit For
                                            Else
                                                System.IO.File.Delete(strOrigFilePath)
                                            End If
                                        ElseIf msg.Attachments.Item(0).FileName.EndsWith(".dat") Then
                                            'Save Zip file
                                            For Each IBodyPart In msg.Attachments
                                                IBodyPart.SaveToFile(DBPath & "Document Manager\Intimation\AY-" & strAssessmentYear & "\" & IBodyPart.FileName.Replace(".dat", ".zip"))
                                                ZIP.UnZip(DBPath & "Document Manager\Intimation\AY-" & strAssessmentYear & "\" & IBodyPart.FileName.Replace(".dat", ".zip"), DBPath & "Document Manager\Intimation\AY-" & strAssessmentYear & "\", strFilePath)
                                                strFilePath = DBPath & "Document Manager\Intimation\AY-" & strAssessmentYear & "\" & strFilePath
                                            Next
                                            If IsDate(strDOB) Then
                                                strPassword = ""
                                                strZipFileComment = ""
                                                strPassword = LCase(strPAN) & CDate(strDOB).ToString("ddMMyyyy")
                                            End If
                                            System.IO.File.Delete(DBPath & "Document Manager\Intimation\AY-" & strAssessmentYear & "\" & IBodyPart.FileName.Replace(".dat", ".zip"))
                                            fl = New System.IO.FileInfo(strOrigFilePath)
                                            flSize = fl.Length
                                            If fl.Length > 0 Then
                                                drAssessee.Close()
                                                cmdS = Nothing
                                                Exit For
                                            Else
                                                System.IO.File.Delete(strOrigFilePath)
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                            ' Per-candidate cleanup before the next pass of the iCtr loop.
                            drAssessee.Close()
                            cmdS = Nothing
                        End If
                    Next
                Else
                    lngAssesseeNo = -1

                    ' The For loop above did not run in this branch, so iCtr still holds the
                    ' token's start offset in the subject. The ten characters are taken again,
                    ' upper-cased with the X's kept, and passed through PathPart.
                    strPAN = PathPart(strMailSubject.Substring(iCtr, 10).ToUpper)

                    strDOB = ""
                    strName = "Unknown - Not Present In Master"

                    ' The unmatched record uses the 'E-Receipt of ITR-V' mail type in both the
                    ' duplicate check and the insert, while its file is named with the
                    ' Intimation154 tag.
                    If Not strAssessmentYear = "" Then
                        strSql = "Select * From [AssesseeDocumentManager] Where PAN =@p0 And ReceiptDate =@p1 And MailType = 'E-Receipt of ITR-V' And AY =@p2"

                    Else
                        strSql = "Select * From [AssesseeDocumentManager] Where PAN =@p0 And ReceiptDate =@p1 And MailType = 'E-Receipt of ITR-V'"

                    End If
                    cmdS = New SqlClient.SqlCommand(strSql, cnQUATAZA)
                    AddDocumentParameters(cmdS, strPAN, strReceiptDate, strAssessmentYear)
                    drAssessee = cmdS.ExecuteReader
                    If drAssessee.HasRows = False Then
                        drAssessee.Close()
                        strSql = "Insert into [AssesseeDocumentManager] (AssesseeNo,PAN,Assessee_Name,ReceiptDate,MailType,MailSubject,MailRemark,AY,AckNo,ReturnDate) Values (@p0,@p1,@p2,@p3,'E-Receipt of ITR-V',@p4,'',@p5,'','')"
                        cmdI = New SqlClient.SqlCommand(strSql, cnQUATAZA)
                        AddDocumentParameters(cmdI, lngAssesseeNo, strPAN, strName, strReceiptDate, strMailSubject.ToString, strAssessmentYear)
                        cmdI.ExecuteNonQuery()

                        strFilePath = ""
                        If Not Directory.Exists(DBPath & "Document Manager") Then
                            Directory.CreateDirectory(DBPath & "Document Manager")
                        End If
                        If Not Directory.Exists(DBPath & "Document Manager\Intimation") Then
                            Directory.CreateDirectory(DBPath & "Document Manager\Intimation")
                        End If
                        If Not Directory.Exists(DBPath & "Document Manager\Intimation\AY-" & strAssessmentYear) Then
                            Directory.CreateDirectory(DBPath & "Document Manager\Intimation\AY-" & strAssessmentYear)
                        End If
                        ' -1-Intimation154-<PAN>-<AY>.pdf is both the existence test and the save
                        ' target here.
                        strFilePath = DBPath & "Document Manager\Intimation\AY-" & strAssessmentYear & "\" & lngAssesseeNo.ToString & "-" & "Intimation154" & "-" & strPAN & "-" & strAssessmentYear & ".pdf"
                        strOrigFilePath = DBPath & "Document Manager\Intimation\AY-" & strAssessmentYear & "\" & lngAssesseeNo.ToString & "-" & "Intimation154" & "-" & strPAN & "-" & strReceiptDate & ".pdf"
                        If Not Dir(strFilePath) <> "" Then
                            If msg.Attachments.Count > 0 Then
                                For Each IBodyPart In msg.Attachments
                                    IBodyPart.SaveToFile(strFilePath)
                                Next
                            End If
                        End If
                    End If
                    drAssessee.Close()
                    cmdS = Nothing
                End If

            ElseIf msg.Subject.ToUpper.Contains("COMMUNICATION U/S 139(9)") Then

                ' Branch for any subject containing "COMMUNICATION U/S 139(9)", in any letter
                ' case.
                strMailSubject = msg.Subject.ToString.Replace("FW:", "").Trim
                strMailSubject = strMailSubject.Replace("Fw:", "").Trim
                strMailSubject = strMailSubject.Replace("FWD:", "").Trim
                strMailSubject = strMailSubject.Replace("Fwd:", "").Trim
                strMailSubject = strMailSubject.Replace("[Bulk]", "").Trim
                strMailSubject = strMailSubject.Replace("[BULK]", "").Trim
                strMailSubject = strMailSubject.Replace("[Spam]", "").Trim
                strMailSubject = strMailSubject.Replace("[SPAM]", "").Trim
                ' InStr is 1-based, so InStr(...) + 2 used as a 0-based Substring start points
                ' just past "PAN". Eleven characters are taken and trimmed, the lower-case mask
                ' becomes %, and hyphens are removed below, so "PAN ABCxxxxx1D" gives "ABC%1D".
                ' Without "PAN", InStr returns 0 and the slice starts at index 2.
                strPAN = Replace(strMailSubject.Substring(InStr(strMailSubject, "PAN") + 2, 11).Trim, "xxxxx", "%")
                If strPAN <> "" Then
                    strPAN = Trim(strPAN.Replace("-", ""))
                End If
                varMailContents = strMsgBody
                If Not varMailContents = "" Then

                    ' InStr(..., "Assessment Year ") + 14, used as a 0-based start, lands on the
                    ' label's trailing space. Five characters are taken and trimmed, so
                    ' "Assessment Year ABCD" gives "ABCD", and colons and hyphens are then
                    ' removed.
                    strAssessmentYear = varMailContents.Substring(InStr(varMailContents, "Assessment Year ") + 14, 5).Trim
                    strAssessmentYear = strAssessmentYear.Replace(":", "")
                    strAssessmentYear = strAssessmentYear.Replace("-", "")

                    ' If that is not numeric, the shorter label "Year " is tried: InStr + 3 lands
                    ' on the space after "Year", and the same five-character slice is trimmed and
                    ' cleaned.
                    If Not IsNumeric(strAssessmentYear) Then
                        strAssessmentYear = varMailContents.Substring(InStr(varMailContents, "Year ") + 3, 5).Trim
                        strAssessmentYear = strAssessmentYear.Replace(":", "")
                        strAssessmentYear = strAssessmentYear.Replace("-", "")
                    End If
                End If

                ' Anything still not numeric, including the Nothing left by an empty body, becomes
                ' the literal "Unkonwn", which then names the AY- folder and fills the AY column.
                If Not IsNumeric(strAssessmentYear) Then
                    strAssessmentYear = "Unkonwn"
                End If

                strReceiptDate = msg.SentOn.ToString("dd-MM-yyyy")
                ' The prefix is the first three characters and the suffix the last two, taken with
                ' Right, so the suffix does not depend on where a mask sits in the token.
                strFindAssessee = "PAN Like '" & strPAN.Substring(0, 3) & "%' And PAN Like '%" & Microsoft.VisualBasic.Right(strPAN, 2) & "'"
                If dtAssessee.Select(strFindAssessee).Length > 0 Then
                    For iCtr = 0 To dtAssessee.Select(strFindAssessee).Length - 1
                        lngAssesseeNo = Val(dtAssessee.Select(strFindAssessee)(iCtr)("AssesseeNo").ToString)
                        strPAN = dtAssessee.Select(strFindAssessee)(iCtr)("PAN").ToString
                        strDOB = dtAssessee.Select(strFindAssessee)(iCtr)("DOB").ToString
                        strName = dtAssessee.Select(strFindAssessee)(iCtr)("AssesseeName").ToString
                        ' The DOB is read with ToString, so a null DOB is "" and the row is
                        ' skipped.
                        If strDOB = "" Then

                        Else
                            If Not strAssessmentYear = "" Then
                                ' 'Defective' is the mail type literal. After the fallback above
                                ' strAssessmentYear is never empty, so this longer query, with @p2
                                ' as AY, is the one that runs.
                                strSql = "Select * From [AssesseeDocumentManager] Where PAN =@p0 And ReceiptDate =@p1 And MailType ='Defective' And AY =@p2"
                            Else
                                strSql = "Select * From [AssesseeDocumentManager] Where PAN =@p0 And ReceiptDate =@p1 And MailType ='Defective'"
                            End If

                            cmdS = New SqlClient.SqlCommand(strSql, cnQUATAZA)
                            AddDocumentParameters(cmdS, strPAN, strReceiptDate, strAssessmentYear)
                            drAssessee = cmdS.ExecuteReader
                            If drAssessee.HasRows = False Then
                                drAssessee.Close()
                                ' AckNo and ReturnDate are empty literals; @p4 is the subject and
                                ' @p5 the AY value.
                                strSql = "Insert into [AssesseeDocumentManager] (AssesseeNo,PAN,Assessee_Name,ReceiptDate,MailType,MailSubject,MailRemark,AY,AckNo,ReturnDate) Values (@p0,@p1,@p2,@p3,'Defective',@p4,'',@p5,'','')"
                                cmdI = New SqlClient.SqlCommand(strSql, cnQUATAZA)
                                AddDocumentParameters(cmdI, lngAssesseeNo, strPAN, strName, strReceiptDate, strMailSubject.ToString, strAssessmentYear)
                                cmdI.ExecuteNonQuery()


                                strFilePath = ""
                                If Not Directory.Exists(DBPath & "Document Manager") Then
                                    Directory.CreateDirectory(DBPath & "Document Manager")
                                End If
                                ' Files go under Document Manager\Defective\AY-<value>.
                                If Not Directory.Exists(DBPath & "Document Manager\Defective") Then
                                    Directory.CreateDirectory(DBPath & "Document Manager\Defective")
                                End If
                                If Not Directory.Exists(DBPath & "Document Manager\Defective\AY-" & strAssessmentYear) Then
                                    Directory.CreateDirectory(DBPath & "Document Manager\Defective\AY-" & strAssessmentYear)
                                End If
                                ' 12-Defective-P.pdf is the file written, and
                                ' 12-Defective-P-<receipt date>.pdf is the name tested and
                                ' size-checked.
                                strFilePath = DBPath & "Document Manager\Defective\AY-" & strAssessmentYear & "\" & lngAssesseeNo.ToString & "-" & "Defective" & "-" & strPAN & ".pdf"
                                strOrigFilePath = DBPath & "Document Manager\Defective\AY-" & strAssessmentYear & "\" & lngAssesseeNo.ToString & "-" & "Defective" & "-" & strPAN & "-" & strReceiptDate & ".pdf"
                                If Not Dir(strOrigFilePath) <> "" Then
                                    If msg.Attachments.Count > 0 Then
                                        For Each IBodyPart In msg.Attachments
                                            IBodyPart.SaveToFile(strFilePath)
                                        Next
                                        If IsDate(strDOB) Then
                                            strPassword = ""
                                            strZipFileComment = ""
                                            strPassword = LCase(strPAN) & CDate(strDOB).ToString("ddMMyyyy")
                                        End If
                                        fl = New System.IO.FileInfo(strOrigFilePath)
                                        flSize = fl.Length
                                        If fl.Length > 0 Then
                                            drAssessee.Close()
                                            cmdS = Nothing
                                            Exit For
                                        Else
                                            System.IO.File.Delete(strOrigFilePath)
                                        End If
                                    End If
                                End If
                            End If
                            drAssessee.Close()
                            cmdS = Nothing
                        End If
                    Next
                Else
                    ' Unmatched: the subject slice is taken again without the % conversion, passed
                    ' through PathPart and stripped of hyphens.
                    lngAssesseeNo = -1

                    strPAN = PathPart(strMailSubject.Substring(InStr(strMailSubject, "PAN") + 2, 11).Trim)
                    If strPAN <> "" Then
                        strPAN = Trim(strPAN.Replace("-", ""))
                    End If
                    strDOB = ""
                    strName = "Unknown - Not Present In Master"

                    If Not strAssessmentYear = "" Then
                        strSql = "Select * From [AssesseeDocumentManager] Where PAN =@p0 And ReceiptDate =@p1 And MailType ='Defective' And AY =@p2"
                    Else
                        strSql = "Select * From [AssesseeDocumentManager] Where PAN =@p0 And ReceiptDate =@p1 And MailType ='Defective'"
                    End If

                    cmdS = New SqlClient.SqlCommand(strSql, cnQUATAZA)
                    AddDocumentParameters(cmdS, strPAN, strReceiptDate, strAssessmentYear)
                    drAssessee = cmdS.ExecuteReader
                    If drAssessee.HasRows = False Then
                        drAssessee.Close()
                        strSql = "Insert into [AssesseeDocumentManager] (AssesseeNo,PAN,Assessee_Name,ReceiptDate,MailType,MailSubject,MailRemark,AY,AckNo,ReturnDate) Values (@p0,@p1,@p2,@p3,'Defective',@p4,'',@p5,'','')"
                        cmdI = New SqlClient.SqlCommand(strSql, cnQUATAZA)
                        AddDocumentParameters(cmdI, lngAssesseeNo, strPAN, strName, strReceiptDate, strMailSubject.ToString, strAssessmentYear)
                        cmdI.ExecuteNonQuery()

                        strFilePath = ""
                        If Not Directory.Exists(DBPath & "Document Manager") Then
                            Directory.CreateDirectory(DBPath & "Document Manager")
                        End If
                        If Not Directory.Exists(DBPath & "Document Manager\Defective") Then
                            Directory.CreateDirectory(DBPath & "Document Manager\Defective")
                        End If
                        If Not Directory.Exists(DBPath & "Document Manager\Defective\AY-" & strAssessmentYear) Then
                            Directory.CreateDirectory(DBPath & "Document Manager\Defective\AY-" & strAssessmentYear)
                        End If
                        ' -1-Defective-<PAN>-<receipt date>.pdf is tested and written, with
                        ' attachments saved unchanged.
                        strFilePath = DBPath & "Document Manager\Defective\AY-" & strAssessmentYear & "\" & lngAssesseeNo.ToString & "-" & "Defective" & "-" & strPAN & "-" & strReceiptDate & ".pdf"
                        If Not Dir(strFilePath) <> "" Then
                            If msg.Attachments.Count > 0 Then
                                For Each IBodyPart In msg.Attachments
                                    IBodyPart.SaveToFile(strFilePath)
                                Next
                            End If
                            ' After the save, a file named Test.eml directly under the Defective
                            ' folder is deleted. File.Delete does nothing when that file is
                            ' absent.
                            System.IO.File.Delete(DBPath & "Document Manager\Defective\Test.eml")
                        End If
                    End If
                    drAssessee.Close()
                    cmdS = Nothing
                End If

            ElseIf InStr(msg.Subject.ToString.Replace("FW:", "").Trim, "PAN") <> 0 Then


                ' Catch-all for subjects that still contain "PAN" once "FW:" is removed. Reminder
                ' and e-verification notices recognised by these upper-case phrases are dropped
                ' before anything is parsed or recorded.
                If UCase(msg.Subject).Contains("AADHAAR") Or _
                   UCase(msg.Subject).Contains("YOU CAN STILL FILE YOUR INCOME TAX RETURN") Or _
                   UCase(msg.Subject).Contains("E-VERIFY YOUR") Or _
                   UCase(msg.Subject).Contains("FILE YOUR ITR") Or _
                   UCase(msg.Subject).Contains("REMINDER : FILE YOUR INCOME TAX RETURN BEFORE") Then
                    Exit Sub
                End If

                strMailSubject = msg.Subject.ToString.Replace("FW:", "").Trim
                strMailSubject = strMailSubject.Replace("Fw:", "").Trim
                strMailSubject = strMailSubject.Replace("FWD:", "").Trim
                strMailSubject = strMailSubject.Replace("Fwd:", "").Trim
                strMailSubject = strMailSubject.Replace("[Bulk]", "").Trim
                strMailSubject = strMailSubject.Replace("[BULK]", "").Trim
                strMailSubject = strMailSubject.Replace("[Spam]", "").Trim
                strMailSubject = strMailSubject.Replace("[SPAM]", "").Trim
                ' The same PAN slice as the 139(9) branch: eleven characters just past "PAN",
                ' trimmed, with the lower-case mask turned into %.
                strPAN = Replace(strMailSubject.Substring(InStr(strMailSubject, "PAN") + 2, 11).Trim, "xxxxx", "%")

                ' Subjects mentioning "139(9)" get the type "Defective 139(9)" and every other
                ' subject here gets "Others". The value is bound as MailType in both queries.
                strMailType = If(strMailSubject.Contains("139(9)"), "Defective 139(9)", "Others")


                If strPAN <> "" Then
                    strPAN = Trim(strPAN.Replace("-", ""))
                End If


                ' The same two-label AY parse as the 139(9) branch, with the same "Unkonwn"
                ' fallback below.
                varMailContents = strMsgBody
                If Not varMailContents = "" Then

                    strAssessmentYear = varMailContents.Substring(InStr(varMailContents, "Assessment Year ") + 14, 5).Trim
                    strAssessmentYear = strAssessmentYear.Replace(":", "")
                    strAssessmentYear = strAssessmentYear.Replace("-", "")

                    If Not IsNumeric(strAssessmentYear) Then
                        strAssessmentYear = varMailContents.Substring(InStr(varMailContents, "Year ") + 3, 5).Trim
                        strAssessmentYear = strAssessmentYear.Replace(":", "")
                        strAssessmentYear = strAssessmentYear.Replace("-", "")
                    End If
                End If

                If Not IsNumeric(strAssessmentYear) Then
                    strAssessmentYear = "Unkonwn"
                End If

                strReceiptDate = msg.SentOn.ToString("dd-MM-yyyy")
                ' Prefix of three characters and suffix of the last two, as in the 139(9) branch.
                strFindAssessee = "PAN Like '" & strPAN.Substring(0, 3) & "%' And PAN Like '%" & Microsoft.VisualBasic.Right(strPAN, 2) & "'"
                ' When no master row matches, this branch has no fallback, so nothing is recorded
                ' for the message.
                If dtAssessee.Select(strFindAssessee).Length > 0 Then
                    For iCtr = 0 To dtAssessee.Select(strFindAssessee).Length - 1
                        lngAssesseeNo = Val(dtAssessee.Select(strFindAssessee)(iCtr)("AssesseeNo"))
                        strPAN = dtAssessee.Select(strFindAssessee)(iCtr)("PAN")
                        ' IIf gives "" for a null DOB so the row is skipped by the test below.
                        strDOB = IIf(IsDBNull(dtAssessee.Select(strFindAssessee)(iCtr)("DOB")) = True, "", dtAssessee.Select(strFindAssessee)(iCtr)("DOB"))
                        strName = dtAssessee.Select(strFindAssessee)(iCtr)("AssesseeName")
                        If strDOB = "" Then

                        Else
                            If Not strAssessmentYear = "" Then
                                ' MailType is a parameter here: @p0 PAN, @p1 date, @p2 mail type
                                ' and @p3 AY.
                                strSql = "Select * From [AssesseeDocumentManager] Where PAN =@p0 And ReceiptDate =@p1 And MailType =@p2 And AY =@p3"
                            Else
                                strSql = "Select * From [AssesseeDocumentManager] Where PAN =@p0 And ReceiptDate =@p1 And MailType =@p2"
                            End If
                            cmdS = New SqlClient.SqlCommand(strSql, cnQUATAZA)
                            AddDocumentParameters(cmdS, strPAN, strReceiptDate, strMailType, strAssessmentYear)
                            drAssessee = cmdS.ExecuteReader
                            If drAssessee.HasRows = False Then
                                drAssessee.Close()

                                ' The insert takes the mail type from @p4, the subject from @p5
                                ' and the AY value from @p6. AckNo and ReturnDate are empty
                                ' literals.
                                strSql = "Insert into [AssesseeDocumentManager] (AssesseeNo,PAN,Assessee_Name,ReceiptDate,MailType,MailSubject,MailRemark,AY,AckNo,ReturnDate) Values (@p0,@p1,@p2,@p3,@p4,@p5,'',@p6,'','')"
                                cmdI = New SqlClient.SqlCommand(strSql, cnQUATAZA)
                                AddDocumentParameters(cmdI, lngAssesseeNo, strPAN, strName, strReceiptDate, strMailType, strMailSubject.ToString, strAssessmentYear)
                                cmdI.ExecuteNonQuery()


                                strFilePath = ""
                                If Not Directory.Exists(DBPath & "Document Manager") Then
                                    Directory.CreateDirectory(DBPath & "Document Manager")
                                End If
                                ' Both mail types are filed under Document
                                ' Manager\Others\AY-<value>.
                                If Not Directory.Exists(DBPath & "Document Manager\Others") Then
                                    Directory.CreateDirectory(DBPath & "Document Manager\Others")
                                End If
                                If Not Directory.Exists(DBPath & "Document Manager\Others\AY-" & strAssessmentYear) Then
                                    Directory.CreateDirectory(DBPath & "Document Manager\Others\AY-" & strAssessmentYear)
                                End If

                                ' Defective mails use the tag "Defective" in their file names, so
                                ' the space and parentheses of "Defective 139(9)" stay out of
                                ' them. Other mails use "Others", for example 12-Others-P.pdf.
                                If strMailType = "Defective 139(9)" Then
                                    strFilePath = DBPath & "Document Manager\Others\AY-" & strAssessmentYear & "\" & lngAssesseeNo.ToString & "-" & "Defective" & "-" & strPAN & ".pdf"
                                    strOrigFilePath = DBPath & "Document Manager\Others\AY-" & strAssessmentYear & "\" & lngAssesseeNo.ToString & "-" & "Defective" & "-" & strPAN & "-" & strReceiptDate & ".pdf"
                                Else
                                    strFilePath = DBPath & "Document Manager\Others\AY-" & strAssessmentYear & "\" & lngAssesseeNo.ToString & "-" & strMailType & "-" & strPAN & ".pdf"
                                    strOrigFilePath = DBPath & "Document Manager\Others\AY-" & strAssessmentYear & "\" & lngAssesseeNo.ToString & "-" & strMailType & "-" & strPAN & "-" & strReceiptDate & ".pdf"
                                End If


                                ' The dated name is tested, the undated name is written, and the
                                ' dated name is size-checked.
                                If Not Dir(strOrigFilePath) <> "" Then
                                    If msg.Attachments.Count > 0 Then
                                        For Each IBodyPart In msg.Attachments
                                            IBodyPart.SaveToFile(strFilePath)
                                        Next
                                        If IsDate(strDOB) Then
                                            strPassword = ""
                                            strZipFileComment = ""
                                            strPassword = LCase(strPAN) & CDate(strDOB).ToString("ddMMyyyy")
                                        End If
                                        fl = New System.IO.FileInfo(strOrigFilePath)
                                        flSize = fl.Length
                                        If fl.Length > 0 Then
                                            drAssessee.Close()
                                            cmdS = Nothing
                                            Exit For
                                        Else
                                            System.IO.File.Delete(strOrigFilePath)
                                        End If
                                    End If
                                End If
                            End If
                            ' Per-candidate cleanup; the successful path above has already closed
                            ' the reader before leaving the loop.
                            drAssessee.Close()
                            cmdS = Nothing
                        End If
                    Next
                End If
            End If
        End If

        Exit Sub

    End Sub

    Private Shared Sub AddDocumentParameters(ByVal cmd As SqlCommand, ByVal ParamArray values() As Object)
        For index As Integer = 0 To values.Length - 1
            ' Testing for Nothing first keeps AddWithValue from receiving a null value.
            If values(index) Is Nothing Then
                cmd.Parameters.AddWithValue("@p" & index.ToString, "")
            Else
                cmd.Parameters.AddWithValue("@p" & index.ToString, values(index))
            End If
        Next
    End Sub

    ''' <summary>
    ''' Makes text usable as a single file or folder name. Every character in
    ''' Path.GetInvalidFileNameChars is replaced with an underscore, so "AB:CD" becomes "AB_CD", and
    ''' a name made only of dots has its dots replaced, so ".." becomes "__". Nothing is returned
    ''' unchanged and "" stays "". The message-level check compares each attachment name with this
    ''' result to detect names that would change.
    ''' </summary>
    Private Shared Function PathPart(ByVal value As String) As String
        If value Is Nothing Then Return value
        For Each c As Char In Path.GetInvalidFileNameChars()
            value = value.Replace(c, "_"c)
        Next
        ' value.Trim("."c) is empty only when the text consists of dots alone, and names such as
        ' "." and ".." denote the current and parent folder.
        If value.Length > 0 AndAlso value.Trim("."c).Length = 0 Then
            value = value.Replace("."c, "_"c)
        End If
        Return value
    End Function

#End Region


End Class
