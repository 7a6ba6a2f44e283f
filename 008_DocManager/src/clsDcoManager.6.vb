' Files one downloaded POP3 mail message into the assessee document register and the folder tree
' under DBPath. The subject decides the notice kind, and the masked PAN and assessment year are
' cut from the subject, the body or the attachment name. Each assessee in dtAssessee whose PAN
' fits the mask gets a row in AssesseeDocumentManager and a copy of the attachment. The code
' depends on class state set elsewhere: the cut-off mskSearchDate, the subject prefixes
' txtIntimation, txtITRV and txtITRVReceipt, the open connection cnTPIT, the shared strSql buffer
' and the DBPath root. When no assessee fits, one row with AssesseeNo -1 records the raw masked
' PAN, and ToFileNamePart keeps cut-out text usable in file and folder names.
Imports System.IO
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports SmtPop


Partial Public Class clsDcoManager

    ''' <summary>
    ''' Reads one message and writes at most one register row per matching assessee, plus files on
    ''' disk; nothing is returned. The header must hold at least one ';' followed by a readable
    ''' date, and the subject must match one of the recognised notice shapes, or nothing is stored.
    ''' The matching order of the branches matters: a subject that fits an earlier test never
    ''' reaches a later one, even if it would fit that too.
    ''' </summary>
    Private Sub CheckIntimationAndAcknowledgementPop3(msg As MimeMessage)
        ' Turns off exceptions for the whole method: any failing statement is skipped and
        ' execution moves to the next statement. A short subject, a missing index, a failed query
        ' or a locked file does not stop processing. Variables then keep whatever value they held
        ' before the failed assignment, so later steps may run on stale or empty data.
        On Error Resume Next

        Dim strPdfFile As String
        Dim AsseseeNo As Long

        ' cmdAdd is rebuilt for each INSERT, and cmdupd for each duplicate-check SELECT. Both run
        ' on the shared connection cnTPIT, which must already be open before this method is
        ' called.
        Dim cmdAdd As New SqlClient.SqlCommand
        Dim cmdupd As New SqlClient.SqlCommand
        Dim rdr As SqlClient.SqlDataReader


        ' In VB.NET a Dim list with one trailing As makes every name in the list a String. ay
        ' holds the assessment-year text that is used both as a column value and as the AY-<year>
        ' folder name.
        Dim ay, AssesseeName, DOB, MailReceiptDate, AssesseePAN, ReturnDate, AckNo As String
        Dim Arr() As String
        Dim PAN As String
        Dim DateGM As String
        Dim strFilePath As String
        ' Holds the path of the attachment copy being written. In the unzip paths it also receives
        ' the extracted file name before the folder is prefixed back onto it.
        Dim strIntimationSing As String = ""
        Dim Subject As String = ""
        Dim SearchReceivedDate As String
        ' Declared as Object, so Substring, IndexOf and Trim on it are resolved late, at run time.
        ' This works only while the value assigned is a String.
        Dim Body As Object
        ' Raw header text of the message; only the part after the first semicolon is used, to find
        ' the received date.
        Dim header As String = msg.m_header
        Dim subString As String

        'Get Day Of Received Date
        Dim subArrval2() As String
        ' Splits the header at each ';'. Piece one is the text right after the first semicolon. If
        ' the header has no ';', index 1 is out of range and SearchReceivedDate stays unset.
        subArrval2 = header.Split(";")
        ' Takes exactly 17 characters from the start of that piece, leading space included, as the
        ' received-date text. CDate must be able to parse these characters, and the slice fails if
        ' fewer than 17 remain.
        SearchReceivedDate = subArrval2(1).Substring(0, 17)

        ' Only messages received strictly after mskSearchDate are processed. A message stamped
        ' exactly at the cut-off, or earlier, passes through every branch untouched and the method
        ' ends.
        If CDate(SearchReceivedDate) > CDate(mskSearchDate) Then
            ' Notices under section 143. The upper-cased subject, with a leading "FW:" removed in
            ' one test or "FWD:" in the other, must start with txtIntimation (trimmed and
            ' upper-cased), and the original subject must contain "143". Because ToUpper runs
            ' before Replace, forwarded prefixes written in any letter case are stripped for this
            ' test.
            If (Left(msg.Subject.ToUpper.Replace("FW:", "").Trim, txtIntimation.Trim.Length) = txtIntimation.Trim.ToUpper Or Left(msg.Subject.ToUpper.Replace("FWD:", "").Trim, txtIntimation.Trim.Length) = txtIntimation.Trim.ToUpper) And (msg.Subject.Contains("143")) Then
                ' Removes forward prefixes and mail-filter tags from the subject that gets stored.
                ' Replace is case-sensitive, so only the exact spellings listed here are removed.
                ' The order does not matter because each tag is removed independently.
                Subject = msg.Subject.ToString.Replace("FW:", "").Trim
                Subject = Subject.Replace("Fw:", "").Trim
                Subject = Subject.Replace("Fwd:", "").Trim
                Subject = Subject.Replace("FWD:", "").Trim
                Subject = Subject.Replace("[Bulk]", "").Trim
                Subject = Subject.Replace("[BULK]", "").Trim
                Subject = Subject.Replace("[Spam]", "").Trim
                Subject = Subject.Replace("[SPAM]", "").Trim

                ' Splits on single spaces, so index positions count words. Two spaces in a row
                ' produce an empty entry and shift every later index by one.
                Arr = Split(Subject, " ")

                ' Word six must be the masked PAN. Its run of five X's becomes the LIKE wildcard
                ' %. For example, "ABCXXXXX9Z" becomes "ABC%9Z".
                PAN = Replace(Arr(5).ToUpper, "XXXXX", "%")
                ' Takes the last seven characters of the subject and keeps the first four as the
                ' year. A subject ending in a seven-character "yyyy-yy" range yields "yyyy". The
                ' result is cleaned for use in a folder name.
                ay = ToFileNamePart(Right(Subject, 7).Substring(0, 4))
                Body = msg.Body.Trim
                DateGM = Body.ToString.Substring(5, 6)

                ' The receipt date is reformatted as dd-MM-yyyy. This form is used both in the
                ' duplicate check and inside file names, so it must contain no slash.
                MailReceiptDate = CDate(SearchReceivedDate).ToString("dd-MM-yyyy")
                ' Builds a DataTable filter from the masked PAN. For "ABC%9Z", Substring(0,3)
                ' gives "ABC" and Substring(4,2) gives "9Z", so the filter is "PAN Like 'ABC%' And
                ' PAN Like '%9Z'". Any master PAN that starts and ends with those letters matches.
                Dim strWhere As String = "PAN Like '" & PAN.Substring(0, 3) & "%' And PAN Like '%" & PAN.Substring(4, 2) & "'"
                ' dtAssessee.Select is evaluated again on every access inside the loop. The result
                ' stays consistent only while dtAssessee is not changed during the loop. Zero
                ' matches sends control to the unknown-assessee path below.
                If dtAssessee.Select(strWhere).Length > 0 Then
                    For K As Integer = 0 To dtAssessee.Select(strWhere).Length - 1
                        ' Val turns the AssesseeNo cell into a number. A cell that is not numeric
                        ' becomes 0, not an error.
                        AsseseeNo = Val(dtAssessee.Select(strWhere)(K).Item("AssesseeNo"))
                        AssesseePAN = dtAssessee.Select(strWhere)(K).Item("PAN")
                        ' A null DOB becomes an empty string. An assessee without a date of birth
                        ' is then skipped entirely: no register row and no file.
                        DOB = IIf(IsDBNull(dtAssessee.Select(strWhere)(K).Item("DOB")), "", dtAssessee.Select(strWhere)(K).Item("DOB"))
                        AssesseeName = dtAssessee.Select(strWhere)(K).Item("AssesseeName")

                        If DOB <> "" Then

                            '--------- Insert Assessee in Document Manager -----------------------

                            If ay <> "" Then
                                strSql = "Select * From [AssesseeDocumentManager] Where  PAN =@PAN And ReceiptDate =@ReceiptDate" & _
                                        " And MailType =@MailType And AY =@AY"
                            Else
                                strSql = "Select * From [AssesseeDocumentManager] Where  PAN =@PAN And ReceiptDate =@ReceiptDate" & _
                                        " And MailType =@MailType "
                            End If

                            ' Duplicate check: a row already stored for this PAN, receipt date and
                            ' mail type means this message was filed before, so nothing more is
                            ' done for this assessee.
                            cmdupd = New SqlClient.SqlCommand(strSql, cnTPIT)
                            cmdupd.Parameters.AddWithValue("@PAN", AssesseePAN)
                            cmdupd.Parameters.AddWithValue("@ReceiptDate", MailReceiptDate)
                            ' The mail type is the first 21 characters of the cleaned subject. A
                            ' subject shorter than 21 characters makes this parameter fail, and
                            ' the SELECT then runs without it.
                            cmdupd.Parameters.AddWithValue("@MailType", Subject.Substring(0, 21).ToString)
                            cmdupd.Parameters.AddWithValue("@AY", ay)
                            rdr = cmdupd.ExecuteReader
                            ' Only when no matching row exists does the code insert a new row and
                            ' save the attachment. Running the same mailbox twice therefore adds
                            ' no second row for the same PAN, date and type.
                            If Not rdr.HasRows Then
                                ' MailRemark is always inserted as an empty literal. The other
                                ' values come from the master row (number, PAN, name) and from the
                                ' message (date, type, full subject, year).
                                strSql = "Insert into [AssesseeDocumentManager] (AssesseeNo,PAN,Assessee_Name,ReceiptDate,MailType," & _
                                         "MailSubject,MailRemark,AY) Values (" & _
                                         "@AssesseeNo,@PAN,@AssesseeName,@ReceiptDate,@MailType,@MailSubject,'',@AY )"
                                cmdAdd = New SqlClient.SqlCommand(strSql, cnTPIT)
                                cmdAdd.Parameters.AddWithValue("@AssesseeNo", AsseseeNo)
                                cmdAdd.Parameters.AddWithValue("@PAN", AssesseePAN)
                                cmdAdd.Parameters.AddWithValue("@AssesseeName", AssesseeName)
                                cmdAdd.Parameters.AddWithValue("@ReceiptDate", MailReceiptDate)
                                cmdAdd.Parameters.AddWithValue("@MailType", Subject.Substring(0, 21).ToString)
                                cmdAdd.Parameters.AddWithValue("@MailSubject", Subject.ToString)
                                cmdAdd.Parameters.AddWithValue("@AY", ay)
                                cmdAdd.ExecuteNonQuery()


                                strIntimationSing = ""
                                ' Folders and files are created only when the message carries at
                                ' least one attachment. Without one, the register row still stands
                                ' on its own.
                                If msg.Attachments.Count > 0 Then

                                    ' Builds DBPath\Document Manager\Intimation\AY-<year> one
                                    ' level at a time. Each level is created only if it is
                                    ' missing, so repeated runs leave existing folders alone.
                                    If System.IO.Directory.Exists(DBPath & "Document Manager") = False Then
                                        System.IO.Directory.CreateDirectory(DBPath & "Document Manager")
                                    End If
                                    If System.IO.Directory.Exists(DBPath & "Document Manager\Intimation") = False Then
                                        System.IO.Directory.CreateDirectory(DBPath & "Document Manager\Intimation")
                                    End If
                                    If System.IO.Directory.Exists(DBPath & "Document Manager\Intimation\AY-" & ay) = False Then
                                        System.IO.Directory.CreateDirectory(DBPath & "Document Manager\Intimation\AY-" & ay)
                                    End If

                                    ' Per-year target name
                                    ' <AssesseeNo>-Intimation-<PAN>-<year>.pdf. For AssesseeNo 42,
                                    ' PAN ABCPQ1234Z and year yyyy, this gives
                                    ' 42-Intimation-ABCPQ1234Z-yyyy.pdf. One file per assessee per
                                    ' year.
                                    strIntimationSing = DBPath & "Document Manager\Intimation\AY-" & ay & "\" & AsseseeNo.ToString & "-Intimation-" & AssesseePAN & "-" & ay & ".pdf"
                                    ' Second name built the same way, but with the receipt date in
                                    ' place of the year, giving one name per receipt date.
                                    strFilePath = DBPath & "Document Manager\Intimation\AY-" & ay & "\" & AsseseeNo.ToString & "-Intimation-" & AssesseePAN & "-" & MailReceiptDate & ".pdf"
                                    ' Dir returns an empty string when no file has that name. The
                                    ' attachment is written only if the per-year file does not
                                    ' exist yet, so an earlier copy is never overwritten.
                                    If Dir(strIntimationSing, FileAttribute.Normal) = "" Then
                                        ' EndsWith is case-sensitive. An attachment named with
                                        ' ".PDF" in capitals does not match any of the three
                                        ' extension tests and is not saved.
                                        If msg.Attachments(1).Filename.EndsWith(".pdf") Then
                                            Dim attachment As MimeAttachment = msg.Attachments(1)
                                            ' The attachment content comes back as a MemoryStream.
                                            ' WriteTo copies its whole buffer into the target file
                                            ' in one call.
                                            Dim stream2 As MemoryStream = msg.Attachments(1).GetStream()

                                            ' File.OpenWrite creates the file, or opens an
                                            ' existing one without truncating it. Here the Dir
                                            ' test above has already made sure the file is absent.
                                            Dim streamWriter2 As FileStream = File.OpenWrite(strIntimationSing)
                                            stream2.WriteTo(streamWriter2)

                                            ' Both streams are closed before the file is
                                            ' inspected, so the copy is flushed and no handle
                                            ' stays open on it.
                                            stream2.Close()
                                            streamWriter2.Close()
                                            If IsDate(DOB) Then
                                                subString = Nothing
                                                strPdfFile = ""
                                                subString = LCase(AssesseePAN) & CDate(DOB).ToString("ddMMyyyy")
                                            End If

                                            ' Checks the receipt-dated file. If it has content,
                                            ' the reader is closed and the whole method returns,
                                            ' so any remaining assessees matched by the same mask
                                            ' are not processed. Otherwise the dated file is
                                            ' deleted.
                                            Dim ReciptFileInfo As New System.IO.FileInfo(strFilePath)
                                            Dim strFile As Long = ReciptFileInfo.Length
                                            If ReciptFileInfo.Length > 0 Then
                                                rdr.Close()
                                                cmdupd = Nothing
                                                Exit Sub
                                            Else
                                                File.Delete(strFilePath)

                                            End If
                                        ElseIf msg.Attachments(1).Filename.EndsWith(".zip") Then
                                            Dim attachment As MimeAttachment = msg.Attachments(1)
                                            Dim stream1 As MemoryStream = msg.Attachments(1).GetStream()

                                            Dim streamWriter1 As FileStream = File.OpenWrite(DBPath & "Document Manager\Intimation\AY-" & ay & "\" & System.IO.Path.GetFileName(attachment.Filename))
                                            stream1.WriteTo(streamWriter1)

                                            stream1.Close()
                                            streamWriter1.Close()
                                            ' Extracts the saved archive into the same year
                                            ' folder. strIntimationSing is passed in and is read
                                            ' again straight after the call.
                                            ZIP.UnZip(DBPath & "Document Manager\Intimation\AY-" & ay & "\" & System.IO.Path.GetFileName(attachment.Filename), DBPath & "Document Manager\Intimation\AY-" & ay & "\", strIntimationSing)
                                            ' Puts the year folder in front of the value that
                                            ' strIntimationSing holds after extraction, turning it
                                            ' into a full path.
                                            strIntimationSing = DBPath & "Document Manager\Intimation\AY-" & ay & "\" & strIntimationSing
                                            If IsDate(DOB) Then
                                                subString = Nothing
                                                strPdfFile = ""
                                                subString = LCase(AssesseePAN) & CDate(DOB).ToString("ddMMyyyy")
                                            End If

                                            ' Deletes the temporary archive once it has been
                                            ' extracted, so only the unpacked document stays in
                                            ' the year folder.
                                            File.Delete(DBPath & "Document Manager\Intimation\AY-" & ay & "\" & System.IO.Path.GetFileName(attachment.Filename))
                                            Dim ReciptFileInfo As New System.IO.FileInfo(strFilePath)
                                            Dim strFile As Long = ReciptFileInfo.Length
                                            If ReciptFileInfo.Length > 0 Then
                                                rdr.Close()
                                                cmdupd = Nothing
                                                Exit Sub
                                            Else
                                                File.Delete(strFilePath)
                                            End If

                                        ElseIf msg.Attachments(1).Filename.EndsWith(".dat") Then 'require dat extension
                                            Dim attachment As MimeAttachment = msg.Attachments(1)
                                            Dim stream1 As MemoryStream = msg.Attachments(1).GetStream()

                                            ' Replace changes every ".dat" inside the name, not
                                            ' only the extension. For "a.dat" the temporary file
                                            ' is "a.zip".
                                            Dim streamWriter1 As FileStream = File.OpenWrite(DBPath & "Document Manager\Intimation\AY-" & ay & "\" & System.IO.Path.GetFileName(attachment.Filename).Replace(".dat", ".zip"))
                                            stream1.WriteTo(streamWriter1)

                                            stream1.Close()
                                            streamWriter1.Close()
                                            ZIP.UnZip(DBPath & "Document Manager\Intimation\AY-" & ay & "\" & System.IO.Path.GetFileName(attachment.Filename).Replace(".dat", ".zip"), DBPath & "Document Manager\Intimation\AY-" & ay & "\", strIntimationSing)
                                            strIntimationSing = DBPath & "Document Manager\Intimation\AY-" & ay & "\" & strIntimationSing
                                            If IsDate(DOB) Then
                                                subString = Nothing
                                                strPdfFile = ""
                                                subString = LCase(AssesseePAN) & CDate(DOB).ToString("ddMMyyyy")
                                            End If


                                            ' The delete uses the same renamed path that was
                                            ' written, so no temporary archive is left behind.
                                            File.Delete(DBPath & "Document Manager\Intimation\AY-" & ay & "\" & System.IO.Path.GetFileName(attachment.Filename).Replace(".dat", ".zip"))
                                            Dim ReciptFileInfo As New System.IO.FileInfo(strFilePath)
                                            Dim strFile As Long = ReciptFileInfo.Length
                                            If ReciptFileInfo.Length > 0 Then
                                                rdr.Close()

                                                cmdupd = Nothing
                                                Exit Sub
                                            Else
                                                File.Delete(strFilePath)
                                            End If

                                        End If
                                    End If
                                End If
                            End If
                            ' The reader from the duplicate check is closed for each assessee
                            ' before the next loop pass opens a new one on the same connection.
                            rdr.Close()
                            cmdupd = Nothing
                        End If

                    Next
                Else

                    ' No master row fits the mask: the notice is stored once against the
                    ' placeholder number -1 and a fixed name, so it can still be found.
                    AsseseeNo = -1
                    ' The masked PAN is stored as it appeared in the subject, not as a pattern.
                    ' Only characters that are illegal in file names are changed, so the X's stay.
                    AssesseePAN = ToFileNamePart(Arr(5))
                    DOB = ""
                    AssesseeName = "Unknown - Not Present In Master"

                    If ay <> "" Then
                        strSql = "Select * From [AssesseeDocumentManager] Where  PAN =@PAN And ReceiptDate =@ReceiptDate" & _
                                " And MailType =@MailType And AY =@AY"
                    Else
                        strSql = "Select * From [AssesseeDocumentManager] Where  PAN =@PAN And ReceiptDate =@ReceiptDate" & _
                                " And MailType =@MailType"
                    End If


                    cmdupd = New SqlClient.SqlCommand(strSql, cnTPIT)
                    cmdupd.Parameters.AddWithValue("@PAN", AssesseePAN)
                    cmdupd.Parameters.AddWithValue("@ReceiptDate", MailReceiptDate)
                    cmdupd.Parameters.AddWithValue("@MailType", Subject.Substring(0, 21).ToString)
                    cmdupd.Parameters.AddWithValue("@AY", ay)
                    rdr = cmdupd.ExecuteReader()
                    ' Here the reader is closed before the INSERT, so the connection is free for
                    ' the second command.
                    If Not rdr.HasRows Then
                        rdr.Close()
                        strSql = "Insert into [AssesseeDocumentManager] (AssesseeNo,PAN,Assessee_Name,ReceiptDate,MailType," & _
                                 "MailSubject,MailRemark,AY) Values (" & _
                                 "@AssesseeNo,@PAN,@AssesseeName,@ReceiptDate,@MailType,@MailSubject,'',@AY )"
                        cmdAdd = New SqlClient.SqlCommand(strSql, cnTPIT)
                        cmdAdd.Parameters.AddWithValue("@AssesseeNo", AsseseeNo)
                        cmdAdd.Parameters.AddWithValue("@PAN", AssesseePAN)
                        cmdAdd.Parameters.AddWithValue("@AssesseeName", AssesseeName)
                        cmdAdd.Parameters.AddWithValue("@ReceiptDate", MailReceiptDate)
                        cmdAdd.Parameters.AddWithValue("@MailType", Subject.Substring(0, 21).ToString)
                        cmdAdd.Parameters.AddWithValue("@MailSubject", Subject.ToString)
                        cmdAdd.Parameters.AddWithValue("@AY", ay)
                        cmdAdd.ExecuteNonQuery()


                        strIntimationSing = ""
                        If msg.Attachments.Count > 0 Then

                            If System.IO.Directory.Exists(DBPath & "Document Manager") = False Then
                                System.IO.Directory.CreateDirectory(DBPath & "Document Manager")
                            End If
                            If System.IO.Directory.Exists(DBPath & "Document Manager\Intimation") = False Then
                                System.IO.Directory.CreateDirectory(DBPath & "Document Manager\Intimation")
                            End If
                            If System.IO.Directory.Exists(DBPath & "Document Manager\Intimation\AY-" & ay) = False Then
                                System.IO.Directory.CreateDirectory(DBPath & "Document Manager\Intimation\AY-" & ay)
                            End If

                            ' Unknown assessees get only the receipt-dated file name. Every new
                            ' receipt date for the same masked PAN therefore gives its own file.
                            strFilePath = DBPath & "Document Manager\Intimation\AY-" & ay & "\" & AsseseeNo.ToString & "-Intimation-" & AssesseePAN & "-" & MailReceiptDate & ".pdf"
                            ' The attachment is copied as it is, whatever its extension, and is
                            ' never unzipped in this path.
                            If Dir(strFilePath, FileAttribute.Normal) = "" Then
                                Dim attachment As MimeAttachment = msg.Attachments(1)
                                Dim stream2 As MemoryStream = msg.Attachments(1).GetStream()

                                Dim streamWriter2 As FileStream = File.OpenWrite(strFilePath)
                                stream2.WriteTo(streamWriter2)

                                stream2.Close()
                                streamWriter2.Close()
                            End If
                        End If
                    End If
                    rdr.Close()
                    cmdupd = Nothing

                End If


            ElseIf (Left(msg.Subject.ToUpper.Replace("FW:", "").Trim, txtIntimation.Trim.Length) = txtIntimation.Trim.ToUpper Or Left(msg.Subject.ToUpper.Replace("FWD:", "").Trim, txtIntimation.Trim.Length) = txtIntimation.Trim.ToUpper) And (msg.Subject.Contains("245")) Then


                ' Notices under section 245: same prefix test as the 143 branch, but the subject
                ' must contain "245" and not "143". A subject holding both numbers is filed in the
                ' 143 branch.
                Subject = msg.Subject.ToString.Replace("FW:", "").Trim
                Subject = Subject.Replace("Fw:", "").Trim
                Subject = Subject.Replace("Fwd:", "").Trim
                Subject = Subject.Replace("FWD:", "").Trim
                Subject = Subject.Replace("[Bulk]", "").Trim
                Subject = Subject.Replace("[BULK]", "").Trim
                Subject = Subject.Replace("[Spam]", "").Trim
                Subject = Subject.Replace("[SPAM]", "").Trim

                Body = msg.Body.Trim
                ' Finds the masked PAN in the body, not the subject. The search for "xxxxx" is
                ' case-sensitive, and the PAN is taken to start three characters before it. If the
                ' body has no "xxxxx", index becomes -4 and the slice fails.
                Dim index As Integer = Body.ToString.IndexOf("xxxxx") - 3
                ' Cuts ten characters, the full PAN length. The five lower-case x's become %,
                ' giving a pattern such as "ABC%9Z".
                PAN = Replace(Body.ToString.Substring(index, 10), "xxxxx", "%")

                ' The year is the four characters that start five places after "Year", that is
                ' after the word and one separator. With "Year yyyy-yy", this gives "yyyy".
                index = Body.ToString.IndexOf("Year") + 5
                ay = ToFileNamePart(Body.ToString.Substring(index, 4))

                DateGM = Body.ToString.Substring(5, 6)

                MailReceiptDate = CDate(SearchReceivedDate).ToString("dd-MM-yyyy")
                ' Same three-letters-plus-two-letters filter as the 143 branch. For "ABC%9Z", it
                ' matches PANs that start with "ABC" and end with "9Z".
                Dim strWhere As String = "PAN Like '" & PAN.Substring(0, 3) & "%' And PAN Like '%" & PAN.Substring(4, 2) & "'"
                If dtAssessee.Select(strWhere).Length > 0 Then
                    For K As Integer = 0 To dtAssessee.Select(strWhere).Length - 1
                        AsseseeNo = Val(dtAssessee.Select(strWhere)(K).Item("AssesseeNo"))
                        AssesseePAN = dtAssessee.Select(strWhere)(K).Item("PAN")
                        DOB = IIf(IsDBNull(dtAssessee.Select(strWhere)(K).Item("DOB")), "", dtAssessee.Select(strWhere)(K).Item("DOB"))
                        AssesseeName = dtAssessee.Select(strWhere)(K).Item("AssesseeName")

                        If DOB <> "" Then

                            '--------- Insert Assessee in Document Manager -----------------------

                            If ay <> "" Then


                                ' The mail type here is the fixed text 'Intimation U/S 245' rather
                                ' than a slice of the subject, so duplicate checks do not depend
                                ' on how the subject is worded.
                                strSql = "Select * From [AssesseeDocumentManager] Where  PAN =@PAN And ReceiptDate =@ReceiptDate" & _
                                        " And MailType ='Intimation U/S 245' And AY =@AY"

                            Else
                                strSql = "Select * From [AssesseeDocumentManager] Where  PAN =@PAN And ReceiptDate =@ReceiptDate" & _
                                        " And MailType ='Intimation U/S 245' "
                            End If

                            cmdupd = New SqlClient.SqlCommand(strSql, cnTPIT)
                            cmdupd.Parameters.AddWithValue("@PAN", AssesseePAN)
                            ' No @MailType parameter is needed, because the type is written into
                            ' the SQL text itself.
                            cmdupd.Parameters.AddWithValue("@ReceiptDate", MailReceiptDate)
                            cmdupd.Parameters.AddWithValue("@AY", ay)
                            rdr = cmdupd.ExecuteReader
                            If Not rdr.HasRows Then
                                rdr.Close()
                                strSql = "Insert into [AssesseeDocumentManager] (AssesseeNo,PAN,Assessee_Name,ReceiptDate,MailType," & _
                                         "MailSubject,MailRemark,AY) Values (" & _
                                         "@AssesseeNo,@PAN,@AssesseeName,@ReceiptDate,'Intimation U/S 245',@MailSubject,'',@AY )"

                                cmdAdd = New SqlClient.SqlCommand(strSql, cnTPIT)
                                cmdAdd.Parameters.AddWithValue("@AssesseeNo", AsseseeNo)
                                cmdAdd.Parameters.AddWithValue("@PAN", AssesseePAN)
                                cmdAdd.Parameters.AddWithValue("@AssesseeName", AssesseeName)
                                cmdAdd.Parameters.AddWithValue("@ReceiptDate", MailReceiptDate)
                                cmdAdd.Parameters.AddWithValue("@MailSubject", Subject.ToString)
                                cmdAdd.Parameters.AddWithValue("@AY", ay)
                                cmdAdd.ExecuteNonQuery()


                                strIntimationSing = ""
                                If msg.Attachments.Count > 0 Then


                                    If System.IO.Directory.Exists(DBPath & "Document Manager") = False Then
                                        System.IO.Directory.CreateDirectory(DBPath & "Document Manager")
                                    End If
                                    If System.IO.Directory.Exists(DBPath & "Document Manager\Intimation") = False Then
                                        System.IO.Directory.CreateDirectory(DBPath & "Document Manager\Intimation")
                                    End If
                                    If System.IO.Directory.Exists(DBPath & "Document Manager\Intimation\AY-" & ay) = False Then
                                        System.IO.Directory.CreateDirectory(DBPath & "Document Manager\Intimation\AY-" & ay)
                                    End If

                                    ' Uses the infix "-Intimation245-" so these files sit in the
                                    ' same Intimation year folder as the 143 notices without
                                    ' taking their names.
                                    strIntimationSing = DBPath & "Document Manager\Intimation\AY-" & ay & "\" & AsseseeNo.ToString & "-Intimation245-" & AssesseePAN & "-" & ay & ".pdf"
                                    strFilePath = DBPath & "Document Manager\Intimation\AY-" & ay & "\" & AsseseeNo.ToString & "-Intimation245-" & AssesseePAN & "-" & MailReceiptDate & ".pdf"
                                    If Dir(strIntimationSing, FileAttribute.Normal) = "" Then
                                        If msg.Attachments(1).Filename.EndsWith(".pdf") Then
                                            Dim attachment As MimeAttachment = msg.Attachments(1)
                                            Dim stream2 As MemoryStream = msg.Attachments(1).GetStream()

                                            Dim streamWriter2 As FileStream = File.OpenWrite(strIntimationSing)
                                            stream2.WriteTo(streamWriter2)

                                            stream2.Close()
                                            streamWriter2.Close()
                                            If IsDate(DOB) Then
                                                subString = Nothing
                                                strPdfFile = ""

                                                subString = LCase(AssesseePAN) & CDate(DOB).ToString("ddMMyyyy")

                                            End If
                                            ' Same dated-file check as in the 143 branch. If that
                                            ' file has content, the method returns before any
                                            ' later matched assessee is handled.
                                            Dim itrfileinfo1 As New System.IO.FileInfo(strFilePath)
                                            Dim ITRVFileLen As Long = itrfileinfo1.Length
                                            If itrfileinfo1.Length > 0 Then
                                                rdr.Close()
                                                cmdupd = Nothing
                                                Exit Sub
                                            Else
                                                File.Delete(strFilePath)

                                            End If
                                        ElseIf msg.Attachments(1).Filename.EndsWith(".zip") Then
                                            Dim attachment As MimeAttachment = msg.Attachments(1)
                                            Dim stream1 As MemoryStream = msg.Attachments(1).GetStream()

                                            Dim streamWriter1 As FileStream = File.OpenWrite(DBPath & "Document Manager\Intimation\AY-" & ay & "\" & System.IO.Path.GetFileName(attachment.Filename))
                                            stream1.WriteTo(streamWriter1)

                                            stream1.Close()
                                            streamWriter1.Close()
                                            ZIP.UnZip(DBPath & "Document Manager\Intimation\AY-" & ay & "\" & System.IO.Path.GetFileName(attachment.Filename), DBPath & "Document Manager\Intimation\AY-" & ay & "\", strIntimationSing)
                                            strIntimationSing = DBPath & "Document Manager\Intimation\AY-" & ay & "\" & strIntimationSing
                                            If IsDate(DOB) Then
                                                subString = Nothing
                                                strPdfFile = ""

                                                subString = LCase(AssesseePAN) & CDate(DOB).ToString("ddMMyyyy")
                                            End If

                                            File.Delete(DBPath & "Document Manager\Intimation\AY-" & ay & "\" & System.IO.Path.GetFileName(attachment.Filename))
                                            Dim Intimationfileinfo1 As New System.IO.FileInfo(strFilePath)
                                            Dim ITRVFileLen As Long = Intimationfileinfo1.Length
                                            If Intimationfileinfo1.Length > 0 Then
                                                rdr.Close()
                                                cmdupd = Nothing
                                                Exit Sub
                                            Else
                                                File.Delete(strFilePath)
                                            End If

                                        ElseIf msg.Attachments(1).Filename.EndsWith(".dat") Then 'require dat extension
                                            Dim attachment As MimeAttachment = msg.Attachments(1)
                                            Dim stream1 As MemoryStream = msg.Attachments(1).GetStream()

                                            Dim streamWriter1 As FileStream = File.OpenWrite(DBPath & "Document Manager\Intimation\AY-" & ay & "\" & System.IO.Path.GetFileName(attachment.Filename).Replace(".dat", ".zip"))
                                            stream1.WriteTo(streamWriter1)

                                            stream1.Close()
                                            streamWriter1.Close()
                                            ZIP.UnZip(DBPath & "Document Manager\Intimation\AY-" & ay & "\" & System.IO.Path.GetFileName(attachment.Filename).Replace(".dat", ".zip"), DBPath & "Document Manager\Intimation\AY-" & ay & "\", strIntimationSing)
                                            strIntimationSing = DBPath & "Document Manager\Intimation\AY-" & ay & "\" & strIntimationSing
                                            If IsDate(DOB) Then
                                                subString = Nothing
                                                strPdfFile = ""

                                                subString = LCase(AssesseePAN) & CDate(DOB).ToString("ddMMyyyy")
                                            End If

                                            File.Delete(DBPath & "Document Manager\Intimation\AY-" & ay & "\" & System.IO.Path.GetFileName(attachment.Filename).Replace(".dat", ".zip"))
                                            Dim ITRVFileInfo As New System.IO.FileInfo(strFilePath)
                                            Dim ITRVFileLen As Long = ITRVFileInfo.Length
                                            If ITRVFileInfo.Length > 0 Then
                                                rdr.Close()
                                                cmdupd = Nothing
                                                Exit Sub
                                            Else
                                                File.Delete(strFilePath)
                                            End If

                                        End If
                                    End If
                                End If
                            End If
                            rdr.Close()
                            cmdupd = Nothing
                        End If

                    Next
                Else
                    ' PAN here is the pattern with % already in place, so the stored PAN of an
                    ' unknown assessee has the wildcard, cleaned for use in a file name.
                    AsseseeNo = -1
                    AssesseePAN = ToFileNamePart(PAN)
                    DOB = ""
                    AssesseeName = "Unknown - Not Present In Master"

                    If ay <> "" Then


                        ' The duplicate check for unknown assessees uses the same fixed mail type,
                        ' so a repeated 245 notice for the same masked PAN and date is not stored
                        ' twice.
                        strSql = "Select * From [AssesseeDocumentManager] Where  PAN =@PAN And ReceiptDate =@ReceiptDate" & _
                                " And MailType ='Intimation U/S 245' And AY =@AY"
                    Else
                        strSql = "Select * From [AssesseeDocumentManager] Where  PAN =@PAN And ReceiptDate =@ReceiptDate" & _
                                " And MailType ='Intimation U/S 245'"
                    End If


                    cmdupd = New SqlClient.SqlCommand(strSql, cnTPIT)
                    cmdupd.Parameters.AddWithValue("@PAN", AssesseePAN)
                    cmdupd.Parameters.AddWithValue("@ReceiptDate", MailReceiptDate)
                    cmdupd.Parameters.AddWithValue("@AY", ay)
                    rdr = cmdupd.ExecuteReader()
                    If Not rdr.HasRows Then
                        rdr.Close()
                        strSql = "Insert into [AssesseeDocumentManager] (AssesseeNo,PAN,Assessee_Name,ReceiptDate,MailType," & _
                                 "MailSubject,MailRemark,AY) Values (" & _
                                 "@AssesseeNo,@PAN,@AssesseeName,@ReceiptDate,'Intimation U/S 245',@MailSubject,'',@AY )"

                        cmdAdd = New SqlClient.SqlCommand(strSql, cnTPIT)
                        cmdAdd.Parameters.AddWithValue("@AssesseeNo", AsseseeNo)
                        cmdAdd.Parameters.AddWithValue("@PAN", AssesseePAN)
                        cmdAdd.Parameters.AddWithValue("@AssesseeName", AssesseeName)
                        cmdAdd.Parameters.AddWithValue("@ReceiptDate", MailReceiptDate)
                        cmdAdd.Parameters.AddWithValue("@MailSubject", Subject.ToString)
                        cmdAdd.Parameters.AddWithValue("@AY", ay)
                        cmdAdd.ExecuteNonQuery()


                        strIntimationSing = ""
                        If msg.Attachments.Count > 0 Then

                            If System.IO.Directory.Exists(DBPath & "Document Manager") = False Then
                                System.IO.Directory.CreateDirectory(DBPath & "Document Manager")
                            End If
                            If System.IO.Directory.Exists(DBPath & "Document Manager\Intimation") = False Then
                                System.IO.Directory.CreateDirectory(DBPath & "Document Manager\Intimation")
                            End If
                            If System.IO.Directory.Exists(DBPath & "Document Manager\Intimation\AY-" & ay) = False Then
                                System.IO.Directory.CreateDirectory(DBPath & "Document Manager\Intimation\AY-" & ay)
                            End If

                            ' Unknown 245 notices are copied as received under the receipt-dated
                            ' name, with no unzip step.
                            strFilePath = DBPath & "Document Manager\Intimation\AY-" & ay & "\" & AsseseeNo.ToString & "-Intimation245-" & AssesseePAN & "-" & MailReceiptDate & ".pdf"
                            If Dir(strFilePath, FileAttribute.Normal) = "" Then
                                Dim attachment As MimeAttachment = msg.Attachments(1)
                                Dim stream2 As MemoryStream = msg.Attachments(1).GetStream()

                                Dim streamWriter2 As FileStream = File.OpenWrite(strFilePath)
                                stream2.WriteTo(streamWriter2)

                                stream2.Close()
                                streamWriter2.Close()
                            End If
                        End If
                    End If
                    rdr.Close()
                    cmdupd = Nothing

                End If
            ElseIf (Left(msg.Subject.ToUpper.Replace("FW:", "").Trim, 43).ToUpper = Left(txtITRV.Trim, 43).ToUpper Or Left(msg.Subject.ToUpper.Replace("FWD:", "").Trim, 43).ToUpper = Left(txtITRV.Trim, 43).ToUpper) Then


                ' ITR-V acknowledgements. The first 43 characters of the upper-cased subject,
                ' after removing one forward prefix, must equal the first 43 characters of
                ' txtITRV, compared without regard to case.
                Subject = msg.Subject.ToString.Replace("FW:", "").Trim
                Subject = Subject.Replace("Fw:", "").Trim

                Subject = Subject.Replace("FWD:", "").Trim
                Subject = Subject.Replace("Fwd:", "").Trim

                Subject = Subject.Replace("[Bulk]", "").Trim
                Subject = Subject.Replace("[BULK]", "").Trim
                Subject = Subject.Replace("[Spam]", "").Trim
                Subject = Subject.Replace("[SPAM]", "").Trim

                Arr = Split(Subject, " ")
                ' Word ten of the subject must be the acknowledgement number. Its last six
                ' characters give the return date.
                AckNo = Arr(9)
                ReturnDate = Right(AckNo, 6)
                ' The six characters DDMMYY are rebuilt as DD/MM/20YY. The century is always set
                ' to 20.
                ReturnDate = ReturnDate.Substring(0, 2) & "/" & ReturnDate.Substring(2, 2) & "/20" & ReturnDate.Substring(4, 2)


                ' All runs of three X's become % first, and then every remaining X becomes %.
                ' "ABXXXXX12Z" becomes "AB%XX12Z" and then "AB%%%12Z". Any real X in the PAN also
                ' turns into a wildcard.
                PAN = Replace(Replace(Arr(12).ToUpper, "XXX", "%"), "X", "%")
                ' The year is the first four of the last nine characters of the subject. This fits
                ' subjects that end with the year followed by five more characters.
                ay = ToFileNamePart(Right(Subject, 9).Substring(0, 4))
                Body = msg.Body
                MailReceiptDate = CDate(SearchReceivedDate).ToString("dd-MM-yyyy")
                ' Here the whole masked token is the LIKE pattern, unlike the three-plus-two split
                ' used in the intimation branches.
                Dim strWhere As String = "PAN Like '" & PAN & "'"
                If dtAssessee.Select(strWhere).Length > 0 Then
                    For K As Integer = 0 To dtAssessee.Select(strWhere).Length - 1
                        AsseseeNo = Val(dtAssessee.Select(strWhere)(K).Item("AssesseeNo"))
                        AssesseePAN = dtAssessee.Select(strWhere)(K).Item("PAN")
                        DOB = IIf(IsDBNull(dtAssessee.Select(strWhere)(K).Item("DOB")), "", dtAssessee.Select(strWhere)(K).Item("DOB"))
                        AssesseeName = dtAssessee.Select(strWhere)(K).Item("AssesseeName")

                        '--------- Insert Assessee in Document Manager -----------------------
                        If DOB <> "" Then
                            If ay <> "" Then
                                ' The acknowledgement number is part of the duplicate key, so two
                                ' ITR-V mails with different numbers on the same day are both
                                ' stored.
                                strSql = "Select * From [AssesseeDocumentManager] Where  PAN =@PAN And ReceiptDate =@ReceiptDate" & _
                                        " And MailType ='ITR-V (e-Return Ack)' And AckNo =@AckNo ANd AY =@AY"
                            Else
                                strSql = "Select * From [AssesseeDocumentManager] Where  PAN =@PAN And ReceiptDate =@ReceiptDate" & _
                                        " And MailType ='ITR-V (e-Return Ack)' And AckNo =@AckNo"
                            End If

                            cmdupd = New SqlClient.SqlCommand(strSql, cnTPIT)
                            cmdupd.Parameters.AddWithValue("@PAN", AssesseePAN)
                            cmdupd.Parameters.AddWithValue("@ReceiptDate", MailReceiptDate)
                            cmdupd.Parameters.AddWithValue("@AckNo", AckNo)
                            cmdupd.Parameters.AddWithValue("@AY", ay)
                            rdr = cmdupd.ExecuteReader()
                            If Not rdr.HasRows Then
                                rdr.Close()
                                ' The ITR-V insert also fills AckNo and the rebuilt ReturnDate,
                                ' columns that the intimation inserts leave out.
                                strSql = "Insert into [AssesseeDocumentManager] (AssesseeNo,PAN,Assessee_Name,ReceiptDate,MailType," & _
                                         "MailSubject,MailRemark,AY,AckNo,ReturnDate) Values (" & _
                                         "@AssesseeNo,@PAN,@AssesseeName,@ReceiptDate,'ITR-V (e-Return Ack)',@MailSubject,'',@AY,@AckNo,@ReturnDate)"

                                cmdAdd = New SqlClient.SqlCommand(strSql, cnTPIT)
                                cmdAdd.Parameters.AddWithValue("@AssesseeNo", AsseseeNo)
                                cmdAdd.Parameters.AddWithValue("@PAN", AssesseePAN)
                                cmdAdd.Parameters.AddWithValue("@AssesseeName", AssesseeName)
                                cmdAdd.Parameters.AddWithValue("@ReceiptDate", MailReceiptDate)
                                cmdAdd.Parameters.AddWithValue("@MailSubject", Subject.ToString)
                                cmdAdd.Parameters.AddWithValue("@AY", ay)
                                cmdAdd.Parameters.AddWithValue("@AckNo", AckNo)
                                cmdAdd.Parameters.AddWithValue("@ReturnDate", ReturnDate)
                                cmdAdd.ExecuteNonQuery()


                                strIntimationSing = ""
                                If msg.Attachments.Count > 0 Then

                                    ' Acknowledgements go to DBPath\e-Return Ack\AY-<year>, a tree
                                    ' separate from Document Manager.
                                    If System.IO.Directory.Exists(DBPath & "e-Return Ack") = False Then
                                        System.IO.Directory.CreateDirectory(DBPath & "e-Return Ack")
                                    End If

                                    If System.IO.Directory.Exists(DBPath & "e-Return Ack\AY-" & ay) = False Then
                                        System.IO.Directory.CreateDirectory(DBPath & "e-Return Ack\AY-" & ay)
                                    End If


                                    ' Per-year name <AssesseeNo>-Ack-<PAN>.pdf, with no year or
                                    ' date in the name. The year is already given by the folder.
                                    strIntimationSing = DBPath & "e-Return Ack\AY-" & ay & "\" & AsseseeNo.ToString & "-Ack-" & AssesseePAN & ".pdf"
                                    strFilePath = DBPath & "e-Return Ack\AY-" & ay & "\" & AsseseeNo.ToString & "-Ack-" & AssesseePAN & "-" & MailReceiptDate & ".pdf"
                                    ' Here the test is on the receipt-dated name rather than the
                                    ' per-year name.
                                    If Dir(strFilePath, FileAttribute.Normal) = "" Then

                                        Dim attachment As MimeAttachment = msg.Attachments(1)
                                        Dim stream2 As MemoryStream = msg.Attachments(1).GetStream()

                                        ' The attachment is always treated as an archive here: it
                                        ' is saved under its own name, extracted, and then the
                                        ' temporary copy is deleted. No extension test is made.
                                        Dim streamWriter2 As FileStream = File.OpenWrite(DBPath & "e-Return Ack\AY-" & ay & "\" & System.IO.Path.GetFileName(attachment.Filename))
                                        stream2.WriteTo(streamWriter2)

                                        stream2.Close()
                                        streamWriter2.Close()
                                        ZIP.UnZip(DBPath & "e-Return Ack\AY-" & ay & "\" & System.IO.Path.GetFileName(attachment.Filename), DBPath & "e-Return Ack\AY-" & ay & "\", strIntimationSing)
                                        strIntimationSing = DBPath & "e-Return Ack\AY-" & ay & "\" & strIntimationSing
                                        If IsDate(DOB) Then
                                            subString = Nothing
                                            strPdfFile = ""
                                            subString = LCase(AssesseePAN) & CDate(DOB).ToString("ddMMyyyy")
                                        End If
                                        File.Delete(DBPath & "e-Return Ack\AY-" & ay & "\" & System.IO.Path.GetFileName(attachment.Filename))

                                        Dim fileinfo As New System.IO.FileInfo(strFilePath)
                                        Dim strFile As Long = fileinfo.Length
                                        If fileinfo.Length > 0 Then
                                            rdr.Close()
                                            cmdupd = Nothing
                                            Exit Sub
                                        Else
                                            File.Delete(strFilePath)
                                        End If

                                    End If
                                End If
                            End If
                            rdr.Close()
                            cmdupd = Nothing
                        End If

                    Next
                Else
                    ' In the unknown case the PAN column holds the raw word thirteen of the
                    ' subject, X's included, cleaned for file names.
                    AsseseeNo = -1
                    AssesseePAN = ToFileNamePart(Arr(12))
                    DOB = ""
                    AssesseeName = "Unknown - Not Present In Master"
                    If ay <> "" Then
                        ' The duplicate check for unknown acknowledgements leaves out AckNo,
                        ' although the insert below stores it.
                        strSql = "Select * From [AssesseeDocumentManager] Where  PAN =@PAN And ReceiptDate =@ReceiptDate" & _
                                " And MailType ='ITR-V (e-Return Ack)' And AY =@AY"
                    Else
                        strSql = "Select * From [AssesseeDocumentManager] Where  PAN =@PAN And ReceiptDate =@ReceiptDate" & _
                                " And MailType ='ITR-V (e-Return Ack)'"
                    End If

                    cmdupd = New SqlClient.SqlCommand(strSql, cnTPIT)
                    cmdupd.Parameters.AddWithValue("@PAN", AssesseePAN)
                    cmdupd.Parameters.AddWithValue("@ReceiptDate", MailReceiptDate)
                    cmdupd.Parameters.AddWithValue("@AY", ay)
                    rdr = cmdupd.ExecuteReader()
                    If Not rdr.HasRows Then
                        rdr.Close()
                        strSql = "Insert into [AssesseeDocumentManager] (AssesseeNo,PAN,Assessee_Name,ReceiptDate,MailType," & _
                                 "MailSubject,MailRemark,AY,AckNo,ReturnDate) Values (" & _
                                 "@AssesseeNo,@PAN,@AssesseeName,@ReceiptDate,'ITR-V (e-Return Ack)',@MailSubject,'',@AY,@AckNo," & _
                                "@ReturnDate)"

                        cmdAdd = New SqlClient.SqlCommand(strSql, cnTPIT)
                        cmdAdd.Parameters.AddWithValue("@AssesseeNo", AsseseeNo)
                        cmdAdd.Parameters.AddWithValue("@PAN", AssesseePAN)
                        cmdAdd.Parameters.AddWithValue("@AssesseeName", AssesseeName)
                        cmdAdd.Parameters.AddWithValue("@ReceiptDate", MailReceiptDate)
                        cmdAdd.Parameters.AddWithValue("@MailSubject", Subject.ToString)
                        cmdAdd.Parameters.AddWithValue("@AY", ay)
                        cmdAdd.Parameters.AddWithValue("@AckNo", AckNo)
                        cmdAdd.Parameters.AddWithValue("@ReturnDate", ReturnDate)
                        cmdAdd.ExecuteNonQuery()


                        strIntimationSing = ""
                        If msg.Attachments.Count > 0 Then

                            If System.IO.Directory.Exists(DBPath & "e-Return Ack") = False Then
                                System.IO.Directory.CreateDirectory(DBPath & "e-Return Ack")
                            End If


                            'ay Directory
                            If System.IO.Directory.Exists(DBPath & "e-Return Ack\AY-" & ay) = False Then
                                System.IO.Directory.CreateDirectory(DBPath & "e-Return Ack\AY-" & ay)
                            End If


                            ' Unknown acknowledgements keep the archive unopened, under a
                            ' receipt-dated ".zip" name.
                            strIntimationSing = DBPath & "e-Return Ack\AY-" & ay & "\" & AsseseeNo.ToString & "-Ack-" & AssesseePAN & "-" & MailReceiptDate & ".zip"

                            If Dir(strIntimationSing, FileAttribute.Normal) = "" Then
                                Dim attachment As MimeAttachment = msg.Attachments(1)
                                Dim stream1 As MemoryStream = msg.Attachments(1).GetStream()

                                Dim streamWriter1 As FileStream = File.OpenWrite(strIntimationSing)
                                stream1.WriteTo(streamWriter1)

                                stream1.Close()
                                streamWriter1.Close()
                            End If
                        End If
                    End If
                    rdr.Close()
                    cmdupd = Nothing

                End If
            ElseIf msg.Subject.ToUpper.Replace("[BULK]", "").Trim.ToUpper = "Confirmation on submission of IT Return".ToUpper Or msg.Subject.ToUpper.Replace("[Bulk]", "").Trim.ToUpper = "Confirmation on submission of IT Return".ToUpper Or msg.Subject.ToUpper.Replace("[SPAM]", "").Trim.ToUpper = "Confirmation on submission of IT Return".ToUpper Or msg.Subject.ToUpper.Replace("[Spam]", "").Trim.ToUpper = "Confirmation on submission of IT Return".ToUpper Or msg.Subject.ToUpper.Replace("FW:", "").Trim.ToUpper = "Confirmation on submission of IT Return".ToUpper Or msg.Subject.ToUpper.Replace("FWD:", "").Trim.ToUpper = "Confirmation on submission of IT Return".ToUpper Then

                ' Confirmation mails. The subject, upper-cased and stripped of one tag or forward
                ' prefix, must equal the fixed confirmation text exactly. Unlike the other
                ' branches, nothing at all is stored when there is no attachment.
                Subject = msg.Subject.ToUpper.Trim
                If msg.Attachments.Count > 0 Then
                    Dim attachment As MimeAttachment = msg.Attachments(1)
                    Dim AttachmentName As String = attachment.Filename
                    ' The attachment name, split on underscores, carries the data. Part one starts
                    ' with the return date and part three holds the masked PAN.
                    Arr = Split(AttachmentName, "_")
                    ' Confirmations carry no acknowledgement number, so an empty AckNo is used
                    ' both in the duplicate check and in the stored row.
                    AckNo = ""
                    ReturnDate = Left(Arr(0), 8)
                    ' The first eight characters DDMMYYYY become DD/MM/YYYY, with the century
                    ' taken from the name rather than assumed.
                    ReturnDate = ReturnDate.Substring(0, 2) & "/" & ReturnDate.Substring(2, 2) & "/" & ReturnDate.Substring(4, 4)
                    PAN = Replace(Replace(Arr(2).ToUpper, "XXX", "%"), "X", "%")
                    Body = msg.Body.ToString
                    ' The year is read from the body. It is the four characters that start five
                    ' places before "has been", which fits a four-character year followed by one
                    ' space. If "has been" is missing, the start is negative and the slice fails.
                    ay = ToFileNamePart(Body.ToString.Substring(Body.ToString.IndexOf("has been") - 5, 4))
                    MailReceiptDate = CDate(SearchReceivedDate).ToString("dd-MM-yyyy")
                    Dim strWhere As String = "PAN Like '" & PAN & "'"
                    If dtAssessee.Select(strWhere).Length > 0 Then
                        ' The loop counter is a Short, which caps it at 32767 matching rows.
                        For K As Short = 0 To dtAssessee.Select(strWhere).Length - 1
                            AsseseeNo = Val(dtAssessee.Select(strWhere)(K).Item("AssesseeNo"))
                            AssesseePAN = dtAssessee.Select(strWhere)(K).Item("PAN")
                            DOB = IIf(IsDBNull(dtAssessee.Select(strWhere)(K).Item("DOB")), "", dtAssessee.Select(strWhere)(K).Item("DOB"))
                            AssesseeName = dtAssessee.Select(strWhere)(K).Item("AssesseeName")

                            '--------- Insert Assessee in Document Manager -----------------------
                            If DOB <> "" Then
                                If ay <> "" Then
                                    ' The mail type is stored as 'ITR-V (e-Return Ack)', the same
                                    ' as the ITR-V branch. Both kinds of mail therefore share one
                                    ' duplicate key shape and one folder.
                                    strSql = "Select * From [AssesseeDocumentManager] Where  PAN =@PAN And ReceiptDate =@ReceiptDate" & _
                                            " And MailType ='ITR-V (e-Return Ack)' And AckNo =@AckNo And AY =@AY"
                                Else
                                    strSql = "Select * From [AssesseeDocumentManager] Where  PAN =@PAN And ReceiptDate =@ReceiptDate" & _
                                            " And MailType ='ITR-V (e-Return Ack)' And AckNo =@AckNo"
                                End If

                                cmdupd = New SqlClient.SqlCommand(strSql, cnTPIT)
                                cmdupd.Parameters.AddWithValue("@PAN", AssesseePAN)
                                cmdupd.Parameters.AddWithValue("@ReceiptDate", MailReceiptDate)
                                cmdupd.Parameters.AddWithValue("@AckNo", AckNo)
                                cmdupd.Parameters.AddWithValue("@AY", ay)
                                rdr = cmdupd.ExecuteReader()
                                If Not rdr.HasRows Then
                                    rdr.Close()
                                    strSql = "Insert into [AssesseeDocumentManager] (AssesseeNo,PAN,Assessee_Name,ReceiptDate,MailType," & _
                                             "MailSubject,MailRemark,AY,AckNo,ReturnDate) Values (" & _
                                             "@AssesseeNo,@PAN,@AssesseeName,@ReceiptDate,'ITR-V (e-Return Ack)',@MailSubject,'',@AY,@AckNo,@ReturnDate)"

                                    cmdAdd = New SqlClient.SqlCommand(strSql, cnTPIT)
                                    cmdAdd.Parameters.AddWithValue("@AssesseeNo", AsseseeNo)
                                    cmdAdd.Parameters.AddWithValue("@PAN", AssesseePAN)
                                    cmdAdd.Parameters.AddWithValue("@AssesseeName", AssesseeName)
                                    cmdAdd.Parameters.AddWithValue("@ReceiptDate", MailReceiptDate)
                                    cmdAdd.Parameters.AddWithValue("@MailSubject", Subject.ToString)
                                    cmdAdd.Parameters.AddWithValue("@AY", ay)
                                    cmdAdd.Parameters.AddWithValue("@AckNo", AckNo)
                                    cmdAdd.Parameters.AddWithValue("@ReturnDate", ReturnDate)
                                    cmdAdd.ExecuteNonQuery()


                                    strIntimationSing = ""
                                    If msg.Attachments.Count > 0 Then

                                        If System.IO.Directory.Exists(DBPath & "e-Return Ack") = False Then
                                            System.IO.Directory.CreateDirectory(DBPath & "e-Return Ack")
                                        End If

                                        If System.IO.Directory.Exists(DBPath & "e-Return Ack\AY-" & ay) = False Then
                                            System.IO.Directory.CreateDirectory(DBPath & "e-Return Ack\AY-" & ay)
                                        End If

                                        strIntimationSing = DBPath & "e-Return Ack\AY-" & ay & "\" & AsseseeNo.ToString & "-Ack-" & AssesseePAN & ".pdf"
                                        strFilePath = DBPath & "e-Return Ack\AY-" & ay & "\" & AsseseeNo.ToString & "-Ack-" & AssesseePAN & "-" & MailReceiptDate & ".pdf"
                                        If Dir(strFilePath, FileAttribute.Normal) = "" Then
                                            ' Here the extension is tested on the receipt-dated
                                            ' name. A zip is extracted and a PDF is copied; any
                                            ' other extension is skipped.
                                            If msg.Attachments(1).Filename.EndsWith(".zip") Then
                                                Dim stream1 As MemoryStream = msg.Attachments(1).GetStream()

                                                ' Uses the attachment object fetched before the
                                                ' assessee loop. It is the same attachment for every
                                                ' matched assessee.
                                                Dim streamWriter1 As FileStream = File.OpenWrite(DBPath & "e-Return Ack\AY-" & ay & "\" & System.IO.Path.GetFileName(attachment.Filename))
                                                stream1.WriteTo(streamWriter1)

                                                stream1.Close()
                                                streamWriter1.Close()
                                                ZIP.UnZip(DBPath & "e-Return Ack\AY-" & ay & "\" & System.IO.Path.GetFileName(attachment.Filename), DBPath & "e-Return Ack\AY-" & ay & "\", strIntimationSing)
                                                strIntimationSing = DBPath & "e-Return Ack\AY-" & ay & "\" & strIntimationSing
                                                If IsDate(DOB) Then
                                                    subString = Nothing
                                                    strPdfFile = ""
                                                    subString = LCase(AssesseePAN) & CDate(DOB).ToString("ddMMyyyy")
                                                End If

                                                File.Delete(DBPath & "e-Return Ack\AY-" & ay & "\" & System.IO.Path.GetFileName(attachment.Filename))
                                                Dim AckFileInfo As New System.IO.FileInfo(strFilePath)
                                                Dim AckFileLen As Long = AckFileInfo.Length
                                                If AckFileInfo.Length > 0 Then
                                                    rdr.Close()
                                                    cmdupd = Nothing
                                                    Exit Sub
                                                Else
                                                    File.Delete(strFilePath)
                                                End If
                                            ElseIf msg.Attachments(1).Filename.EndsWith(".pdf") Then
                                                Dim stream2 As MemoryStream = msg.Attachments(1).GetStream()

                                                ' The PDF is written under the per-year name, which
                                                ' has no date in it.
                                                Dim streamWriter2 As FileStream = File.OpenWrite(strIntimationSing)
                                                stream2.WriteTo(streamWriter2)

                                                stream2.Close()
                                                streamWriter2.Close()
' Loops back to this label until Dir finds the file just written. Processing does not go on before
' the copy is visible in the folder.
AgainAck:
                                                If Dir(strIntimationSing, FileAttribute.Normal) = "" Then GoTo AgainAck
                                                If IsDate(DOB) Then
                                                    strPdfFile = ""
                                                    subString = Nothing
                                                    subString = LCase(AssesseePAN) & CDate(DOB).ToString("ddMMyyyy")
                                                End If
                                                Dim AckPdfInfo As New System.IO.FileInfo(strFilePath)
                                                Dim AckPdfLen As Long = AckPdfInfo.Length
                                                If AckPdfInfo.Length > 0 Then
                                                    rdr.Close()
                                                    cmdupd = Nothing
                                                    Exit Sub
                                                Else
                                                    File.Delete(strFilePath)
                                                End If
                                            End If
                                        End If
                                    End If
                                End If
                                rdr.Close()
                                cmdupd = Nothing
                            End If

                        Next
                    Else
                        ' Takes entry thirteen of the attachment-name split as the PAN of the
                        ' unknown assessee.
                        AsseseeNo = -1
                        AssesseePAN = ToFileNamePart(Arr(12))
                        DOB = ""
                        AssesseeName = "Unknown - Not Present In Master"
                        If ay <> "" Then
                            strSql = "Select * From [AssesseeDocumentManager] Where  PAN =@PAN And ReceiptDate =@ReceiptDate" & _
                                    " And MailType ='ITR-V (e-Return Ack)' And AY =@AY"
                        Else
                            strSql = "Select * From [AssesseeDocumentManager] Where  PAN =@PAN And ReceiptDate =@ReceiptDate" & _
                                    " And MailType ='ITR-V (e-Return Ack)'"
                        End If

                        cmdupd = New SqlClient.SqlCommand(strSql, cnTPIT)
                        cmdupd.Parameters.AddWithValue("@PAN", AssesseePAN)
                        cmdupd.Parameters.AddWithValue("@ReceiptDate", MailReceiptDate)
                        cmdupd.Parameters.AddWithValue("@AY", ay)
                        rdr = cmdupd.ExecuteReader()
                        If Not rdr.HasRows Then
                            rdr.Close()
                            strSql = "Insert into [AssesseeDocumentManager] (AssesseeNo,PAN,Assessee_Name,ReceiptDate,MailType," & _
                                     "MailSubject,MailRemark,AY,AckNo,ReturnDate) Values (" & _
                                     "@AssesseeNo,@PAN,@AssesseeName,@ReceiptDate,'ITR-V (e-Return Ack)',@MailSubject,'',@AY,@AckNo,@ReturnDate)"

                            cmdAdd = New SqlClient.SqlCommand(strSql, cnTPIT)
                            cmdAdd.Parameters.AddWithValue("@AssesseeNo", AsseseeNo)
                            cmdAdd.Parameters.AddWithValue("@PAN", AssesseePAN)
                            cmdAdd.Parameters.AddWithValue("@AssesseeName", AssesseeName)
                            cmdAdd.Parameters.AddWithValue("@ReceiptDate", MailReceiptDate)
                            cmdAdd.Parameters.AddWithValue("@MailSubject", Subject.ToString)
                            cmdAdd.Parameters.AddWithValue("@AY", ay)
                            cmdAdd.Parameters.AddWithValue("@AckNo", AckNo)
                            cmdAdd.Parameters.AddWithValue("@ReturnDate", ReturnDate)
                            cmdAdd.ExecuteNonQuery()


                            strIntimationSing = ""
                            If msg.Attachments.Count > 0 Then

                                If System.IO.Directory.Exists(DBPath & "e-Return Ack") = False Then
                                    System.IO.Directory.CreateDirectory(DBPath & "e-Return Ack")
                                End If

                                If System.IO.Directory.Exists(DBPath & "e-Return Ack\AY-" & ay) = False Then
                                    System.IO.Directory.CreateDirectory(DBPath & "e-Return Ack\AY-" & ay)
                                End If

                                ' As in the ITR-V branch, an unknown confirmation is kept as an
                                ' unopened archive under a receipt-dated ".zip" name.
                                strIntimationSing = DBPath & "e-Return Ack\AY-" & ay & "\" & AsseseeNo.ToString & "-Ack-" & AssesseePAN & "-" & MailReceiptDate & ".zip"

                                If Dir(strIntimationSing, FileAttribute.Normal) = "" Then
                                    Dim stream1 As MemoryStream = msg.Attachments(1).GetStream()

                                    Dim streamWriter1 As FileStream = File.OpenWrite(strIntimationSing)
                                    stream1.WriteTo(streamWriter1)

                                    stream1.Close()
                                    streamWriter1.Close()
                                End If
                            End If
                        End If
                        rdr.Close()
                        cmdupd = Nothing
                    End If
                End If
            ElseIf (Left(msg.Subject.ToUpper.Replace("FW:", "").Trim, txtITRVReceipt.Trim.Length) = txtITRVReceipt.Trim.ToUpper Or Left(msg.Subject.ToUpper.Replace("FWD:", "").Trim, txtITRVReceipt.Trim.Length) = txtITRVReceipt.Trim.ToUpper) And msg.Subject.ToString.Contains("Receipt") Then


                ' E-receipts. The subject must start with txtITRVReceipt, after removing one
                ' forward prefix, and must contain "Receipt" with exactly that case.
                Subject = msg.Subject.ToString.Replace("FW:", "").Trim
                Subject = Subject.Replace("Fw:", "").Trim
                Subject = Subject.Replace("Fwd:", "").Trim
                Subject = Subject.Replace("FWD:", "").Trim
                Subject = Subject.Replace("[Bulk]", "").Trim
                Subject = Subject.Replace("[BULK]", "").Trim
                Subject = Subject.Replace("[Spam]", "").Trim
                Subject = Subject.Replace("[SPAM]", "").Trim

                Arr = Split(Subject, " ")

                ' The masked PAN is word six with five X's turned into %, the same shape as in the
                ' 143 branch.
                PAN = Replace(Arr(5).ToUpper, "XXXXX", "%")
                ' The year is the first four characters of word eight of the subject.
                ay = ToFileNamePart(Arr(7).Substring(0, 4))
                Body = msg.Body
                MailReceiptDate = CDate(SearchReceivedDate).ToString("dd-MM-yyyy")
                ' Same three-letters-plus-two-letters PAN filter as the intimation branches.
                Dim strWhere As String = "PAN Like '" & PAN.Substring(0, 3) & "%' And PAN Like '%" & PAN.Substring(4, 2) & "'"
                If dtAssessee.Select(strWhere).Length > 0 Then
                    For K As Short = 0 To dtAssessee.Select(strWhere).Length - 1
                        AsseseeNo = Val(dtAssessee.Select(strWhere)(K).Item("AssesseeNo"))
                        AssesseePAN = dtAssessee.Select(strWhere)(K).Item("PAN")
                        DOB = IIf(IsDBNull(dtAssessee.Select(strWhere)(K).Item("DOB")), "", dtAssessee.Select(strWhere)(K).Item("DOB"))
                        AssesseeName = dtAssessee.Select(strWhere)(K).Item("AssesseeName")

                        '--------- Insert Assessee in Document Manager -----------------------
                        If DOB <> "" Then
                            If ay <> "" Then
                                strSql = "Select * From [AssesseeDocumentManager] Where  PAN =@PAN And ReceiptDate =@ReceiptDate" & _
                                    " And MailType ='E-Receipt of ITR-V' And AY =@AY"
                            Else
                                strSql = "Select * From [AssesseeDocumentManager] Where  PAN =@PAN And ReceiptDate =@ReceiptDate" & _
                                    " And MailType ='E-Receipt of ITR-V'"
                            End If

                            cmdupd = New SqlClient.SqlCommand(strSql, cnTPIT)
                            cmdupd.Parameters.AddWithValue("@PAN", AssesseePAN)
                            cmdupd.Parameters.AddWithValue("@ReceiptDate", MailReceiptDate)
                            cmdupd.Parameters.AddWithValue("@AY", ay)
                            rdr = cmdupd.ExecuteReader()
                            If Not rdr.HasRows Then
                                rdr.Close()
                                ' E-receipts store empty acknowledgement number and return date
                                ' columns, because the subject carries neither.
                                strSql = "Insert into [AssesseeDocumentManager] (AssesseeNo,PAN,Assessee_Name,ReceiptDate,MailType," & _
                                         "MailSubject,MailRemark,AY,AckNo,ReturnDate) Values (" & _
                                         "@AssesseeNo,@PAN,@AssesseeName,@ReceiptDate,'E-Receipt of ITR-V',@MailSubject,'',@AY,'','')"

                                cmdAdd = New SqlClient.SqlCommand(strSql, cnTPIT)
                                cmdAdd.Parameters.AddWithValue("@AssesseeNo", AsseseeNo)
                                cmdAdd.Parameters.AddWithValue("@PAN", AssesseePAN)
                                cmdAdd.Parameters.AddWithValue("@AssesseeName", AssesseeName)
                                cmdAdd.Parameters.AddWithValue("@ReceiptDate", MailReceiptDate)
                                cmdAdd.Parameters.AddWithValue("@MailSubject", Subject.ToString)
                                cmdAdd.Parameters.AddWithValue("@AY", ay)
                                cmdAdd.ExecuteNonQuery()


                                strIntimationSing = ""
                                If msg.Attachments.Count > 0 Then


                                    If System.IO.Directory.Exists(DBPath & "e-Return Ack") = False Then
                                        System.IO.Directory.CreateDirectory(DBPath & "e-Return Ack")
                                    End If


                                    If System.IO.Directory.Exists(DBPath & "e-Return Ack\AY-" & ay) = False Then
                                        System.IO.Directory.CreateDirectory(DBPath & "e-Return Ack\AY-" & ay)
                                    End If
                                    ' File names use the infix "-Receipt-" inside the e-Return Ack
                                    ' year folder, so they do not collide with "-Ack-" files of
                                    ' the same assessee.
                                    strIntimationSing = DBPath & "e-Return Ack\AY-" & ay & "\" & AsseseeNo.ToString & "-Receipt-" & AssesseePAN & ".pdf"
                                    strFilePath = DBPath & "e-Return Ack\AY-" & ay & "\" & AsseseeNo.ToString & "-Receipt-" & AssesseePAN & "-" & MailReceiptDate & ".pdf"
                                    If Dir(strFilePath, FileAttribute.Normal) = "" Then
                                        If msg.Attachments(1).Filename.EndsWith(".pdf") Then
                                            Dim attachment As MimeAttachment = msg.Attachments(1)
                                            Dim stream2 As MemoryStream = msg.Attachments(1).GetStream()

                                            Dim streamWriter2 As FileStream = File.OpenWrite(strIntimationSing)
                                            stream2.WriteTo(streamWriter2)

                                            stream2.Close()
                                            streamWriter2.Close()
' Waits until Dir can find the PDF just written before going on.
AgainReceipt:
                                            If Dir(strIntimationSing, FileAttribute.Normal) = "" Then GoTo AgainReceipt
                                            If IsDate(DOB) Then
                                                strPdfFile = ""

                                                subString = Nothing
                                                subString = LCase(AssesseePAN) & CDate(DOB).ToString("ddMMyyyy")


                                            End If
                                            Dim itrfileinfo As New System.IO.FileInfo(strFilePath)
                                            Dim ITRVFileLen As Long = itrfileinfo.Length
                                            If itrfileinfo.Length > 0 Then
                                                rdr.Close()
                                                cmdupd = Nothing
                                                Exit Sub
                                            Else
                                                File.Delete(strFilePath)

                                            End If
                                        ElseIf msg.Attachments(1).Filename.EndsWith(".zip") Then
                                            Dim attachment As MimeAttachment = msg.Attachments(1)
                                            Dim stream1 As MemoryStream = msg.Attachments(1).GetStream()

                                            Dim streamWriter1 As FileStream = File.OpenWrite(DBPath & "e-Return Ack\AY-" & ay & "\" & System.IO.Path.GetFileName(attachment.Filename))
                                            stream1.WriteTo(streamWriter1)

                                            stream1.Close()
                                            streamWriter1.Close()
                                            ZIP.UnZip(DBPath & "e-Return Ack\AY-" & ay & "\" & System.IO.Path.GetFileName(attachment.Filename), DBPath & "e-Return Ack\AY-" & ay & "\", strIntimationSing)
                                            strIntimationSing = DBPath & "e-Return Ack\AY-" & ay & "\" & strIntimationSing
                                            If IsDate(DOB) Then
                                                subString = Nothing
                                                strPdfFile = ""

                                                subString = LCase(AssesseePAN) & CDate(DOB).ToString("ddMMyyyy")
                                            End If

                                            File.Delete(DBPath & "e-Return Ack\AY-" & ay & "\" & System.IO.Path.GetFileName(attachment.Filename))
                                            Dim ITRVFileInfo As New System.IO.FileInfo(strFilePath)
                                            Dim ITRVFileLen As Long = ITRVFileInfo.Length
                                            If ITRVFileInfo.Length > 0 Then
                                                rdr.Close()
                                                cmdupd = Nothing
                                                Exit Sub
                                            Else
                                                File.Delete(strFilePath)
                                            End If


                                        ElseIf msg.Attachments(1).Filename.EndsWith(".dat") Then 'require dat extension
                                            Dim attachment As MimeAttachment = msg.Attachments(1)
                                            Dim stream1 As MemoryStream = msg.Attachments(1).GetStream()

                                            Dim streamWriter1 As FileStream = File.OpenWrite(DBPath & "e-Return Ack\AY-" & ay & "\" & System.IO.Path.GetFileName(attachment.Filename).Replace(".dat", ".zip"))
                                            stream1.WriteTo(streamWriter1)

                                            stream1.Close()
                                            streamWriter1.Close()
                                            ZIP.UnZip(DBPath & "e-Return Ack\AY-" & ay & "\" & System.IO.Path.GetFileName(attachment.Filename).Replace(".dat", ".zip"), DBPath & "e-Return Ack\AY-" & ay & "\", strIntimationSing)
                                            strIntimationSing = DBPath & "e-Return Ack\AY-" & ay & "\" & strIntimationSing
                                            If IsDate(DOB) Then
                                                subString = Nothing
                                                strPdfFile = ""

                                                subString = LCase(AssesseePAN) & CDate(DOB).ToString("ddMMyyyy")
                                            End If
                                            File.Delete(DBPath & "e-Return Ack\AY-" & ay & "\" & System.IO.Path.GetFileName(attachment.Filename).Replace(".dat", ".zip"))
                                            Dim ITRVFileInfo As New System.IO.FileInfo(strFilePath)
                                            Dim ITRVFileLen As Long = ITRVFileInfo.Length
                                            If ITRVFileInfo.Length > 0 Then
                                                rdr.Close()
                                                cmdupd = Nothing
                                                Exit Sub
                                            Else
                                                File.Delete(strFilePath)
                                            End If

                                        End If
                                    End If
                                End If
                            End If
                            rdr.Close()
                            cmdupd = Nothing
                        End If

                    Next
                Else
                    ' The unknown e-receipt keeps word six of the subject as its PAN, cleaned for
                    ' file names.
                    AsseseeNo = -1
                    AssesseePAN = ToFileNamePart(Arr(5))
                    DOB = ""
                    AssesseeName = "Unknown - Not Present In Master"
                    If ay <> "" Then
                        strSql = "Select * From [AssesseeDocumentManager] Where  PAN =@PAN And ReceiptDate =@ReceiptDate" & _
                                " And MailType ='E-Receipt of ITR-V' And AY =@AY"
                    Else
                        strSql = "Select * From [AssesseeDocumentManager] Where  PAN =@PAN And ReceiptDate =@ReceiptDate" & _
                                " And MailType ='E-Receipt of ITR-V'"
                    End If

                    cmdupd = New SqlClient.SqlCommand(strSql, cnTPIT)
                    cmdupd.Parameters.AddWithValue("@PAN", AssesseePAN)
                    cmdupd.Parameters.AddWithValue("@ReceiptDate", MailReceiptDate)
                    cmdupd.Parameters.AddWithValue("@AY", ay)
                    rdr = cmdupd.ExecuteReader()
                    If Not rdr.HasRows Then
                        rdr.Close()
                        strSql = "Insert into [AssesseeDocumentManager] (AssesseeNo,PAN,Assessee_Name,ReceiptDate,MailType," & _
                                 "MailSubject,MailRemark,AY,AckNo,ReturnDate) Values (" & _
                                 "@AssesseeNo,@PAN,@AssesseeName,@ReceiptDate,'E-Receipt of ITR-V',@MailSubject,'',@AY,'','')"

                        cmdAdd = New SqlClient.SqlCommand(strSql, cnTPIT)
                        cmdAdd.Parameters.AddWithValue("@AssesseeNo", AsseseeNo)
                        cmdAdd.Parameters.AddWithValue("@PAN", AssesseePAN)
                        cmdAdd.Parameters.AddWithValue("@AssesseeName", AssesseeName)
                        cmdAdd.Parameters.AddWithValue("@ReceiptDate", MailReceiptDate)
                        cmdAdd.Parameters.AddWithValue("@MailSubject", Subject.ToString)
                        cmdAdd.Parameters.AddWithValue("@AY", ay)
                        cmdAdd.ExecuteNonQuery()


                        strIntimationSing = ""
                        If msg.Attachments.Count > 0 Then


                            If System.IO.Directory.Exists(DBPath & "e-Return Ack") = False Then
                                System.IO.Directory.CreateDirectory(DBPath & "e-Return Ack")
                            End If


                            If System.IO.Directory.Exists(DBPath & "e-Return Ack\AY-" & ay) = False Then
                                System.IO.Directory.CreateDirectory(DBPath & "e-Return Ack\AY-" & ay)
                            End If
                            ' Unknown e-receipts are saved as a receipt-dated ".pdf" name,
                            ' whatever the actual content of the attachment.
                            strIntimationSing = DBPath & "e-Return Ack\AY-" & ay & "\" & AsseseeNo.ToString & "-Receipt-" & AssesseePAN & "-" & MailReceiptDate & ".pdf"

                            If Dir(strIntimationSing, FileAttribute.Normal) = "" Then
                                Dim attachment As MimeAttachment = msg.Attachments(1)
                                Dim stream1 As MemoryStream = msg.Attachments(1).GetStream()

                                Dim streamWriter1 As FileStream = File.OpenWrite(strIntimationSing)
                                stream1.WriteTo(streamWriter1)

                                stream1.Close()
                                streamWriter1.Close()

                            End If

                        End If
                    End If
                    rdr.Close()
                    cmdupd = Nothing
                End If
            ElseIf (Left(msg.Subject.ToUpper.Replace("FW:", "").Trim, "Income Tax Return for PAN".Trim.Length) = "Income Tax Return for PAN".Trim.ToUpper Or Left(msg.Subject.ToUpper.Replace("FWD:", "").Trim, "Income Tax Return for PAN".Trim.Length) = "Income Tax Return for PAN".Trim.ToUpper) Then

                ' Rectification orders: subjects that start with "Income Tax Return for PAN" after
                ' removing one forward prefix. They are filed under mail type 'Rectification Order
                ' u/s 154'.
                Subject = msg.Subject.ToString.Replace("FW:", "").Trim
                Subject = Subject.Replace("Fw:", "").Trim
                Subject = Subject.Replace("Fwd:", "").Trim
                Subject = Subject.Replace("FWD:", "").Trim
                Subject = Subject.Replace("[Bulk]", "").Trim
                Subject = Subject.Replace("[BULK]", "").Trim
                Subject = Subject.Replace("[Spam]", "").Trim
                Subject = Subject.Replace("[SPAM]", "").Trim
                ' Finds the lower-case "xxxxx" in the subject and steps back three places to the
                ' start of the PAN. Int16 holds the position, which limits it to 32767.
                Dim index As Int16 = Subject.IndexOf("xxxxx") - 3

                ' Takes the ten PAN characters, upper-cases them and turns the five X's into %.
                ' For example, "ABCxxxxx9Z" becomes "ABC%9Z".
                PAN = Replace(Subject.Substring(index, 10).ToUpper, "XXXXX", "%")
                ' The year is the first four of the last seven subject characters, as in the 143
                ' branch.
                ay = ToFileNamePart(Right(Subject, 7).Substring(0, 4))
                Body = msg.Body
                MailReceiptDate = CDate(SearchReceivedDate).ToString("dd-MM-yyyy")
                ' Builds the same filter in another way. For "ABC%9Z", Substring(0,4) gives "ABC%"
                ' and Substring(3,3) gives "%9Z", so the filter matches PANs that start with "ABC"
                ' and end with "9Z".
                Dim strWhere As String = "PAN Like '" & PAN.Substring(0, 4) & "' And PAN Like '" & PAN.Substring(3, 3) & "'"
                If dtAssessee.Select(strWhere).Length > 0 Then
                    For K As Int16 = 0 To dtAssessee.Select(strWhere).Length - 1
                        AsseseeNo = Val(dtAssessee.Select(strWhere)(K).Item("AssesseeNo"))
                        AssesseePAN = dtAssessee.Select(strWhere)(K).Item("PAN")
                        DOB = IIf(IsDBNull(dtAssessee.Select(strWhere)(K).Item("DOB")), "", dtAssessee.Select(strWhere)(K).Item("DOB"))

                        AssesseeName = dtAssessee.Select(strWhere)(K).Item("AssesseeName")


                        '--------- Insert Assessee in Document Manager -----------------------
                        If DOB <> "" Then
                            If ay <> "" Then
                                ' Duplicate check on the fixed rectification mail type, with the
                                ' year included only when one was found.
                                strSql = "Select * From [AssesseeDocumentManager] Where  PAN =@PAN And ReceiptDate =@ReceiptDate" & _
                                        " And MailType ='Rectification Order u/s 154' And AY =@AY"
                            Else
                                strSql = "Select * From [AssesseeDocumentManager] Where  PAN =@PAN And ReceiptDate =@ReceiptDate" & _
                                        " And MailType ='Rectification Order u/s 154'"
                            End If

                            cmdupd = New SqlClient.SqlCommand(strSql, cnTPIT)
                            cmdupd.Parameters.AddWithValue("@PAN", AssesseePAN)
                            cmdupd.Parameters.AddWithValue("@ReceiptDate", MailReceiptDate)
                            cmdupd.Parameters.AddWithValue("@AY", ay)
                            rdr = cmdupd.ExecuteReader()
                            If Not rdr.HasRows Then
                                strSql = "Insert into [AssesseeDocumentManager] (AssesseeNo,PAN,Assessee_Name,ReceiptDate,MailType," & _
                                         "MailSubject,MailRemark,AY,AckNo,ReturnDate) Values (" & _
                                         "@AssesseeNo,@PAN,@AssesseeName,@ReceiptDate,'Rectification Order u/s 154',@MailSubject,'',@AY,'','')"

                                cmdAdd = New SqlClient.SqlCommand(strSql, cnTPIT)
                                cmdAdd.Parameters.AddWithValue("@AssesseeNo", AsseseeNo)
                                cmdAdd.Parameters.AddWithValue("@PAN", AssesseePAN)
                                cmdAdd.Parameters.AddWithValue("@AssesseeName", AssesseeName)
                                cmdAdd.Parameters.AddWithValue("@ReceiptDate", MailReceiptDate)
                                cmdAdd.Parameters.AddWithValue("@MailSubject", Subject.ToString)
                                cmdAdd.Parameters.AddWithValue("@AY", ay)
                                cmdAdd.ExecuteNonQuery()


                                strIntimationSing = ""
                                If msg.Attachments.Count > 0 Then

                                    If System.IO.Directory.Exists(DBPath & "Document Manager") = False Then
                                        System.IO.Directory.CreateDirectory(DBPath & "Document Manager")
                                    End If
                                    If System.IO.Directory.Exists(DBPath & "Document Manager\Intimation") = False Then
                                        System.IO.Directory.CreateDirectory(DBPath & "Document Manager\Intimation")
                                    End If
                                    If System.IO.Directory.Exists(DBPath & "Document Manager\Intimation\AY-" & ay) = False Then
                                        System.IO.Directory.CreateDirectory(DBPath & "Document Manager\Intimation\AY-" & ay)
                                    End If
                                    ' Rectification files share the Intimation year folder and use
                                    ' the "-Intimation154-" infix.
                                    strIntimationSing = DBPath & "Document Manager\Intimation\AY-" & ay & "\" & AsseseeNo.ToString & "-Intimation154-" & AssesseePAN & "-" & ay & ".pdf"
                                    strFilePath = DBPath & "Document Manager\Intimation\AY-" & ay & "\" & AsseseeNo.ToString & "-Intimation154-" & AssesseePAN & "-" & MailReceiptDate & ".pdf"
                                    If Dir(strFilePath, FileAttribute.Normal) = "" Then
                                        If msg.Attachments(1).Filename.EndsWith(".pdf") Then
                                            Dim attachment As MimeAttachment = msg.Attachments(1)
                                            Dim stream2 As MemoryStream = msg.Attachments(1).GetStream()

                                            Dim streamWriter2 As FileStream = File.OpenWrite(strIntimationSing)
                                            stream2.WriteTo(streamWriter2)

                                            stream2.Close()
                                            streamWriter2.Close()
' Waits until the PDF just written is visible to Dir before going on.
Again154:
                                            If Dir(strIntimationSing, FileAttribute.Normal) = "" Then GoTo Again154
                                            If IsDate(DOB) Then
                                                strPdfFile = ""
                                                subString = Nothing
                                                subString = LCase(AssesseePAN) & CDate(DOB).ToString("ddMMyyyy")
                                            End If
                                            Dim itrfileinfo As New System.IO.FileInfo(strFilePath)
                                            Dim ITRVFileLen As Long = itrfileinfo.Length
                                            If itrfileinfo.Length > 0 Then
                                                rdr.Close()
                                                cmdupd = Nothing
                                                Exit Sub
                                            Else
                                                File.Delete(strFilePath)

                                            End If
                                        ElseIf msg.Attachments(1).Filename.EndsWith(".zip") Then
                                            Dim attachment As MimeAttachment = msg.Attachments(1)
                                            Dim stream1 As MemoryStream = msg.Attachments(1).GetStream()

                                            Dim streamWriter1 As FileStream = File.OpenWrite(DBPath & "Document Manager\Intimation\AY-" & ay & "\" & System.IO.Path.GetFileName(attachment.Filename))
                                            stream1.WriteTo(streamWriter1)

                                            stream1.Close()
                                            streamWriter1.Close()
                                            ZIP.UnZip(DBPath & "Document Manager\Intimation\AY-" & ay & "\" & System.IO.Path.GetFileName(attachment.Filename), DBPath & "Document Manager\Intimation\AY-" & ay & "\", strIntimationSing)
                                            strIntimationSing = DBPath & "Document Manager\Intimation\AY-" & ay & "\" & strIntimationSing
                                            If IsDate(DOB) Then
                                                subString = Nothing
                                                strPdfFile = ""

                                                subString = LCase(AssesseePAN) & CDate(DOB).ToString("ddMMyyyy")
                                            End If

                                            File.Delete(DBPath & "Document Manager\Intimation\AY-" & ay & "\" & System.IO.Path.GetFileName(attachment.Filename))


                                            Dim ITRVFileInfo As New System.IO.FileInfo(strFilePath)
                                            Dim ITRVFileLen As Long = ITRVFileInfo.Length
                                            If ITRVFileInfo.Length > 0 Then
                                                rdr.Close()
                                                cmdupd = Nothing
                                                Exit Sub
                                            Else
                                                File.Delete(strFilePath)
                                            End If

                                        ElseIf msg.Attachments(1).Filename.EndsWith(".dat") Then 'require dat extension

                                            Dim attachment As MimeAttachment = msg.Attachments(1)
                                            Dim stream1 As MemoryStream = msg.Attachments(1).GetStream()

                                            Dim streamWriter1 As FileStream = File.OpenWrite(DBPath & "Document Manager\Intimation\AY-" & ay & "\" & System.IO.Path.GetFileName(attachment.Filename).Replace(".dat", ".zip"))
                                            stream1.WriteTo(streamWriter1)

                                            stream1.Close()
                                            streamWriter1.Close()
                                            ZIP.UnZip(DBPath & "Document Manager\Intimation\AY-" & ay & "\" & System.IO.Path.GetFileName(attachment.Filename).Replace(".dat", ".zip"), DBPath & "Document Manager\Intimation\AY-" & ay & "\", strIntimationSing)
                                            strIntimationSing = DBPath & "Document Manager\Intimation\AY-" & ay & "\" & strIntimationSing
                                            If IsDate(DOB) Then
                                                subString = Nothing
                                                strPdfFile = ""

                                                subString = LCase(AssesseePAN) & CDate(DOB).ToString("ddMMyyyy")
                                            End If

                                            File.Delete(DBPath & "Document Manager\Intimation\AY-" & ay & "\" & System.IO.Path.GetFileName(attachment.Filename).Replace(".dat", ".zip"))
                                            Dim ITRVFileInfo As New System.IO.FileInfo(strFilePath)
                                            Dim ITRVFileLen As Long = ITRVFileInfo.Length
                                            If ITRVFileInfo.Length > 0 Then
                                                rdr.Close()
                                                cmdupd = Nothing
                                                Exit Sub
                                            Else
                                                File.Delete(strFilePath)
                                            End If
                                        End If

                                    End If
                                End If
                            End If
                            rdr.Close()
                            cmdupd = Nothing
                        End If

                    Next
                Else
                    AsseseeNo = -1
                    ' The unknown PAN is cut again from the subject, ten characters starting at
                    ' the found position, upper-cased, so its X's are kept rather than replaced by
                    ' %.
                    AssesseePAN = ToFileNamePart(Subject.Substring(index, 10).ToUpper)
                    DOB = ""
                    AssesseeName = "Unknown - Not Present In Master"
                    If ay <> "" Then
                        strSql = "Select * From [AssesseeDocumentManager] Where  PAN =@PAN And ReceiptDate =@ReceiptDate" & _
                                " And MailType ='Rectification Order u/s 154' And AY =@AY"
                    Else
                        strSql = "Select * From [AssesseeDocumentManager] Where  PAN =@PAN And ReceiptDate =@ReceiptDate" & _
                                " And MailType ='Rectification Order u/s 154'"
                    End If

                    cmdupd = New SqlClient.SqlCommand(strSql, cnTPIT)
                    cmdupd.Parameters.AddWithValue("@PAN", AssesseePAN)
                    cmdupd.Parameters.AddWithValue("@ReceiptDate", MailReceiptDate)
                    cmdupd.Parameters.AddWithValue("@AY", ay)
                    rdr = cmdupd.ExecuteReader()
                    If Not rdr.HasRows Then
                        rdr.Close()
                        strSql = "Insert into [AssesseeDocumentManager] (AssesseeNo,PAN,Assessee_Name,ReceiptDate,MailType," & _
                                     "MailSubject,MailRemark,AY,AckNo,ReturnDate) Values (" & _
                                     "@AssesseeNo,@PAN,@AssesseeName,@ReceiptDate,'Rectification Order u/s 154',@MailSubject,'',@AY,'','')"

                        cmdAdd = New SqlClient.SqlCommand(strSql, cnTPIT)
                        cmdAdd.Parameters.AddWithValue("@AssesseeNo", AsseseeNo)
                        cmdAdd.Parameters.AddWithValue("@PAN", AssesseePAN)
                        cmdAdd.Parameters.AddWithValue("@AssesseeName", AssesseeName)
                        cmdAdd.Parameters.AddWithValue("@ReceiptDate", MailReceiptDate)
                        cmdAdd.Parameters.AddWithValue("@MailSubject", Subject.ToString)
                        cmdAdd.Parameters.AddWithValue("@AY", ay)
                        cmdAdd.ExecuteNonQuery()


                        strIntimationSing = ""
                        If msg.Attachments.Count > 0 Then

                            If System.IO.Directory.Exists(DBPath & "Document Manager") = False Then
                                System.IO.Directory.CreateDirectory(DBPath & "Document Manager")
                            End If
                            If System.IO.Directory.Exists(DBPath & "Document Manager\Intimation") = False Then
                                System.IO.Directory.CreateDirectory(DBPath & "Document Manager\Intimation")
                            End If
                            If System.IO.Directory.Exists(DBPath & "Document Manager\Intimation\AY-" & ay) = False Then
                                System.IO.Directory.CreateDirectory(DBPath & "Document Manager\Intimation\AY-" & ay)
                            End If
                            ' For unknown rectification orders, the per-year name is both tested
                            ' and written. A second order in the same year for the same masked PAN
                            ' does not replace the first file.
                            strIntimationSing = DBPath & "Document Manager\Intimation\AY-" & ay & "\" & AsseseeNo.ToString & "-Intimation154-" & AssesseePAN & "-" & ay & ".pdf"
                            strFilePath = DBPath & "Document Manager\Intimation\AY-" & ay & "\" & AsseseeNo.ToString & "-Intimation154-" & AssesseePAN & "-" & MailReceiptDate & ".pdf"
                            If Dir(strIntimationSing, FileAttribute.Normal) = "" Then
                                Dim attachment As MimeAttachment = msg.Attachments(1)
                                Dim stream2 As MemoryStream = msg.Attachments(1).GetStream()

                                Dim streamWriter2 As FileStream = File.OpenWrite(strIntimationSing)
                                stream2.WriteTo(streamWriter2)

                                stream2.Close()
                                streamWriter2.Close()

                            End If
                        End If

                    End If
                    rdr.Close()
                    cmdupd = Nothing

                End If
            ElseIf InStr(msg.Subject.ToUpper.Replace("FW:", "").Trim, "PAN") Then
                ' Fallback for any remaining subject that contains "PAN", filed as mail type
                ' 'Others'. Because this test is last, it catches only what the specific branches
                ' above passed over.
                Subject = msg.Subject.ToString.Replace("FW:", "").Trim
                Subject = Subject.Replace("Fw:", "").Trim

                Subject = Subject.Replace("[Bulk]", "").Trim
                Subject = Subject.Replace("[BULK]", "").Trim

                Subject = Subject.Replace("[Spam]", "").Trim
                Subject = Subject.Replace("[SPAM]", "").Trim
                ' InStr gives a 1-based position, so adding 2 gives the 0-based index just past
                ' "PAN". Eleven characters are taken from there and trimmed: " ABCxxxxx9Z" becomes
                ' "ABCxxxxx9Z", and its lower-case x's then become %.
                PAN = Replace(Subject.Substring(InStr(Subject, "PAN") + 2, 11).Trim, "xxxxx", "%")
                Body = msg.Body
                ' "Assessment Year " is 16 characters long. InStr plus 14 is the 0-based index of
                ' its closing space, so five characters from there, trimmed, give the
                ' four-character year. If the phrase is missing, the slice starts at index 14 of
                ' the body.
                ay = Body.Substring(InStr(msg.Body, "Assessment Year ") + 14, 5).Trim
                ' Colons and hyphens are removed so a value such as ":yyyy" or "yyyy-" can pass
                ' the numeric test.
                ay = ay.Replace(":", "")
                ay = ay.Replace("-", "")

                ' Second try: five characters starting at the space after any "Year ", trimmed and
                ' cleaned the same way.
                If Not IsNumeric(ay) Then
                    ay = Body.Substring(InStr(msg.Body, "Year ") + 3, 5).Trim
                    ay = ay.Replace(":", "")
                    ay = ay.Replace("-", "")
                End If
                ' If both tries fail the numeric test, the fixed text "Unkonwn" is used as the
                ' year. The register row and the AY- folder are then named after it.
                If Not IsNumeric(ay) Then
                    ay = "Unkonwn"
                End If


                MailReceiptDate = CDate(SearchReceivedDate).ToString("dd-MM-yyyy")
                ' Keeps the first three and the last two characters of the pattern. Right(PAN, 2)
                ' is used rather than a fixed index because this PAN is taken from free text.
                Dim strWhere As String = "PAN Like '" & PAN.Substring(0, 3) & "%' And PAN Like '%" & Right(PAN, 2) & "'"
                If dtAssessee.Select(strWhere).Length > 0 Then
                    For K As Integer = 0 To dtAssessee.Select(strWhere).Length - 1
                        AsseseeNo = Val(dtAssessee.Select(strWhere)(K).Item("AssesseeNo"))
                        AssesseePAN = dtAssessee.Select(strWhere)(K).Item("PAN")
                        DOB = IIf(IsDBNull(dtAssessee.Select(strWhere)(K).Item("DOB")), "", dtAssessee.Select(strWhere)(K).Item("DOB"))
                        AssesseeName = dtAssessee.Select(strWhere)(K).Item("AssesseeName")


                        If DOB <> "" Then
                            If ay <> "" Then
                                ' Duplicate check on mail type 'Others'. ay is never empty here,
                                ' because of the fallback above, so the AY variant is always the
                                ' one that runs.
                                strSql = "Select * From [AssesseeDocumentManager] Where  PAN =@PAN And ReceiptDate =@ReceiptDate" & _
                                        " And MailType ='Others' And AY =@AY"

                            Else
                                strSql = "Select * From [AssesseeDocumentManager] Where  PAN =@PAN And ReceiptDate =@ReceiptDate" & _
                                        " And MailType ='Others'"
                            End If
                            cmdupd = New SqlClient.SqlCommand(strSql, cnTPIT)
                            cmdupd.Parameters.AddWithValue("@PAN", AssesseePAN)
                            cmdupd.Parameters.AddWithValue("@ReceiptDate", MailReceiptDate)
                            cmdupd.Parameters.AddWithValue("@AY", ay)
                            rdr = cmdupd.ExecuteReader()
                            If Not rdr.HasRows Then
                                strSql = "Insert into [AssesseeDocumentManager] (AssesseeNo,PAN,Assessee_Name,ReceiptDate,MailType," & _
                                         "MailSubject,MailRemark,AY,AckNo,ReturnDate) Values (" & _
                                         "@AssesseeNo,@PAN,@AssesseeName,@ReceiptDate,'Others',@MailSubject,'',@AY,'','')"
                                cmdAdd = New SqlClient.SqlCommand(strSql, cnTPIT)
                                cmdAdd.Parameters.AddWithValue("@AssesseeNo", AsseseeNo)
                                cmdAdd.Parameters.AddWithValue("@PAN", AssesseePAN)
                                cmdAdd.Parameters.AddWithValue("@AssesseeName", AssesseeName)
                                cmdAdd.Parameters.AddWithValue("@ReceiptDate", MailReceiptDate)
                                cmdAdd.Parameters.AddWithValue("@MailSubject", Subject.ToString)
                                cmdAdd.Parameters.AddWithValue("@AY", ay)
                                cmdAdd.ExecuteNonQuery()


                                strIntimationSing = ""
                                If msg.Attachments.Count > 0 Then
                                    If System.IO.Directory.Exists(DBPath & "Document Manager") = False Then
                                        System.IO.Directory.CreateDirectory(DBPath & "Document Manager")
                                    End If
                                    ' 'Others' documents go to a separate DBPath\Document
                                    ' Manager\Others\AY-<year> folder.
                                    If System.IO.Directory.Exists(DBPath & "Document Manager\Others") = False Then
                                        System.IO.Directory.CreateDirectory(DBPath & "Document Manager\Others")
                                    End If
                                    If System.IO.Directory.Exists(DBPath & "Document Manager\Others\AY-" & ay) = False Then
                                        System.IO.Directory.CreateDirectory(DBPath & "Document Manager\Others\AY-" & ay)
                                    End If
                                    ' Per-year name <AssesseeNo>-Others-<PAN>.pdf. The test below,
                                    ' however, is on the receipt-dated name.
                                    strIntimationSing = DBPath & "Document Manager\Others\AY-" & ay & "\" & AsseseeNo.ToString & "-Others-" & AssesseePAN & ".pdf"
                                    strFilePath = DBPath & "Document Manager\Others\AY-" & ay & "\" & AsseseeNo.ToString & "-Others-" & AssesseePAN & "-" & MailReceiptDate & ".pdf"
                                    If Dir(strFilePath, FileAttribute.Normal) = "" Then
                                        ' The attachment is written under a ".pdf" name without
                                        ' any extension test or unzip step.
                                        Dim attachment As MimeAttachment = msg.Attachments(1)
                                        Dim stream2 As MemoryStream = msg.Attachments(1).GetStream()

                                        Dim streamWriter2 As FileStream = File.OpenWrite(strIntimationSing)
                                        stream2.WriteTo(streamWriter2)

                                        stream2.Close()
                                        streamWriter2.Close()
                                        If IsDate(DOB) Then
                                            subString = Nothing
                                            strPdfFile = ""

                                            subString = LCase(AssesseePAN) & CDate(DOB).ToString("ddMMyyyy")
                                        End If
                                        Dim itrfileinfo As New System.IO.FileInfo(strFilePath)
                                        Dim ITRVFileLen As Long = itrfileinfo.Length
                                        If itrfileinfo.Length > 0 Then
                                            rdr.Close()
                                            cmdupd = Nothing
                                            Exit Sub

                                        Else
                                            File.Delete(strFilePath)
                                        End If

                                    End If


                                End If
                            End If
                            rdr.Close()
                            cmdupd = Nothing
                        End If
                    Next
                Else
                    AsseseeNo = -1
                    ' The unknown PAN is the same eleven-character slice after "PAN", trimmed and
                    ' cleaned for file names, with its x's kept.
                    AssesseePAN = ToFileNamePart(Subject.Substring(InStr(Subject, "PAN") + 2, 11).Trim)
                    DOB = ""
                    AssesseeName = "Unknown - Not Present In Master"

                    If ay <> "" Then
                        strSql = "Select * From [AssesseeDocumentManager] Where  PAN =@PAN And ReceiptDate =@ReceiptDate" & _
                                " And MailType ='Others' And AY =@AY"
                    Else
                        strSql = "Select * From [AssesseeDocumentManager] Where  PAN =@PAN And ReceiptDate =@ReceiptDate" & _
                                " And MailType ='Others'"
                    End If

                    cmdupd = New SqlClient.SqlCommand(strSql, cnTPIT)
                    cmdupd.Parameters.AddWithValue("@PAN", AssesseePAN)
                    cmdupd.Parameters.AddWithValue("@ReceiptDate", MailReceiptDate)
                    cmdupd.Parameters.AddWithValue("@AY", ay)
                    rdr = cmdupd.ExecuteReader()
                    If Not rdr.HasRows Then
                        strSql = "Insert into [AssesseeDocumentManager] (AssesseeNo,PAN,Assessee_Name,ReceiptDate,MailType," & _
                                    "MailSubject,MailRemark,AY,AckNo,ReturnDate) Values (" & _
                                    "@AssesseeNo,@PAN,@AssesseeName,@ReceiptDate,'Others',@MailSubject,'',@AY,'','')"
                        cmdAdd = New SqlClient.SqlCommand(strSql, cnTPIT)
                        cmdAdd.Parameters.AddWithValue("@AssesseeNo", AsseseeNo)
                        cmdAdd.Parameters.AddWithValue("@PAN", AssesseePAN)
                        cmdAdd.Parameters.AddWithValue("@AssesseeName", AssesseeName)
                        cmdAdd.Parameters.AddWithValue("@ReceiptDate", MailReceiptDate)
                        cmdAdd.Parameters.AddWithValue("@MailSubject", Subject.ToString)
                        cmdAdd.Parameters.AddWithValue("@AY", ay)
                        cmdAdd.ExecuteNonQuery()


                        strIntimationSing = ""
                        If msg.Attachments.Count > 0 Then
                            If System.IO.Directory.Exists(DBPath & "Document Manager") = False Then
                                System.IO.Directory.CreateDirectory(DBPath & "Document Manager")
                            End If
                            If System.IO.Directory.Exists(DBPath & "Document Manager\Others") = False Then
                                System.IO.Directory.CreateDirectory(DBPath & "Document Manager\Others")
                            End If
                            If System.IO.Directory.Exists(DBPath & "Document Manager\Others\AY-" & ay) = False Then
                                System.IO.Directory.CreateDirectory(DBPath & "Document Manager\Others\AY-" & ay)
                            End If
                            ' Unknown 'Others' documents are stored under a receipt-dated name, so
                            ' each receipt date gives its own file.
                            strFilePath = DBPath & "Document Manager\Others\AY-" & ay & "\" & AsseseeNo.ToString & "-Others-" & AssesseePAN & "-" & MailReceiptDate & ".pdf"
                            If Dir(strFilePath, FileAttribute.Normal) = "" Then

                                Dim attachment As MimeAttachment = msg.Attachments(1)
                                Dim stream2 As MemoryStream = msg.Attachments(1).GetStream()

                                Dim streamWriter2 As FileStream = File.OpenWrite(strFilePath)
                                stream2.WriteTo(streamWriter2)

                                stream2.Close()
                                streamWriter2.Close()
                            End If
                        End If
                    End If
                    rdr.Close()
                    cmdupd = Nothing

                End If
            End If
        End If
        ' Reached after any branch finishes, when no branch matched, or when the message is older
        ' than the cut-off. All three cases end the same way, without a return value.
        Exit Sub

    End Sub

    ''' <summary>
    ''' Makes text usable as part of a file or folder name. Each character that
    ''' Path.GetInvalidFileNameChars reports is replaced by one underscore.
    ''' </summary>
    Private Shared Function ToFileNamePart(value As String) As String
        ' Nothing passes through unchanged, so callers get Nothing back instead of an exception.
        If value Is Nothing Then Return value
        ' Splitting on every invalid character and joining with "_" replaces each one in place.
        ' For example, "AB/CD" becomes "AB_CD", and two invalid characters side by side become two
        ' underscores.
        Return String.Join("_", value.Split(System.IO.Path.GetInvalidFileNameChars()))
    End Function

End Class
