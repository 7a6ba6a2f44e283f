' Fills a Word template with the balance-sheet grid that matches the assessee's status type, saves
' it under the ITRWord folder named after the first assessee row's PAN, and opens it. Each export
' event handler loads its template, fills the named bookmarks, then appends table rows from one of
' three spreadsheet sheets picked by intPANStatusType. Both exports write to the same "_BS.docx"
' path, so the second export replaces the first. A separate edit handler on the depreciation chart
' blocks additions and sale amounts on 45% plant rows for 2020-21.
Imports System
Imports System.Diagnostics
Imports System.Net.Mail
Imports System.Windows.Forms
Imports FarPoint.Win.Spread
Imports Microsoft.Office.Interop
Imports System.Data.SQLite
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win
Imports Syncfusion.DocIO.DLS


Partial Public Class frmBalanceSheet_PL
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds a reduced balance sheet that keeps fixed heading rows plus any row whose amount in
    ''' column 6 is non-zero. For example, a row with amount 0 is skipped, but row index 9 is kept
    ''' even when its amount is 0.
    ''' </summary>
    Private Sub ExportToWordIfAmountGreaterThanZeroToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExportToWordIfAmountGreaterThanZeroToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor
        Dim strSaveAsFileName As Object
        ' Only row 0 of dtAssessee is read, so that row must exist and hold a PAN. Otherwise the
        ' indexer throws before any document is built.
        strSaveAsFileName = Application.StartupPath & "\ITRWord\" & dtAssessee.Rows(0).Item("PAN").ToString & "_BS.docx"

        ' The template path has no extension but is opened as Docx. It must contain the bookmarks
        ' used below and, as its first table, a table with three cells per row.
        Dim doc As WordDocument = New WordDocument(Application.StartupPath & "\Report\BalanceSheetPDF", Syncfusion.DocIO.FormatType.Docx)
        Dim s As BookmarksNavigator = New BookmarksNavigator(doc)
        ' Every piece of inserted text shares this one format object, so all exported text comes
        ' out bold 8-point Arial.
        Dim [char] As WCharacterFormat = New WCharacterFormat(doc)
        [char].Bold = True
        [char].FontSize = 8
        [char].FontName = "Arial"


        s.MoveToBookmark("Name")
        s.InsertText(dtAssessee.Rows(0).Item("AssesseeName").ToString).ApplyCharacterFormat([char])

        s.MoveToBookmark("FY")
        s.InsertText(cboDep2FY.Text).ApplyCharacterFormat([char])

        s.MoveToBookmark("Title")
        ' Takes the first four characters of strAY as the year. For example, "2021-22" gives "31ST
        ' DAY OF MARCH,2021".
        s.InsertText("BALANCE SHEET AS ON 31ST DAY OF MARCH," & Strings.Left(strAY, 4).ToString & " OF THE PROPRIETORY BUSINESS OR PROFESSION ").ApplyCharacterFormat([char])

        s.MoveToBookmark("SchManufacturing")
        s.InsertText("Balance Sheet").ApplyCharacterFormat([char])


        ' x walks the grid rows; y counts the rows written so far and is also the target row index
        ' in the Word table. Row 0 of the table is left as the template has it.
        Dim x As Short
        Dim tbl As IWTable
        Dim y As Short = 0

        ' The status type picks the source sheet: 0 uses sprBalSheetInd_Sheet1, 1 uses
        ' sprBSComp_Sheet1, and any other value uses sprBSFirm_Sheet1. All three cases write to
        ' the same first table.
        Select Case intPANStatusType  '  Business (Manufacturing,Trading)
            Case 0
                tbl = doc.Sections(0).Tables(0)
                For x = 0 To sprBalSheetInd_Sheet1.NonEmptyRowCount - 1
                    ' Val turns a blank or non-numeric cell into 0, so such rows are dropped
                    ' unless their index is in the fixed list. x is a Short and is compared to
                    ' string literals through implicit conversion.
                    If (Val(sprBalSheetInd_Sheet1.Cells(x, 6).Value) <> 0) Or x = "0" Or x = "9" Or x = "22" Or x = "23" Or x = "24" Or x = "30" Or x = "41" Or x = "77" Or x = "81" Or x = "82" Then
                        ' y is raised before the check, so the check always passes and a new row
                        ' is appended for each kept grid row. Row y therefore exists when its
                        ' cells are written.
                        y = y + 1
                        If y > 0 Then
                            tbl.AddRow(True, True)
                        End If
                        ' Fixed rows get a serial number (grid index plus one, e.g. x = 22 gives
                        ' "23") in column 0, with the label built from grid columns 1 to 4.
                        If x = "0" Or x = "9" Or x = "22" Or x = "23" Or x = "24" Or x = "30" Or x = "41" Or x = "77" Or x = "81" Or x = "82" Then
                            Dim para As IWParagraph = tbl(y, 0).AddParagraph()
                            para.AppendText((x + 1).ToString).ApplyCharacterFormat([char])
                            tbl(y, 1).AddParagraph().AppendText(sprBalSheetInd_Sheet1.Cells(x, 1).Text & " " & sprBalSheetInd_Sheet1.Cells(x, 2).Text & " " & sprBalSheetInd_Sheet1.Cells(x, 3).Text & " " & sprBalSheetInd_Sheet1.Cells(x, 4).Text).ApplyCharacterFormat([char])
                            tbl(y, 2).AddParagraph().AppendText(sprBalSheetInd_Sheet1.Cells(x, 6).Text).ApplyCharacterFormat([char])
                        Else
                            ' Other rows leave the serial cell empty and fold grid column 0 into
                            ' the label instead.
                            tbl(y, 1).AddParagraph().AppendText(sprBalSheetInd_Sheet1.Cells(x, 0).Text & " " & sprBalSheetInd_Sheet1.Cells(x, 1).Text & " " & sprBalSheetInd_Sheet1.Cells(x, 2).Text & " " & sprBalSheetInd_Sheet1.Cells(x, 3).Text & " " & sprBalSheetInd_Sheet1.Cells(x, 4).Text).ApplyCharacterFormat([char])
                            tbl(y, 2).AddParagraph().AppendText(sprBalSheetInd_Sheet1.Cells(x, 6).Text).ApplyCharacterFormat([char])
                        End If

                    End If
                Next

            ' Works like case 0 but uses the company sheet and its own fixed row indices.
            Case 1
                tbl = doc.Sections(0).Tables(0)
                For x = 0 To sprBSComp_Sheet1.NonEmptyRowCount - 1
                    ' Rows 0, 1, 19, 23, 53 and 92 are always kept; any other row is kept only
                    ' when its column 6 amount is non-zero.
                    If (Val(sprBSComp_Sheet1.Cells(x, 6).Value) <> 0) Or x = "0" Or x = "1" Or x = "19" Or x = "23" Or x = "53" Or x = "92" Then
                        y = y + 1
                        If y > 0 Then
                            tbl.AddRow(True, True)
                        End If

                        If x = "0" Or x = "1" Or x = "19" Or x = "23" Or x = "53" Or x = "92" Then
                            Dim para As IWParagraph = tbl(y, 0).AddParagraph()
                            para.AppendText((x + 1).ToString).ApplyCharacterFormat([char])
                            tbl(y, 1).AddParagraph().AppendText(sprBSComp_Sheet1.Cells(x, 1).Text & " " & sprBSComp_Sheet1.Cells(x, 2).Text & " " & sprBSComp_Sheet1.Cells(x, 3).Text & " " & sprBSComp_Sheet1.Cells(x, 4).Text).ApplyCharacterFormat([char])
                            tbl(y, 2).AddParagraph().AppendText(sprBSComp_Sheet1.Cells(x, 6).Text).ApplyCharacterFormat([char])

                        Else
                            tbl(y, 1).AddParagraph().AppendText(sprBSComp_Sheet1.Cells(x, 0).Text & " " & sprBSComp_Sheet1.Cells(x, 1).Text & " " & sprBSComp_Sheet1.Cells(x, 2).Text & " " & sprBSComp_Sheet1.Cells(x, 3).Text & " " & sprBSComp_Sheet1.Cells(x, 4).Text).ApplyCharacterFormat([char])
                            tbl(y, 2).AddParagraph().AppendText(sprBSComp_Sheet1.Cells(x, 6).Text).ApplyCharacterFormat([char])
                        End If
                    End If
                Next

            ' Any status type other than 0 or 1 falls here and uses the firm sheet.
            Case Else
                tbl = doc.Sections(0).Tables(0)
                For x = 0 To sprBSFirm_Sheet1.NonEmptyRowCount - 1
                    ' Only rows 0, 34 and 122 are forced in; all other firm rows depend on a
                    ' non-zero column 6 amount.
                    If (Val(sprBSFirm_Sheet1.Cells(x, 6).Value) <> 0) Or x = "0" Or x = "34" Or x = "122" Then
                        y = y + 1
                        If y > 0 Then
                            tbl.AddRow(True, True)
                        End If

                        If x = "0" Or x = "34" Or x = "122" Then
                            Dim para As IWParagraph = tbl(y, 0).AddParagraph()
                            para.AppendText((x + 1).ToString).ApplyCharacterFormat([char])
                            tbl(y, 1).AddParagraph().AppendText(sprBSFirm_Sheet1.Cells(x, 1).Text & " " & sprBSFirm_Sheet1.Cells(x, 2).Text & " " & sprBSFirm_Sheet1.Cells(x, 3).Text & " " & sprBSFirm_Sheet1.Cells(x, 4).Text).ApplyCharacterFormat([char])
                            tbl(y, 2).AddParagraph().AppendText(sprBSFirm_Sheet1.Cells(x, 6).Text).ApplyCharacterFormat([char])


                        Else
                            tbl(y, 1).AddParagraph().AppendText(sprBSFirm_Sheet1.Cells(x, 0).Text & " " & sprBSFirm_Sheet1.Cells(x, 1).Text & " " & sprBSFirm_Sheet1.Cells(x, 2).Text & " " & sprBSFirm_Sheet1.Cells(x, 3).Text & " " & sprBSFirm_Sheet1.Cells(x, 4).Text).ApplyCharacterFormat([char])
                            tbl(y, 2).AddParagraph().AppendText(sprBSFirm_Sheet1.Cells(x, 6).Text).ApplyCharacterFormat([char])

                        End If
                    End If
                Next
        End Select

        ' Saving overwrites any earlier file at this path. Process.Start then opens the saved file
        ' with the program associated with .docx.
        doc.Save(strSaveAsFileName)
        Process.Start(strSaveAsFileName)
        Me.Cursor = Cursors.Default

        Exit Sub

    End Sub

    ''' <summary>
    ''' Exports every non-empty grid row without filtering, in four columns: serial, label, grid
    ''' column 6 and grid column 7. It uses a template with a different table layout.
    ''' </summary>
    Private Sub ExportToWordIncludePreviousYearToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExportToWordIncludePreviousYearToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor
        Dim strFileName As Object
        Dim strSaveAsFileName As Object
        strFileName = Application.StartupPath & "\Report\BalanceSheetPDFNew"
        strSaveAsFileName = Application.StartupPath & "\ITRWord\" & dtAssessee.Rows(0).Item("PAN").ToString & "_BS.docx"

        ' This template's first table must already have a header row and one data row, because the
        ' loop below writes the first grid row without adding a row.
        Dim doc As WordDocument = New WordDocument(Application.StartupPath & "\Report\BalanceSheetPDFNew", Syncfusion.DocIO.FormatType.Docx)
        Dim s As BookmarksNavigator = New BookmarksNavigator(doc)
        Dim [char] As WCharacterFormat = New WCharacterFormat(doc)
        [char].Bold = True
        [char].FontSize = 8
        [char].FontName = "Arial"


        s.MoveToBookmark("Name")
        s.InsertText(dtAssessee.Rows(0).Item("AssesseeName").ToString).ApplyCharacterFormat([char])

        s.MoveToBookmark("FY")
        ' The financial year comes from strFY here, not from the combo box used by the other
        ' export.
        s.InsertText(strFY).ApplyCharacterFormat([char])

        s.MoveToBookmark("Title")
        s.InsertText("BALANCE SHEET").ApplyCharacterFormat([char])

        s.MoveToBookmark("SchBalanceSheet")
        s.InsertText("Balance Sheet").ApplyCharacterFormat([char])

        ' In this method y always equals x + 1, so grid row x lands in table row x + 1.
        Dim x, y As Long
        Dim tbl As IWTable
        If intPANStatusType = 0 Then  '  Business (Manufacturing,Trading)
            y = 0
            tbl = doc.Sections(0).Tables(0)
            For x = 0 To sprBalSheetInd_Sheet1.NonEmptyRowCount - 1
                y = x + 1
                ' A row is added only from the second grid row on. For example, 3 grid rows add 2
                ' table rows, and rows 1 to 3 are filled.
                If x > 0 Then
                    tbl.AddRow(True, True)
                End If
                tbl(y, 0).AddParagraph().AppendText((x + 1).ToString).ApplyCharacterFormat([char])
                tbl(y, 1).AddParagraph().AppendText(sprBalSheetInd_Sheet1.Cells(x, 1).Text & " " & sprBalSheetInd_Sheet1.Cells(x, 2).Text & " " & sprBalSheetInd_Sheet1.Cells(x, 3).Text & " " & sprBalSheetInd_Sheet1.Cells(x, 4).Text).ApplyCharacterFormat([char])
                tbl(y, 2).AddParagraph().AppendText(sprBalSheetInd_Sheet1.Cells(x, 6).Text).ApplyCharacterFormat([char])
                ' Grid column 7 goes into table column 3, which the reduced export never writes.
                tbl(y, 3).AddParagraph().AppendText(sprBalSheetInd_Sheet1.Cells(x, 7).Text).ApplyCharacterFormat([char])
            Next
        ElseIf intPANStatusType = 1 Then  '  Company
            y = 0
            tbl = doc.Sections(0).Tables(0)
            For x = 0 To sprBSComp_Sheet1.NonEmptyRowCount - 1
                y = x + 1
                If x > 0 Then
                    tbl.AddRow(True, True)
                End If
                tbl(y, 0).AddParagraph().AppendText((x + 1).ToString).ApplyCharacterFormat([char])
                tbl(y, 1).AddParagraph().AppendText(sprBSComp_Sheet1.Cells(x, 1).Text & " " & sprBSComp_Sheet1.Cells(x, 2).Text & " " & sprBSComp_Sheet1.Cells(x, 3).Text & " " & sprBSComp_Sheet1.Cells(x, 4).Text).ApplyCharacterFormat([char])
                tbl(y, 2).AddParagraph().AppendText(sprBSComp_Sheet1.Cells(x, 6).Text).ApplyCharacterFormat([char])
                tbl(y, 3).AddParagraph().AppendText(sprBSComp_Sheet1.Cells(x, 7).Text).ApplyCharacterFormat([char])

            Next
        Else
            tbl = doc.Sections(0).Tables(0)
            y = 0
            For x = 0 To sprBSFirm_Sheet1.NonEmptyRowCount - 1
                y = x + 1
                If x > 0 Then
                    tbl.AddRow(True, True)
                End If
                tbl(y, 0).AddParagraph().AppendText((x + 1).ToString).ApplyCharacterFormat([char])
                tbl(y, 1).AddParagraph().AppendText(sprBSFirm_Sheet1.Cells(x, 1).Text & " " & sprBSFirm_Sheet1.Cells(x, 2).Text & " " & sprBSFirm_Sheet1.Cells(x, 3).Text & " " & sprBSFirm_Sheet1.Cells(x, 4).Text).ApplyCharacterFormat([char])
                tbl(y, 2).AddParagraph().AppendText(sprBSFirm_Sheet1.Cells(x, 6).Text).ApplyCharacterFormat([char])
                tbl(y, 3).AddParagraph().AppendText(sprBSFirm_Sheet1.Cells(x, 7).Text).ApplyCharacterFormat([char])

            Next
        End If

        doc.Save(strSaveAsFileName)
        Process.Start(strSaveAsFileName)
        Me.Cursor = Cursors.Default
        Exit Sub

    End Sub

    ''' <summary>
    ''' Runs while a cell of the depreciation chart is being edited, and applies only when strFY is
    ''' exactly "2020-21".
    ''' </summary>
    Private Sub sprDepChart_EditChange(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprDepChart.EditChange
        If strFY = "2020-21" Then
            ' Val returns a Double, and the comparison with "45" converts the string to a number.
            ' A rate cell holding 45 or "45.0" both match.
            If sprDepChart_Sheet1.Cells(e.Row, 0).Text = "Plant & Machinery" And Val(sprDepChart_Sheet1.Cells(e.Row, 2).Value) = "45" Then
                If Val(sprDepChart_Sheet1.Cells(e.Row, 4).Value) > 0 Or Val(sprDepChart_Sheet1.Cells(e.Row, 5).Value) > 0 _
                Or Val(sprDepChart_Sheet1.Cells(e.Row, 7).Value) > 0 Then
                    ShowMessage("If Asset type is Plant & Machinery and Rate 45% then Addition and Sale Consideration not allowed.")
                    ' Only the cell being edited is reset to 0, not necessarily the one that broke
                    ' the rule. For example, editing column 3 on a row whose column 5 already
                    ' exceeds 0 shows the message and clears column 3.
                    sprDepChart_Sheet1.Cells(e.Row, e.Column).Value = 0
                End If
            End If
        End If

    End Sub

End Class
