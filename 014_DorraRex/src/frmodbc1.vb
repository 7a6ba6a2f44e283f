' Fills the firm profit-and-loss grid on frmBalanceSheet_PL from the trial balance grid
' sprTB_Sheet1, and rewrites the itemised P/L detail records in FinAmountDetails. PopulateFirmPL
' first deletes the stored PL rows for the current assessee, financial year and selected business.
' It then runs a select with the same filter, which gives it a DataTable with the table's columns.
' It walks every non-empty trial balance row, matches the classification text in column 5 against
' fixed labels, and adds that row's amount into a fixed row of column 6 on the P/L sheet. Three
' classifications also append a detail row to the DataTable, which is saved through
' Connect.UpdateDataSet using the same select text held in the shared DorraRex.StrSql.
Imports System.Runtime.CompilerServices

Partial Public Class frmodbc
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Call this only after the trial balance grid is filled and a business is chosen in
    ''' cboBusinessPL, because both the delete/select filter and every stored detail row use that
    ''' combo's text. Nothing is returned. The results are the changed cells on the P/L sheet, the
    ''' rewritten detail records and a confirmation message.
    ''' </summary>
    Private Sub PopulateFirmPL()
        ' Holds the FinAmountDetails rows that match the filter. Because it is loaded after the
        ' delete, it normally starts empty and gains only the detail rows added in the loop, so in
        ' practice it is the batch of new records to insert.
        Dim RsTemp As DataTable
        Dim Row As DataRow
        ' Index over the trial balance rows. A Short holds at most 32767, so a grid with more
        ' non-empty rows than that would overflow this variable inside the loop.
        Dim rw As Short
        ' Holds the normalised classification label of the current trial balance row, used as the
        ' Select Case key.
        Dim strTmp As String

        'Reading from the Trial Balance and populate the P/L

        DorraRex.StrSql = "Delete from FinAmountDetails where AssesseeNo=" & DorraRex.intAssesseeNo.ToString & " and FY='" & DorraRex.strFY.ToString & "" _
        & "" & "' and BusinessName='" & Replace(frmBalanceSheet_PL.cboBusinessPL.Text, "'", "''") & "' and AccountType='PL'"
        ' Clearing the stored PL details first makes each run replace them instead of appending
        ' another copy. Single quotes in the business name are doubled so the name can sit inside
        ' the SQL string literal; for example, Shop's Corner becomes Shop''s Corner.
        Connect.RunSql(DorraRex.StrSql)

        ' The same filter is reused after the delete, so this query normally returns no rows. It
        ' still gives RsTemp the table's column layout, which the NewRow calls below depend on.
        ' StrSql keeps this select text untouched until the save at the end of the method.
        DorraRex.StrSql = "Select *  from FinAmountDetails where AssesseeNo=" & DorraRex.intAssesseeNo.ToString & " and FY='" & DorraRex.strFY.ToString & "" _
        & "" & "' and BusinessName='" & Replace(frmBalanceSheet_PL.cboBusinessPL.Text, "'", "''") & "' and AccountType='PL'"
        RsTemp = Connect.GetTable(DorraRex.StrSql)
        ' Inside this block, .Cells and .NonEmptyRowCount refer to the trial balance sheet. The
        ' P/L sheet on the other form is always addressed by its full name.
        With sprTB_Sheet1
            ' NonEmptyRowCount sets the bound of the scan. With an empty grid the loop runs from 0
            ' to -1 and does nothing, yet the old details have already been deleted, and the save
            ' and the message still happen.
            For rw = 0 To .NonEmptyRowCount - 1
                ' Column 5 holds the classification. Trimming and uppercasing it, and uppercasing
                ' each Case literal, makes the match ignore letter case and surrounding spaces;
                ' for example, " sale of goods " becomes "SALE OF GOODS". Inner spacing and
                ' punctuation must still match exactly.
                strTmp = UCase(Trim(.Cells(rw, 5).Text))
                ' Labels that match no Case are skipped, because there is no Case Else. Such a row
                ' adds nothing to the P/L sheet and stores no detail.
                Select Case strTmp
                    Case UCase("Sale of Goods")
                        ' Income items add the trial balance amount from column 4 to the running
                        ' value in column 6 of the P/L sheet. Val turns each value into a number
                        ' and gives 0 for an empty cell, so a blank target starts the sum at zero.
                        ' The existing value is kept, so the P/L cells must be cleared before this
                        ' runs, or a second run doubles every total.
                        frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(2, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(2, 6).Value) + Val(sprTB_Sheet1.Cells(rw, 4).Value)
                    Case UCase("Sale of Services")
                        frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(3, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(3, 6).Value) + Val(sprTB_Sheet1.Cells(rw, 4).Value)
                    Case UCase("Other Operating Revenues")
                        frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(5, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(5, 6).Value) + Val(sprTB_Sheet1.Cells(rw, 4).Value)  'It should be from line 1 attachment as per Firm PL
                        ' Besides the running total, each Other Operating Revenues line is stored
                        ' as its own detail record under a fixed header so it can be itemised. The
                        ' description comes from column 2, and the amount comes from column 4, the
                        ' same column that was added to the total.
                        Row = RsTemp.NewRow()
                        Row("AssesseeNo") = DorraRex.intAssesseeNo.ToString
                        Row("FY") = DorraRex.strFY
                        Row("Header") = "Other Operating revenues 1-PL"
                        Row("Discription") = Trim(.Cells(rw, 2).Text)
                        Row("Amount") = Val(.Cells(rw, 4).Value)
                        ' The raw combo text is stored here, not the quote-doubled form built for
                        ' the SQL strings, because the value goes into a DataRow field rather than
                        ' into SQL text.
                        Row("BusinessName") = frmBalanceSheet_PL.cboBusinessPL.Text
                        ' The account type comes from DorraRex.strDetailsAcType, while the delete
                        ' and select at the top filter on the literal 'PL'. A later run's delete
                        ' removes these rows only when this value is 'PL'.
                        Row("AccountType") = DorraRex.strDetailsAcType
                        RsTemp.Rows.Add(Row)

                    Case UCase("Sales Union Excise Duties")
                        ' Sales-side duties and taxes add both amount columns, 4 and 3, so a
                        ' balance on either side lands in the same cell. Example: with column 4 =
                        ' 500, column 3 = 20 and cell (9,6) already at 1000, the cell becomes
                        ' 1520.
                        frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(9, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(9, 6).Value) + Val(sprTB_Sheet1.Cells(rw, 4).Value) + Val(sprTB_Sheet1.Cells(rw, 3).Value)
                    Case UCase("Sales Service Tax")
                        frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(10, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(10, 6).Value) + Val(sprTB_Sheet1.Cells(rw, 4).Value) + Val(sprTB_Sheet1.Cells(rw, 3).Value)
                    Case UCase("Sales VAT/ Sales Tax")
                        frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(11, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(11, 6).Value) + Val(sprTB_Sheet1.Cells(rw, 4).Value) + Val(sprTB_Sheet1.Cells(rw, 3).Value)
                    Case UCase("Sales CGST")
                        frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(12, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(12, 6).Value) + Val(sprTB_Sheet1.Cells(rw, 4).Value) + Val(sprTB_Sheet1.Cells(rw, 3).Value)
                    Case UCase("Sales SGST")
                        frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(13, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(13, 6).Value) + Val(sprTB_Sheet1.Cells(rw, 4).Value) + Val(sprTB_Sheet1.Cells(rw, 3).Value)
                    Case UCase("Sales IGST")
                        frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(14, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(14, 6).Value) + Val(sprTB_Sheet1.Cells(rw, 4).Value) + Val(sprTB_Sheet1.Cells(rw, 3).Value)
                    Case UCase("Sales UGST")
                        frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(15, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(15, 6).Value) + Val(sprTB_Sheet1.Cells(rw, 4).Value) + Val(sprTB_Sheet1.Cells(rw, 3).Value)
                    Case UCase("Sales Any Other Duty, Tax and Cess")
                        frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(16, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(16, 6).Value) + Val(sprTB_Sheet1.Cells(rw, 4).Value) + Val(sprTB_Sheet1.Cells(rw, 3).Value)
                    Case UCase("Rent")
                        ' This Rent is an income line read from column 4. The expense label
                        ' "Rents" further down is a different string and feeds row 60 from column
                        ' 3, so the two never collide.
                        frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(20, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(20, 6).Value) + Val(sprTB_Sheet1.Cells(rw, 4).Value)
                    Case UCase("Commission")
                        frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(21, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(21, 6).Value) + Val(sprTB_Sheet1.Cells(rw, 4).Value)
                    Case UCase("Dividend Income")
                        frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(22, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(22, 6).Value) + Val(sprTB_Sheet1.Cells(rw, 4).Value)
                    Case UCase("Interest Income")
                        frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(23, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(23, 6).Value) + Val(sprTB_Sheet1.Cells(rw, 4).Value)
                    Case UCase("Profit on Sale of Fixed Assets")
                        frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(24, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(24, 6).Value) + Val(sprTB_Sheet1.Cells(rw, 4).Value)
                    Case UCase("Profit on Sale of Investment chargeable STT")
                        frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(25, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(25, 6).Value) + Val(sprTB_Sheet1.Cells(rw, 4).Value)
                    Case UCase("Profit on Sale of Other Investment")
                        frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(26, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(26, 6).Value) + Val(sprTB_Sheet1.Cells(rw, 4).Value)
                    Case UCase("Profit on Account of Currency Fluctuation")
                        frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(27, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(27, 6).Value) + Val(sprTB_Sheet1.Cells(rw, 4).Value)
                    Case UCase("Agricultural Income")
                        frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(28, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(28, 6).Value) + Val(sprTB_Sheet1.Cells(rw, 4).Value)
                    Case UCase("Any Other Income")
                        frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(29, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(29, 6).Value) + Val(sprTB_Sheet1.Cells(rw, 4).Value)
                        ' Any Other Income lines get the same treatment as other operating
                        ' revenues: the total goes into row 29, and each line is also kept as a
                        ' detail record with its own header, its description from column 2 and its
                        ' amount from column 4.
                        Row = RsTemp.NewRow()
                        Row("AssesseeNo") = DorraRex.intAssesseeNo.ToString
                        Row("FY") = DorraRex.strFY
                        Row("Header") = "Any other income 1-PL"
                        Row("Discription") = Trim(.Cells(rw, 2).Text)
                        Row("Amount") = Val(.Cells(rw, 4).Value)
                        Row("BusinessName") = frmBalanceSheet_PL.cboBusinessPL.Text
                        Row("AccountType") = DorraRex.strDetailsAcType
                        RsTemp.Rows.Add(Row)

                    Case UCase("Closing Raw Material")
                        ' Both closing and opening stock figures are read from column 3 only.
                        ' Closing stocks land in rows 33 to 35 and opening stocks in rows 39 to 41
                        ' of the P/L sheet.
                        frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(33, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(33, 6).Value) + Val(sprTB_Sheet1.Cells(rw, 3).Value)
                    Case UCase("Closing Work-in-Progress")
                        frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(34, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(34, 6).Value) + Val(sprTB_Sheet1.Cells(rw, 3).Value)
                    Case UCase("Closing Finished Goods")
                        frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(35, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(35, 6).Value) + Val(sprTB_Sheet1.Cells(rw, 3).Value)
                    Case UCase("Opening Raw Material")
                        frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(39, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(39, 6).Value) + Val(sprTB_Sheet1.Cells(rw, 3).Value)
                    Case UCase("Opening Work-in-Progress")
                        frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(40, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(40, 6).Value) + Val(sprTB_Sheet1.Cells(rw, 3).Value)
                    Case UCase("Opening Finished Goods")
                        frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(41, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(41, 6).Value) + Val(sprTB_Sheet1.Cells(rw, 3).Value)
                    Case UCase("Purchases")
                        ' Purchases take only column 3 into row 43, while the purchase duties and
                        ' taxes that follow add both columns into rows 45 to 55, the same way the
                        ' sales taxes do.
                        frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(43, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(43, 6).Value) + Val(sprTB_Sheet1.Cells(rw, 3).Value)
                    Case UCase("Purchases Custom Duty")
                        frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(45, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(45, 6).Value) + Val(sprTB_Sheet1.Cells(rw, 4).Value) + Val(sprTB_Sheet1.Cells(rw, 3).Value)
                    Case UCase("Purchases Counter Veiling Duty")
                        frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(46, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(46, 6).Value) + Val(sprTB_Sheet1.Cells(rw, 4).Value) + Val(sprTB_Sheet1.Cells(rw, 3).Value)
                    Case UCase("Purchases Special Additional Duty")
                        frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(47, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(47, 6).Value) + Val(sprTB_Sheet1.Cells(rw, 4).Value) + Val(sprTB_Sheet1.Cells(rw, 3).Value)
                    Case UCase("Purchases Union Excise Duty")
                        frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(48, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(48, 6).Value) + Val(sprTB_Sheet1.Cells(rw, 4).Value) + Val(sprTB_Sheet1.Cells(rw, 3).Value)
                    Case UCase("Purchases Service Tax")
                        frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(49, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(49, 6).Value) + Val(sprTB_Sheet1.Cells(rw, 4).Value) + Val(sprTB_Sheet1.Cells(rw, 3).Value)
                    Case UCase("Purchases VAT/ Sales Tax")
                        frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(50, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(50, 6).Value) + Val(sprTB_Sheet1.Cells(rw, 4).Value) + Val(sprTB_Sheet1.Cells(rw, 3).Value)
                    Case UCase("Purchases CGST")
                        frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(51, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(51, 6).Value) + Val(sprTB_Sheet1.Cells(rw, 4).Value) + Val(sprTB_Sheet1.Cells(rw, 3).Value)
                    Case UCase("Purchases SGST")
                        frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(52, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(52, 6).Value) + Val(sprTB_Sheet1.Cells(rw, 4).Value) + Val(sprTB_Sheet1.Cells(rw, 3).Value)
                    Case UCase("Purchases IGST")
                        frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(53, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(53, 6).Value) + Val(sprTB_Sheet1.Cells(rw, 4).Value) + Val(sprTB_Sheet1.Cells(rw, 3).Value)
                    Case UCase("Purchases UGST")
                        frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(54, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(54, 6).Value) + Val(sprTB_Sheet1.Cells(rw, 4).Value) + Val(sprTB_Sheet1.Cells(rw, 3).Value)
                    Case UCase("Purchases Any Other Tax, Paid or Payable")
                        frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(55, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(55, 6).Value) + Val(sprTB_Sheet1.Cells(rw, 4).Value) + Val(sprTB_Sheet1.Cells(rw, 3).Value)
                    Case UCase("Freight")
                        ' From here on, expense items add only column 3 into their fixed P/L rows.
                        ' Each target row number follows the layout of sprPLFirm_Sheet1, so
                        ' inserting or moving a row on that sheet means renumbering every later
                        ' Case that points below it.
                        frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(57, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(57, 6).Value) + Val(sprTB_Sheet1.Cells(rw, 3).Value)
                    Case UCase("Consumption of Stores and Spare Parts")
                        frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(58, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(58, 6).Value) + Val(sprTB_Sheet1.Cells(rw, 3).Value)
                    Case UCase("Power and Fuel")
                        frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(59, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(59, 6).Value) + Val(sprTB_Sheet1.Cells(rw, 3).Value)
                    Case UCase("Rents")
                        frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(60, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(60, 6).Value) + Val(sprTB_Sheet1.Cells(rw, 3).Value)
                    Case UCase("Repairs to Building")
                        frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(61, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(61, 6).Value) + Val(sprTB_Sheet1.Cells(rw, 3).Value)
                    Case UCase("Repairs to Machinery")
                        frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(62, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(62, 6).Value) + Val(sprTB_Sheet1.Cells(rw, 3).Value)
                    Case UCase("Salaries and Wages")
                        ' Employee cost items (salaries, bonus, medical reimbursement, leave and
                        ' fund contributions, other benefits) fill the block of rows 64 to 73, and
                        ' the insurance items that follow fill rows 78 to 81.
                        frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(64, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(64, 6).Value) + Val(sprTB_Sheet1.Cells(rw, 3).Value)
                    Case UCase("Bonus")
                        frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(65, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(65, 6).Value) + Val(sprTB_Sheet1.Cells(rw, 3).Value)
                    Case UCase("Reimbursement of Medical Expenses")
                        frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(66, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(66, 6).Value) + Val(sprTB_Sheet1.Cells(rw, 3).Value)
                    Case UCase("Leave Encashment")
                        frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(67, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(67, 6).Value) + Val(sprTB_Sheet1.Cells(rw, 3).Value)
                    Case UCase("Leave Travel Benefits")
                        frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(68, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(68, 6).Value) + Val(sprTB_Sheet1.Cells(rw, 3).Value)
                    Case UCase("Superannuation Fund")
                        frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(69, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(69, 6).Value) + Val(sprTB_Sheet1.Cells(rw, 3).Value)
                    Case UCase("Provident Fund Contribution")
                        frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(70, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(70, 6).Value) + Val(sprTB_Sheet1.Cells(rw, 3).Value)
                    Case UCase("Gratuity Fund Contribution")
                        frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(71, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(71, 6).Value) + Val(sprTB_Sheet1.Cells(rw, 3).Value)
                    Case UCase("Any Other Fund Contribution")
                        frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(72, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(72, 6).Value) + Val(sprTB_Sheet1.Cells(rw, 3).Value)
                    Case UCase("Any Other Benefit")
                        frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(73, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(73, 6).Value) + Val(sprTB_Sheet1.Cells(rw, 3).Value)
                    Case UCase("Medical Insurance")
                        frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(78, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(78, 6).Value) + Val(sprTB_Sheet1.Cells(rw, 3).Value)
                    Case UCase("Life Insurance")
                        frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(79, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(79, 6).Value) + Val(sprTB_Sheet1.Cells(rw, 3).Value)
                    ' The label uses a typographic apostrophe (’). A trial balance entry typed
                    ' with a plain apostrophe is a different string and will not match this Case.
                    Case UCase("Keyman’s Insurance")
                        frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(80, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(80, 6).Value) + Val(sprTB_Sheet1.Cells(rw, 3).Value)
                    Case UCase("Other Insurance")
                        frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(81, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(81, 6).Value) + Val(sprTB_Sheet1.Cells(rw, 3).Value)
                    Case UCase("Workmen and Staff Welfare Expenses")
                        frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(83, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(83, 6).Value) + Val(sprTB_Sheet1.Cells(rw, 3).Value)
                    Case UCase("Entertainment")
                        frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(84, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(84, 6).Value) + Val(sprTB_Sheet1.Cells(rw, 3).Value)
                    Case UCase("Hospitality")
                        frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(85, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(85, 6).Value) + Val(sprTB_Sheet1.Cells(rw, 3).Value)
                    Case UCase("Conference")
                        frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(86, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(86, 6).Value) + Val(sprTB_Sheet1.Cells(rw, 3).Value)
                    Case UCase("Sales Promotion Case UCase(Other than Advertisement)")
                        frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(87, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(87, 6).Value) + Val(sprTB_Sheet1.Cells(rw, 3).Value)
                    Case UCase("Advertisement")
                        frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(88, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(88, 6).Value) + Val(sprTB_Sheet1.Cells(rw, 3).Value)
                    Case UCase("Commission")
                        frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(91, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(91, 6).Value) + Val(sprTB_Sheet1.Cells(rw, 3).Value)
                    Case UCase("Royalty")
                        frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(95, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(95, 6).Value) + Val(sprTB_Sheet1.Cells(rw, 3).Value)
                    Case UCase("Professional / Consultancy / Technical Services fees")
                        frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(99, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(99, 6).Value) + Val(sprTB_Sheet1.Cells(rw, 3).Value)
                    Case UCase("Hotel, Boarding and Lodging")
                        frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(101, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(101, 6).Value) + Val(sprTB_Sheet1.Cells(rw, 3).Value)
                    Case UCase("Traveling Expenses other than on Foreign Traveling")
                        frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(102, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(102, 6).Value) + Val(sprTB_Sheet1.Cells(rw, 3).Value)
                    Case UCase("Foreign Travelling Expenses")
                        frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(103, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(103, 6).Value) + Val(sprTB_Sheet1.Cells(rw, 3).Value)
                    Case UCase("Conveyance Expenses")
                        frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(104, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(104, 6).Value) + Val(sprTB_Sheet1.Cells(rw, 3).Value)
                    Case UCase("Telephone Expenses")
                        frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(105, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(105, 6).Value) + Val(sprTB_Sheet1.Cells(rw, 3).Value)
                    Case UCase("Guest House Expenses")
                        frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(106, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(106, 6).Value) + Val(sprTB_Sheet1.Cells(rw, 3).Value)
                    Case UCase("Club Expenses")
                        frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(107, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(107, 6).Value) + Val(sprTB_Sheet1.Cells(rw, 3).Value)
                    Case UCase("Festival Celebration Expenses")
                        frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(108, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(108, 6).Value) + Val(sprTB_Sheet1.Cells(rw, 3).Value)
                    Case UCase("Scholarship")
                        frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(109, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(109, 6).Value) + Val(sprTB_Sheet1.Cells(rw, 3).Value)
                    Case UCase("Gift")
                        frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(110, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(110, 6).Value) + Val(sprTB_Sheet1.Cells(rw, 3).Value)
                    Case UCase("Donation")
                        frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(111, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(111, 6).Value) + Val(sprTB_Sheet1.Cells(rw, 3).Value)
                    ' These indirect tax labels have no "Sales" or "Purchases" prefix and are
                    ' treated as expenses. Only column 3 is added, into rows 113 to 121, unlike
                    ' the prefixed forms above that add both columns.
                    Case UCase("Union Excise Duty")
                        frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(113, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(113, 6).Value) + Val(sprTB_Sheet1.Cells(rw, 3).Value)
                    Case UCase("Service Tax")
                        frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(114, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(114, 6).Value) + Val(sprTB_Sheet1.Cells(rw, 3).Value)
                    Case UCase("VAT/ Sales Tax")
                        frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(115, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(115, 6).Value) + Val(sprTB_Sheet1.Cells(rw, 3).Value)
                    Case UCase("Cess")
                        frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(116, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(116, 6).Value) + Val(sprTB_Sheet1.Cells(rw, 3).Value)
                    Case UCase("CGST")
                        frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(117, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(117, 6).Value) + Val(sprTB_Sheet1.Cells(rw, 3).Value)
                    Case UCase("SGST")
                        frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(118, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(118, 6).Value) + Val(sprTB_Sheet1.Cells(rw, 3).Value)
                    Case UCase("IGST")
                        frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(119, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(119, 6).Value) + Val(sprTB_Sheet1.Cells(rw, 3).Value)
                    Case UCase("UGST")
                        frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(120, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(120, 6).Value) + Val(sprTB_Sheet1.Cells(rw, 3).Value)
                    Case UCase("Any Other Tax")
                        frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(121, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(121, 6).Value) + Val(sprTB_Sheet1.Cells(rw, 3).Value)
                    Case UCase("Audit Fee")
                        frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(123, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(123, 6).Value) + Val(sprTB_Sheet1.Cells(rw, 3).Value)
                    ' Partner salary or remuneration goes into its own row, 124, separate from
                    ' Salaries and Wages in row 64, so it can be read apart from ordinary staff
                    ' cost.
                    Case UCase("Salary/Remuneration to Partners of the Firm")
                        frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(124, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(124, 6).Value) + Val(sprTB_Sheet1.Cells(rw, 3).Value)
                    Case UCase("Other Expenses")
                        frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(126, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(126, 6).Value) + Val(sprTB_Sheet1.Cells(rw, 3).Value)

                        ' Like the two income cases, each Other Expenses line is also kept as a
                        ' detail record under a fixed header. Here the amount is taken from column
                        ' 3, matching the column used for the total in row 126.
                        Row = RsTemp.NewRow()
                        Row("AssesseeNo") = DorraRex.intAssesseeNo.ToString
                        Row("FY") = DorraRex.strFY
                        Row("Header") = "Other Expences 1-PL"
                        Row("Discription") = Trim(.Cells(rw, 2).Text)
                        Row("Amount") = Val(.Cells(rw, 3).Value)
                        Row("BusinessName") = frmBalanceSheet_PL.cboBusinessPL.Text
                        Row("AccountType") = DorraRex.strDetailsAcType
                        RsTemp.Rows.Add(Row)

                    ' Bad debts, provisions and depreciation close the list. They use column 3
                    ' like the other expenses and fill rows 129, 132, 133 and 143.
                    Case UCase("Bad Debts")
                        frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(129, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(129, 6).Value) + Val(sprTB_Sheet1.Cells(rw, 3).Value)
                    Case UCase("Provision for bad and doubtful debts")
                        frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(132, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(132, 6).Value) + Val(sprTB_Sheet1.Cells(rw, 3).Value)
                    Case UCase("Other provisions")
                        frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(133, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(133, 6).Value) + Val(sprTB_Sheet1.Cells(rw, 3).Value)
                    Case UCase("Depreciation")
                        frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(143, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(143, 6).Value) + Val(sprTB_Sheet1.Cells(rw, 3).Value)
                End Select
            Next rw
        End With

        ' StrSql still holds the select built before the loop, so UpdateDataSet receives the same
        ' query that produced RsTemp. The rows it has to write are the detail rows added during
        ' the loop.
        Connect.UpdateDataSet(DorraRex.StrSql, RsTemp)
        ' The message appears every time the method reaches this point, including when no trial
        ' balance row matched any label and nothing was added.
        MsgBox("P&L A/c Generated Successfully.")
    End Sub

End Class
