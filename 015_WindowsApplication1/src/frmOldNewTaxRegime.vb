' Builds a two-column comparison of taxable income and tax under the old and new regimes and
' writes it into a spreadsheet view, and can export the same figures to a Word report. LoadData
' runs once on form load. It reads per-assessee rows from the SalaryForm16, HPStandard and
' Deduction tables for the current AY, and it copies values already computed on other forms
' (frmSalary, frmHouseProperty, frmBusiness, the capital gain forms, frmOtherSource,
' frmTaxDetail). Those forms must hold their results before this form opens. Column 1 of the sheet
' is the old regime and column 2 is the new one. The export handler reads the sheet cells back by
' position, so the row layout is shared between the two methods.
Imports System.Diagnostics.Process
Imports Syncfusion.DocIO.DLS
Imports Syncfusion.DocIO

''' <summary>
''' Read-only comparison window: a spreadsheet of rows 0 to 11 per regime, a savings note, and links
''' or pictures that open external material.
''' </summary>
Public Class frmOldNewTaxRegime
    Public blnDed As Boolean
    ''' <summary>
    ''' Sets up the look of the panel and button, then fills the sheet. The window title needs
    ''' dtAssessee to hold at least one row, or Rows(0) fails.
    ''' </summary>
    Private Sub frmOldNewTaxRegime_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        TextBackColor(Panel1)
        MouseLeaveEvent(btnOk)

        ' The tooltip object is local, but SetToolTip ties it to the two picture boxes, so the
        ' hints keep showing after this method returns.
        Dim toolTip = New ToolTip
        toolTip.ShowAlways = True
        toolTip.IsBalloon = True
        toolTip.ShowAlways = True
        toolTip.SetToolTip(picNewRegime, "Click here for imformation")
        toolTip.SetToolTip(picWordPreview, "Click here for Preview")
        ' Runs before the alternating row colour is applied, so the colouring is set on a sheet
        ' that already holds its values.
        LoadData()
        SetSpreadAlternatingRowColor(sprComOldNewTaxRegime_Sheet1)
        Me.Text = "GalreRen IT - Taxability Old Regime v/s New Regime - AY [" & strAY & "]" & dtAssessee.Rows(0).Item("AssesseeName").ToString()
    End Sub

    ''' <summary>
    ''' Fills sheet rows 0 to 4 with income heads, row 5 with gross total, row 6 with deductions and
    ''' rows 7 to 11 with total income, tax, surcharge, cess and total tax. It then compares row 11
    ''' of both columns to word the savings note. Later rows are sums of earlier cells, so the order
    ''' of assignments matters.
    ''' </summary>
    Private Sub LoadData()
        StrSql = "Select * from SalaryForm16 where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' order by SrNo"
        Dim dblProfessionalTax As Double
        Dim dblEntAllow As Double
        Dim dtDeduction As DataTable
        Dim dblNewPension As Double
        Dim dblTotNewPension As Double
        Dim dtProp As DataTable
        Dim dblOldTaxCess As Double
        Dim dblNewRegimeDifference As Double
        ' These Form16 rows supply only the professional tax and entertainment allowance amounts
        ' that are taken back out of salary further down.
        Dim dtForm16 = GetTable(StrSql)

        If dtForm16.Rows.Count > 0 Then
            ' Val turns a blank or non-numeric cell into 0, so a missing amount adds nothing
            ' instead of failing.
            For j As Short = 0 To dtForm16.Rows.Count - 1
                dblProfessionalTax = dblProfessionalTax + Val(dtForm16.Rows(j).Item("ProfTaxNewRegime").ToString)
                dblEntAllow = dblEntAllow + Val(dtForm16.Rows(j).Item("EntAllowNewRegime").ToString)

            Next
        End If
        ' blnNewTaxRegime tells which regime frmTaxDetail's text boxes currently hold. The other
        ' regime's figures come from frmTaxDetail's dbl fields.
        If blnNewTaxRegime = True Then
            ' AY values are compared as text. This orders correctly only while every AY keeps the
            ' same fixed "yyyy-yy" shape: "2022-23" <= "2023-24" is true, while "2024-25" <=
            ' "2023-24" is false.
            If strAY <= "2023-24" Then
                ' Takes 50000 off only when the reduced salary exceeds it. Example: salary 600000,
                ' professional tax 2500, allowance 0 gives 597500, which is above 50000, so 547500
                ' is stored. A reduced salary of 40000 is stored as 40000.
                sprComOldNewTaxRegime_Sheet1.Cells(0, 1).Value = IIf(Val(frmSalary.txtSalIncome.Text) - dblProfessionalTax - dblEntAllow > 50000@, Val(frmSalary.txtSalIncome.Text) - dblProfessionalTax - dblEntAllow - 50000@, Val(frmSalary.txtSalIncome.Text) - dblProfessionalTax - dblEntAllow)


            Else
                sprComOldNewTaxRegime_Sheet1.Cells(0, 1).Value = Val(frmSalary.txtSalIncome.Text) - dblProfessionalTax - dblEntAllow
            End If
        Else
            ' When the old regime is the one selected, the salary text box is used as it stands,
            ' with no adjustment.
            sprComOldNewTaxRegime_Sheet1.Cells(0, 1).Value = Val(frmSalary.txtSalIncome.Text)

        End If
        ' The new-regime salary always comes from frmSalary's own new-regime text box, whichever
        ' regime is selected.
        sprComOldNewTaxRegime_Sheet1.Cells(0, 2).Value = Val(frmSalary.txtNewTaxRegime.Text)
        StrSql = "Select * From HPStandard Where AssesseeNo = " & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dtProp = GetTable(StrSql)
        dblOldTaxCess = 0
        ' Sums house property income per property, counting each negative HPInc as 0. Properties
        ' 120000 and -30000 give 120000 for the new-regime column, while the old-regime column
        ' takes frmHouseProperty's total unchanged.
        If dtProp.Rows.Count > 0 Then
            For j As Short = 0 To dtProp.Rows.Count - 1
                dblOldTaxCess = dblOldTaxCess + IIf(Val(dtProp.Rows(j).Item("HPInc").ToString) < 0, 0, Val(dtProp.Rows(j).Item("HPInc").ToString))
            Next
        End If
        sprComOldNewTaxRegime_Sheet1.Cells(1, 1).Value = Val(frmHouseProperty.txtHPIncome.Text)
        sprComOldNewTaxRegime_Sheet1.Cells(1, 2).Value = dblOldTaxCess

        ' Business, speculation and specified profits are treated alike under both regimes, so
        ' both columns get the same sum.
        sprComOldNewTaxRegime_Sheet1.Cells(2, 1).Value = Val(frmBusiness.txtBussIncome.Text) + Val(frmBusiness.txtSpeculationProfit.Text) + Val(frmBusiness.txtSpecifiedProfit.Text)
        sprComOldNewTaxRegime_Sheet1.Cells(2, 2).Value = Val(frmBusiness.txtBussIncome.Text) + Val(frmBusiness.txtSpeculationProfit.Text) + Val(frmBusiness.txtSpecifiedProfit.Text)

        ' From AY 2025-26 onward, capital gain totals are read from frmCapitalGain25 instead of
        ' frmCapitalGain. Both columns again receive the same value.
        If strAY >= "2025-26" Then

            sprComOldNewTaxRegime_Sheet1.Cells(3, 1).Value = Val(frmCapitalGain25.txtLTCGTotal.Text) + Val(frmCapitalGain25.txtSTCGTotal.Text)
            sprComOldNewTaxRegime_Sheet1.Cells(3, 2).Value = Val(frmCapitalGain25.txtLTCGTotal.Text) + Val(frmCapitalGain25.txtSTCGTotal.Text)
        Else


            sprComOldNewTaxRegime_Sheet1.Cells(3, 1).Value = Val(frmCapitalGain.txtLTCGTotal.Text) + Val(frmCapitalGain.txtSTCGTotal.Text)
            sprComOldNewTaxRegime_Sheet1.Cells(3, 2).Value = Val(frmCapitalGain.txtLTCGTotal.Text) + Val(frmCapitalGain.txtSTCGTotal.Text)
        End If

        ' The old column uses the other-sources total from frmTaxDetail. The new column swaps only
        ' that first term for frmOtherSource's new-regime figure and keeps the race horse, casual
        ' and clubbing amounts.
        sprComOldNewTaxRegime_Sheet1.Cells(4, 1).Value = Val(frmTaxDetail.txtOthIncome.Text) + Val(frmTaxDetail.txtRaceHorsesProfit.Text) + Val(frmTaxDetail.txtCasualIncome.Text) + Val(frmTaxDetail.txtClubbingIncome.Text)
        sprComOldNewTaxRegime_Sheet1.Cells(4, 2).Value = Val(frmOtherSource.txtNewTaxRegime.Text) + Val(frmTaxDetail.txtRaceHorsesProfit.Text) + Val(frmTaxDetail.txtCasualIncome.Text) + Val(frmTaxDetail.txtClubbingIncome.Text)
        ' The cell values are added as they are stored. Each one was set from a Val sum above, so
        ' the result is a numeric gross total for the column.
        sprComOldNewTaxRegime_Sheet1.Cells(5, 1).Value = sprComOldNewTaxRegime_Sheet1.Cells(0, 1).Value + sprComOldNewTaxRegime_Sheet1.Cells(1, 1).Value + sprComOldNewTaxRegime_Sheet1.Cells(2, 1).Value + sprComOldNewTaxRegime_Sheet1.Cells(3, 1).Value +
           sprComOldNewTaxRegime_Sheet1.Cells(4, 1).Value
        sprComOldNewTaxRegime_Sheet1.Cells(5, 2).Value = sprComOldNewTaxRegime_Sheet1.Cells(0, 2).Value + sprComOldNewTaxRegime_Sheet1.Cells(1, 2).Value + sprComOldNewTaxRegime_Sheet1.Cells(2, 2).Value + sprComOldNewTaxRegime_Sheet1.Cells(3, 2).Value +
           sprComOldNewTaxRegime_Sheet1.Cells(4, 2).Value
        ' Selected regime: the new column takes frmTaxDetail's displayed income, tax, surcharge,
        ' cess and total, and the old column is rebuilt from the stored alternate figures.
        If blnNewTaxRegime = True Then
            sprComOldNewTaxRegime_Sheet1.Cells(7, 2).Value = Val(frmTaxDetail.txtIncome.Text) + Val(frmTaxDetail.txtLTCG.Text)
            sprComOldNewTaxRegime_Sheet1.Cells(8, 2).Value = Val(frmTaxDetail.txtTaxAftRebate.Text)
            sprComOldNewTaxRegime_Sheet1.Cells(9, 2).Value = Val(frmTaxDetail.txtSC.Text)
            sprComOldNewTaxRegime_Sheet1.Cells(10, 2).Value = Val(frmTaxDetail.txtCess.Text)
            sprComOldNewTaxRegime_Sheet1.Cells(11, 2).Value = Val(frmTaxDetail.txtTaxPlusCess.Text)
            sprComOldNewTaxRegime_Sheet1.Cells(7, 1).Value = Val(frmTaxDetail.dblNewRegimeIncome)
            sprComOldNewTaxRegime_Sheet1.Cells(8, 1).Value = Val(frmTaxDetail.dblTaxOldNew)
            sprComOldNewTaxRegime_Sheet1.Cells(9, 1).Value = Val(frmTaxDetail.dblNewRegimeSurcharge)
            ' Cess is 4% of tax plus surcharge, rounded. Tax 100000 with surcharge 5000 gives
            ' Math.Round(105000 * 0.04) = 4200, so row 11 becomes 109200.
            sprComOldNewTaxRegime_Sheet1.Cells(10, 1).Value = Math.Round((sprComOldNewTaxRegime_Sheet1.Cells(8, 1).Value + sprComOldNewTaxRegime_Sheet1.Cells(9, 1).Value) * 0.04)
            sprComOldNewTaxRegime_Sheet1.Cells(11, 1).Value = sprComOldNewTaxRegime_Sheet1.Cells(8, 1).Value + sprComOldNewTaxRegime_Sheet1.Cells(9, 1).Value + sprComOldNewTaxRegime_Sheet1.Cells(10, 1).Value
        Else
            ' This branch mirrors the one above: the new column is built from the stored alternate
            ' figures with the same 4% cess rule, and the old column takes the displayed text
            ' boxes.
            sprComOldNewTaxRegime_Sheet1.Cells(7, 2).Value = Val(frmTaxDetail.dblNewRegimeIncome)
            sprComOldNewTaxRegime_Sheet1.Cells(8, 2).Value = Val(frmTaxDetail.dblTaxOldNew)
            sprComOldNewTaxRegime_Sheet1.Cells(9, 2).Value = Val(frmTaxDetail.dblNewRegimeSurcharge)
            sprComOldNewTaxRegime_Sheet1.Cells(10, 2).Value = Math.Round((sprComOldNewTaxRegime_Sheet1.Cells(8, 2).Value + sprComOldNewTaxRegime_Sheet1.Cells(9, 2).Value) * 0.04)
            sprComOldNewTaxRegime_Sheet1.Cells(11, 2).Value = sprComOldNewTaxRegime_Sheet1.Cells(8, 2).Value + sprComOldNewTaxRegime_Sheet1.Cells(9, 2).Value + sprComOldNewTaxRegime_Sheet1.Cells(10, 2).Value
            sprComOldNewTaxRegime_Sheet1.Cells(7, 1).Value = Val(frmTaxDetail.txtIncome.Text) + Val(frmTaxDetail.txtLTCG.Text)
            sprComOldNewTaxRegime_Sheet1.Cells(8, 1).Value = Val(frmTaxDetail.txtTaxAftRebate.Text)
            sprComOldNewTaxRegime_Sheet1.Cells(9, 1).Value = Val(frmTaxDetail.txtSC.Text)
            sprComOldNewTaxRegime_Sheet1.Cells(10, 1).Value = Val(frmTaxDetail.txtCess.Text)
            sprComOldNewTaxRegime_Sheet1.Cells(11, 1).Value = Val(frmTaxDetail.txtTaxPlusCess.Text)


        End If
        ' Only the Deduction rows for this assessee and AY are scanned, to pick out the few
        ' deductions that are carried into the new-regime column.
        StrSql = "select * from Deduction where AssesseeNo='" & intAssesseeNo.ToString & "' " & " and AY='" & strAY.ToString & "'"
        dtDeduction = GetTable(StrSql)
        dblTotNewPension = 0
        dblNewPension = 0
        If dtDeduction.Rows.Count > 0 Then
            For j As Short = 0 To dtDeduction.Rows.Count - 1
                ' An exact text match on the Deduction value is needed. Any change in spelling or
                ' spacing in the stored names drops that row from the sum.
                If dtDeduction.Rows(j).Item("Deduction").ToString = "80CCD(2) - Employer Contribution to New Pension Scheme" Or dtDeduction.Rows(j).Item("Deduction").ToString = "80LA(1A) - Certain Income Of International Financial Services Centre" Or dtDeduction.Rows(j).Item("Deduction").ToString = "80CCH(2)-Deduction pertaining to contribution by the Central Government" Then

                    dblNewPension = dblNewPension + Val(dtDeduction.Rows(j).Item("DeductibleAmt").ToString)

                End If

            Next
        End If

        ' Old-regime deductions are not read from a table. They are the gap between gross total
        ' and total income, passed through RoundNumberToNearest10. Example: 800000 minus 650000
        ' gives 150000 before that call.
        sprComOldNewTaxRegime_Sheet1.Cells(6, 1).Value = RoundNumberToNearest10(Val(sprComOldNewTaxRegime_Sheet1.Cells(5, 1).Value) - Val(sprComOldNewTaxRegime_Sheet1.Cells(7, 1).Value))
        ' New-regime deductions are only the sum of the matched deductible amounts, and 0 when no
        ' row matches.
        sprComOldNewTaxRegime_Sheet1.Cells(6, 2).Value = dblNewPension
        lblNote.Visible = True
        ' A higher old-regime total tax means the new regime saves money. Old 120000 against new
        ' 90000 gives "You save Rs.30000 … New Tax Regime". Equal totals fall to the else branch
        ' and report a saving of 0 for the old regime.
        If sprComOldNewTaxRegime_Sheet1.Cells(11, 1).Value > sprComOldNewTaxRegime_Sheet1.Cells(11, 2).Value Then
            dblNewRegimeDifference = Math.Round(sprComOldNewTaxRegime_Sheet1.Cells(11, 1).Value - sprComOldNewTaxRegime_Sheet1.Cells(11, 2).Value)
            lblNote.Text = "You save Rs." & dblNewRegimeDifference.ToString & " if you opt for New Tax Regime."
        Else
            dblNewRegimeDifference = Math.Round(sprComOldNewTaxRegime_Sheet1.Cells(11, 2).Value - sprComOldNewTaxRegime_Sheet1.Cells(11, 1).Value)
            lblNote.Text = "You save Rs." & dblNewRegimeDifference.ToString & " if you opt for old Tax Regime."
        End If

    End Sub
    ''' <summary>
    ''' Closing the form is all the OK button does. The sheet is rebuilt on the next load.
    ''' </summary>
    Private Sub btnOk_Click(sender As Object, e As EventArgs) Handles btnOk.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Hover and leave use the shared MouseHoverEvent and MouseLeaveEvent helpers, which receive
    ''' the button as sender.
    ''' </summary>
    Private Sub btnOk_MouseHover(sender As Object, e As EventArgs) Handles btnOk.MouseHover
        MouseHoverEvent(sender)
    End Sub

    Private Sub btnOk_MouseLeave(sender As Object, e As EventArgs) Handles btnOk.MouseLeave
        MouseLeaveEvent(sender)
    End Sub

    ''' <summary>
    ''' Start hands the address to the system shell, which opens it in the default browser.
    ''' </summary>
    Private Sub lblOldNewtaxregime_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lblOldNewtaxregime.LinkClicked
        Start("https://incometaxindia.gov.in/Pages/tools/115bac-tax-calculator-finance-act-2023.aspx")
    End Sub

    ''' <summary>
    ''' The picture box works as a link, opening the document named here through the shell.
    ''' </summary>
    Private Sub picNewRegime_Click(sender As Object, e As EventArgs) Handles picNewRegime.Click
        Start("https://incometaxindia.gov.in/tutorials/78.calculation-of-taxable-salary-income.pdf")
    End Sub

    ''' <summary>
    ''' Fills the bookmarks of the TaxabilityRegime template under the Report folder with the
    ''' sheet's displayed text, saves the result under ITRWord using the PAN and AY in the file
    ''' name, then opens it.
    ''' </summary>
    Private Sub picWordPreview_Click(sender As Object, e As EventArgs) Handles picWordPreview.Click
        Dim FilePath As String

        ' From here on, a failing statement does not stop the handler, and execution continues
        ' with the next line.
        On Error Resume Next
        ' The PAN is part of the output file name, so the export is refused until one is entered.
        If frmAssesseeIndex.txtPAN.Text = "" Then
            MsgBox("Enter PAN of the Assessee after that click here.")
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor
        FilePath = Application.StartupPath & "\Report\TaxabilityRegime"

        'Open the existing Word document
        Dim document As WordDocument = New WordDocument(FilePath, FormatType.Docx)
        ' The navigator places text at each named bookmark in turn. MoveToBookmark must come
        ' before each InsertText, or the text lands at the previous position.
        Dim bookmark As BookmarksNavigator = New BookmarksNavigator(document)
        Dim styleBoldHeader As New WCharacterFormat(document)
        Dim styleNormalContent As New WCharacterFormat(document)

        ' Only the bold header format is applied below, and the normal format is never used on
        ' inserted text.
        styleBoldHeader.Bold = True
        styleBoldHeader.FontSize = 10
        styleBoldHeader.FontName = "Times New Roman"

        styleNormalContent.Bold = False
        styleNormalContent.FontSize = 10
        styleNormalContent.FontName = "Times New Roman"

        ' The assessee name is built from three text boxes joined by spaces. A blank middle name
        ' leaves two spaces between first and last name.
        bookmark.MoveToBookmark("AssName")
        bookmark.InsertText(frmAssesseeIndex.txtFirstName.Text + " " + frmAssesseeIndex.txtMiddleName.Text + " " + frmAssesseeIndex.txtLastName.Text).ApplyCharacterFormat(styleBoldHeader)
        bookmark.MoveToBookmark("AssYear")
        bookmark.InsertText(strAY).ApplyCharacterFormat(styleBoldHeader)

        ' Each pair of bookmarks takes the Text of column 1 (old) and column 2 (new) for the same
        ' row, so the report shows the sheet's formatted values rather than raw numbers. The
        ' bookmark names must exist in the template for each insert to take effect.
        bookmark.MoveToBookmark("OldSchemSalary")
        bookmark.InsertText(sprComOldNewTaxRegime_Sheet1.Cells(0, 1).Text).ApplyCharacterFormat(styleBoldHeader)
        bookmark.MoveToBookmark("OldNewSchemSalary")
        bookmark.InsertText(sprComOldNewTaxRegime_Sheet1.Cells(0, 2).Text).ApplyCharacterFormat(styleBoldHeader)
        bookmark.MoveToBookmark("OldSchemHP")
        bookmark.InsertText(sprComOldNewTaxRegime_Sheet1.Cells(1, 1).Text).ApplyCharacterFormat(styleBoldHeader)
        bookmark.MoveToBookmark("NewSchemHP")
        bookmark.InsertText(sprComOldNewTaxRegime_Sheet1.Cells(1, 2).Text).ApplyCharacterFormat(styleBoldHeader)
        bookmark.MoveToBookmark("OldSchemBussInc")
        bookmark.InsertText(sprComOldNewTaxRegime_Sheet1.Cells(2, 1).Text).ApplyCharacterFormat(styleBoldHeader)
        bookmark.MoveToBookmark("NewSchemBussInc")
        bookmark.InsertText(sprComOldNewTaxRegime_Sheet1.Cells(2, 2).Text).ApplyCharacterFormat(styleBoldHeader)
        bookmark.MoveToBookmark("OldSchemCG")
        bookmark.InsertText(sprComOldNewTaxRegime_Sheet1.Cells(3, 1).Text).ApplyCharacterFormat(styleBoldHeader)
        bookmark.MoveToBookmark("NewSchemCG")
        bookmark.InsertText(sprComOldNewTaxRegime_Sheet1.Cells(3, 2).Text).ApplyCharacterFormat(styleBoldHeader)
        bookmark.MoveToBookmark("OldSchemOthSource")
        bookmark.InsertText(sprComOldNewTaxRegime_Sheet1.Cells(4, 1).Text).ApplyCharacterFormat(styleBoldHeader)
        bookmark.MoveToBookmark("NewSchemOthSource")
        bookmark.InsertText(sprComOldNewTaxRegime_Sheet1.Cells(4, 2).Text).ApplyCharacterFormat(styleBoldHeader)
        bookmark.MoveToBookmark("OldSchemGrossTot")
        bookmark.InsertText(sprComOldNewTaxRegime_Sheet1.Cells(5, 1).Text).ApplyCharacterFormat(styleBoldHeader)
        bookmark.MoveToBookmark("NewSchemGrossTot")
        bookmark.InsertText(sprComOldNewTaxRegime_Sheet1.Cells(5, 2).Text).ApplyCharacterFormat(styleBoldHeader)
        bookmark.MoveToBookmark("OldSchemDeduction")
        bookmark.InsertText(sprComOldNewTaxRegime_Sheet1.Cells(6, 1).Text).ApplyCharacterFormat(styleBoldHeader)
        bookmark.MoveToBookmark("NewSchemDeduction")
        bookmark.InsertText(sprComOldNewTaxRegime_Sheet1.Cells(6, 2).Text).ApplyCharacterFormat(styleBoldHeader)
        bookmark.MoveToBookmark("OldTotalInc")
        bookmark.InsertText(sprComOldNewTaxRegime_Sheet1.Cells(7, 1).Text).ApplyCharacterFormat(styleBoldHeader)
        bookmark.MoveToBookmark("NewTotalInc")
        bookmark.InsertText(sprComOldNewTaxRegime_Sheet1.Cells(7, 2).Text).ApplyCharacterFormat(styleBoldHeader)
        bookmark.MoveToBookmark("OldTaxPayable")
        bookmark.InsertText(sprComOldNewTaxRegime_Sheet1.Cells(8, 1).Text).ApplyCharacterFormat(styleBoldHeader)
        bookmark.MoveToBookmark("NewTaxPayable")
        bookmark.InsertText(sprComOldNewTaxRegime_Sheet1.Cells(8, 2).Text).ApplyCharacterFormat(styleBoldHeader)
        bookmark.MoveToBookmark("OldSurcharge")
        bookmark.InsertText(sprComOldNewTaxRegime_Sheet1.Cells(9, 1).Text).ApplyCharacterFormat(styleBoldHeader)
        bookmark.MoveToBookmark("NewSurcharge")
        bookmark.InsertText(sprComOldNewTaxRegime_Sheet1.Cells(9, 2).Text).ApplyCharacterFormat(styleBoldHeader)
        bookmark.MoveToBookmark("OldEduCess")
        bookmark.InsertText(sprComOldNewTaxRegime_Sheet1.Cells(10, 1).Text).ApplyCharacterFormat(styleBoldHeader)
        bookmark.MoveToBookmark("NewEduCess")
        bookmark.InsertText(sprComOldNewTaxRegime_Sheet1.Cells(10, 2).Text).ApplyCharacterFormat(styleBoldHeader)
        bookmark.MoveToBookmark("OldTotalTax")
        bookmark.InsertText(sprComOldNewTaxRegime_Sheet1.Cells(11, 1).Text).ApplyCharacterFormat(styleBoldHeader)
        bookmark.MoveToBookmark("NewTotalTax")
        bookmark.InsertText(sprComOldNewTaxRegime_Sheet1.Cells(11, 2).Text).ApplyCharacterFormat(styleBoldHeader)

        ' Note1 takes the savings sentence built at the end of LoadData, and Note2 takes
        ' lblNote1's text as it stands.
        bookmark.MoveToBookmark("Note1")
        bookmark.InsertText(lblNote.Text).ApplyCharacterFormat(styleBoldHeader)
        bookmark.MoveToBookmark("Note2")
        bookmark.InsertText(lblNote1.Text).ApplyCharacterFormat(styleBoldHeader)
        ' The date is written as day/month/year from the local clock at export time.
        bookmark.MoveToBookmark("Date")
        bookmark.InsertText(Format(Date.Now, "dd/MM/yyyy")).ApplyCharacterFormat(styleBoldHeader)
        bookmark.MoveToBookmark("Place")
        bookmark.InsertText(frmAssesseeIndex.txtCity.Text).ApplyCharacterFormat(styleBoldHeader)
        bookmark.MoveToBookmark("Sign")
        bookmark.InsertText(frmAssesseeIndex.txtFirstName.Text + " " + frmAssesseeIndex.txtMiddleName.Text + " " + frmAssesseeIndex.txtLastName.Text).ApplyCharacterFormat(styleBoldHeader)

        ' Saving overwrites any earlier report for the same PAN and AY, because the file name
        ' depends on nothing else.
        document.Save(Application.StartupPath & "\ITRWord\" + frmAssesseeIndex.txtPAN.Text + "TaxabilityRegime" & " " & "AY" & strAY.ToString & ".docx")
        ' The saved file is opened through the shell with whatever program is set to open .docx
        ' files.
        Start(Application.StartupPath & "\ITRWord\" + frmAssesseeIndex.txtPAN.Text + "TaxabilityRegime" & " " & "AY" & strAY.ToString & ".docx")
    End Sub
End Class
