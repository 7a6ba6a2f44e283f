' Fills the bookmarks of a Word template with an advance tax computation and then copies the
' installment grid into one of the template's tables. Values come from the option table, the first
' assessee row, the form's text boxes and three spreadsheet sheets, so the form's computed fields
' must already hold their results when this runs. The caller supplies the bookmark navigator, the
' character format and the document, and every inserted run gets that one format. Amounts that
' read as zero are printed as "Nil", and all other amounts are printed as plain numbers.
Imports Newtonsoft.Json
Imports RestSharp

Imports Syncfusion.DocIO
Imports Syncfusion.DocIO.DLS
Imports Syncfusion.Pdf
Imports Syncfusion.DocToPDFConverter
Imports BriteRex.Helper

Partial Public Class frmAdvanceTax
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The document must contain each named bookmark and at least six tables in its first section,
    ''' because the installment grid is written into table index 5.
    ''' </summary>
    Private Sub WordAdvTax(ByRef bookmarkNavigator As BookmarksNavigator, ByRef characterformat As WCharacterFormat, ByRef document As WordDocument)

        ' When a statement fails, it is skipped and the next one runs. A missing bookmark, an
        ' empty assessee table or a missing table therefore leaves that part of the document
        ' unfilled, and no error reaches the caller.
        On Error Resume Next
        ' rIndex walks the sheet rows from 0, and rIndex1 is the matching document table row, one
        ' higher because table row 0 is the template's header row.
        Dim rIndex, rIndex1 As Integer
        ' The header is written only when an STHeader option row exists and its value is not
        ' empty. Otherwise the txtHeader bookmark keeps whatever the template has there.
        If dtOption.Select("KeyName = 'STHeader'").Length > 0 Then
            If dtOption.Select("KeyName = 'STHeader'")(0).Item("KeyValue") <> "" Then
                bookmarkNavigator.MoveToBookmark("txtHeader")
                bookmarkNavigator.InsertText(CStr(dtOption.Select("KeyName = 'STHeader'")(0).Item("KeyValue"))).ApplyCharacterFormat(characterformat)
            End If
        End If
        ' Only the first assessee row is used, so dtAssessee needs at least one row for the name,
        ' PAN and DOB to appear.
        bookmarkNavigator.MoveToBookmark("txtAssessee")
        bookmarkNavigator.InsertText(dtAssessee.Rows(0)("AssesseeName").ToString).ApplyCharacterFormat(characterformat)
        bookmarkNavigator.MoveToBookmark("txtPAN")
        bookmarkNavigator.InsertText(dtAssessee.Rows(0)("PAN").ToString).ApplyCharacterFormat(characterformat)
        bookmarkNavigator.MoveToBookmark("txtStatus")
        bookmarkNavigator.InsertText(strAssesseeStatus).ApplyCharacterFormat(characterformat)
        bookmarkNavigator.MoveToBookmark("txtDOB")
        bookmarkNavigator.InsertText(dtAssessee.Rows(0)("DOB").ToString).ApplyCharacterFormat(characterformat)
        bookmarkNavigator.MoveToBookmark("txtAY")
        bookmarkNavigator.InsertText(strAdvAY.ToString).ApplyCharacterFormat(characterformat)
        bookmarkNavigator.MoveToBookmark("txtYE")
        ' The year-end line takes the first four characters of strAdvAY. For example, "2025-26"
        ' gives "Year Ended 31/03/2025".
        bookmarkNavigator.InsertText("Year Ended 31/03/" & Strings.Left(strAdvAY, 4)).ApplyCharacterFormat(characterformat)
        bookmarkNavigator.MoveToBookmark("txtSalIncome")
        ' Val reads only the leading number of the text, so blank or non-numeric text gives 0 and
        ' prints "Nil". A nonzero value is inserted in its default Double string form, with no
        ' digit grouping.
        bookmarkNavigator.InsertText(IIf(Val(txtSalIncome.Text) = 0, "Nil", Val(txtSalIncome.Text))).ApplyCharacterFormat(characterformat)
        bookmarkNavigator.MoveToBookmark("txtStandardDeduction")
        bookmarkNavigator.InsertText(IIf(Val(txtStdDed.Text) = 0, "Nil", Val(txtStdDed.Text))).ApplyCharacterFormat(characterformat)
        ' Total salary is computed here rather than read from a control. For example, 600000 -
        ' 50000 gives 550000. Only an exact zero becomes "Nil", so a negative difference is
        ' printed as is.
        Dim dTotalSalary As Double = Val(txtSalIncome.Text) - Val(txtStdDed.Text)
        bookmarkNavigator.MoveToBookmark("txtTotalSalary")
        bookmarkNavigator.InsertText(IIf(dTotalSalary = 0, "Nil", dTotalSalary)).ApplyCharacterFormat(characterformat)
        bookmarkNavigator.MoveToBookmark("txtHPIncome")
        bookmarkNavigator.InsertText(IIf(Val(txtHPIncome.Text) = 0, "Nil", Val(txtHPIncome.Text))).ApplyCharacterFormat(characterformat)
        bookmarkNavigator.MoveToBookmark("txtBusiness")
        bookmarkNavigator.InsertText(IIf(Val(txtBusinessIncome.Text) = 0, "Nil", Val(txtBusinessIncome.Text))).ApplyCharacterFormat(characterformat)
        bookmarkNavigator.MoveToBookmark("txtSpeculation")
        bookmarkNavigator.InsertText(IIf(Val(txtSpeculationBusiness.Text) = 0, "Nil", Val(txtSpeculationBusiness.Text))).ApplyCharacterFormat(characterformat)
        ' The txtBusiness bookmark takes txtBusinessIncome, while the txtBusinessIncome bookmark
        ' takes txtBussIncome.
        bookmarkNavigator.MoveToBookmark("txtBusinessIncome")
        bookmarkNavigator.InsertText(IIf(Val(txtBussIncome.Text) = 0, "Nil", Val(txtBussIncome.Text))).ApplyCharacterFormat(characterformat)
        ' Each capital gain figure prefers column 9 of its own sheet row and falls back to row 9
        ' of a fixed column when that cell is zero, blank or negative. For example, with Cells(1,
        ' 9) = 0 and Cells(9, 2) = 4000, the value printed is 4000.
        Dim dBSTCG111A As Double = IIf(Val(sprCapitalGainBreakUp_Sheet1.Cells(1, 9).Value) > 0, Val(sprCapitalGainBreakUp_Sheet1.Cells(1, 9).Value), Val(sprCapitalGainBreakUp_Sheet1.Cells(9, 2).Value))
        bookmarkNavigator.MoveToBookmark("txtSTCG111A")
        bookmarkNavigator.InsertText(IIf(dBSTCG111A = 0, "Nil", dBSTCG111A)).ApplyCharacterFormat(characterformat)
        ' The same preference applies with row 6 of column 9, falling back to row 9, column 7.
        Dim dBSTCG111A20 As Double = IIf(Val(sprCapitalGainBreakUp_Sheet1.Cells(6, 9).Value) > 0, Val(sprCapitalGainBreakUp_Sheet1.Cells(6, 9).Value), Val(sprCapitalGainBreakUp_Sheet1.Cells(9, 7).Value))
        bookmarkNavigator.MoveToBookmark("txtSTCG111A20")
        bookmarkNavigator.InsertText(IIf(dBSTCG111A20 = 0, "Nil", dBSTCG111A20)).ApplyCharacterFormat(characterformat)
        ' Row 3 of column 9 is used here, falling back to row 9, column 4.
        Dim dBSTCGOther As Double = IIf(Val(sprCapitalGainBreakUp_Sheet1.Cells(3, 9).Value) > 0, Val(sprCapitalGainBreakUp_Sheet1.Cells(3, 9).Value), Val(sprCapitalGainBreakUp_Sheet1.Cells(9, 4).Value))
        bookmarkNavigator.MoveToBookmark("txtSTCGOther")
        bookmarkNavigator.InsertText(IIf(dBSTCGOther = 0, "Nil", dBSTCGOther)).ApplyCharacterFormat(characterformat)
        ' Row 7 of column 9 is used here, falling back to row 9, column 8.
        Dim dBLTCG125Perct As Double = IIf(Val(sprCapitalGainBreakUp_Sheet1.Cells(7, 9).Value) > 0, Val(sprCapitalGainBreakUp_Sheet1.Cells(7, 9).Value), Val(sprCapitalGainBreakUp_Sheet1.Cells(9, 8).Value))
        bookmarkNavigator.MoveToBookmark("txtLTCG125Perct")
        bookmarkNavigator.InsertText(IIf(dBLTCG125Perct = 0, "Nil", dBLTCG125Perct)).ApplyCharacterFormat(characterformat)
        ' Row 4 of column 9 is used here, falling back to row 9, column 5.
        Dim dBLTCG10Perct As Double = IIf(Val(sprCapitalGainBreakUp_Sheet1.Cells(4, 9).Value) > 0, Val(sprCapitalGainBreakUp_Sheet1.Cells(4, 9).Value), Val(sprCapitalGainBreakUp_Sheet1.Cells(9, 5).Value))
        bookmarkNavigator.MoveToBookmark("txtLTCG10Perct")
        bookmarkNavigator.InsertText(IIf(dBLTCG10Perct = 0, "Nil", dBLTCG10Perct)).ApplyCharacterFormat(characterformat)
        ' Row 5 of column 9 is used here, falling back to row 9, column 6.
        Dim dBLTCG20Perct As Double = IIf(Val(sprCapitalGainBreakUp_Sheet1.Cells(5, 9).Value) > 0, Val(sprCapitalGainBreakUp_Sheet1.Cells(5, 9).Value), Val(sprCapitalGainBreakUp_Sheet1.Cells(9, 6).Value))
        bookmarkNavigator.MoveToBookmark("txtLTCG20Perct")
        bookmarkNavigator.InsertText(IIf(dBLTCG20Perct = 0, "Nil", dBLTCG20Perct)).ApplyCharacterFormat(characterformat)
        bookmarkNavigator.MoveToBookmark("txtCGIncome")
        bookmarkNavigator.InsertText(IIf(Val(txtCGIncome.Text) = 0, "Nil", Val(txtCGIncome.Text))).ApplyCharacterFormat(characterformat)
        bookmarkNavigator.MoveToBookmark("txtOtherSource")
        bookmarkNavigator.InsertText(IIf(Val(txtOtherSource.Text) = 0, "Nil", Val(txtOtherSource.Text))).ApplyCharacterFormat(characterformat)
        bookmarkNavigator.MoveToBookmark("txtCasualIncome")
        bookmarkNavigator.InsertText(IIf(Val(txtCasualIncome.Text) = 0, "Nil", Val(txtCasualIncome.Text))).ApplyCharacterFormat(characterformat)
        bookmarkNavigator.MoveToBookmark("txtRaceHorce")
        bookmarkNavigator.InsertText(IIf(Val(txtRaceHorse.Text) = 0, "Nil", Val(txtRaceHorse.Text))).ApplyCharacterFormat(characterformat)
        bookmarkNavigator.MoveToBookmark("txtClubbing")
        bookmarkNavigator.InsertText(IIf(Val(txtClubingIncome.Text) = 0, "Nil", Val(txtClubingIncome.Text))).ApplyCharacterFormat(characterformat)
        bookmarkNavigator.MoveToBookmark("txtTotalOtherIncome")
        bookmarkNavigator.InsertText(IIf(Val(txtOthIncome.Text) = 0, "Nil", Val(txtOthIncome.Text))).ApplyCharacterFormat(characterformat)
        bookmarkNavigator.MoveToBookmark("txtGrossTotalIncome")
        bookmarkNavigator.InsertText(IIf(Val(txtGrossTotalIncome.Text) = 0, "Nil", Val(txtGrossTotalIncome.Text))).ApplyCharacterFormat(characterformat)
        bookmarkNavigator.MoveToBookmark("txtDeduction")
        bookmarkNavigator.InsertText(IIf(Val(txtDedcution.Text) = 0, "Nil", Val(txtDedcution.Text))).ApplyCharacterFormat(characterformat)
        bookmarkNavigator.MoveToBookmark("txtAgriIncome")
        bookmarkNavigator.InsertText(IIf(Val(txtAgri.Text) = 0, "Nil", Val(txtAgri.Text))).ApplyCharacterFormat(characterformat)
        bookmarkNavigator.MoveToBookmark("txtRegularIncome")
        ' In the tax details sheet, column 1 holds the income and column 2 the tax for the same
        ' row. The rows printed are 3, 10, 2, 1, 4, 9, 6 and 7, each written as an income and tax
        ' bookmark pair.
        bookmarkNavigator.InsertText(IIf(Val(sprTaxDetails_Sheet1.Cells(3, 1).Value) = 0, "Nil", Val(sprTaxDetails_Sheet1.Cells(3, 1).Value))).ApplyCharacterFormat(characterformat)
        bookmarkNavigator.MoveToBookmark("txtRegularTax")
        bookmarkNavigator.InsertText(IIf(Val(sprTaxDetails_Sheet1.Cells(3, 2).Value) = 0, "Nil", Val(sprTaxDetails_Sheet1.Cells(3, 2).Value))).ApplyCharacterFormat(characterformat)
        bookmarkNavigator.MoveToBookmark("txtSTCGOnSecurities20")
        bookmarkNavigator.InsertText(IIf(Val(sprTaxDetails_Sheet1.Cells(10, 1).Value) = 0, "Nil", Val(sprTaxDetails_Sheet1.Cells(10, 1).Value))).ApplyCharacterFormat(characterformat)
        bookmarkNavigator.MoveToBookmark("txtSTCGTax20")
        bookmarkNavigator.InsertText(IIf(Val(sprTaxDetails_Sheet1.Cells(10, 2).Value) = 0, "Nil", Val(sprTaxDetails_Sheet1.Cells(10, 2).Value))).ApplyCharacterFormat(characterformat)
        bookmarkNavigator.MoveToBookmark("txtSTCGOnSecurities")
        bookmarkNavigator.InsertText(IIf(Val(sprTaxDetails_Sheet1.Cells(2, 1).Value) = 0, "Nil", Val(sprTaxDetails_Sheet1.Cells(2, 1).Value))).ApplyCharacterFormat(characterformat)
        bookmarkNavigator.MoveToBookmark("txtSTCGTax")
        bookmarkNavigator.InsertText(IIf(Val(sprTaxDetails_Sheet1.Cells(2, 2).Value) = 0, "Nil", Val(sprTaxDetails_Sheet1.Cells(2, 2).Value))).ApplyCharacterFormat(characterformat)
        bookmarkNavigator.MoveToBookmark("txtWinningReceipts")
        bookmarkNavigator.InsertText(IIf(Val(sprTaxDetails_Sheet1.Cells(1, 1).Value) = 0, "Nil", Val(sprTaxDetails_Sheet1.Cells(1, 1).Value))).ApplyCharacterFormat(characterformat)
        bookmarkNavigator.MoveToBookmark("txtWinningReceiptsTax")
        bookmarkNavigator.InsertText(IIf(Val(sprTaxDetails_Sheet1.Cells(1, 2).Value) = 0, "Nil", Val(sprTaxDetails_Sheet1.Cells(1, 2).Value))).ApplyCharacterFormat(characterformat)
        bookmarkNavigator.MoveToBookmark("txtNRIIncome")
        bookmarkNavigator.InsertText(IIf(Val(sprTaxDetails_Sheet1.Cells(4, 1).Value) = 0, "Nil", Val(sprTaxDetails_Sheet1.Cells(4, 1).Value))).ApplyCharacterFormat(characterformat)
        bookmarkNavigator.MoveToBookmark("txtNRITax")
        bookmarkNavigator.InsertText(IIf(Val(sprTaxDetails_Sheet1.Cells(4, 2).Value) = 0, "Nil", Val(sprTaxDetails_Sheet1.Cells(4, 2).Value))).ApplyCharacterFormat(characterformat)
        bookmarkNavigator.MoveToBookmark("txtLTCGIncome125")
        bookmarkNavigator.InsertText(IIf(Val(sprTaxDetails_Sheet1.Cells(9, 1).Value) = 0, "Nil", Val(sprTaxDetails_Sheet1.Cells(9, 1).Value))).ApplyCharacterFormat(characterformat)
        bookmarkNavigator.MoveToBookmark("txtLTCGTax125")
        bookmarkNavigator.InsertText(IIf(Val(sprTaxDetails_Sheet1.Cells(9, 2).Value) = 0, "Nil", Val(sprTaxDetails_Sheet1.Cells(9, 2).Value))).ApplyCharacterFormat(characterformat)
        bookmarkNavigator.MoveToBookmark("txtLTCGIncome")
        bookmarkNavigator.InsertText(IIf(Val(sprTaxDetails_Sheet1.Cells(6, 1).Value) = 0, "Nil", Val(sprTaxDetails_Sheet1.Cells(6, 1).Value))).ApplyCharacterFormat(characterformat)
        bookmarkNavigator.MoveToBookmark("txtLTCGTax")
        bookmarkNavigator.InsertText(IIf(Val(sprTaxDetails_Sheet1.Cells(6, 2).Value) = 0, "Nil", Val(sprTaxDetails_Sheet1.Cells(6, 2).Value))).ApplyCharacterFormat(characterformat)
        bookmarkNavigator.MoveToBookmark("txtOtherAssets")
        bookmarkNavigator.InsertText(IIf(Val(sprTaxDetails_Sheet1.Cells(7, 1).Value) = 0, "Nil", Val(sprTaxDetails_Sheet1.Cells(7, 1).Value))).ApplyCharacterFormat(characterformat)
        bookmarkNavigator.MoveToBookmark("txtOtherAssetsTax")
        bookmarkNavigator.InsertText(IIf(Val(sprTaxDetails_Sheet1.Cells(7, 2).Value) = 0, "Nil", Val(sprTaxDetails_Sheet1.Cells(7, 2).Value))).ApplyCharacterFormat(characterformat)
        ' The txtNetTax bookmark takes txtTax, and the txtTotalTax bookmark further down takes
        ' txtTaxSC.
        bookmarkNavigator.MoveToBookmark("txtNetTax")
        bookmarkNavigator.InsertText(IIf(Val(txtTax.Text) = 0, "Nil", Val(txtTax.Text))).ApplyCharacterFormat(characterformat)
        bookmarkNavigator.MoveToBookmark("txtRebate")
        bookmarkNavigator.InsertText(IIf(Val(txtRebate.Text) = 0, "Nil", Val(txtRebate.Text))).ApplyCharacterFormat(characterformat)
        bookmarkNavigator.MoveToBookmark("txtTaxAfterRebate")
        bookmarkNavigator.InsertText(IIf(Val(txtTaxAfterRebate.Text) = 0, "Nil", Val(txtTaxAfterRebate.Text))).ApplyCharacterFormat(characterformat)
        bookmarkNavigator.MoveToBookmark("txtSurcharge")
        bookmarkNavigator.InsertText(IIf(Val(txtSC.Text) = 0, "Nil", Val(txtSC.Text))).ApplyCharacterFormat(characterformat)
        bookmarkNavigator.MoveToBookmark("txtCess")
        bookmarkNavigator.InsertText(IIf(Val(txtCess.Text) = 0, "Nil", Val(txtCess.Text))).ApplyCharacterFormat(characterformat)
        bookmarkNavigator.MoveToBookmark("txtTotalTax")
        bookmarkNavigator.InsertText(IIf(Val(txtTaxSC.Text) = 0, "Nil", Val(txtTaxSC.Text))).ApplyCharacterFormat(characterformat)
        bookmarkNavigator.MoveToBookmark("txtTDS")
        bookmarkNavigator.InsertText(IIf(Val(txtTDS.Text) = 0, "Nil", Val(txtTDS.Text))).ApplyCharacterFormat(characterformat)
        bookmarkNavigator.MoveToBookmark("txtTaxAfterTDS")
        bookmarkNavigator.InsertText(IIf(Val(txtTaxAfterTDS.Text) = 0, "Nil", Val(txtTaxAfterTDS.Text))).ApplyCharacterFormat(characterformat)
        ' The four installment amounts are read from their own text boxes, not from the
        ' installment sheet that fills the table below.
        bookmarkNavigator.MoveToBookmark("txt15Jun")
        bookmarkNavigator.InsertText(IIf(Val(txtAdvTax15Jun.Text) = 0, "Nil", Val(txtAdvTax15Jun.Text))).ApplyCharacterFormat(characterformat)
        bookmarkNavigator.MoveToBookmark("txt15Sep")
        bookmarkNavigator.InsertText(IIf(Val(txtAdvTax15Sep.Text) = 0, "Nil", Val(txtAdvTax15Sep.Text))).ApplyCharacterFormat(characterformat)
        bookmarkNavigator.MoveToBookmark("txt15Dec")
        bookmarkNavigator.InsertText(IIf(Val(txtAdvTax15Dec.Text) = 0, "Nil", Val(txtAdvTax15Dec.Text))).ApplyCharacterFormat(characterformat)
        bookmarkNavigator.MoveToBookmark("txt15Mar")
        bookmarkNavigator.InsertText(IIf(Val(txtAdvTax15Mar.Text) = 0, "Nil", Val(txtAdvTax15Mar.Text))).ApplyCharacterFormat(characterformat)

        'Insert Table
        For rIndex = 0 To sprAdvanceTax_Sheet1.NonEmptyRowCount - 1 'Total Body Rows of the table
            ' Sheet row 0 goes to table row 1, leaving the template's header row in place.
            rIndex1 = rIndex + 1
            ' The table is looked up again on every pass. It is always the sixth table of the
            ' first section, so reordering tables in the template changes which table receives the
            ' rows.
            Dim Table As IWTable = document.Sections(0).Tables(5)
            'Add a new row and add the value in the new cell
            'New Row add Condition
            If rIndex < sprAdvanceTax_Sheet1.NonEmptyRowCount - 1 Then
                ' A row is added on every pass except the last, so the template is expected to
                ' carry one empty body row under the header. With NonEmptyRowCount = 4, rows are
                ' added at rIndex 0, 1 and 2, giving the header plus 4 body rows that fill table
                ' rows 1 to 4. With a count of 0, the loop does not run and the template row stays
                ' empty.
                Table.AddRow(True, True)
            End If
            ' The first column gets a 1-based serial number rather than a sheet value.
            ' AddParagraph appends a new paragraph to the cell, so the value lands after anything
            ' the cell already holds.
            CType(Table(rIndex1, 0), WTextBody).AddParagraph().AppendText((rIndex + 1).ToString()).ApplyCharacterFormat(characterformat)
            ' The next six columns take sheet columns 0 to 5 through Text. They therefore show the
            ' sheet's displayed, formatted text, unlike the Val readings used for the bookmarks
            ' above.
            CType(Table(rIndex1, 1), WTextBody).AddParagraph().AppendText(sprAdvanceTax_Sheet1.Cells(rIndex, 0).Text).ApplyCharacterFormat(characterformat)
            CType(Table(rIndex1, 2), WTextBody).AddParagraph().AppendText(sprAdvanceTax_Sheet1.Cells(rIndex, 1).Text).ApplyCharacterFormat(characterformat)
            CType(Table(rIndex1, 3), WTextBody).AddParagraph().AppendText(sprAdvanceTax_Sheet1.Cells(rIndex, 2).Text).ApplyCharacterFormat(characterformat)
            CType(Table(rIndex1, 4), WTextBody).AddParagraph().AppendText(sprAdvanceTax_Sheet1.Cells(rIndex, 3).Text).ApplyCharacterFormat(characterformat)
            CType(Table(rIndex1, 5), WTextBody).AddParagraph().AppendText(sprAdvanceTax_Sheet1.Cells(rIndex, 4).Text).ApplyCharacterFormat(characterformat)
            CType(Table(rIndex1, 6), WTextBody).AddParagraph().AppendText(sprAdvanceTax_Sheet1.Cells(rIndex, 5).Text).ApplyCharacterFormat(characterformat)
        Next
    End Sub

End Class
