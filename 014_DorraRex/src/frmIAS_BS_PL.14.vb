' Deletes the stored Profit & Loss data for the current assessee and year, and exports on-screen
' FarPoint sheets into Word documents through Syncfusion DocIO templates. Each preview loads a
' template from the Report folder, fills its bookmarks with the assessee name, year and titles,
' appends sheet rows into the template's tables, then saves the result under ITRWord and opens it.
' Everything depends on form-level state (intAssesseeNo, strFY, strDetailsAcType, dtAssessee)
' being set before these handlers run. Both previews write to the same PAN-named file, so each
' export replaces the previous one.
Imports Workbook = Microsoft.Office.Interop.Word
Imports BorderStyle = FarPoint.Win.LineBorder
Imports Syncfusion.DocIO.DLS
Imports Syncfusion.DocIO

Partial Public Class frmIAS_BS_PL
    Inherits System.Windows.Forms.Form

    Private Sub btnDeletePl_19_Click(sender As Object, e As EventArgs) Handles btnDeletePl_19.Click
        If MsgBox("Are you sure want to delete Profit && Loss a/c Data", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            ' Single quotes in the year are doubled so the value stays inside its SQL literal; the
            ' assessee number is inserted through ToString without quoting changes.
            StrSql = "Delete from FinIASPL where AssesseeNo='" & intAssesseeNo.ToString & "' and FY='" & Replace(strFY.ToString, "'", "''") & "'"
            RunSql(StrSql)
            ' This delete is narrowed further than the first one, by the account type held in
            ' strDetailsAcType, so detail rows of other account types for the same year remain.
            StrSql = "Delete  from FinAmountDetails where AssesseeNo='" & intAssesseeNo.ToString & "' and FY='" & Replace(strFY, "'", "''") & "' and AccountType='" & Replace(strDetailsAcType, "'", "''") & "'"
            RunSql(StrSql)
            ' The message is shown once both RunSql calls return, whether or not any rows matched.
            MessageBox.Show("Data Deleted Successfully")
        End If

    End Sub
    Private Sub PreviewBS()
        Me.Cursor = Cursors.WaitCursor
        Dim wFileName


        ' The file name comes from the PAN in the first row of dtAssessee, so that table must hold
        ' at least one row.
        wFileName = Application.StartupPath & "\ITRWord\" & dtAssessee.Rows(0).Item("PAN").ToString & ".docx"

        ' The template path has no extension and is read as Docx; its bookmarks and its first
        ' table must already exist.
        Dim Document As WordDocument = New WordDocument(((Application.StartupPath & "\Report\BalanceSheetPDF")), FormatType.Docx)

        Dim bookmarksNavigator As BookmarksNavigator = New BookmarksNavigator(Document)

        ' One bold 8-point Arial format is shared and applied to every text run this method
        ' inserts.
        Dim paraCharacterFormat As WCharacterFormat = New WCharacterFormat(Document)
        paraCharacterFormat.Bold = True
        paraCharacterFormat.FontSize = 8
        paraCharacterFormat.FontName = "Arial"


        bookmarksNavigator.MoveToBookmark("Name")
        bookmarksNavigator.InsertText(dtAssessee.Rows(0).Item("AssesseeName").ToString).ApplyCharacterFormat(paraCharacterFormat)

        bookmarksNavigator.MoveToBookmark("FY")
        bookmarksNavigator.InsertText(strFY).ApplyCharacterFormat(paraCharacterFormat)

        bookmarksNavigator.MoveToBookmark("Title")
        bookmarksNavigator.InsertText("BALANCE SHEET").ApplyCharacterFormat(paraCharacterFormat)


        bookmarksNavigator.MoveToBookmark("SchBalanceSheet")
        bookmarksNavigator.InsertText("Balance Sheet").ApplyCharacterFormat(paraCharacterFormat)

        ' The first table of the first section receives both liabilities and assets; data starts
        ' at row index 1, and the template must already contain that row because the first pass
        ' adds none.
        Dim table As IWTable = Document.Sections(0).Tables(0)


        ' i counts rows written across both loops, so asset rows continue below liability rows.
        ' With 3 liability rows, table rows 1 to 3 are filled, and the first asset row goes to row
        ' 4 after an AddRow.
        Dim intr, intc, i As Long
        For intr = 0 To sprBSLiability_Sheet1.NonEmptyRowCount - 1
            intc = i + 1
            If i > 0 Then
                table.AddRow(True, True)
            End If


            ' The serial number comes from intr, so numbering restarts at 1 when the asset loop
            ' begins.
            CType(table.Rows(intc).Cells(0), WTextBody).AddParagraph().AppendText((intr + 1).ToString()).ApplyCharacterFormat(paraCharacterFormat)
            ' Sheet columns 1, 2 and 3 are joined into the description cell, and column 6 goes
            ' into the amount cell.
            CType(table.Rows(intc).Cells(1), WTextBody).AddParagraph().AppendText(sprBSLiability_Sheet1.Cells(intr, 1).Text & " " & sprBSLiability_Sheet1.Cells(intr, 2).Text & "    " & sprBSLiability_Sheet1.Cells(intr, 3).Text).ApplyCharacterFormat(paraCharacterFormat)

            CType(table.Rows(intc).Cells(2), WTextBody).AddParagraph().AppendText(sprBSLiability_Sheet1.Cells(intr, 6).Text).ApplyCharacterFormat(paraCharacterFormat)
            ' Only the 10th to 12th liability rows (i from 9 to 11) get sheet column 4 as a second
            ' paragraph in their description cell.
            If i > 8 And i < 12 Then
                CType(table.Rows(intc).Cells(1), WTextBody).AddParagraph().AppendText(sprBSLiability_Sheet1.Cells(intr, 4).Text).ApplyCharacterFormat(paraCharacterFormat)
            End If
            i = i + 1
        Next

        For intr = 0 To sprBSAsset_Sheet1.NonEmptyRowCount - 1
            intc = i + 1
            If i > 0 Then
                table.AddRow(True, True)
            End If


            CType(table.Rows(intc).Cells(0), WTextBody).AddParagraph().AppendText((intr + 1).ToString()).ApplyCharacterFormat(paraCharacterFormat)
            ' Asset descriptions also include column 5; column 4 is not used for assets.
            CType(table.Rows(intc).Cells(1), WTextBody).AddParagraph().AppendText(sprBSAsset_Sheet1.Cells(intr, 1).Text & "  " & sprBSAsset_Sheet1.Cells(intr, 2).Text & "    " & sprBSAsset_Sheet1.Cells(intr, 3).Text & "     " & sprBSAsset_Sheet1.Cells(intr, 5).Text).ApplyCharacterFormat(paraCharacterFormat)

            CType(table.Rows(intc).Cells(2), WTextBody).AddParagraph().AppendText(sprBSAsset_Sheet1.Cells(intr, 6).Text).ApplyCharacterFormat(paraCharacterFormat)
            i = i + 1
        Next

        Document.Save(wFileName)
        ' Process.Start opens the saved document with whatever application is associated with
        ' .docx.
        System.Diagnostics.Process.Start(wFileName)

        Me.Cursor = Cursors.Default

    End Sub
    Private Sub PreviewPL()
        Me.Cursor = Cursors.WaitCursor
        Dim wFileName


        wFileName = Application.StartupPath & "\ITRWord\" & dtAssessee.Rows(0).Item("PAN").ToString & ".docx"

        ' This template needs three tables, filled in order with the manufacturing, trading and
        ' profit and loss rows.
        Dim Document As WordDocument = New WordDocument(((Application.StartupPath & "\Report\PLPDF")), FormatType.Docx)

        Dim bookmarksNavigator As BookmarksNavigator = New BookmarksNavigator(Document)

        Dim paraCharacterFormat As WCharacterFormat = New WCharacterFormat(Document)
        paraCharacterFormat.Bold = True
        paraCharacterFormat.FontSize = 8
        paraCharacterFormat.FontName = "Arial"


        bookmarksNavigator.MoveToBookmark("Name")
        bookmarksNavigator.InsertText(dtAssessee.Rows(0).Item("AssesseeName").ToString).ApplyCharacterFormat(paraCharacterFormat)

        bookmarksNavigator.MoveToBookmark("FY")
        bookmarksNavigator.InsertText(strFY).ApplyCharacterFormat(paraCharacterFormat)

        bookmarksNavigator.MoveToBookmark("Title")
        ' The year in this title is fixed text, while the FY bookmark above takes strFY.
        bookmarksNavigator.InsertText("MANUFACTURING ACCOUNT FOR THE FINANCIAL YEAR 2021-22").ApplyCharacterFormat(paraCharacterFormat)


        bookmarksNavigator.MoveToBookmark("SchManufacturing")
        bookmarksNavigator.InsertText("Manufacturing Account").ApplyCharacterFormat(paraCharacterFormat)

        Dim table As IWTable
        Dim r As Integer
        Dim i As Integer = 0

        table = Document.Sections(0).Tables(0)
        ' Unlike PreviewBS, each table here uses its own row index i = r + 1, so every table
        ' starts filling at its own row 1.
        For r = 0 To sprManu_Ac_Ind_Sheet1.NonEmptyRowCount - 1
            i = r + 1
            If r > 0 Then
                table.AddRow(True, True)
            End If


            CType(table.Rows(i).Cells(0), WTextBody).AddParagraph().AppendText((r + 1).ToString()).ApplyCharacterFormat(paraCharacterFormat)
            ' Columns 1 to 4 are joined into the description, and column 6 is the amount.
            CType(table.Rows(i).Cells(1), WTextBody).AddParagraph().AppendText(sprManu_Ac_Ind_Sheet1.Cells(r, 1).Text & " " & sprManu_Ac_Ind_Sheet1.Cells(r, 2).Text & "  " & sprManu_Ac_Ind_Sheet1.Cells(r, 3).Text & "   " & sprManu_Ac_Ind_Sheet1.Cells(r, 4).Text).ApplyCharacterFormat(paraCharacterFormat)

            CType(table.Rows(i).Cells(2), WTextBody).AddParagraph().AppendText(sprManu_Ac_Ind_Sheet1.Cells(r, 6).Text).ApplyCharacterFormat(paraCharacterFormat)
        Next

        bookmarksNavigator.MoveToBookmark("Title2")
        bookmarksNavigator.InsertText("TRADING ACCOUNT FOR THE FINANCIAL YEAR 2021-22").ApplyCharacterFormat(paraCharacterFormat)


        bookmarksNavigator.MoveToBookmark("SchTrading")
        bookmarksNavigator.InsertText("Trading Account").ApplyCharacterFormat(paraCharacterFormat)


        i = 0
        table = Document.Sections(0).Tables(1)
        ' The loop stops at NonEmptyRowCount - 3, so the last two non-empty trading rows are not
        ' exported. With 10 non-empty rows, r runs 0 to 7 and 8 rows are written.
        For r = 0 To spr_Trading_Ind_Sheet1.NonEmptyRowCount - 3
            i = r + 1
            If r > 0 Then
                table.AddRow(True, True)
            End If


            CType(table.Rows(i).Cells(0), WTextBody).AddParagraph().AppendText((r + 1).ToString()).ApplyCharacterFormat(paraCharacterFormat)
            ' The trading description starts at column 0 and runs through column 4.
            CType(table.Rows(i).Cells(1), WTextBody).AddParagraph().AppendText(spr_Trading_Ind_Sheet1.Cells(r, 0).Text & " " & spr_Trading_Ind_Sheet1.Cells(r, 1).Text & "  " & spr_Trading_Ind_Sheet1.Cells(r, 2).Text & "   " & spr_Trading_Ind_Sheet1.Cells(r, 3).Text & "   " & spr_Trading_Ind_Sheet1.Cells(r, 4).Text).ApplyCharacterFormat(paraCharacterFormat)
            CType(table.Rows(i).Cells(2), WTextBody).AddParagraph().AppendText(spr_Trading_Ind_Sheet1.Cells(r, 6).Text).ApplyCharacterFormat(paraCharacterFormat)
        Next
        bookmarksNavigator.MoveToBookmark("Title3")
        bookmarksNavigator.InsertText("PROFIT AND LOSS ACCOUNT FOR THE FINANCIAL YEAR 2021-22").ApplyCharacterFormat(paraCharacterFormat)

        bookmarksNavigator.MoveToBookmark("SchPL")
        bookmarksNavigator.InsertText("Profit and Loss Account").ApplyCharacterFormat(paraCharacterFormat)


        i = 0
        ' The third table receives the profit and loss sheet. Every non-empty row is exported, as
        ' in the manufacturing loop.
        table = Document.Sections(0).Tables(2)
        For r = 0 To sprPLComp_19_Sheet1.NonEmptyRowCount - 1
            i = r + 1
            If r > 0 Then
                table.AddRow(True, True)
            End If


            CType(table.Rows(i).Cells(0), WTextBody).AddParagraph().AppendText((r + 1).ToString()).ApplyCharacterFormat(paraCharacterFormat)
            CType(table.Rows(i).Cells(1), WTextBody).AddParagraph().AppendText(sprPLComp_19_Sheet1.Cells(r, 1).Text & " " & sprPLComp_19_Sheet1.Cells(r, 2).Text & "  " & sprPLComp_19_Sheet1.Cells(r, 3).Text & "   " & sprPLComp_19_Sheet1.Cells(r, 4).Text).ApplyCharacterFormat(paraCharacterFormat)
            CType(table.Rows(i).Cells(2), WTextBody).AddParagraph().AppendText(sprPLComp_19_Sheet1.Cells(r, 6).Text).ApplyCharacterFormat(paraCharacterFormat)
        Next

        ' This path is the same one PreviewBS saves to, so either export overwrites the other.
        Document.Save(wFileName)
        System.Diagnostics.Process.Start(wFileName)

        Me.Cursor = Cursors.Default

    End Sub
    Private Sub btnPLPrint_Click(sender As Object, e As EventArgs) Handles btnPLPrint.Click
        Call PreviewPL()

    End Sub

    Private Sub mnuEexportWord_Click(sender As Object, e As EventArgs) Handles mnuEexportWord.Click
        ' The Word export menu item produces the balance sheet document.
        Call Me.PreviewBS()

    End Sub
End Class
