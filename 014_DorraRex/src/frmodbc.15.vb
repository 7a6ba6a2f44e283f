' Turns the rows of the sprTB_Sheet1 grid into a profit and loss layout on frmBalanceSheet_PL and
' saves itemized detail lines to the FinAmountDetails table. PopulateIndHufPL first deletes the
' stored detail rows for the current assessee, year and business, then loads a table with the same
' columns to collect new rows. The category text in column 5 of each grid row picks one fixed row
' of column 6 on sprPLAccountInd_Sheet1, and the row's amount is added to the total held there.
' Three categories also produce a detail row, and all collected rows are written back in one
' UpdateDataSet call before a confirmation message.
Partial Public Class frmodbc
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Needs intAssesseeNo, strFY, strDetailsAcType and the business selected in cboBusinessPL to
    ''' be set before the call, because both SQL statements and every new detail row are built from
    ''' them. Nothing is returned; the results are the changed cells on the other form and the rows
    ''' saved at the end.
    ''' </summary>
    Private Sub PopulateIndHufPL()
        ' Removes the stored rows for this assessee, year, business and the 'PL' account type, so
        ' a rerun does not leave earlier detail lines beside the new ones. Single quotes in the
        ' year and the business name are doubled so they stay inside the SQL string literals; the
        ' assessee number is inserted without quotes.
        StrSql = "Delete from FinAmountDetails where AssesseeNo=" & intAssesseeNo.ToString & " and FY='" & Replace(strFY.ToString, "'", "''") & "' and BusinessName='" & Replace(frmBalanceSheet_PL.cboBusinessPL.Text, "'", "''") & "' and AccountType='PL'"
        Connect.RunSql(StrSql)
        ' Uses the same filter as the delete, so once that has run this query should match no
        ' rows. It is issued to get a DataTable with the FinAmountDetails columns to create new
        ' rows from. StrSql keeps this Select text until the UpdateDataSet call at the end.
        StrSql = "Select *  from FinAmountDetails where AssesseeNo=" & intAssesseeNo.ToString & " and FY='" & Replace(strFY.ToString, "'", "''") & "' and BusinessName='" & Replace(frmBalanceSheet_PL.cboBusinessPL.Text, "'", "''") & "' and AccountType='PL'"
        ' Reused for each detail line; NewRow creates a fresh row before every fill, so no two Add
        ' calls share one row object.
        Dim objdrpl As DataRow
        ' The table is loaded only after RunSql has returned. Loading it before the delete would
        ' bring the old rows back into the table, and the new rows would then sit beside them.
        Dim objdtPL As DataTable = Connect.GetTable(StrSql)
        ' Walks rows 0 through NonEmptyRowCount - 1. With no rows the body never runs, but the
        ' delete above has already happened, an empty table is still passed on and the success
        ' message still appears. The counter is Int16, so the row count must stay within that
        ' type's range.
        For r As Int16 = 0 To sprTB_Sheet1.NonEmptyRowCount - 1
            ' The key is the column 5 text, trimmed and upper-cased, and each label is upper-cased
            ' too. Matching therefore ignores letter case and outer spaces but not inner spacing
            ' or punctuation: ' sale of goods ' matches, 'Sale of  Goods' does not. Only the first
            ' Case whose label equals the key runs. Text that matches no label is skipped without
            ' error, because there is no Case Else.
            Select Case UCase(Trim(sprTB_Sheet1.Cells(r, 5).Text))
                Case UCase("Sale of Goods")
                    ' Each target cell is read, passed through Val and added to, never
                    ' overwritten. Totals therefore build up across grid rows and also on top of
                    ' whatever the PL sheet already showed. Example: with cell (2, 6) at 0, two
                    ' Sale of Goods rows with column 4 values 1200 and 800 make it 1200, then
                    ' 2000.
                    frmBalanceSheet_PL.sprPLAccountInd_Sheet1.Cells(2, 6).Value = Val(frmBalanceSheet_PL.sprPLAccountInd_Sheet1.Cells(2, 6).Value) + Val(sprTB_Sheet1.Cells(r, 4).Value)
                Case UCase("Sale of Services")
                    ' Revenue categories fill rows 2 to 4 of column 6 and take the grid's column 4
                    ' amount only.
                    frmBalanceSheet_PL.sprPLAccountInd_Sheet1.Cells(3, 6).Value = Val(frmBalanceSheet_PL.sprPLAccountInd_Sheet1.Cells(3, 6).Value) + Val(sprTB_Sheet1.Cells(r, 4).Value)
                Case UCase("Other Operating Revenues")
                    frmBalanceSheet_PL.sprPLAccountInd_Sheet1.Cells(4, 6).Value = Val(frmBalanceSheet_PL.sprPLAccountInd_Sheet1.Cells(4, 6).Value) + Val(sprTB_Sheet1.Cells(r, 4).Value)
                    ' Besides the total, each Other Operating Revenues row is kept as an itemized
                    ' line. Its description is the grid's column 2 text and its amount is the
                    ' column 4 value just added to cell (4, 6).
                    objdrpl = objdtPL.NewRow()
                    objdrpl("AssesseeNo") = intAssesseeNo.ToString
                    objdrpl("FY") = strFY
                    objdrpl("Header") = "Other operating revenues-PL Account"
                    objdrpl("Discription") = Trim(sprTB_Sheet1.Cells(r, 2).Text)
                    objdrpl("Amount") = (Val(sprTB_Sheet1.Cells(r, 4).Value))
                    ' The business name goes into the DataRow as raw text; quote doubling is only
                    ' needed where the name is spliced into SQL above.
                    objdrpl("BusinessName") = frmBalanceSheet_PL.cboBusinessPL.Text
                    ' AccountType comes from strDetailsAcType, while the delete and the select
                    ' filter on the literal 'PL'. The next run's delete removes these rows only
                    ' when that field holds the same value.
                    objdrpl("AccountType") = strDetailsAcType
                    ' Rows are only added to the in-memory table here; nothing is written to the
                    ' database until UpdateDataSet runs after the loop.
                    objdtPL.Rows.Add(objdrpl)
                Case UCase("Sales Union Excise Duties")
                    ' Duties and taxes on sales add both column 4 and column 3 of the grid row, so
                    ' an amount in either column counts. Example: column 4 = 500 and column 3 = 20
                    ' raise cell (8, 6) by 520.
                    frmBalanceSheet_PL.sprPLAccountInd_Sheet1.Cells(8, 6).Value = Val(frmBalanceSheet_PL.sprPLAccountInd_Sheet1.Cells(8, 6).Value) + Val(sprTB_Sheet1.Cells(r, 4).Value) + Val(sprTB_Sheet1.Cells(r, 3).Value)
                Case UCase("Sales Service Tax")
                    frmBalanceSheet_PL.sprPLAccountInd_Sheet1.Cells(9, 6).Value = Val(frmBalanceSheet_PL.sprPLAccountInd_Sheet1.Cells(9, 6).Value) + Val(sprTB_Sheet1.Cells(r, 4).Value) + Val(sprTB_Sheet1.Cells(r, 3).Value)
                Case UCase("Sales VAT/ Sales Tax")
                    frmBalanceSheet_PL.sprPLAccountInd_Sheet1.Cells(10, 6).Value = Val(frmBalanceSheet_PL.sprPLAccountInd_Sheet1.Cells(10, 6).Value) + Val(sprTB_Sheet1.Cells(r, 4).Value) + Val(sprTB_Sheet1.Cells(r, 3).Value)
                Case UCase("CGST")
                    frmBalanceSheet_PL.sprPLAccountInd_Sheet1.Cells(11, 6).Value = Val(frmBalanceSheet_PL.sprPLAccountInd_Sheet1.Cells(11, 6).Value) + Val(sprTB_Sheet1.Cells(r, 4).Value) + Val(sprTB_Sheet1.Cells(r, 3).Value)
                Case UCase("SGST")
                    frmBalanceSheet_PL.sprPLAccountInd_Sheet1.Cells(12, 6).Value = Val(frmBalanceSheet_PL.sprPLAccountInd_Sheet1.Cells(12, 6).Value) + Val(sprTB_Sheet1.Cells(r, 4).Value) + Val(sprTB_Sheet1.Cells(r, 3).Value)
                Case UCase("IGST")
                    frmBalanceSheet_PL.sprPLAccountInd_Sheet1.Cells(13, 6).Value = Val(frmBalanceSheet_PL.sprPLAccountInd_Sheet1.Cells(13, 6).Value) + Val(sprTB_Sheet1.Cells(r, 4).Value) + Val(sprTB_Sheet1.Cells(r, 3).Value)
                Case UCase("UGST")
                    frmBalanceSheet_PL.sprPLAccountInd_Sheet1.Cells(14, 6).Value = Val(frmBalanceSheet_PL.sprPLAccountInd_Sheet1.Cells(14, 6).Value) + Val(sprTB_Sheet1.Cells(r, 4).Value) + Val(sprTB_Sheet1.Cells(r, 3).Value)
                Case UCase("Sales Any Other Duty, Tax and Cess")
                    ' This member of the sales duty group adds column 4 only, unlike the duty and
                    ' tax rows just above it, so a column 3 amount here is not counted.
                    frmBalanceSheet_PL.sprPLAccountInd_Sheet1.Cells(15, 6).Value = Val(frmBalanceSheet_PL.sprPLAccountInd_Sheet1.Cells(15, 6).Value) + Val(sprTB_Sheet1.Cells(r, 4).Value)
                Case UCase("Rent")
                    ' Other income categories fill rows 19 to 28 of column 6 from column 4 only; a
                    ' value in column 3 for these categories is ignored.
                    frmBalanceSheet_PL.sprPLAccountInd_Sheet1.Cells(19, 6).Value = Val(frmBalanceSheet_PL.sprPLAccountInd_Sheet1.Cells(19, 6).Value) + Val(sprTB_Sheet1.Cells(r, 4).Value)
                Case UCase("Commission")
                    frmBalanceSheet_PL.sprPLAccountInd_Sheet1.Cells(20, 6).Value = Val(frmBalanceSheet_PL.sprPLAccountInd_Sheet1.Cells(20, 6).Value) + Val(sprTB_Sheet1.Cells(r, 4).Value)
                Case UCase("Dividend Income")
                    frmBalanceSheet_PL.sprPLAccountInd_Sheet1.Cells(21, 6).Value = Val(frmBalanceSheet_PL.sprPLAccountInd_Sheet1.Cells(21, 6).Value) + Val(sprTB_Sheet1.Cells(r, 4).Value)
                Case UCase("Interest Income")
                    frmBalanceSheet_PL.sprPLAccountInd_Sheet1.Cells(22, 6).Value = Val(frmBalanceSheet_PL.sprPLAccountInd_Sheet1.Cells(22, 6).Value) + Val(sprTB_Sheet1.Cells(r, 4).Value)
                Case UCase("Profit on Sale of Fixed Assets")
                    frmBalanceSheet_PL.sprPLAccountInd_Sheet1.Cells(23, 6).Value = Val(frmBalanceSheet_PL.sprPLAccountInd_Sheet1.Cells(23, 6).Value) + Val(sprTB_Sheet1.Cells(r, 4).Value)
                Case UCase("Profit on Sale of Investment chargeable STT")
                    frmBalanceSheet_PL.sprPLAccountInd_Sheet1.Cells(24, 6).Value = Val(frmBalanceSheet_PL.sprPLAccountInd_Sheet1.Cells(24, 6).Value) + Val(sprTB_Sheet1.Cells(r, 4).Value)
                Case UCase("Profit on Sale of Other Investment")
                    frmBalanceSheet_PL.sprPLAccountInd_Sheet1.Cells(25, 6).Value = Val(frmBalanceSheet_PL.sprPLAccountInd_Sheet1.Cells(25, 6).Value) + Val(sprTB_Sheet1.Cells(r, 4).Value)
                Case UCase("Profit on Account of Currency Fluctuation")
                    frmBalanceSheet_PL.sprPLAccountInd_Sheet1.Cells(26, 6).Value = Val(frmBalanceSheet_PL.sprPLAccountInd_Sheet1.Cells(26, 6).Value) + Val(sprTB_Sheet1.Cells(r, 4).Value)
                Case UCase("Agricultural Income")
                    frmBalanceSheet_PL.sprPLAccountInd_Sheet1.Cells(27, 6).Value = Val(frmBalanceSheet_PL.sprPLAccountInd_Sheet1.Cells(27, 6).Value) + Val(sprTB_Sheet1.Cells(r, 4).Value)
                Case UCase("Any Other Income")
                    frmBalanceSheet_PL.sprPLAccountInd_Sheet1.Cells(28, 6).Value = Val(frmBalanceSheet_PL.sprPLAccountInd_Sheet1.Cells(28, 6).Value) + Val(sprTB_Sheet1.Cells(r, 4).Value)
                    ' Any Other Income rows are itemized the same way as operating revenues, with
                    ' the column 4 amount and their own Header text.
                    objdrpl = objdtPL.NewRow()
                    objdrpl("AssesseeNo") = intAssesseeNo.ToString
                    objdrpl("FY") = strFY
                    objdrpl("Header") = "Any other income-PL Account"
                    objdrpl("Discription") = Trim(sprTB_Sheet1.Cells(r, 2).Text)
                    objdrpl("Amount") = (Val(sprTB_Sheet1.Cells(r, 4).Value))
                    objdrpl("BusinessName") = frmBalanceSheet_PL.cboBusinessPL.Text
                    objdrpl("AccountType") = strDetailsAcType
                    objdtPL.Rows.Add(objdrpl)
                Case UCase("Closing Raw Material")
                    ' From here on, stock, purchase and expense categories take their amount from
                    ' column 3. Closing stock fills rows 31 to 33 and opening stock fills rows 37
                    ' to 39 of column 6.
                    frmBalanceSheet_PL.sprPLAccountInd_Sheet1.Cells(31, 6).Value = Val(frmBalanceSheet_PL.sprPLAccountInd_Sheet1.Cells(31, 6).Value) + Val(sprTB_Sheet1.Cells(r, 3).Value)
                Case UCase("Closing Work-in-Progress")
                    frmBalanceSheet_PL.sprPLAccountInd_Sheet1.Cells(32, 6).Value = Val(frmBalanceSheet_PL.sprPLAccountInd_Sheet1.Cells(32, 6).Value) + Val(sprTB_Sheet1.Cells(r, 3).Value)
                Case UCase("Closing Finished Goods")
                    frmBalanceSheet_PL.sprPLAccountInd_Sheet1.Cells(33, 6).Value = Val(frmBalanceSheet_PL.sprPLAccountInd_Sheet1.Cells(33, 6).Value) + Val(sprTB_Sheet1.Cells(r, 3).Value)
                Case UCase("Opening Raw Material")
                    frmBalanceSheet_PL.sprPLAccountInd_Sheet1.Cells(37, 6).Value = Val(frmBalanceSheet_PL.sprPLAccountInd_Sheet1.Cells(37, 6).Value) + Val(sprTB_Sheet1.Cells(r, 3).Value)
                Case UCase("Opening Work-in-Progress")
                    frmBalanceSheet_PL.sprPLAccountInd_Sheet1.Cells(38, 6).Value = Val(frmBalanceSheet_PL.sprPLAccountInd_Sheet1.Cells(38, 6).Value) + Val(sprTB_Sheet1.Cells(r, 3).Value)
                Case UCase("Opening Finished Goods")
                    frmBalanceSheet_PL.sprPLAccountInd_Sheet1.Cells(39, 6).Value = Val(frmBalanceSheet_PL.sprPLAccountInd_Sheet1.Cells(39, 6).Value) + Val(sprTB_Sheet1.Cells(r, 3).Value)
                Case UCase("Purchases")
                    ' Purchases add column 3 only. The purchase duty and tax rows from 43 to 53
                    ' add both columns, like their sales counterparts.
                    frmBalanceSheet_PL.sprPLAccountInd_Sheet1.Cells(41, 6).Value = Val(frmBalanceSheet_PL.sprPLAccountInd_Sheet1.Cells(41, 6).Value) + Val(sprTB_Sheet1.Cells(r, 3).Value)
                Case UCase("Purchases Custom Duty")
                    ' Example: column 4 = 0 and column 3 = 150 raise cell (43, 6) by 150, and the
                    ' same figures in the opposite columns give the same result.
                    frmBalanceSheet_PL.sprPLAccountInd_Sheet1.Cells(43, 6).Value = Val(frmBalanceSheet_PL.sprPLAccountInd_Sheet1.Cells(43, 6).Value) + Val(sprTB_Sheet1.Cells(r, 4).Value) + Val(sprTB_Sheet1.Cells(r, 3).Value)
                Case UCase("Purchases Counter Veiling Duty")
                    frmBalanceSheet_PL.sprPLAccountInd_Sheet1.Cells(44, 6).Value = Val(frmBalanceSheet_PL.sprPLAccountInd_Sheet1.Cells(44, 6).Value) + Val(sprTB_Sheet1.Cells(r, 4).Value) + Val(sprTB_Sheet1.Cells(r, 3).Value)
                Case UCase("Purchases Special Additional Duty")
                    frmBalanceSheet_PL.sprPLAccountInd_Sheet1.Cells(45, 6).Value = Val(frmBalanceSheet_PL.sprPLAccountInd_Sheet1.Cells(45, 6).Value) + Val(sprTB_Sheet1.Cells(r, 4).Value) + Val(sprTB_Sheet1.Cells(r, 3).Value)
                Case UCase("Purchases Union Excise Duty")
                    frmBalanceSheet_PL.sprPLAccountInd_Sheet1.Cells(46, 6).Value = Val(frmBalanceSheet_PL.sprPLAccountInd_Sheet1.Cells(46, 6).Value) + Val(sprTB_Sheet1.Cells(r, 4).Value) + Val(sprTB_Sheet1.Cells(r, 3).Value)
                Case UCase("Purchases Service Tax")
                    frmBalanceSheet_PL.sprPLAccountInd_Sheet1.Cells(47, 6).Value = Val(frmBalanceSheet_PL.sprPLAccountInd_Sheet1.Cells(47, 6).Value) + Val(sprTB_Sheet1.Cells(r, 4).Value) + Val(sprTB_Sheet1.Cells(r, 3).Value)
                Case UCase("Purchases VAT/ Sales Tax")
                    frmBalanceSheet_PL.sprPLAccountInd_Sheet1.Cells(48, 6).Value = Val(frmBalanceSheet_PL.sprPLAccountInd_Sheet1.Cells(48, 6).Value) + Val(sprTB_Sheet1.Cells(r, 4).Value) + Val(sprTB_Sheet1.Cells(r, 3).Value)
                Case UCase("Purchases CGST")
                    frmBalanceSheet_PL.sprPLAccountInd_Sheet1.Cells(49, 6).Value = Val(frmBalanceSheet_PL.sprPLAccountInd_Sheet1.Cells(49, 6).Value) + Val(sprTB_Sheet1.Cells(r, 4).Value) + Val(sprTB_Sheet1.Cells(r, 3).Value)
                Case UCase("Purchases SGST")
                    frmBalanceSheet_PL.sprPLAccountInd_Sheet1.Cells(50, 6).Value = Val(frmBalanceSheet_PL.sprPLAccountInd_Sheet1.Cells(50, 6).Value) + Val(sprTB_Sheet1.Cells(r, 4).Value) + Val(sprTB_Sheet1.Cells(r, 3).Value)
                Case UCase("Purchases IGST")
                    frmBalanceSheet_PL.sprPLAccountInd_Sheet1.Cells(51, 6).Value = Val(frmBalanceSheet_PL.sprPLAccountInd_Sheet1.Cells(51, 6).Value) + Val(sprTB_Sheet1.Cells(r, 4).Value) + Val(sprTB_Sheet1.Cells(r, 3).Value)
                Case UCase("Purchases UGST")
                    frmBalanceSheet_PL.sprPLAccountInd_Sheet1.Cells(52, 6).Value = Val(frmBalanceSheet_PL.sprPLAccountInd_Sheet1.Cells(52, 6).Value) + Val(sprTB_Sheet1.Cells(r, 4).Value) + Val(sprTB_Sheet1.Cells(r, 3).Value)
                Case UCase("Purchases Any Other Tax, Paid or Payable")
                    frmBalanceSheet_PL.sprPLAccountInd_Sheet1.Cells(53, 6).Value = Val(frmBalanceSheet_PL.sprPLAccountInd_Sheet1.Cells(53, 6).Value) + Val(sprTB_Sheet1.Cells(r, 4).Value) + Val(sprTB_Sheet1.Cells(r, 3).Value)
                Case UCase("Freight")
                    ' Expense categories map one label to one row of column 6 from row 55 onward.
                    ' Rows between the mapped ones, such as 61 or 72 to 75, are not written by
                    ' this method.
                    frmBalanceSheet_PL.sprPLAccountInd_Sheet1.Cells(55, 6).Value = Val(frmBalanceSheet_PL.sprPLAccountInd_Sheet1.Cells(55, 6).Value) + Val(sprTB_Sheet1.Cells(r, 3).Value)
                Case UCase("Consumption of Stores and Spare Parts")
                    frmBalanceSheet_PL.sprPLAccountInd_Sheet1.Cells(56, 6).Value = Val(frmBalanceSheet_PL.sprPLAccountInd_Sheet1.Cells(56, 6).Value) + Val(sprTB_Sheet1.Cells(r, 3).Value)
                Case UCase("Power and Fuel")
                    frmBalanceSheet_PL.sprPLAccountInd_Sheet1.Cells(57, 6).Value = Val(frmBalanceSheet_PL.sprPLAccountInd_Sheet1.Cells(57, 6).Value) + Val(sprTB_Sheet1.Cells(r, 3).Value)
                Case UCase("Rents")
                    frmBalanceSheet_PL.sprPLAccountInd_Sheet1.Cells(58, 6).Value = Val(frmBalanceSheet_PL.sprPLAccountInd_Sheet1.Cells(58, 6).Value) + Val(sprTB_Sheet1.Cells(r, 3).Value)
                Case UCase("Repairs to Building")
                    frmBalanceSheet_PL.sprPLAccountInd_Sheet1.Cells(59, 6).Value = Val(frmBalanceSheet_PL.sprPLAccountInd_Sheet1.Cells(59, 6).Value) + Val(sprTB_Sheet1.Cells(r, 3).Value)
                Case UCase("Repairs to Machinery")
                    frmBalanceSheet_PL.sprPLAccountInd_Sheet1.Cells(60, 6).Value = Val(frmBalanceSheet_PL.sprPLAccountInd_Sheet1.Cells(60, 6).Value) + Val(sprTB_Sheet1.Cells(r, 3).Value)
                Case UCase("Salaries and Wages")
                    ' Employee cost categories fill rows 62 to 71, each from column 3.
                    frmBalanceSheet_PL.sprPLAccountInd_Sheet1.Cells(62, 6).Value = Val(frmBalanceSheet_PL.sprPLAccountInd_Sheet1.Cells(62, 6).Value) + Val(sprTB_Sheet1.Cells(r, 3).Value)
                Case UCase("Bonus")
                    frmBalanceSheet_PL.sprPLAccountInd_Sheet1.Cells(63, 6).Value = Val(frmBalanceSheet_PL.sprPLAccountInd_Sheet1.Cells(63, 6).Value) + Val(sprTB_Sheet1.Cells(r, 3).Value)
                Case UCase("Reimbursement of Medical Expenses")
                    frmBalanceSheet_PL.sprPLAccountInd_Sheet1.Cells(64, 6).Value = Val(frmBalanceSheet_PL.sprPLAccountInd_Sheet1.Cells(64, 6).Value) + Val(sprTB_Sheet1.Cells(r, 3).Value)
                Case UCase("Leave Encashment")
                    frmBalanceSheet_PL.sprPLAccountInd_Sheet1.Cells(65, 6).Value = Val(frmBalanceSheet_PL.sprPLAccountInd_Sheet1.Cells(65, 6).Value) + Val(sprTB_Sheet1.Cells(r, 3).Value)
                Case UCase("Leave Travel Benefits")
                    frmBalanceSheet_PL.sprPLAccountInd_Sheet1.Cells(66, 6).Value = Val(frmBalanceSheet_PL.sprPLAccountInd_Sheet1.Cells(66, 6).Value) + Val(sprTB_Sheet1.Cells(r, 3).Value)
                Case UCase("Superannuation Fund")
                    frmBalanceSheet_PL.sprPLAccountInd_Sheet1.Cells(67, 6).Value = Val(frmBalanceSheet_PL.sprPLAccountInd_Sheet1.Cells(67, 6).Value) + Val(sprTB_Sheet1.Cells(r, 3).Value)
                Case UCase("Provident Fund Contribution")
                    frmBalanceSheet_PL.sprPLAccountInd_Sheet1.Cells(68, 6).Value = Val(frmBalanceSheet_PL.sprPLAccountInd_Sheet1.Cells(68, 6).Value) + Val(sprTB_Sheet1.Cells(r, 3).Value)
                Case UCase("Gratuity Fund Contribution")
                    frmBalanceSheet_PL.sprPLAccountInd_Sheet1.Cells(69, 6).Value = Val(frmBalanceSheet_PL.sprPLAccountInd_Sheet1.Cells(69, 6).Value) + Val(sprTB_Sheet1.Cells(r, 3).Value)
                Case UCase("Any Other Fund Contribution")
                    frmBalanceSheet_PL.sprPLAccountInd_Sheet1.Cells(70, 6).Value = Val(frmBalanceSheet_PL.sprPLAccountInd_Sheet1.Cells(70, 6).Value) + Val(sprTB_Sheet1.Cells(r, 3).Value)
                Case UCase("Any Other Benefit")
                    frmBalanceSheet_PL.sprPLAccountInd_Sheet1.Cells(71, 6).Value = Val(frmBalanceSheet_PL.sprPLAccountInd_Sheet1.Cells(71, 6).Value) + Val(sprTB_Sheet1.Cells(r, 3).Value)
                Case UCase("Medical Insurance")
                    ' Insurance categories fill rows 76 to 79. The grid text must match each label
                    ' exactly, including the apostrophe character in the Keyman label.
                    frmBalanceSheet_PL.sprPLAccountInd_Sheet1.Cells(76, 6).Value = Val(frmBalanceSheet_PL.sprPLAccountInd_Sheet1.Cells(76, 6).Value) + Val(sprTB_Sheet1.Cells(r, 3).Value)
                Case UCase("Life Insurance")
                    frmBalanceSheet_PL.sprPLAccountInd_Sheet1.Cells(77, 6).Value = Val(frmBalanceSheet_PL.sprPLAccountInd_Sheet1.Cells(77, 6).Value) + Val(sprTB_Sheet1.Cells(r, 3).Value)
                Case UCase("Keyman’s Insurance")
                    frmBalanceSheet_PL.sprPLAccountInd_Sheet1.Cells(78, 6).Value = Val(frmBalanceSheet_PL.sprPLAccountInd_Sheet1.Cells(78, 6).Value) + Val(sprTB_Sheet1.Cells(r, 3).Value)
                Case UCase("Other Insurance")
                    frmBalanceSheet_PL.sprPLAccountInd_Sheet1.Cells(79, 6).Value = Val(frmBalanceSheet_PL.sprPLAccountInd_Sheet1.Cells(79, 6).Value) + Val(sprTB_Sheet1.Cells(r, 3).Value)
                Case UCase("Workmen and Staff Welfare Expenses")
                    frmBalanceSheet_PL.sprPLAccountInd_Sheet1.Cells(81, 6).Value = Val(frmBalanceSheet_PL.sprPLAccountInd_Sheet1.Cells(81, 6).Value) + Val(sprTB_Sheet1.Cells(r, 3).Value)
                Case UCase("Entertainment")
                    frmBalanceSheet_PL.sprPLAccountInd_Sheet1.Cells(82, 6).Value = Val(frmBalanceSheet_PL.sprPLAccountInd_Sheet1.Cells(82, 6).Value) + Val(sprTB_Sheet1.Cells(r, 3).Value)
                Case UCase("Hospitality")
                    frmBalanceSheet_PL.sprPLAccountInd_Sheet1.Cells(83, 6).Value = Val(frmBalanceSheet_PL.sprPLAccountInd_Sheet1.Cells(83, 6).Value) + Val(sprTB_Sheet1.Cells(r, 3).Value)
                Case UCase("Conference")
                    frmBalanceSheet_PL.sprPLAccountInd_Sheet1.Cells(84, 6).Value = Val(frmBalanceSheet_PL.sprPLAccountInd_Sheet1.Cells(84, 6).Value) + Val(sprTB_Sheet1.Cells(r, 3).Value)
                Case UCase("Sales Promotion Case UCase(Other than Advertisement)")
                    frmBalanceSheet_PL.sprPLAccountInd_Sheet1.Cells(85, 6).Value = Val(frmBalanceSheet_PL.sprPLAccountInd_Sheet1.Cells(85, 6).Value) + Val(sprTB_Sheet1.Cells(r, 3).Value)
                Case UCase("Advertisement")
                    frmBalanceSheet_PL.sprPLAccountInd_Sheet1.Cells(86, 6).Value = Val(frmBalanceSheet_PL.sprPLAccountInd_Sheet1.Cells(86, 6).Value) + Val(sprTB_Sheet1.Cells(r, 3).Value)
                Case UCase("Commission")
                    frmBalanceSheet_PL.sprPLAccountInd_Sheet1.Cells(89, 6).Value = Val(frmBalanceSheet_PL.sprPLAccountInd_Sheet1.Cells(89, 6).Value) + Val(sprTB_Sheet1.Cells(r, 3).Value)
                Case UCase("Royalty")
                    frmBalanceSheet_PL.sprPLAccountInd_Sheet1.Cells(93, 6).Value = Val(frmBalanceSheet_PL.sprPLAccountInd_Sheet1.Cells(93, 6).Value) + Val(sprTB_Sheet1.Cells(r, 3).Value)
                Case UCase("Professional / Consultancy / Technical Services fees")
                    frmBalanceSheet_PL.sprPLAccountInd_Sheet1.Cells(97, 6).Value = Val(frmBalanceSheet_PL.sprPLAccountInd_Sheet1.Cells(97, 6).Value) + Val(sprTB_Sheet1.Cells(r, 3).Value)
                Case UCase("Hotel, Boarding and Lodging")
                    frmBalanceSheet_PL.sprPLAccountInd_Sheet1.Cells(99, 6).Value = Val(frmBalanceSheet_PL.sprPLAccountInd_Sheet1.Cells(99, 6).Value) + Val(sprTB_Sheet1.Cells(r, 3).Value)
                Case UCase("Traveling Expenses other than on Foreign Traveling")
                    frmBalanceSheet_PL.sprPLAccountInd_Sheet1.Cells(100, 6).Value = Val(frmBalanceSheet_PL.sprPLAccountInd_Sheet1.Cells(100, 6).Value) + Val(sprTB_Sheet1.Cells(r, 3).Value)
                Case UCase("Foreign Travelling Expenses")
                    frmBalanceSheet_PL.sprPLAccountInd_Sheet1.Cells(101, 6).Value = Val(frmBalanceSheet_PL.sprPLAccountInd_Sheet1.Cells(101, 6).Value) + Val(sprTB_Sheet1.Cells(r, 3).Value)
                Case UCase("Conveyance Expenses")
                    frmBalanceSheet_PL.sprPLAccountInd_Sheet1.Cells(102, 6).Value = Val(frmBalanceSheet_PL.sprPLAccountInd_Sheet1.Cells(102, 6).Value) + Val(sprTB_Sheet1.Cells(r, 3).Value)
                Case UCase("Telephone Expenses")
                    frmBalanceSheet_PL.sprPLAccountInd_Sheet1.Cells(103, 6).Value = Val(frmBalanceSheet_PL.sprPLAccountInd_Sheet1.Cells(103, 6).Value) + Val(sprTB_Sheet1.Cells(r, 3).Value)
                Case UCase("Guest House Expenses")
                    frmBalanceSheet_PL.sprPLAccountInd_Sheet1.Cells(104, 6).Value = Val(frmBalanceSheet_PL.sprPLAccountInd_Sheet1.Cells(104, 6).Value) + Val(sprTB_Sheet1.Cells(r, 3).Value)
                Case UCase("Club Expenses")
                    frmBalanceSheet_PL.sprPLAccountInd_Sheet1.Cells(105, 6).Value = Val(frmBalanceSheet_PL.sprPLAccountInd_Sheet1.Cells(105, 6).Value) + Val(sprTB_Sheet1.Cells(r, 3).Value)
                Case UCase("Festival Celebration Expenses")
                    frmBalanceSheet_PL.sprPLAccountInd_Sheet1.Cells(106, 6).Value = Val(frmBalanceSheet_PL.sprPLAccountInd_Sheet1.Cells(106, 6).Value) + Val(sprTB_Sheet1.Cells(r, 3).Value)
                Case UCase("Scholarship")
                    frmBalanceSheet_PL.sprPLAccountInd_Sheet1.Cells(107, 6).Value = Val(frmBalanceSheet_PL.sprPLAccountInd_Sheet1.Cells(107, 6).Value) + Val(sprTB_Sheet1.Cells(r, 3).Value)
                Case UCase("Gift")
                    frmBalanceSheet_PL.sprPLAccountInd_Sheet1.Cells(108, 6).Value = Val(frmBalanceSheet_PL.sprPLAccountInd_Sheet1.Cells(108, 6).Value) + Val(sprTB_Sheet1.Cells(r, 3).Value)
                Case UCase("Donation")
                    frmBalanceSheet_PL.sprPLAccountInd_Sheet1.Cells(109, 6).Value = Val(frmBalanceSheet_PL.sprPLAccountInd_Sheet1.Cells(109, 6).Value) + Val(sprTB_Sheet1.Cells(r, 3).Value)
                Case UCase("Union Excise Duty")
                    ' Taxes booked as expenses add only the column 3 amount, unlike the sales and
                    ' purchase duty groups, which add both columns.
                    frmBalanceSheet_PL.sprPLAccountInd_Sheet1.Cells(111, 6).Value = Val(frmBalanceSheet_PL.sprPLAccountInd_Sheet1.Cells(111, 6).Value) + Val(sprTB_Sheet1.Cells(r, 3).Value)
                Case UCase("Service Tax")
                    frmBalanceSheet_PL.sprPLAccountInd_Sheet1.Cells(112, 6).Value = Val(frmBalanceSheet_PL.sprPLAccountInd_Sheet1.Cells(112, 6).Value) + Val(sprTB_Sheet1.Cells(r, 3).Value)
                Case UCase("VAT/ Sales Tax")
                    frmBalanceSheet_PL.sprPLAccountInd_Sheet1.Cells(113, 6).Value = Val(frmBalanceSheet_PL.sprPLAccountInd_Sheet1.Cells(113, 6).Value) + Val(sprTB_Sheet1.Cells(r, 3).Value)
                Case UCase("Cess")
                    frmBalanceSheet_PL.sprPLAccountInd_Sheet1.Cells(114, 6).Value = Val(frmBalanceSheet_PL.sprPLAccountInd_Sheet1.Cells(114, 6).Value) + Val(sprTB_Sheet1.Cells(r, 3).Value)
                Case UCase("CGST")
                    frmBalanceSheet_PL.sprPLAccountInd_Sheet1.Cells(115, 6).Value = Val(frmBalanceSheet_PL.sprPLAccountInd_Sheet1.Cells(115, 6).Value) + Val(sprTB_Sheet1.Cells(r, 3).Value)
                Case UCase("SGST")
                    frmBalanceSheet_PL.sprPLAccountInd_Sheet1.Cells(116, 6).Value = Val(frmBalanceSheet_PL.sprPLAccountInd_Sheet1.Cells(116, 6).Value) + Val(sprTB_Sheet1.Cells(r, 3).Value)
                Case UCase("IGST")
                    frmBalanceSheet_PL.sprPLAccountInd_Sheet1.Cells(117, 6).Value = Val(frmBalanceSheet_PL.sprPLAccountInd_Sheet1.Cells(117, 6).Value) + Val(sprTB_Sheet1.Cells(r, 3).Value)
                Case UCase("UGST")
                    frmBalanceSheet_PL.sprPLAccountInd_Sheet1.Cells(118, 6).Value = Val(frmBalanceSheet_PL.sprPLAccountInd_Sheet1.Cells(118, 6).Value) + Val(sprTB_Sheet1.Cells(r, 3).Value)
                Case UCase("Any Other Tax")
                    frmBalanceSheet_PL.sprPLAccountInd_Sheet1.Cells(119, 6).Value = Val(frmBalanceSheet_PL.sprPLAccountInd_Sheet1.Cells(119, 6).Value) + Val(sprTB_Sheet1.Cells(r, 3).Value)
                Case UCase("Audit Fee")
                    frmBalanceSheet_PL.sprPLAccountInd_Sheet1.Cells(121, 6).Value = Val(frmBalanceSheet_PL.sprPLAccountInd_Sheet1.Cells(121, 6).Value) + Val(sprTB_Sheet1.Cells(r, 3).Value)
                Case UCase("Other Expenses")
                    ' Other Expenses rows add column 3 to cell (122, 6) and are also itemized.
                    frmBalanceSheet_PL.sprPLAccountInd_Sheet1.Cells(122, 6).Value = Val(frmBalanceSheet_PL.sprPLAccountInd_Sheet1.Cells(122, 6).Value) + Val(sprTB_Sheet1.Cells(r, 3).Value)
                    objdrpl = objdtPL.NewRow()
                    objdrpl("AssesseeNo") = intAssesseeNo.ToString
                    objdrpl("FY") = strFY
                    ' Header is the only field set differently for the three kinds of saved line;
                    ' assessee, year, business and account type are the same on all of them.
                    objdrpl("Header") = "Other Expences-PL Account"
                    objdrpl("Discription") = Trim(sprTB_Sheet1.Cells(r, 2).Text)
                    ' The stored Amount adds column 4 and column 3, while the sheet total above
                    ' took column 3 only. Example: column 3 = 700 and column 4 = 50 add 700 to
                    ' cell (122, 6) but save an Amount of 750. When column 4 is empty or zero,
                    ' both figures agree.
                    objdrpl("Amount") = (Val(sprTB_Sheet1.Cells(r, 4).Value) + Val(sprTB_Sheet1.Cells(r, 3).Value))
                    objdrpl("BusinessName") = frmBalanceSheet_PL.cboBusinessPL.Text
                    objdrpl("AccountType") = strDetailsAcType
                    objdtPL.Rows.Add(objdrpl)
                Case UCase("Bad Debts")
                    frmBalanceSheet_PL.sprPLAccountInd_Sheet1.Cells(124, 6).Value = Val(frmBalanceSheet_PL.sprPLAccountInd_Sheet1.Cells(124, 6).Value) + Val(sprTB_Sheet1.Cells(r, 3).Value)
                Case UCase("Depreciation")
                    ' Depreciation is the last mapped category and fills row 134 of column 6 from
                    ' column 3.
                    frmBalanceSheet_PL.sprPLAccountInd_Sheet1.Cells(134, 6).Value = Val(frmBalanceSheet_PL.sprPLAccountInd_Sheet1.Cells(134, 6).Value) + Val(sprTB_Sheet1.Cells(r, 3).Value)
            End Select
        Next
        ' Hands the collected rows to Connect.UpdateDataSet together with the Select text that
        ' produced the table. It runs once, after the loop, so an exception inside the loop leaves
        ' the delete done but no new detail rows saved.
        Connect.UpdateDataSet(StrSql, objdtPL)
        ' The message appears after every run that gets this far, even when no grid row matched a
        ' category and nothing was added.
        MsgBox("P&L A/c Generated Successfully.")
    End Sub

End Class
