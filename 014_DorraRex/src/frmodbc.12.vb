' Builds the company profit-and-loss statement from the trial-balance grid on this form.
' PopulateCompanyPL first deletes stored PL detail rows for the current assessee, financial year
' and business. It then reads back an empty table with the FinAmountDetails columns. It walks
' every trial-balance row, sums each amount into a fixed cell of the P&L grid on
' frmBalanceSheet_PL according to the row's category label, and collects per-account detail rows
' for a few categories. Finally it writes those detail rows through UpdateDataSet, so
' intAssesseeNo, strFY, strDetailsAcType and the business combo must be set before the call.
Imports FarPoint.Win.Spread.CellType

Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports System.Drawing.Printing
Imports System.Runtime.InteropServices
Imports MySql.Data.MySqlClient


Imports OpenQA.Selenium
Imports OpenQA.Selenium.Chrome
Imports OpenQA.Selenium.Interactions

Imports OpenQA.Selenium.Support.UI

Imports Microsoft.VisualBasic.FileIO

Partial Public Class frmodbc
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each trial-balance row contributes to at most one P&amp;L cell, chosen by its column-5
    ''' label. Income labels add column 4, expense and stock labels add column 3, and duty and tax
    ''' labels on sales and purchases add columns 3 and 4 together. Three labels also record the
    ''' account's name and amount as a detail row for the database.
    ''' </summary>
    Private Sub PopulateCompanyPL()
        ' One DataRow variable is reused: each detail case assigns it a fresh NewRow and adds that
        ' row to tmpTable before the next iteration can overwrite the variable.
        Dim drSheet As DataRow
        ' The loop counter is a Short, so it covers at most 32767 rows; a larger NonEmptyRowCount
        ' would overflow the counter before the loop ends.
        Dim intRows As Short


        ' The business name comes straight from the combo text, with single quotes doubled so a
        ' name containing an apostrophe stays inside the SQL string literal. Assessee number and
        ' year are concatenated as they are.
        StrSql = "Delete from FinAmountDetails where AssesseeNo=" & intAssesseeNo.ToString & " and FY='" & strFY.ToString & "'" & " and BusinessName='" & Replace(frmBalanceSheet_PL.cboBusinessPL.Text, "'", "''") & "' and AccountType='PL'"
        ' The delete must run before the select below, otherwise the select would return the old
        ' detail rows and UpdateDataSet would work against them instead of an empty table.
        RunSql(StrSql)

        ' The select uses exactly the same filter as the delete, so right after the delete it
        ' returns no rows; only its column layout is needed.
        StrSql = "Select *  from FinAmountDetails where AssesseeNo=" & intAssesseeNo.ToString & " and FY='" & strFY.ToString & "'" & " and BusinessName='" & Replace(frmBalanceSheet_PL.cboBusinessPL.Text, "'", "''") & "' and AccountType='PL'"

        ' tmpTable starts empty but carries the FinAmountDetails columns. The NewRow calls in the
        ' loop depend on that schema to accept the named fields.
        Dim tmpTable As DataTable = GetTable(StrSql)

        ' NonEmptyRowCount counts up to the last row holding data, so blank rows in between are
        ' still visited. Their empty label matches no Case and they are skipped.
        For intRows = 0 To sprTB_Sheet1.NonEmptyRowCount - 1
            ' Labels are trimmed and upper-cased, so " Sale of goods" and "SALE OF GOODS" match
            ' the same Case. Otherwise the match is exact, punctuation included, and any label not
            ' listed adds nothing.
            Select Case UCase(Trim(sprTB_Sheet1.Cells(intRows, 5).Text))
                Case "SALE OF GOODS"

                    ' The P&L cell is added to, never reset, so whatever it held before the call
                    ' becomes part of the total. Example: cell (2,6) holds 1000 and a row labelled
                    ' "sale of goods" has 5000 in column 4; the cell becomes 6000. Val yields 0
                    ' for text with no leading number.
                    frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(2, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(2, 6).Value) + Val(sprTB_Sheet1.Cells(intRows, 4).Value)

                Case "SALE OF SERVICES"

                    frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(3, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(3, 6).Value) + Val(sprTB_Sheet1.Cells(intRows, 4).Value)

                Case "OTHER OPERATING REVENUES"

                    ' Other operating revenues are summed into row 4 like the other income labels,
                    ' and each contributing account is also kept as a detail row.
                    frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(4, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(4, 6).Value) + Val(sprTB_Sheet1.Cells(intRows, 4).Value)
                    drSheet = tmpTable.NewRow

                    drSheet("AssesseeNo") = intAssesseeNo.ToString
                    drSheet("FY") = strFY
                    drSheet("Header") = "Other Operating revenues 1-PL"
                    ' The description is the trimmed account name from column 2 of the
                    ' trial-balance row.
                    drSheet("Discription") = Trim(sprTB_Sheet1.Cells(intRows, 2).Text)
                    ' The stored amount is the same column-4 value just added to the P&L cell, so
                    ' the detail rows for this header add up to what this loop contributed to row
                    ' 4.
                    drSheet("Amount") = Val(sprTB_Sheet1.Cells(intRows, 4).Value)
                    ' The business name is stored as a field value here, not placed in SQL text,
                    ' so it is kept without quote doubling.
                    drSheet("BusinessName") = frmBalanceSheet_PL.cboBusinessPL.Text
                    drSheet("AccountType") = strDetailsAcType
                    tmpTable.Rows.Add(drSheet)


                Case "SALES UNION EXCISE DUTIES"

                    ' Duty and tax lines on sales add both amount columns. Example: column 4 holds
                    ' 200 and column 3 holds 50, so 250 is added to row 9; a row with a value in
                    ' only one column adds just that value.
                    frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(9, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(9, 6).Value) + Val(sprTB_Sheet1.Cells(intRows, 4).Value) + Val(sprTB_Sheet1.Cells(intRows, 3).Value)

                Case "SALES SERVICE TAX"

                    frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(10, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(10, 6).Value) + Val(sprTB_Sheet1.Cells(intRows, 4).Value) + Val(sprTB_Sheet1.Cells(intRows, 3).Value)

                Case "SALES VAT/ SALES TAX"

                    frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(11, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(11, 6).Value) + Val(sprTB_Sheet1.Cells(intRows, 4).Value) + Val(sprTB_Sheet1.Cells(intRows, 3).Value)

                Case "SALES CGST"

                    frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(12, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(12, 6).Value) + Val(sprTB_Sheet1.Cells(intRows, 4).Value) + Val(sprTB_Sheet1.Cells(intRows, 3).Value)

                Case "SALES SGST"

                    frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(13, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(13, 6).Value) + Val(sprTB_Sheet1.Cells(intRows, 4).Value) + Val(sprTB_Sheet1.Cells(intRows, 3).Value)

                Case "SALES IGST"

                    frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(14, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(14, 6).Value) + Val(sprTB_Sheet1.Cells(intRows, 4).Value) + Val(sprTB_Sheet1.Cells(intRows, 3).Value)

                Case "SALES UGST"

                    frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(15, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(15, 6).Value) + Val(sprTB_Sheet1.Cells(intRows, 4).Value) + Val(sprTB_Sheet1.Cells(intRows, 3).Value)

                Case "SALES ANY OTHER DUTY, TAX AND CESS"

                    frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(16, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(16, 6).Value) + Val(sprTB_Sheet1.Cells(intRows, 4).Value) + Val(sprTB_Sheet1.Cells(intRows, 3).Value)

                Case "INTEREST INCOME"

                    ' From row 20 through row 29 the income labels use column 4 only, as the
                    ' revenue labels above do.
                    frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(20, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(20, 6).Value) + Val(sprTB_Sheet1.Cells(intRows, 4).Value)

                Case "DIVIDEND INCOME"

                    frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(21, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(21, 6).Value) + Val(sprTB_Sheet1.Cells(intRows, 4).Value)

                Case "PROFIT ON SALE OF FIXED ASSETS"

                    frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(22, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(22, 6).Value) + Val(sprTB_Sheet1.Cells(intRows, 4).Value)

                Case "PROFIT ON SALE OF INVESTMENT CHARGEABLE STT"

                    frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(23, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(23, 6).Value) + Val(sprTB_Sheet1.Cells(intRows, 4).Value)

                Case "PROFIT ON SALE OF OTHER INVESTMENT"

                    frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(24, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(24, 6).Value) + Val(sprTB_Sheet1.Cells(intRows, 4).Value)

                Case "RENT"

                    ' "RENT" is a separate label from "RENTS" below: this one adds column 4 into
                    ' income row 25, while "RENTS" adds column 3 into expense row 59.
                    frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(25, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(25, 6).Value) + Val(sprTB_Sheet1.Cells(intRows, 4).Value)

                Case "COMMISSION"

                    frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(26, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(26, 6).Value) + Val(sprTB_Sheet1.Cells(intRows, 4).Value)

                Case "PROFIT ON ACCOUNT OF CURRENCY FLUCTUATION"

                    frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(27, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(27, 6).Value) + Val(sprTB_Sheet1.Cells(intRows, 4).Value)

                Case "AGRICULTURAL INCOME"

                    frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(28, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(28, 6).Value) + Val(sprTB_Sheet1.Cells(intRows, 4).Value)

                Case "ANY OTHER INCOME"

                    ' Any other income is the second label that also records its accounts, under
                    ' its own header text.
                    frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(29, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(29, 6).Value) + Val(sprTB_Sheet1.Cells(intRows, 4).Value)
                    drSheet = tmpTable.NewRow
                    drSheet("AssesseeNo") = intAssesseeNo.ToString
                    drSheet("FY") = strFY
                    drSheet("Header") = "Any other income 1-PL"
                    drSheet("Discription") = Trim(sprTB_Sheet1.Cells(intRows, 2).Text)
                    ' The amount again matches the column-4 value added to row 29 above.
                    drSheet("Amount") = Val(sprTB_Sheet1.Cells(intRows, 4).Value)
                    drSheet("BusinessName") = frmBalanceSheet_PL.cboBusinessPL.Text
                    drSheet("AccountType") = strDetailsAcType
                    tmpTable.Rows.Add(drSheet)

                Case "CLOSING RAW MATERIAL"

                    ' Closing and opening stock labels take column 3 only, with closing stock in
                    ' rows 32 to 34 and opening stock in rows 38 to 40.
                    frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(32, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(32, 6).Value) + Val(sprTB_Sheet1.Cells(intRows, 3).Value)


                Case "CLOSING WORK-IN-PROGRESS"

                    frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(33, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(33, 6).Value) + Val(sprTB_Sheet1.Cells(intRows, 3).Value)

                Case "CLOSING FINISHED GOODS"

                    frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(34, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(34, 6).Value) + Val(sprTB_Sheet1.Cells(intRows, 3).Value)

                Case "OPENING RAW MATERIAL"

                    frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(38, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(38, 6).Value) + Val(sprTB_Sheet1.Cells(intRows, 3).Value)

                Case "OPENING WORK-IN-PROGRESS"

                    frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(39, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(39, 6).Value) + Val(sprTB_Sheet1.Cells(intRows, 3).Value)

                Case "OPENING FINISHED GOODS"

                    frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(40, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(40, 6).Value) + Val(sprTB_Sheet1.Cells(intRows, 3).Value)

                Case "PURCHASES"

                    ' Plain purchases add column 3 only, while the purchase duty and tax labels
                    ' that follow add columns 3 and 4 together into rows 44 to 54.
                    frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(42, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(42, 6).Value) + Val(sprTB_Sheet1.Cells(intRows, 3).Value)

                Case "PURCHASES CUSTOM DUTY"

                    ' Example: a "Purchases custom duty" row with 0 in column 4 and 1200 in column
                    ' 3 adds 1200 to cell (44,6).
                    frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(44, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(44, 6).Value) + Val(sprTB_Sheet1.Cells(intRows, 4).Value) + Val(sprTB_Sheet1.Cells(intRows, 3).Value)

                Case "PURCHASES COUNTER VEILING DUTY"

                    frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(45, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(45, 6).Value) + Val(sprTB_Sheet1.Cells(intRows, 4).Value) + Val(sprTB_Sheet1.Cells(intRows, 3).Value)

                Case "PURCHASES SPECIAL ADDITIONAL DUTY"

                    frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(46, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(46, 6).Value) + Val(sprTB_Sheet1.Cells(intRows, 4).Value) + Val(sprTB_Sheet1.Cells(intRows, 3).Value)

                Case "PURCHASES UNION EXCISE DUTY"

                    frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(47, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(47, 6).Value) + Val(sprTB_Sheet1.Cells(intRows, 4).Value) + Val(sprTB_Sheet1.Cells(intRows, 3).Value)

                Case "PURCHASES SERVICE TAX"

                    frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(48, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(48, 6).Value) + Val(sprTB_Sheet1.Cells(intRows, 4).Value) + Val(sprTB_Sheet1.Cells(intRows, 3).Value)

                Case "PURCHASES VAT/ SALES TAX"

                    frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(49, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(49, 6).Value) + Val(sprTB_Sheet1.Cells(intRows, 4).Value) + Val(sprTB_Sheet1.Cells(intRows, 3).Value)

                Case "PURCHASES CGST"

                    frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(50, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(50, 6).Value) + Val(sprTB_Sheet1.Cells(intRows, 4).Value) + Val(sprTB_Sheet1.Cells(intRows, 3).Value)

                Case "PURCHASES SGST"

                    frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(51, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(51, 6).Value) + Val(sprTB_Sheet1.Cells(intRows, 4).Value) + Val(sprTB_Sheet1.Cells(intRows, 3).Value)

                Case "PURCHASES IGST"

                    frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(52, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(52, 6).Value) + Val(sprTB_Sheet1.Cells(intRows, 4).Value) + Val(sprTB_Sheet1.Cells(intRows, 3).Value)

                Case "PURCHASES UGST"

                    frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(53, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(53, 6).Value) + Val(sprTB_Sheet1.Cells(intRows, 4).Value) + Val(sprTB_Sheet1.Cells(intRows, 3).Value)

                Case "PURCHASES ANY OTHER TAX, PAID OR PAYABLE"

                    frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(54, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(54, 6).Value) + Val(sprTB_Sheet1.Cells(intRows, 4).Value) + Val(sprTB_Sheet1.Cells(intRows, 3).Value)

                Case "FREIGHT"

                    ' From here to the end of the Select, every label adds column 3 only, into the
                    ' expense rows of the P&L grid.
                    frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(56, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(56, 6).Value) + Val(sprTB_Sheet1.Cells(intRows, 3).Value)

                Case "CONSUMPTION OF STORES AND SPARE PARTS"

                    frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(57, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(57, 6).Value) + Val(sprTB_Sheet1.Cells(intRows, 3).Value)

                Case "POWER AND FUEL"

                    frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(58, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(58, 6).Value) + Val(sprTB_Sheet1.Cells(intRows, 3).Value)

                Case "RENTS"

                    frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(59, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(59, 6).Value) + Val(sprTB_Sheet1.Cells(intRows, 3).Value)

                Case "REPAIRS TO BUILDING"

                    frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(60, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(60, 6).Value) + Val(sprTB_Sheet1.Cells(intRows, 3).Value)

                Case "REPAIRS TO MACHINERY"

                    frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(61, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(61, 6).Value) + Val(sprTB_Sheet1.Cells(intRows, 3).Value)

                Case "SALARIES AND WAGES"

                    frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(63, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(63, 6).Value) + Val(sprTB_Sheet1.Cells(intRows, 3).Value)

                Case "BONUS"

                    frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(64, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(64, 6).Value) + Val(sprTB_Sheet1.Cells(intRows, 3).Value)

                Case "REIMBURSEMENT OF MEDICAL EXPENSES"

                    frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(65, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(65, 6).Value) + Val(sprTB_Sheet1.Cells(intRows, 3).Value)

                Case "LEAVE ENCASHMENT"

                    frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(66, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(66, 6).Value) + Val(sprTB_Sheet1.Cells(intRows, 3).Value)

                Case "LEAVE TRAVEL BENEFITS"

                    frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(67, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(67, 6).Value) + Val(sprTB_Sheet1.Cells(intRows, 3).Value)

                Case "SUPERANNUATION FUND"

                    frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(68, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(68, 6).Value) + Val(sprTB_Sheet1.Cells(intRows, 3).Value)

                Case "PROVIDENT FUND CONTRIBUTION"

                    frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(69, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(69, 6).Value) + Val(sprTB_Sheet1.Cells(intRows, 3).Value)

                Case "GRATUITY FUND CONTRIBUTION"

                    frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(70, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(70, 6).Value) + Val(sprTB_Sheet1.Cells(intRows, 3).Value)

                Case "ANY OTHER FUND CONTRIBUTION"

                    frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(71, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(71, 6).Value) + Val(sprTB_Sheet1.Cells(intRows, 3).Value)

                Case "ANY OTHER BENEFIT"

                    frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(71, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(71, 6).Value) + Val(sprTB_Sheet1.Cells(intRows, 3).Value)

                Case "MEDICAL INSURANCE"

                    frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(77, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(77, 6).Value) + Val(sprTB_Sheet1.Cells(intRows, 3).Value)

                Case "LIFE INSURANCE"

                    frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(78, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(78, 6).Value) + Val(sprTB_Sheet1.Cells(intRows, 3).Value)

                ' This label contains a typographic apostrophe, so a trial-balance label typed
                ' with a straight apostrophe does not match and adds nothing.
                Case "KEYMAN’S INSURANCE"

                    frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(79, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(79, 6).Value) + Val(sprTB_Sheet1.Cells(intRows, 3).Value)

                Case "OTHER INSURANCE"

                    frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(80, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(80, 6).Value) + Val(sprTB_Sheet1.Cells(intRows, 3).Value)

                Case "WORKMEN AND STAFF WELFARE EXPENSES"

                    frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(82, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(82, 6).Value) + Val(sprTB_Sheet1.Cells(intRows, 3).Value)

                Case "ENTERTAINMENT"

                    frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(83, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(83, 6).Value) + Val(sprTB_Sheet1.Cells(intRows, 3).Value)

                Case "HOSPITALITY"

                    frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(84, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(84, 6).Value) + Val(sprTB_Sheet1.Cells(intRows, 3).Value)

                Case "CONFERENCE"

                    frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(85, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(85, 6).Value) + Val(sprTB_Sheet1.Cells(intRows, 3).Value)

                Case "SALES PROMOTION CASE OTHER THAN ADVERTISEMENT)"

                    frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(86, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(86, 6).Value) + Val(sprTB_Sheet1.Cells(intRows, 3).Value)

                Case "ADVERTISEMENT"

                    frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(87, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(87, 6).Value) + Val(sprTB_Sheet1.Cells(intRows, 3).Value)

                Case "ROYALTY"

                    frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(94, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(94, 6).Value) + Val(sprTB_Sheet1.Cells(intRows, 3).Value)

                Case "PROFESSIONAL / CONSULTANCY / TECHNICAL SERVICES FEES"

                    frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(98, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(98, 6).Value) + Val(sprTB_Sheet1.Cells(intRows, 3).Value)

                Case "HOTEL, BOARDING AND LODGING"

                    frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(100, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(100, 6).Value) + Val(sprTB_Sheet1.Cells(intRows, 3).Value)

                Case "TRAVELING EXPENSES OTHER THAN ON FOREIGN TRAVELING"

                    frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(101, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(101, 6).Value) + Val(sprTB_Sheet1.Cells(intRows, 3).Value)

                Case "FOREIGN TRAVELLING EXPENSES"

                    frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(102, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(102, 6).Value) + Val(sprTB_Sheet1.Cells(intRows, 3).Value)

                Case "CONVEYANCE EXPENSES"

                    frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(103, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(103, 6).Value) + Val(sprTB_Sheet1.Cells(intRows, 3).Value)

                Case "TELEPHONE EXPENSES"

                    frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(104, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(104, 6).Value) + Val(sprTB_Sheet1.Cells(intRows, 3).Value)

                Case "GUEST HOUSE EXPENSES"

                    frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(105, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(105, 6).Value) + Val(sprTB_Sheet1.Cells(intRows, 3).Value)

                Case "CLUB EXPENSES"

                    frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(106, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(106, 6).Value) + Val(sprTB_Sheet1.Cells(intRows, 3).Value)

                Case "FESTIVAL CELEBRATION EXPENSES"

                    frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(107, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(107, 6).Value) + Val(sprTB_Sheet1.Cells(intRows, 3).Value)

                Case "SCHOLARSHIP"

                    frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(108, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(108, 6).Value) + Val(sprTB_Sheet1.Cells(intRows, 3).Value)

                Case "GIFT"

                    frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(109, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(109, 6).Value) + Val(sprTB_Sheet1.Cells(intRows, 3).Value)

                Case "DONATION"

                    frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(110, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(110, 6).Value) + Val(sprTB_Sheet1.Cells(intRows, 3).Value)

                Case "UNION EXCISE DUTY"

                    ' These plain tax labels are distinct from the "SALES …" and "PURCHASES …"
                    ' labels above. For example "VAT/ SALES TAX" lands in row 114, while "SALES
                    ' VAT/ SALES TAX" lands in row 11.
                    frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(112, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(112, 6).Value) + Val(sprTB_Sheet1.Cells(intRows, 3).Value)

                Case "SERVICE TAX"

                    frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(113, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(113, 6).Value) + Val(sprTB_Sheet1.Cells(intRows, 3).Value)

                Case "VAT/ SALES TAX"

                    frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(114, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(114, 6).Value) + Val(sprTB_Sheet1.Cells(intRows, 3).Value)

                Case "CESS"

                    frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(115, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(115, 6).Value) + Val(sprTB_Sheet1.Cells(intRows, 3).Value)

                Case "CGST"

                    frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(116, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(116, 6).Value) + Val(sprTB_Sheet1.Cells(intRows, 3).Value)

                Case "SGST"

                    frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(117, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(117, 6).Value) + Val(sprTB_Sheet1.Cells(intRows, 3).Value)

                Case "IGST"

                    frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(118, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(118, 6).Value) + Val(sprTB_Sheet1.Cells(intRows, 3).Value)

                Case "UGST"

                    frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(119, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(119, 6).Value) + Val(sprTB_Sheet1.Cells(intRows, 3).Value)

                Case "ANY OTHER TAX"

                    frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(120, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(120, 6).Value) + Val(sprTB_Sheet1.Cells(intRows, 3).Value)

                Case "AUDIT FEE"

                    frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(122, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(122, 6).Value) + Val(sprTB_Sheet1.Cells(intRows, 3).Value)
                Case "OTHER EXPENSES"


                    ' Other expenses is the third label that also records its accounts as detail
                    ' rows.
                    frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(123, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(123, 6).Value) + Val(sprTB_Sheet1.Cells(intRows, 3).Value)
                    drSheet = tmpTable.NewRow
                    ' These field names are upper-cased, unlike the other two detail cases;
                    ' DataTable column lookup by name falls back to a case-insensitive match, so
                    ' they reach the same columns.
                    drSheet("ASSESSEENO") = intAssesseeNo.ToString
                    drSheet("FY") = strFY
                    drSheet("HEADER") = "OTHER EXPENCES 1-PL"
                    drSheet("DISCRIPTION") = Trim(sprTB_Sheet1.Cells(intRows, 2).Text)
                    ' Unlike the two income detail cases, the amount here comes from column 3,
                    ' matching the value just added to row 123.
                    drSheet("AMOUNT") = Val(sprTB_Sheet1.Cells(intRows, 3).Value)
                    drSheet("BUSINESSNAME") = frmBalanceSheet_PL.cboBusinessPL.Text
                    drSheet("ACCOUNTTYPE") = strDetailsAcType
                    tmpTable.Rows.Add(drSheet)

                Case "BAD DEBTS"

                    frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(125, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(125, 6).Value) + Val(sprTB_Sheet1.Cells(intRows, 3).Value)

                Case "PROVISION FOR BAD AND DOUBTFUL DEBTS"

                    frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(128, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(128, 6).Value) + Val(sprTB_Sheet1.Cells(intRows, 3).Value)

                Case "OTHER PROVISIONS"

                    frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(129, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(129, 6).Value) + Val(sprTB_Sheet1.Cells(intRows, 3).Value)

                Case "DEPRECIATION"

                    ' Depreciation is the last recognised label; rows with any label after it in
                    ' the grid are still visited but fall through the Select.
                    frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(135, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(135, 6).Value) + Val(sprTB_Sheet1.Cells(intRows, 3).Value)

            End Select


        Next

        ' The select text that produced tmpTable is passed along with it, so the rows added in the
        ' loop are written back against the same table and filter.
        UpdateDataSet(StrSql, tmpTable)
        ' The success message appears whenever UpdateDataSet returns, even if no trial-balance row
        ' matched and nothing was added.
        MsgBox("P&L A/c Generated Successfully.")
    End Sub



End Class
