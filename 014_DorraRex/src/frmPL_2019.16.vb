' Fills a Word template with the assessee's name, the financial year and three account schedules
' (manufacturing, trading, profit and loss) copied from spreadsheet sheets, then saves the result
' under the assessee's PAN and opens it. The single click handler reads form state: dtAssessee,
' strFY, intPANStatusType and the sheet objects. These must already be loaded when the menu item
' is clicked. Each schedule is copied row by row into tables 0, 1 and 2 of the template's first
' section. Which profit and loss sheet is used depends on intPANStatusType.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports FarPoint.Win.Spread
Imports System.Net.Mail
Imports MySql.Data.MySqlClient
Imports Syncfusion.Pdf.Parsing
Imports Syncfusion.DocIO
Imports Syncfusion.DocIO.DLS
Imports Syncfusion.DocToPDFConverter

Partial Public Class frmPL_2019
    Inherits System.Windows.Forms.Form

    Private Sub ExportToWordIncludePreviousYearToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExportToWordIncludePreviousYearToolStripMenuItem.Click

        Me.Cursor = Cursors.WaitCursor

        Dim filename As Object
        ' The output path is StartupPath\ITRWord\<PAN>.docx, where the PAN comes from the first
        ' row of dtAssessee, so that table needs at least one row. The ITRWord folder must already
        ' exist for the save to succeed.
        filename = Application.StartupPath & "\ITRWord\" & dtAssessee.Rows(0).Item("PAN").ToString() & ".docx"


        ' The template path has no extension and is read explicitly as Docx.
        Dim doc As WordDocument = New WordDocument(Application.StartupPath & "\Report\PLPDFPreYear", FormatType.Docx)
        Dim bkmk As BookmarksNavigator = New BookmarksNavigator(doc)
        ' One shared format object (bold Arial 8) is applied to every piece of inserted text, so
        ' the whole document uses the same style.
        Dim sectionOverride As WCharacterFormat = New WCharacterFormat(doc)
        sectionOverride.Bold = True
        sectionOverride.FontSize = 8
        sectionOverride.FontName = "Arial"

        ' Each named bookmark must exist in the template for the insert that follows it to land in
        ' the intended place.
        bkmk.MoveToBookmark("Name")
        bkmk.InsertText(dtAssessee.Rows(0).Item("AssesseeName").ToString()).ApplyCharacterFormat(sectionOverride)
        bkmk.MoveToBookmark("FY")
        bkmk.InsertText(strFY).ApplyCharacterFormat(sectionOverride)


        bkmk.MoveToBookmark("Title")
        bkmk.InsertText("MANUFACTURING ACCOUNT FOR THE FINANCIAL YEAR " & strFY.ToString()).ApplyCharacterFormat(sectionOverride)
        bkmk.MoveToBookmark("SchManufacturing")

        bkmk.InsertText("Manufacturing Account").ApplyCharacterFormat(sectionOverride)
        Dim tbl As IWTable
        Dim rowIndex As Integer = 0
        Dim j As Integer
        ' Row 0 of each table is left untouched and data starts at row 1, so the template must
        ' already contain row 1 for the first data row.
        tbl = doc.Sections(0).Tables(0)

        For j = 0 To sprManu_Ac_Ind_Sheet1.NonEmptyRowCount - 1

            rowIndex = j + 1
            ' The first data row reuses the template's row 1 and each later row is appended. For
            ' example, 5 sheet rows give table rows 1 to 5.
            If j > 0 Then
                tbl.AddRow(True, True)
            End If

            ' Column 0 is a serial number starting at 1: sheet row 0 becomes "1".
            tbl(rowIndex, 0).AddParagraph().AppendText(CInt(j + 1).ToString()).ApplyCharacterFormat(sectionOverride)


            ' The description joins sheet columns 1 to 4 with single spaces, so empty cells leave
            ' extra spaces. Sheet column 5 is not copied, and sheet columns 6 and 7 fill table
            ' columns 2 and 3.
            tbl(rowIndex, 1).AddParagraph().AppendText(sprManu_Ac_Ind_Sheet1.Cells(j, 1).Text + " " + sprManu_Ac_Ind_Sheet1.Cells(j, 2).Text + " " + sprManu_Ac_Ind_Sheet1.Cells(j, 3).Text + " " + sprManu_Ac_Ind_Sheet1.Cells(j, 4).Text).ApplyCharacterFormat(sectionOverride)

            tbl(rowIndex, 2).AddParagraph().AppendText(sprManu_Ac_Ind_Sheet1.Cells(j, 6).Text).ApplyCharacterFormat(sectionOverride)
            tbl(rowIndex, 3).AddParagraph().AppendText(sprManu_Ac_Ind_Sheet1.Cells(j, 7).Text).ApplyCharacterFormat(sectionOverride)

        Next
        bkmk.MoveToBookmark("Title2")
        bkmk.InsertText("TRADING ACCOUNT FOR THE FINANCIAL YEAR " & strFY.ToString()).ApplyCharacterFormat(sectionOverride)
        bkmk.MoveToBookmark("SchTrading")

        bkmk.InsertText("Trading Account").ApplyCharacterFormat(sectionOverride)
        rowIndex = 0
        tbl = doc.Sections(0).Tables(1)

        ' Unlike the other loops, this stops at NonEmptyRowCount - 3, so the last two non-empty
        ' rows are not copied. For example, 10 non-empty rows give j = 0 to 7, which writes 8
        ' rows. With fewer than 3 non-empty rows, no rows are written.
        For j = 0 To spr_Trading_Ind_Sheet1.NonEmptyRowCount - 3

            rowIndex = j + 1
            If j > 0 Then
                tbl.AddRow(True, True)
            End If

            tbl(rowIndex, 0).AddParagraph().AppendText(CInt(j + 1).ToString()).ApplyCharacterFormat(sectionOverride)


            tbl(rowIndex, 1).AddParagraph().AppendText(spr_Trading_Ind_Sheet1.Cells(j, 1).Text + " " + spr_Trading_Ind_Sheet1.Cells(j, 2).Text + " " + spr_Trading_Ind_Sheet1.Cells(j, 3).Text + " " + spr_Trading_Ind_Sheet1.Cells(j, 4).Text).ApplyCharacterFormat(sectionOverride)

            tbl(rowIndex, 2).AddParagraph().AppendText(spr_Trading_Ind_Sheet1.Cells(j, 6).Text).ApplyCharacterFormat(sectionOverride)
            tbl(rowIndex, 3).AddParagraph().AppendText(spr_Trading_Ind_Sheet1.Cells(j, 7).Text).ApplyCharacterFormat(sectionOverride)

        Next
        bkmk.MoveToBookmark("Title3")
        bkmk.InsertText("PROFIT AND LOSS ACCOUNT FOR THE FINANCIAL YEAR " & strFY.ToString()).ApplyCharacterFormat(sectionOverride)
        bkmk.MoveToBookmark("SchPL")

        bkmk.InsertText("Profit and Loss Account").ApplyCharacterFormat(sectionOverride)

        ' The status type picks the source sheet: 0 uses sprPLAccountInd, 1 uses sprPLComp and any
        ' other value uses sprPLFirm. All three are written into table 2 in the same column
        ' layout.
        If intPANStatusType = 0 Then
            rowIndex = 0
            tbl = doc.Sections(0).Tables(2)

            For j = 0 To sprPLAccountInd_Sheet1.NonEmptyRowCount - 1

                rowIndex = j + 1
                If j > 0 Then
                    tbl.AddRow(True, True)
                End If

                tbl(rowIndex, 0).AddParagraph().AppendText(CInt(j + 1).ToString()).ApplyCharacterFormat(sectionOverride)


                tbl(rowIndex, 1).AddParagraph().AppendText(sprPLAccountInd_Sheet1.Cells(j, 1).Text + " " + sprPLAccountInd_Sheet1.Cells(j, 2).Text + " " + sprPLAccountInd_Sheet1.Cells(j, 3).Text + " " + sprPLAccountInd_Sheet1.Cells(j, 4).Text).ApplyCharacterFormat(sectionOverride)

                tbl(rowIndex, 2).AddParagraph().AppendText(sprPLAccountInd_Sheet1.Cells(j, 6).Text).ApplyCharacterFormat(sectionOverride)
                tbl(rowIndex, 3).AddParagraph().AppendText(sprPLAccountInd_Sheet1.Cells(j, 7).Text).ApplyCharacterFormat(sectionOverride)

            Next
        ElseIf intPANStatusType = 1 Then
            rowIndex = 0
            tbl = doc.Sections(0).Tables(2)

            For j = 0 To sprPLComp_Sheet1.NonEmptyRowCount - 1

                rowIndex = j + 1
                If j > 0 Then
                    tbl.AddRow(True, True)
                End If

                tbl(rowIndex, 0).AddParagraph().AppendText(CInt(j + 1).ToString()).ApplyCharacterFormat(sectionOverride)


                tbl(rowIndex, 1).AddParagraph().AppendText(sprPLComp_Sheet1.Cells(j, 1).Text + " " + sprPLComp_Sheet1.Cells(j, 2).Text + " " + sprPLComp_Sheet1.Cells(j, 3).Text + " " + sprPLComp_Sheet1.Cells(j, 4).Text).ApplyCharacterFormat(sectionOverride)

                tbl(rowIndex, 2).AddParagraph().AppendText(sprPLComp_Sheet1.Cells(j, 6).Text).ApplyCharacterFormat(sectionOverride)
                tbl(rowIndex, 3).AddParagraph().AppendText(sprPLComp_Sheet1.Cells(j, 7).Text).ApplyCharacterFormat(sectionOverride)

            Next
        Else
            rowIndex = 0
            tbl = doc.Sections(0).Tables(2)

            For j = 0 To sprPLFirm_Sheet1.NonEmptyRowCount - 1

                rowIndex = j + 1
                If j > 0 Then
                    tbl.AddRow(True, True)
                End If

                tbl(rowIndex, 0).AddParagraph().AppendText(CInt(j + 1).ToString()).ApplyCharacterFormat(sectionOverride)


                tbl(rowIndex, 1).AddParagraph().AppendText(sprPLFirm_Sheet1.Cells(j, 1).Text + " " + sprPLFirm_Sheet1.Cells(j, 2).Text + " " + sprPLFirm_Sheet1.Cells(j, 3).Text + " " + sprPLFirm_Sheet1.Cells(j, 4).Text).ApplyCharacterFormat(sectionOverride)

                tbl(rowIndex, 2).AddParagraph().AppendText(sprPLFirm_Sheet1.Cells(j, 6).Text).ApplyCharacterFormat(sectionOverride)
                tbl(rowIndex, 3).AddParagraph().AppendText(sprPLFirm_Sheet1.Cells(j, 7).Text).ApplyCharacterFormat(sectionOverride)

            Next
        End If
        doc.Save(filename)

        ' Opens the saved .docx with the program the shell associates with that file type.
        Call Process.Start(filename)

        ' The cursor is reset here only when every step above has completed.
        Me.Cursor = Cursors.Default

    End Sub


End Class
