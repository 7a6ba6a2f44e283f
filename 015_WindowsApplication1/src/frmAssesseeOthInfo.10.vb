' Fills Word report templates for the assessee form with Syncfusion DocIO. Bookmarks receive
' single values from the assessee data table, the assessment year and text boxes. Rows from
' FarPoint Spread grids are copied into template tables chosen by position. The preview click
' handler loads the template, builds the character formats and passes the document to WordFSITR.
' It then saves the result under a name built from the PAN and year, and either opens it or hands
' it to PDF conversion. Both fill routines read the first row of dtAssessee and depend on the
' template's bookmark names and table order.
Imports CrystalDecisions.Shared
Imports Syncfusion.DocIO
Imports Syncfusion.DocIO.DLS
Imports WindowsApplication1.BriteRexMain
Imports FarPoint.Win.Spread

Partial Public Class frmAssesseeOthInfo
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes the header bookmarks, the immovable-asset and AOP grid rows, and the liability
    ''' schedule figures into an already loaded document.
    ''' </summary>
    Private Sub WordAL(ByRef bookmarkNavigator As BookmarksNavigator, ByRef characterformat As WCharacterFormat, ByRef document As WordDocument)
        ' Any runtime error, such as an absent bookmark, a table index past the document's tables
        ' or an empty dtAssessee, skips to the next statement, so the output can be incomplete
        ' without the method failing.
        On Error Resume Next
        'Bookmark of Select Document
        Dim cells As Integer, i As Integer

        'Assessee Detail
        bookmarkNavigator.MoveToBookmark("Name")
        bookmarkNavigator.InsertText(dtAssessee.Rows(0).Item("AssesseeName").ToString).ApplyCharacterFormat(characterformat)
        bookmarkNavigator.MoveToBookmark("PAN")
        bookmarkNavigator.InsertText(dtAssessee.Rows(0).Item("PAN").ToString).ApplyCharacterFormat(characterformat)
        bookmarkNavigator.MoveToBookmark("AY")
        bookmarkNavigator.InsertText(BriteRexMain.strAY.ToString()).ApplyCharacterFormat(characterformat)

        ' In the template's third table (index 2), rows 0–2 are left untouched and grid row i
        ' lands in table row i+3. A row is added on every pass except the last, so the row needed
        ' next already exists. With 3 grid rows, rows 4 and 5 are added at i=0 and i=1, and rows
        ' 3, 4 and 5 are filled.
        For i = 0 To sprImmovableAsset_Sheet1.NonEmptyRowCount - 1
            cells = i + 3
            Dim Atable As IWTable
            Atable = document.Sections(0).Tables(2)
            If i < sprImmovableAsset_Sheet1.NonEmptyRowCount - 1 Then
                Atable.AddRow(True, True)
            End If
            ' Column 0 gets a 1-based serial number, and each value is appended as a new paragraph
            ' in its cell.
            CType(Atable(cells, 0), WTableCell).AddParagraph.AppendText((i + 1).ToString).ApplyCharacterFormat(characterformat)
            CType(Atable(cells, 1), WTableCell).AddParagraph.AppendText(sprImmovableAsset_Sheet1.Cells(i, 0).Text).ApplyCharacterFormat(characterformat)
            ' Grid columns 1 to 7 are joined with ", " into one cell, and empty grid cells still
            ' leave their separators, giving text like ", , ".
            CType(Atable(cells, 2), WTableCell).AddParagraph.AppendText(sprImmovableAsset_Sheet1.Cells(i, 1).Text & ", " & sprImmovableAsset_Sheet1.Cells(i, 2).Text & ", " & sprImmovableAsset_Sheet1.Cells(i, 3).Text & ", " & sprImmovableAsset_Sheet1.Cells(i, 4).Text & ", " & sprImmovableAsset_Sheet1.Cells(i, 5).Text & ", " & sprImmovableAsset_Sheet1.Cells(i, 6).Text & ", " & sprImmovableAsset_Sheet1.Cells(i, 7).Text).ApplyCharacterFormat(characterformat)
            CType(Atable(cells, 3), WTableCell).AddParagraph.AppendText(sprImmovableAsset_Sheet1.Cells(i, 8).Text).ApplyCharacterFormat(characterformat)
            CType(Atable(cells, 4), WTableCell).AddParagraph.AppendText(sprImmovableAsset_Sheet1.Cells(i, 9).Text).ApplyCharacterFormat(characterformat)
        Next

        ' The same row scheme fills the fourth table (index 3) from the AOP grid, again starting
        ' at table row 3.
        For i = 0 To sprAOPDetails_Sheet1.NonEmptyRowCount - 1
            cells = i + 3
            Dim ATable As IWTable
            ATable = document.Sections(0).Tables(3)
            If i < sprAOPDetails_Sheet1.NonEmptyRowCount - 1 Then
                ATable.AddRow(True, True)
            End If
            CType(ATable(cells, 0), WTableCell).AddParagraph.AppendText((i + 1).ToString).ApplyCharacterFormat(characterformat)
            CType(ATable(cells, 1), WTableCell).AddParagraph.AppendText(sprAOPDetails_Sheet1.Cells(i, 0).Text).ApplyCharacterFormat(characterformat)
            ' Grid columns 2 to 9 are joined, some with "," and some with ", ". Grid column 1 goes
            ' to table column 3 and column 10 to table column 4, so the table order differs from
            ' the grid order.
            CType(ATable(cells, 2), WTableCell).AddParagraph.AppendText(sprAOPDetails_Sheet1.Cells(i, 2).Text & ", " & sprAOPDetails_Sheet1.Cells(i, 3).Text & ", " & sprAOPDetails_Sheet1.Cells(i, 4).Text & ", " & sprAOPDetails_Sheet1.Cells(i, 5).Text & "," & sprAOPDetails_Sheet1.Cells(i, 6).Text & ", " & sprAOPDetails_Sheet1.Cells(i, 7).Text & "," & sprAOPDetails_Sheet1.Cells(i, 8).Text & ", " & sprAOPDetails_Sheet1.Cells(i, 9).Text).ApplyCharacterFormat(characterformat)
            CType(ATable(cells, 3), WTableCell).AddParagraph.AppendText(sprAOPDetails_Sheet1.Cells(i, 1).Text).ApplyCharacterFormat(characterformat)
            CType(ATable(cells, 4), WTableCell).AddParagraph.AppendText(sprAOPDetails_Sheet1.Cells(i, 10).Text).ApplyCharacterFormat(characterformat)
        Next

        ' Schedule values come from column 1 of fixed sheet rows 1, 2, 3 and 5 to 9. Sheet row 4
        ' is not written to any bookmark.
        bookmarkNavigator.MoveToBookmark("SchALjew")
        bookmarkNavigator.InsertText(sprSchAL17_Sheet1.Cells(1, 1).Text).ApplyCharacterFormat(characterformat)
        bookmarkNavigator.MoveToBookmark("SchALArc")
        bookmarkNavigator.InsertText(sprSchAL17_Sheet1.Cells(2, 1).Text).ApplyCharacterFormat(characterformat)
        bookmarkNavigator.MoveToBookmark("SchALVeh")
        bookmarkNavigator.InsertText(sprSchAL17_Sheet1.Cells(3, 1).Text).ApplyCharacterFormat(characterformat)
        bookmarkNavigator.MoveToBookmark("SchALFAa")
        bookmarkNavigator.InsertText(sprSchAL17_Sheet1.Cells(5, 1).Text).ApplyCharacterFormat(characterformat)
        bookmarkNavigator.MoveToBookmark("SchALFAb")
        bookmarkNavigator.InsertText(sprSchAL17_Sheet1.Cells(6, 1).Text).ApplyCharacterFormat(characterformat)
        bookmarkNavigator.MoveToBookmark("SchALFAc")
        bookmarkNavigator.InsertText(sprSchAL17_Sheet1.Cells(7, 1).Text).ApplyCharacterFormat(characterformat)
        bookmarkNavigator.MoveToBookmark("SchALFAd")
        bookmarkNavigator.InsertText(sprSchAL17_Sheet1.Cells(8, 1).Text).ApplyCharacterFormat(characterformat)
        bookmarkNavigator.MoveToBookmark("SchALFAe")
        bookmarkNavigator.InsertText(sprSchAL17_Sheet1.Cells(9, 1).Text).ApplyCharacterFormat(characterformat)
        bookmarkNavigator.MoveToBookmark("SchALDTot")
        ' The total bookmark takes the text box value as shown and is not summed from the figures
        ' above.
        bookmarkNavigator.InsertText(txtLiability17.Text).ApplyCharacterFormat(characterformat)

    End Sub
    Private Sub picFSITRPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picFSITRPreview.Click
        Me.Cursor = Cursors.WaitCursor
        ' The template path has no extension, and the format is given explicitly as Docx.
        Dim reportFileName As String = Application.StartupPath & "\Report\FSITRReport"
        Dim document As WordDocument
        document = New Syncfusion.DocIO.DLS.WordDocument(reportFileName, Syncfusion.DocIO.FormatType.Docx)
        Dim bookmarkNavigator As BookmarksNavigator = New BookmarksNavigator(document)
        ' Both formats use 9-point Times New Roman and differ only in bold. The fill routine
        ' receives the bold one, so every inserted value is bold.
        Dim boldFormat As WCharacterFormat = New WCharacterFormat(document)
        Dim regularFormat As WCharacterFormat = New WCharacterFormat(document)
        boldFormat.Bold = True
        boldFormat.FontSize = 9
        boldFormat.FontName = "Times New Roman"
        regularFormat.Bold = False
        regularFormat.FontSize = 9
        regularFormat.FontName = "Times New Roman"
        WordFSITR(bookmarkNavigator, boldFormat, document)

        ' The output name is the PAN followed by "FSITRReport AY " and the assessment year. The
        ' same base name is rebuilt in both branches below, so a change here must be repeated
        ' there.
        document.Save(Application.StartupPath & "\ITRWord\" & dtAssessee.Rows(0).Item("PAN").ToString & "FSITRReport AY " & BriteRexMain.strAY.ToString & ".docx")
        If chkPdf.Checked = True Then
            ' ConvertPDF receives the path without ".docx", and the .docx file has already been
            ' saved before this call.
            ConvertPDF(Application.StartupPath & "\ITRWord\" & dtAssessee.Rows(0).Item("PAN").ToString & "FSITRReport AY " & BriteRexMain.strAY.ToString())
        Else
            ' Process.Start on a document path opens it with the application the system associates
            ' with .docx files.
            Process.Start(Application.StartupPath & "\ITRWord\" & dtAssessee.Rows(0).Item("PAN").ToString & "FSITRReport AY " & BriteRexMain.strAY.ToString & ".docx")
        End If
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Fills the header bookmarks, the FSI and TR tables and the relief figures. Like WordAL, it
    ''' runs under On Error Resume Next, so a failing statement drops only its own value.
    ''' </summary>
    Private Sub WordFSITR(ByRef bookmarkNavigator As BookmarksNavigator, ByRef characterformat As WCharacterFormat, ByRef document As WordDocument)
        On Error Resume Next
        'Bookmark of Select Document
        Dim cells As Integer, i As Integer
        Dim total As Double
        'Assessee Detail
        bookmarkNavigator.MoveToBookmark("Name")
        bookmarkNavigator.InsertText(dtAssessee.Rows(0).Item("AssesseeName").ToString).ApplyCharacterFormat(characterformat)
        bookmarkNavigator.MoveToBookmark("PAN")
        bookmarkNavigator.InsertText(dtAssessee.Rows(0).Item("PAN").ToString).ApplyCharacterFormat(characterformat)
        bookmarkNavigator.MoveToBookmark("AY")
        bookmarkNavigator.InsertText(BriteRexMain.strAY.ToString()).ApplyCharacterFormat(characterformat)

        ' The second table (index 1) gets the FSI grid from table row 3 onward, adding a row on
        ' each pass except the last, as in WordAL. With an empty grid, the loop does not run and
        ' the template's data row stays blank.
        For i = 0 To sprFSI_Sheet1.NonEmptyRowCount - 1
            cells = i + 3
            Dim Ftable As IWTable
            Ftable = document.Sections(0).Tables(1)
            If i < sprFSI_Sheet1.NonEmptyRowCount - 1 Then
                Ftable.AddRow(True, True)
            End If
            CType(Ftable(cells, 0), WTableCell).AddParagraph.AppendText((i + 1).ToString).ApplyCharacterFormat(characterformat)
            ' Grid columns 0 and 1 are joined with two spaces into one cell, and columns 2 to 8
            ' map one to one.
            CType(Ftable(cells, 1), WTableCell).AddParagraph.AppendText(sprFSI_Sheet1.Cells(i, 0).Text & "  " & sprFSI_Sheet1.Cells(i, 1).Text).ApplyCharacterFormat(characterformat)
            CType(Ftable(cells, 2), WTableCell).AddParagraph.AppendText(sprFSI_Sheet1.Cells(i, 2).Text).ApplyCharacterFormat(characterformat)
            CType(Ftable(cells, 3), WTableCell).AddParagraph.AppendText(sprFSI_Sheet1.Cells(i, 3).Text).ApplyCharacterFormat(characterformat)
            CType(Ftable(cells, 4), WTableCell).AddParagraph.AppendText(sprFSI_Sheet1.Cells(i, 4).Text).ApplyCharacterFormat(characterformat)
            CType(Ftable(cells, 5), WTableCell).AddParagraph.AppendText(sprFSI_Sheet1.Cells(i, 5).Text).ApplyCharacterFormat(characterformat)
            CType(Ftable(cells, 6), WTableCell).AddParagraph.AppendText(sprFSI_Sheet1.Cells(i, 6).Text).ApplyCharacterFormat(characterformat)
            CType(Ftable(cells, 7), WTableCell).AddParagraph.AppendText(sprFSI_Sheet1.Cells(i, 7).Text).ApplyCharacterFormat(characterformat)
            CType(Ftable(cells, 8), WTableCell).AddParagraph.AppendText(sprFSI_Sheet1.Cells(i, 8).Text).ApplyCharacterFormat(characterformat)
        Next

        ' The third table (index 2) has one more heading row, so grid row i goes to table row i+4.
        For i = 0 To sprTR_Sheet1.NonEmptyRowCount - 1
            cells = i + 4
            Dim Ttable As IWTable
            Ttable = document.Sections(0).Tables(2)
            ' This is set again on every pass, but it only takes effect once the document is
            ' saved.
            Ttable.ApplyStyleForHeaderRow = True
            If i < sprTR_Sheet1.NonEmptyRowCount - 1 Then
                Ttable.AddRow(True, True)
            End If
            CType(Ttable(cells, 0), WTableCell).AddParagraph.AppendText((i + 1).ToString).ApplyCharacterFormat(characterformat)

            CType(Ttable(cells, 1), WTableCell).AddParagraph.AppendText(sprTR_Sheet1.Cells(i, 0).Text & "  " & sprTR_Sheet1.Cells(i, 1).Text).ApplyCharacterFormat(characterformat)
            CType(Ttable(cells, 2), WTableCell).AddParagraph.AppendText(sprTR_Sheet1.Cells(i, 2).Text).ApplyCharacterFormat(characterformat)
            CType(Ttable(cells, 3), WTableCell).AddParagraph.AppendText(sprTR_Sheet1.Cells(i, 3).Text).ApplyCharacterFormat(characterformat)
            CType(Ttable(cells, 4), WTableCell).AddParagraph.AppendText(sprTR_Sheet1.Cells(i, 4).Text).ApplyCharacterFormat(characterformat)
            CType(Ttable(cells, 5), WTableCell).AddParagraph.AppendText(sprTR_Sheet1.Cells(i, 5).Text).ApplyCharacterFormat(characterformat)
        Next
        bookmarkNavigator.MoveToBookmark("SchTRTotal1")
        bookmarkNavigator.InsertText(txtTotTaxPaid.Text).ApplyCharacterFormat(characterformat)
        ' Val reads the leading number of each box and gives 0 for empty or non-numeric text, so
        ' "2500" and "" sum to 2500. It stops at the first character it cannot parse, so "2,500"
        ' counts as 2.
        total = Val(txtTaxReliefDTAAapplicable.Text) + Val(txtTaxReliefDTAANotapplicable.Text)
        bookmarkNavigator.MoveToBookmark("SchTRTotal2")
        ' Double.ToString is called without a format, so 2500 prints as "2500" with no decimals or
        ' separators.
        bookmarkNavigator.InsertText(total.ToString).ApplyCharacterFormat(characterformat)
        'Relief
        bookmarkNavigator.MoveToBookmark("SchTR2")
        bookmarkNavigator.InsertText(txtTaxReliefDTAAapplicable.Text).ApplyCharacterFormat(characterformat)
        bookmarkNavigator.MoveToBookmark("SchTR3")
        bookmarkNavigator.InsertText(txtTaxReliefDTAANotapplicable.Text).ApplyCharacterFormat(characterformat)
    End Sub

    ''' <summary>
    ''' Handles the grid's Change event without acting on it.
    ''' </summary>
    Private Sub sprTPSAPaymentDetails_Change(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprTPSAPaymentDetails.Change

    End Sub
End Class
