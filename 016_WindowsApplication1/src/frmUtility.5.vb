' Reads the page loaded in WebBrowser1 and pulls its table rows into two things: two spreadsheet
' grids on frmAssesseeIndex, and acknowledgement PDFs saved to disk. DownLoadAckFile walks the
' rows of tables whose text starts with "PAN" and fetches files through InternetGetFile. Which
' files it fetches, and where it puts them, depends on the blnAckSelected and blnAckAll flags. In
' the single-assessee "Original" case it then calls ReturnFileDetails and the two save routines,
' so the grids are filled from the same loaded document before they are saved. Both routines
' depend on the cell positions in the page's HTML.
Imports System.IO
Imports System.Threading

Partial Public Class frmUtility
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Upserts rows from every HTML table in WebBrowser1 into frmAssesseeIndex's return-details
    ''' grid or audit-report grid. A matching row is rewritten in place, and an unmatched one is
    ''' written at the first empty row, so a page can be scraped again without adding duplicates.
    ''' </summary>
    Private Sub ReturnFileDetails()
        Dim n As Short = 0
        Dim blnFound As Boolean = False
        ' Starts both grids at a fixed size (15 return rows, 10 audit rows). The append branches
        ' below only grow a grid by one row at a time.
        frmAssesseeIndex.sprReturnDetails_Sheet1.RowCount = 15
        frmAssesseeIndex.sprAuditReport_Sheet1.RowCount = 10
        Dim intCtr As Short
        If WebBrowser1.Document.GetElementsByTagName("table") IsNot Nothing Then
            For Each objHTMLTable As HtmlElement In WebBrowser1.Document.GetElementsByTagName("table")
                ' HtmlElement.All returns every descendant, not just direct children. The same
                ' cell-bearing element can therefore be reached through more than one ancestor,
                ' and the key matching below stops that from adding it twice.
                For Each objHTMLRow As HtmlElement In objHTMLTable.All
                    For Each objHTMLDetails As HtmlElement In objHTMLRow.All
                        ' Elements with blank or whitespace-only text carry no data, so they are
                        ' skipped before any child indexing.
                        If Trim(objHTMLDetails.InnerText) = "" Then
                            Continue For
                        End If

                        If objHTMLDetails.InnerText = Nothing Then
                            Continue For
                        End If

                        n = objHTMLDetails.Children.Count
                        ' VB's And is not short-circuiting, so Children.Count is read even when
                        ' CanHaveChildren is False. Only elements with at least seven children are
                        ' treated as data rows.
                        If objHTMLDetails.CanHaveChildren And objHTMLDetails.Children.Count >= 7 Then
                            ' A second child reading "A.Y." marks a header row, not data.
                            If objHTMLDetails.Children(1).InnerText = "A.Y." Then
                                Continue For
                            End If
                            ' Exactly seven children uses one column layout. Eight or more uses
                            ' the layout in the Else branch, which shifts some fields one position
                            ' right.
                            If n = 7 Then
                                ' Rows whose third cell does not start with "ITR" and whose first
                                ' cell trims to exactly 10 characters go to the audit grid. Rows
                                ' starting with "ITR" go to the return grid. Anything else is
                                ' ignored.
                                If Mid(objHTMLDetails.Children(2).InnerText, 1, 3) <> "ITR" And Len(objHTMLDetails.Children(0).InnerText.Trim) = 10 Then
                                    blnFound = False
                                    ' Audit rows are keyed on column 0 (second cell) plus column 3
                                    ' (third cell). There is no Exit For, so every grid row with
                                    ' that key is overwritten, and blnFound records that at least
                                    ' one matched.
                                    For intCtr = 0 To frmAssesseeIndex.sprAuditReport_Sheet1.NonEmptyRowCount - 1
                                        If frmAssesseeIndex.sprAuditReport_Sheet1.Cells(intCtr, 0).Text = Trim(objHTMLDetails.Children(1).InnerText) And _
                                            frmAssesseeIndex.sprAuditReport_Sheet1.Cells(intCtr, 3).Text = Trim(objHTMLDetails.Children(2).InnerText) Then
                                            frmAssesseeIndex.sprAuditReport_Sheet1.Cells(intCtr, 0).Text = Trim(objHTMLDetails.Children(1).InnerText)
                                            frmAssesseeIndex.sprAuditReport_Sheet1.Cells(intCtr, 1).Text = Trim(objHTMLDetails.Children(3).InnerText)
                                            frmAssesseeIndex.sprAuditReport_Sheet1.Cells(intCtr, 2).Text = Trim(objHTMLDetails.Children(4).InnerText)
                                            frmAssesseeIndex.sprAuditReport_Sheet1.Cells(intCtr, 3).Text = Trim(objHTMLDetails.Children(2).InnerText)
                                            frmAssesseeIndex.sprAuditReport_Sheet1.Cells(intCtr, 4).Text = Trim(objHTMLDetails.Children(5).InnerText)
                                            frmAssesseeIndex.sprAuditReport_Sheet1.Cells(intCtr, 5).Text = Trim(objHTMLDetails.Children(6).InnerText)
                                            blnFound = True
                                        End If
                                    Next
                                    If blnFound = False Then
                                        ' The append row index is NonEmptyRowCount. For example,
                                        ' with 3 filled rows intCtr becomes 2 and then 3, so the
                                        ' data goes into the fourth row. The grid only grows when
                                        ' that index is greater than RowCount, and against the
                                        ' initial 10 that is false.
                                        intCtr = frmAssesseeIndex.sprAuditReport_Sheet1.NonEmptyRowCount - 1
                                        intCtr = intCtr + 1
                                        If intCtr > frmAssesseeIndex.sprAuditReport_Sheet1.RowCount Then
                                            frmAssesseeIndex.sprAuditReport_Sheet1.RowCount += 1
                                        End If
                                        frmAssesseeIndex.sprAuditReport_Sheet1.Cells(intCtr, 0).Text = Trim(objHTMLDetails.Children(1).InnerText)
                                        frmAssesseeIndex.sprAuditReport_Sheet1.Cells(intCtr, 1).Text = Trim(objHTMLDetails.Children(3).InnerText)
                                        frmAssesseeIndex.sprAuditReport_Sheet1.Cells(intCtr, 2).Text = Trim(objHTMLDetails.Children(4).InnerText)
                                        frmAssesseeIndex.sprAuditReport_Sheet1.Cells(intCtr, 3).Text = Trim(objHTMLDetails.Children(2).InnerText)
                                        frmAssesseeIndex.sprAuditReport_Sheet1.Cells(intCtr, 4).Text = Trim(objHTMLDetails.Children(5).InnerText)
                                        frmAssesseeIndex.sprAuditReport_Sheet1.Cells(intCtr, 5).Text = Trim(objHTMLDetails.Children(6).InnerText)
                                    End If
                                ElseIf Mid(objHTMLDetails.Children(2).InnerText, 1, 3) = "ITR" Then
                                    blnFound = False
                                    For intCtr = 0 To frmAssesseeIndex.sprReturnDetails_Sheet1.NonEmptyRowCount - 1
                                        If Trim(objHTMLDetails.Children(1).InnerText) = frmAssesseeIndex.sprReturnDetails_Sheet1.Cells(intCtr, 0).Text And _
                                            Trim(objHTMLDetails.Children(4).InnerText) = frmAssesseeIndex.sprReturnDetails_Sheet1.Cells(intCtr, 3).Text Then
                                            frmAssesseeIndex.sprReturnDetails_Sheet1.Cells(intCtr, 0).Text = Trim(objHTMLDetails.Children(1).InnerText)
                                            frmAssesseeIndex.sprReturnDetails_Sheet1.Cells(intCtr, 1).Text = Trim(objHTMLDetails.Children(3).InnerText)
                                            frmAssesseeIndex.sprReturnDetails_Sheet1.Cells(intCtr, 2).Text = Trim(objHTMLDetails.Children(2).InnerText)
                                            frmAssesseeIndex.sprReturnDetails_Sheet1.Cells(intCtr, 3).Text = Trim(objHTMLDetails.Children(4).InnerText)
                                            frmAssesseeIndex.sprReturnDetails_Sheet1.Cells(intCtr, 4).Text = Trim(objHTMLDetails.Children(5).InnerText)
                                            frmAssesseeIndex.sprReturnDetails_Sheet1.Cells(intCtr, 5).Text = Trim(objHTMLDetails.Children(6).InnerText)
                                            blnFound = True
                                            ' This seven-cell return branch stops at the first
                                            ' matching grid row. The other three upsert loops keep
                                            ' scanning.
                                            Exit For
                                        End If
                                    Next
                                    If blnFound = False Then
                                        intCtr = frmAssesseeIndex.sprReturnDetails_Sheet1.NonEmptyRowCount - 1
                                        intCtr = intCtr + 1
                                        If intCtr > frmAssesseeIndex.sprReturnDetails_Sheet1.RowCount Then
                                            frmAssesseeIndex.sprReturnDetails_Sheet1.RowCount += 1
                                        End If
                                        frmAssesseeIndex.sprReturnDetails_Sheet1.Cells(intCtr, 0).Text = Trim(objHTMLDetails.Children(1).InnerText)
                                        frmAssesseeIndex.sprReturnDetails_Sheet1.Cells(intCtr, 1).Text = Trim(objHTMLDetails.Children(3).InnerText)
                                        frmAssesseeIndex.sprReturnDetails_Sheet1.Cells(intCtr, 2).Text = Trim(objHTMLDetails.Children(2).InnerText)
                                        frmAssesseeIndex.sprReturnDetails_Sheet1.Cells(intCtr, 3).Text = Trim(objHTMLDetails.Children(4).InnerText)
                                        frmAssesseeIndex.sprReturnDetails_Sheet1.Cells(intCtr, 4).Text = Trim(objHTMLDetails.Children(5).InnerText)
                                        frmAssesseeIndex.sprReturnDetails_Sheet1.Cells(intCtr, 5).Text = Trim(objHTMLDetails.Children(6).InnerText)
                                    End If
                                End If
                            Else
                                ' Wider rows use the same audit/ITR test but read different
                                ' children. Audit columns 1, 2, 4 and 5 take the sixth, fourth,
                                ' seventh and eighth cells, and the fifth cell is not copied.
                                If Mid(objHTMLDetails.Children(2).InnerText, 1, 3) <> "ITR" And Len(objHTMLDetails.Children(0).InnerText.Trim) = 10 Then
                                    blnFound = False
                                    For intCtr = 0 To frmAssesseeIndex.sprAuditReport_Sheet1.NonEmptyRowCount - 1
                                        If frmAssesseeIndex.sprAuditReport_Sheet1.Cells(intCtr, 0).Text = Trim(objHTMLDetails.Children(1).InnerText) And _
                                            frmAssesseeIndex.sprAuditReport_Sheet1.Cells(intCtr, 3).Text = Trim(objHTMLDetails.Children(2).InnerText) Then
                                            frmAssesseeIndex.sprAuditReport_Sheet1.Cells(intCtr, 0).Text = Trim(objHTMLDetails.Children(1).InnerText)
                                            frmAssesseeIndex.sprAuditReport_Sheet1.Cells(intCtr, 1).Text = Trim(objHTMLDetails.Children(5).InnerText)
                                            frmAssesseeIndex.sprAuditReport_Sheet1.Cells(intCtr, 2).Text = Trim(objHTMLDetails.Children(3).InnerText)
                                            frmAssesseeIndex.sprAuditReport_Sheet1.Cells(intCtr, 3).Text = Trim(objHTMLDetails.Children(2).InnerText)
                                            frmAssesseeIndex.sprAuditReport_Sheet1.Cells(intCtr, 4).Text = Trim(objHTMLDetails.Children(6).InnerText)
                                            frmAssesseeIndex.sprAuditReport_Sheet1.Cells(intCtr, 5).Text = Trim(objHTMLDetails.Children(7).InnerText)
                                            blnFound = True
                                        End If
                                    Next
                                    ' The append logic is the same as the seven-cell audit case,
                                    ' with the wider layout's cell mapping.
                                    If blnFound = False Then
                                        intCtr = frmAssesseeIndex.sprAuditReport_Sheet1.NonEmptyRowCount - 1
                                        intCtr = intCtr + 1
                                        If intCtr > frmAssesseeIndex.sprAuditReport_Sheet1.RowCount Then
                                            frmAssesseeIndex.sprAuditReport_Sheet1.RowCount += 1
                                        End If
                                        frmAssesseeIndex.sprAuditReport_Sheet1.Cells(intCtr, 0).Text = Trim(objHTMLDetails.Children(1).InnerText)
                                        frmAssesseeIndex.sprAuditReport_Sheet1.Cells(intCtr, 1).Text = Trim(objHTMLDetails.Children(5).InnerText)
                                        frmAssesseeIndex.sprAuditReport_Sheet1.Cells(intCtr, 2).Text = Trim(objHTMLDetails.Children(3).InnerText)
                                        frmAssesseeIndex.sprAuditReport_Sheet1.Cells(intCtr, 3).Text = Trim(objHTMLDetails.Children(2).InnerText)
                                        frmAssesseeIndex.sprAuditReport_Sheet1.Cells(intCtr, 4).Text = Trim(objHTMLDetails.Children(6).InnerText)
                                        frmAssesseeIndex.sprAuditReport_Sheet1.Cells(intCtr, 5).Text = Trim(objHTMLDetails.Children(7).InnerText)
                                    End If
                                ElseIf Mid(objHTMLDetails.Children(2).InnerText, 1, 3) = "ITR" Then
                                    blnFound = False
                                    ' Wide-layout return rows use the same key as the seven-cell
                                    ' case (second and fifth cells). Columns 4 and 5 come from the
                                    ' seventh and eighth cells, so the sixth cell is dropped.
                                    For intCtr = 0 To frmAssesseeIndex.sprReturnDetails_Sheet1.NonEmptyRowCount - 1
                                        If frmAssesseeIndex.sprReturnDetails_Sheet1.Cells(intCtr, 0).Text = Trim(objHTMLDetails.Children(1).InnerText) And _
                                            frmAssesseeIndex.sprReturnDetails_Sheet1.Cells(intCtr, 3).Text = Trim(objHTMLDetails.Children(4).InnerText) Then
                                            frmAssesseeIndex.sprReturnDetails_Sheet1.Cells(intCtr, 0).Text = Trim(objHTMLDetails.Children(1).InnerText)
                                            frmAssesseeIndex.sprReturnDetails_Sheet1.Cells(intCtr, 1).Text = Trim(objHTMLDetails.Children(3).InnerText)
                                            frmAssesseeIndex.sprReturnDetails_Sheet1.Cells(intCtr, 2).Text = Trim(objHTMLDetails.Children(2).InnerText)
                                            frmAssesseeIndex.sprReturnDetails_Sheet1.Cells(intCtr, 3).Text = Trim(objHTMLDetails.Children(4).InnerText)
                                            frmAssesseeIndex.sprReturnDetails_Sheet1.Cells(intCtr, 4).Text = Trim(objHTMLDetails.Children(6).InnerText)
                                            frmAssesseeIndex.sprReturnDetails_Sheet1.Cells(intCtr, 5).Text = Trim(objHTMLDetails.Children(7).InnerText)
                                            blnFound = True
                                        End If
                                    Next
                                    ' The append index is again NonEmptyRowCount, the first row
                                    ' after the filled ones.
                                    If blnFound = False Then
                                        intCtr = frmAssesseeIndex.sprReturnDetails_Sheet1.NonEmptyRowCount - 1
                                        intCtr = intCtr + 1
                                        If intCtr > frmAssesseeIndex.sprReturnDetails_Sheet1.RowCount Then
                                            frmAssesseeIndex.sprReturnDetails_Sheet1.RowCount += 1
                                        End If
                                        frmAssesseeIndex.sprReturnDetails_Sheet1.Cells(intCtr, 0).Text = Trim(objHTMLDetails.Children(1).InnerText)
                                        frmAssesseeIndex.sprReturnDetails_Sheet1.Cells(intCtr, 1).Text = Trim(objHTMLDetails.Children(3).InnerText)
                                        frmAssesseeIndex.sprReturnDetails_Sheet1.Cells(intCtr, 2).Text = Trim(objHTMLDetails.Children(2).InnerText)
                                        frmAssesseeIndex.sprReturnDetails_Sheet1.Cells(intCtr, 3).Text = Trim(objHTMLDetails.Children(4).InnerText)
                                        frmAssesseeIndex.sprReturnDetails_Sheet1.Cells(intCtr, 4).Text = Trim(objHTMLDetails.Children(6).InnerText)
                                        frmAssesseeIndex.sprReturnDetails_Sheet1.Cells(intCtr, 5).Text = Trim(objHTMLDetails.Children(7).InnerText)
                                    End If
                                End If
                            End If
                        End If
                    Next
                Next
            Next
        End If
        ' Calls frmAssesseeIndex's change handler directly, with no sender or event arguments, so
        ' whatever it does runs over the freshly filled return grid.
        frmAssesseeIndex.sprReturnDetails_Change(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Downloads acknowledgement PDFs for rows of the listing table on the current page. With
    ''' blnAckSelected it handles only the row for strAY whose status matches strDownloadACK, and
    ''' saves into the shared folder. Otherwise it saves an acknowledgement and a full-form PDF for
    ''' every data row into the folder chosen under blnAckAll.
    ''' </summary>
    Private Sub DownLoadAckFile()
        ' Any runtime error, including the URL split or a missing child cell, jumps to ErrHandler,
        ' which logs and reports it. The rest of the rows are abandoned.
        On Error GoTo ErrHandler
        Dim shtColumn As Short = 0
        Dim intRowCount As Integer = 0
        Dim intOldRowCount As Integer = 0
        Dim intStopCount As Integer = 0
        Dim strSessionID As String
        Dim strFolderPath As String
        Dim strFilePath As String
        Dim strPDFPath As String
        Dim strAckUrl As String
        Dim strAckNo As String
        Dim StrAckPath As String
        Dim strARN As String
        Dim strServicePath As String
        ' strFilePath is only assigned here. The bulk branch at the end builds its paths from it,
        ' so that branch relies on blnAckAll having been True.
        If blnAckAll = True Then
            strServicePath = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
            ' The desktop subfolder is named from frmQuickLinks.gpb1.Text and is created when it
            ' does not already exist.
            If Directory.Exists(strServicePath & "\" & frmQuickLinks.gpb1.Text) = False Then
                Directory.CreateDirectory(strServicePath & "\" & frmQuickLinks.gpb1.Text)
            End If
            strFilePath = Trim(strServicePath & "\" & frmQuickLinks.gpb1.Text)
        End If

        If WebBrowser1.Document.GetElementsByTagName("table") IsNot Nothing Then
            For Each objHTMLTable As HtmlElement In WebBrowser1.Document.GetElementsByTagName("table")
                ' Only tables whose trimmed text begins with "PAN" are treated as the listing.
                ' Their tr elements are walked, rather than all descendants.
                If objHTMLTable.InnerText.Trim.StartsWith("PAN") Then
                    For Each objHTMLRow As HtmlElement In objHTMLTable.GetElementsByTagName("tr")
                        ' The session ID is re-read from the page's sessionId element for every
                        ' row. It is used in the Revised and bulk download URLs.
                        strSessionID = WebBrowser1.Document.GetElementById("sessionId").GetAttribute("value")
                        If objHTMLRow.Children.Count > 2 Then
                            ' Rows with three or more cells are processed, except those with an
                            ' empty second cell or the "A.Y." header.
                            If objHTMLRow.Children(1).InnerText = "" Or objHTMLRow.Children(1).InnerText = "A.Y." Then Continue For
                            strARN = Trim(objHTMLRow.Children(5).InnerText)
                            ' When the sixth cell holds a 15-character value, that cell is also
                            ' the acknowledgement column (5). Otherwise the value is taken from
                            ' the seventh cell (6). strARN itself always stays the sixth cell's
                            ' text.
                            If strARN.Length = 15 Then
                                shtColumn = 5
                            Else
                                shtColumn = 6
                            End If
                            If blnAckSelected = True Then
                                If dtOption.Rows.Count > 0 Then
                                    ' The SharedFolder option is looked up in dtOption and
                                    ' overwrites the shared field strSharedFolderPath. When no
                                    ' such row exists, the previous value of that field is kept.
                                    If dtOption.Select("KeyName = 'SharedFolder'").Length > 0 Then
                                        strSharedFolderPath = dtOption.Select("KeyName = 'SharedFolder'")(0)("KeyValue")
                                    End If
                                End If
                                strFolderPath = strSharedFolderPath & "\e-Return Ack\"
                                ' The Original branch needs the year cell to equal strAY, the
                                ' fifth cell to read "Original", and the fourth cell not to be
                                ' "Form 3CB" or "Form 3CA". A download also requires
                                ' strDownloadACK to request "Original".
                                If Trim(objHTMLRow.Children(1).InnerText) = strAY And Trim(objHTMLRow.Children(4).InnerText) = "Original" And Trim(objHTMLRow.Children(3).InnerText) <> "Form 3CB" And Trim(objHTMLRow.Children(3).InnerText) <> "Form 3CA" Then
                                    If strDownloadACK = "Original" Then
                                        strAckNo = Trim(objHTMLRow.Children(1).InnerText)
                                        StrAckPath = Trim(objHTMLRow.Children(shtColumn).InnerText)
                                        TextBox1.Text = WebBrowser1.Url.ToString()
                                        ' Takes the first query parameter of the current browser
                                        ' URL (the text between "?" and the first "&") and reuses
                                        ' it in the acknowledgement URL. If the URL has no query,
                                        ' indexing (1) raises an error that goes to ErrHandler.
                                        Dim uriString As String = WebBrowser1.Url.ToString().Split("?"c)(1)
                                        uriString = uriString.Split("&"c)(0)
                                        strAckUrl = "https://portal.incometaxindiaefiling.gov.in/e-Filing/MyAccount/ViewMyDetails.html?" & uriString & "&ackNumber=" & StrAckPath & ""
                                        DeleteUrlCacheEntry(strAckUrl)
                                        ' The raw download is written as "PAN-AY.pdf" in the
                                        ' e-Return Ack folder. It is only a source for the helper
                                        ' below and is deleted afterwards.
                                        strPDFPath = strFolderPath & frmAssesseeIndex.txtPAN.Text.ToString() & "-" & strAY.ToString & ".pdf"
                                        InternetGetFile(strAckUrl, strPDFPath, False)
                                        Dim strDOB As String = frmAssesseeIndex.txtPANDOB.Text
                                        Dim strSrcPDF As String = strPDFPath
                                        Dim strDestPDF As String = Trim(strFolderPath & intAssesseeNo.ToString & " " & strAY.ToString & " " & frmAssesseeIndex.txtFileNo.Text.ToString) + ".pdf"
                                        ' Runs an external helper from the startup folder. It gets
                                        ' the downloaded file, the target name "assessee-number AY
                                        ' file-number.pdf", the word decrypt, the date-of-birth
                                        ' text and a fixed numeric argument. With Wait set to
                                        ' False, Shell returns without waiting for the helper.
                                        Shell(Application.StartupPath & "\TPPDFNew.exe """ & strSrcPDF & """ """ & strDestPDF & """ decrypt """ & strDOB & """ 10100000 """, AppWinStyle.MinimizedFocus, False, -1)
                                        ' The single three-second pause only happens if the target
                                        ' file is not there yet. Nothing is checked again after
                                        ' the pause.
                                        If File.Exists(strDestPDF) = False Then Call Thread.Sleep(3000)
                                        ' Deletes the intermediate download so that only the
                                        ' renamed output stays in the folder.
                                        File.Delete(strSrcPDF)
                                        lblClose.Visible = True
                                        ' Refreshes both grids from the same loaded page, then
                                        ' saves the audit details and the return details, in that
                                        ' order. This only happens for the Original download.
                                        Call ReturnFileDetails()
                                        frmAssesseeIndex.SaveAuditDetails()
                                        Dim objReturnFileDetails As New clsReturnFileDetails
                                        objReturnFileDetails.SaveReturnDetails()
                                    End If
                                ElseIf Trim(objHTMLRow.Children(1).InnerText) = strAY And Trim(objHTMLRow.Children(4).InnerText) = "Revised" Then
                                    If strDownloadACK = "Revised" Then
                                        strAckNo = Trim(objHTMLRow.Children(1).InnerText)
                                        StrAckPath = Trim(objHTMLRow.Children(shtColumn).InnerText)

                                        ' The Revised URL carries the session ID read from the
                                        ' page, not the parameter copied from the browser URL.
                                        strAckUrl = "https://portal.incometaxindiaefiling.gov.in/e-Filing/MyAccount/ViewMyDetails.html?ID=" & strSessionID & "&ackNumber=" & StrAckPath & ""
                                        DeleteUrlCacheEntry(strAckUrl)
                                        strPDFPath = strFolderPath & frmAssesseeIndex.txtPAN.Text.ToString() & "-" & strAY.ToString & ".pdf"
                                        InternetGetFile(strAckUrl, strPDFPath, False)
                                        Dim strDOB As String = frmAssesseeIndex.txtPANDOB.Text
                                        Dim strSrcPDF As String = strPDFPath
                                        Dim strDestPDF As String
                                        ' The output name gets a " Revised" suffix, so it sits
                                        ' beside the Original file without overwriting it.
                                        strDestPDF = Trim(strFolderPath & intAssesseeNo.ToString & " " & strAY.ToString & " " & frmAssesseeIndex.txtFileNo.Text.ToString) + " Revised.pdf"
                                        Shell(Application.StartupPath & "\TPPDFNew.exe """ & strSrcPDF & """ """ & strDestPDF & """ decrypt """ & strDOB & """ 10100000 """, AppWinStyle.MinimizedFocus, False, -1)
                                        If File.Exists(strDestPDF) = False Then Call Thread.Sleep(3000)
                                        File.Delete(strSrcPDF)
                                        lblClose.Visible = True
                                    End If
                                End If
                            Else
                                ' Without blnAckSelected, every data row is downloaded. The second
                                ' cell's text becomes part of each file name, and the column
                                ' picked above supplies the acknowledgement value.
                                strAckNo = Trim(objHTMLRow.Children(1).InnerText)
                                StrAckPath = Trim(objHTMLRow.Children(shtColumn).InnerText)

                                strAckUrl = "https://portal.incometaxindiaefiling.gov.in/e-Filing/MyAccount/ViewMyDetails.html?ID=" & strSessionID & "&ackNumber=" & StrAckPath & ""
                                DeleteUrlCacheEntry(strAckUrl)
                                ' The first file is the acknowledgement, saved as "PAN-<second
                                ' cell> Ack.pdf" under strFilePath, using the PAN from
                                ' frmQuickLinks rather than frmAssesseeIndex.
                                strPDFPath = strFilePath & "\" & frmQuickLinks.txtPAN.Text.ToString() & "-" & strAckNo.ToString & " Ack.pdf"
                                InternetGetFile(strAckUrl, strPDFPath, False)
                                DeleteUrlCacheEntry(strAckUrl)

                                strPDFPath = strFilePath & "\" & frmQuickLinks.txtPAN.Text.ToString() & "-" & strAckNo.ToString & " ITR.pdf"
                                ' The second file is the complete form. It is requested with
                                ' strARN (the sixth cell) as ackNumber, unlike the acknowledgement
                                ' request, which uses the column chosen by the length test.
                                strAckUrl = "https://portal.incometaxindiaefiling.gov.in/e-Filing/MyAccount/DownloadCompleteForm.html?ID=" & strSessionID & "&ackNumber=" & strARN & ""
                                InternetGetFile(strAckUrl, strPDFPath, False)
                                ' Pauses one second after each full-form download before clearing
                                ' its cache entry and moving to the next row.
                                System.Threading.Thread.Sleep(1000)
                                DeleteUrlCacheEntry(strAckUrl)
                                lblClose.Visible = True
                            End If
                        End If
                    Next
                End If
            Next
        End If
        ' Exit Sub keeps normal completion from falling through into the error handler.
        Exit Sub
ErrHandler:
        ' Errors are logged under a fixed "frmUtility - DownLoadAckFile" label and then reported.
        ' The routine ends without retrying.
        Call ClsError.LogError("frmUtility - DownLoadAckFile")
        Call ClsError.ReportErrors()
    End Sub
End Class
