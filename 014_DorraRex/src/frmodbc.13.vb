' Copies account balances from the sprTB_Sheet1 grid of frmodbc into fixed cells of column 6 on
' frmBalanceSheet_PL.sprBSFirm_Sheet1. Rows are grouped by the heading text in column 5.
' PopulateFirmBalanceSheet walks each filled row once, picks the target cell from the heading, and
' adds the row's amount to what that cell already holds. Fixed asset and depreciation amounts are
' kept in locals during the walk and written only after it ends. The target form's grid must
' already be laid out, since every write uses a hard-coded row index.
Option Strict Off
Option Explicit On
Imports System.Data.OleDb
Imports FarPoint.Win.Spread.CellType
Imports Interop.SHDocVw
Imports Microsoft.Office.Interop
Imports Syncfusion.Pdf.Interactive
Imports Newtonsoft.Json.Linq
Imports Syncfusion.Pdf.Parsing

Partial Public Class frmodbc
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every Case adds to the current cell value rather than assigning it, so each call stacks on
    ''' whatever the target grid already holds. For example, running it twice over the same grid
    ''' turns a Cash-in-Hand balance of 5000 into 10000. Only rows 36 and 37 are assigned outright
    ''' at the end, so they are not doubled by a repeat run.
    ''' </summary>
    Private Sub PopulateFirmBalanceSheet()


        ' Short holds row indexes up to 32767, and CShort in the loop bound raises an
        ' OverflowException if the sheet reports more than 32768 non-empty rows.
        Dim cdv As Short
        ' Fixeae and dp gather the Fixed Assets and Depreciation totals across all matching rows.
        ' Those two headings feed a pair of cells that are filled from both sums together, rather
        ' than one heading per cell.
        Dim dp, Fixeae As Double
        dp = 0
        Fixeae = 0
        ' The bound is NonEmptyRowCount minus one, so row indexes start at 0. On an empty sheet
        ' the bound is -1 and the loop body never runs, but rows 36 and 37 are still set to 0 and
        ' the success message still appears.
        For cdv = 0 To CShort(sprTB_Sheet1.NonEmptyRowCount - 1)
            ' Both the sheet text and each Case label pass through UCase, and the sheet text is
            ' also trimmed, so " cash-in-hand " matches Cash-in-Hand; spacing inside the label
            ' must still match exactly. Headings that match no Case are skipped silently, and
            ' several rows with the same heading add up into one cell.
            Select Case UCase(Trim(sprTB_Sheet1.Cells(cdv, 5).Text))
                ' Capital, reserves, loans, deferred tax liability and the two "From" headings
                ' take their amount from column 4. Every heading from Fixed Assets onward reads
                ' column 3 instead, including the creditor and provision headings. Val turns blank
                ' or non-numeric text into 0 and reads only the leading number of a string.
                Case UCase("Partners/Members Capital")
                    '"Member A/c / Partners' Capital Account"
                    frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(2, 6).Value = (Val(frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(2, 6).Value) + Val(sprTB_Sheet1.Cells(cdv, 4).Value))
                Case UCase("Revaluation Reserve")
                    frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(4, 6).Value = (Val(frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(4, 6).Value) + Val(sprTB_Sheet1.Cells(cdv, 4).Value))
                Case UCase("Capital Reserve")
                    frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(5, 6).Value = (Val(frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(5, 6).Value) + Val(sprTB_Sheet1.Cells(cdv, 4).Value))
                Case UCase("Statutory Reserve")
                    frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(6, 6).Value = (Val(frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(6, 6).Value) + Val(sprTB_Sheet1.Cells(cdv, 4).Value))
                Case UCase("Any Other Reserve")
                    frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(7, 6).Value = (Val(frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(7, 6).Value) + Val(sprTB_Sheet1.Cells(cdv, 4).Value))
                ' Target rows do not follow the Case order: Secured Foreign Currency Loans lands
                ' in row 13, above the bank and other secured loans in rows 15 and 16. Rows in
                ' between, such as 14, are never written by this method, so whatever they hold is
                ' left unchanged.
                Case UCase("Secured Loan From Banks")
                    frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(15, 6).Value = (Val(frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(15, 6).Value) + Val(sprTB_Sheet1.Cells(cdv, 4).Value))
                Case UCase("Secured Loan From Others")
                    frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(16, 6).Value = (Val(frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(16, 6).Value) + Val(sprTB_Sheet1.Cells(cdv, 4).Value))
                Case UCase("Secured Foreign Currency Loans")
                    frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(13, 6).Value = (Val(frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(13, 6).Value) + Val(sprTB_Sheet1.Cells(cdv, 4).Value))
                ' The unsecured headings go to rows 20, 22 and 24, leaving rows 21 and 23
                ' untouched here.
                Case UCase("Unsecured Foreign Currency Loans")
                    frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(20, 6).Value = (Val(frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(20, 6).Value) + Val(sprTB_Sheet1.Cells(cdv, 4).Value))
                Case UCase("Unsecured Loan From Banks")
                    frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(22, 6).Value = (Val(frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(22, 6).Value) + Val(sprTB_Sheet1.Cells(cdv, 4).Value))
                Case UCase("Unsecured Loan From Others")
                    frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(24, 6).Value = (Val(frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(24, 6).Value) + Val(sprTB_Sheet1.Cells(cdv, 4).Value))

                Case UCase("Deferred Tax Liability")
                    frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(28, 6).Value = (Val(frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(28, 6).Value) + Val(sprTB_Sheet1.Cells(cdv, 4).Value))

                ' The two "From" headings fill adjacent rows 30 and 31 and, like the capital group
                ' above, read column 4.
                Case UCase("From Section 40A(2)(b)")
                    frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(30, 6).Value = (Val(frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(30, 6).Value) + Val(sprTB_Sheet1.Cells(cdv, 4).Value))
                Case UCase("From Others")
                    frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(31, 6).Value = (Val(frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(31, 6).Value) + Val(sprTB_Sheet1.Cells(cdv, 4).Value))

                ' Fixed Assets rows are not written one by one; their column 3 amounts are summed
                ' into Fixeae for the writes after the loop.
                Case UCase("Fixed Assets")
                    Fixeae = Fixeae + Val(sprTB_Sheet1.Cells(cdv, 3).Value)

                ' Depreciation is summed from column 3 as well, and the total is used twice after
                ' the loop: once on its own and once added to Fixeae.
                Case UCase("Depreciation")
                    dp = dp + Val(sprTB_Sheet1.Cells(cdv, 3).Value)

                ' From here on, each heading adds its column 3 amount to its own row, starting at
                ' 39 for capital work-in-progress and running down to 119.
                Case UCase("Capital Work-in-Progress")
                    frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(39, 6).Value = (Val(frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(39, 6).Value) + Val(sprTB_Sheet1.Cells(cdv, 3).Value))
                ' The long-term investment headings use rows 43 and 45 to 52, skipping 44 and 47.
                ' The short-term group below uses rows 56, 57 and 59 to 63, skipping 58.
                Case UCase("Long Term - Investment in Property")
                    frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(43, 6).Value = (Val(frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(43, 6).Value) + Val(sprTB_Sheet1.Cells(cdv, 3).Value))
                Case UCase("Long Term - Listed Equities")
                    frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(45, 6).Value = (Val(frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(45, 6).Value) + Val(sprTB_Sheet1.Cells(cdv, 3).Value))
                Case UCase("Long Term - Unlisted Equities")
                    frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(46, 6).Value = (Val(frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(46, 6).Value) + Val(sprTB_Sheet1.Cells(cdv, 3).Value))
                Case UCase("Long Term - Preference Shares")
                    frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(48, 6).Value = (Val(frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(48, 6).Value) + Val(sprTB_Sheet1.Cells(cdv, 3).Value))
                Case UCase("Long Term - Government or Trust Securities")
                    frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(49, 6).Value = (Val(frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(49, 6).Value) + Val(sprTB_Sheet1.Cells(cdv, 3).Value))
                Case UCase("Long Term - Debenture or Bonds")
                    frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(50, 6).Value = (Val(frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(50, 6).Value) + Val(sprTB_Sheet1.Cells(cdv, 3).Value))
                Case UCase("Long Term - Mutual Funds")
                    frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(51, 6).Value = (Val(frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(51, 6).Value) + Val(sprTB_Sheet1.Cells(cdv, 3).Value))
                Case UCase("Long Term - Others")
                    frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(52, 6).Value = (Val(frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(52, 6).Value) + Val(sprTB_Sheet1.Cells(cdv, 3).Value))

                Case UCase("Short Term - Listed Equities")
                    frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(56, 6).Value = (Val(frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(56, 6).Value) + Val(sprTB_Sheet1.Cells(cdv, 3).Value))
                Case UCase("Short Term - Unlisted Equities")
                    frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(57, 6).Value = (Val(frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(57, 6).Value) + Val(sprTB_Sheet1.Cells(cdv, 3).Value))
                Case UCase("Short Term - Preference Shares")
                    frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(59, 6).Value = (Val(frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(59, 6).Value) + Val(sprTB_Sheet1.Cells(cdv, 3).Value))
                Case UCase("Short Term - Government or Trust Securities")
                    frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(60, 6).Value = (Val(frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(60, 6).Value) + Val(sprTB_Sheet1.Cells(cdv, 3).Value))
                Case UCase("Short Term - Debenture or Bonds")
                    frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(61, 6).Value = (Val(frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(61, 6).Value) + Val(sprTB_Sheet1.Cells(cdv, 3).Value))
                Case UCase("Short Term - Mutual Funds")
                    frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(62, 6).Value = (Val(frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(62, 6).Value) + Val(sprTB_Sheet1.Cells(cdv, 3).Value))
                Case UCase("Short Term - Others")
                    frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(63, 6).Value = (Val(frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(63, 6).Value) + Val(sprTB_Sheet1.Cells(cdv, 3).Value))
                ' The inventory headings fill consecutive rows 69 to 75 in the order listed.
                Case UCase("Raw Materials")
                    frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(69, 6).Value = (Val(frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(69, 6).Value) + Val(sprTB_Sheet1.Cells(cdv, 3).Value))
                Case UCase("Work-in-progress")
                    frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(70, 6).Value = (Val(frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(70, 6).Value) + Val(sprTB_Sheet1.Cells(cdv, 3).Value))
                Case UCase("Finished Goods")
                    frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(71, 6).Value = (Val(frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(71, 6).Value) + Val(sprTB_Sheet1.Cells(cdv, 3).Value))
                Case UCase("Stock-in-Trade")
                    frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(72, 6).Value = (Val(frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(72, 6).Value) + Val(sprTB_Sheet1.Cells(cdv, 3).Value))
                Case UCase("Stores/Consumables including Packing Material")
                    frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(73, 6).Value = (Val(frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(73, 6).Value) + Val(sprTB_Sheet1.Cells(cdv, 3).Value))
                Case UCase("Loose Tools")
                    frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(74, 6).Value = (Val(frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(74, 6).Value) + Val(sprTB_Sheet1.Cells(cdv, 3).Value))
                Case UCase("Other Inventories")
                    frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(75, 6).Value = (Val(frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(75, 6).Value) + Val(sprTB_Sheet1.Cells(cdv, 3).Value))
                ' Debtors, cash and bank, and other current assets use rows 79, 82 to 84 and 86,
                ' and the advances group uses rows 89 to 91.
                Case UCase("Sundry Debtors")
                    frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(79, 6).Value = (Val(frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(79, 6).Value) + Val(sprTB_Sheet1.Cells(cdv, 3).Value))
                Case UCase("Balance with Banks")
                    frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(82, 6).Value = (Val(frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(82, 6).Value) + Val(sprTB_Sheet1.Cells(cdv, 3).Value))
                Case UCase("Cash-in-Hand")
                    frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(83, 6).Value = (Val(frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(83, 6).Value) + Val(sprTB_Sheet1.Cells(cdv, 3).Value))
                Case UCase("Other Cash and Bank Balances")
                    frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(84, 6).Value = (Val(frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(84, 6).Value) + Val(sprTB_Sheet1.Cells(cdv, 3).Value))
                Case UCase("Other Current Assets")
                    frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(86, 6).Value = (Val(frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(86, 6).Value) + Val(sprTB_Sheet1.Cells(cdv, 3).Value))
                Case UCase("Advances")
                    frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(89, 6).Value = (Val(frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(89, 6).Value) + Val(sprTB_Sheet1.Cells(cdv, 3).Value))
                Case UCase("Deposits and Loans")
                    frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(90, 6).Value = (Val(frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(90, 6).Value) + Val(sprTB_Sheet1.Cells(cdv, 3).Value))
                Case UCase("Balance with Revenue Authorities")
                    frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(91, 6).Value = (Val(frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(91, 6).Value) + Val(sprTB_Sheet1.Cells(cdv, 3).Value))
                ' The creditor and payable headings write rows 101 and 103 to 107, and the
                ' provision headings write rows 110 to 113.
                Case UCase("Sundry Creditors")
                    frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(101, 6).Value = (Val(frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(101, 6).Value) + Val(sprTB_Sheet1.Cells(cdv, 3).Value))
                Case UCase("Liability for Leased Assets")
                    frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(103, 6).Value = (Val(frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(103, 6).Value) + Val(sprTB_Sheet1.Cells(cdv, 3).Value))
                Case UCase("Interest Accrued and due on borrowings")
                    frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(104, 6).Value = (Val(frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(104, 6).Value) + Val(sprTB_Sheet1.Cells(cdv, 3).Value))
                Case UCase("Interest Accrued but not due on Loans")
                    frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(105, 6).Value = (Val(frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(105, 6).Value) + Val(sprTB_Sheet1.Cells(cdv, 3).Value))
                Case UCase("Income received in advance")
                    frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(106, 6).Value = (Val(frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(106, 6).Value) + Val(sprTB_Sheet1.Cells(cdv, 3).Value))
                Case UCase("Other payables")
                    frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(107, 6).Value = (Val(frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(107, 6).Value) + Val(sprTB_Sheet1.Cells(cdv, 3).Value))
                Case UCase("Income Tax")
                    frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(110, 6).Value = (Val(frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(110, 6).Value) + Val(sprTB_Sheet1.Cells(cdv, 3).Value))
                Case UCase("Wealth Tax")
                    frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(111, 6).Value = (Val(frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(111, 6).Value) + Val(sprTB_Sheet1.Cells(cdv, 3).Value))
                Case UCase("Leave Encashment/Superannuation/Gratuity")
                    frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(112, 6).Value = (Val(frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(112, 6).Value) + Val(sprTB_Sheet1.Cells(cdv, 3).Value))
                Case UCase("Other Provisions")
                    frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(113, 6).Value = (Val(frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(113, 6).Value) + Val(sprTB_Sheet1.Cells(cdv, 3).Value))
                ' The last three headings fill rows 117 to 119.
                Case UCase("Miscellaneous Expenditure")
                    frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(117, 6).Value = (Val(frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(117, 6).Value) + Val(sprTB_Sheet1.Cells(cdv, 3).Value))
                Case UCase("Deferred Tax Asset")
                    frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(118, 6).Value = (Val(frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(118, 6).Value) + Val(sprTB_Sheet1.Cells(cdv, 3).Value))
                Case UCase("Debit balance in Profit and loss account/ accumulated balance")
                    frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(119, 6).Value = (Val(frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(119, 6).Value) + Val(sprTB_Sheet1.Cells(cdv, 3).Value))
            End Select
        Next
        ' Row 36 receives Fixeae plus dp by assignment. For example, Fixed Assets rows of 80000
        ' and 20000 with a Depreciation row of 15000 give Fixeae 100000, dp 15000 and 115000 here.
        ' Any value placed in row 36 before the call is replaced.
        frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(36, 6).Value = Fixeae + dp
        ' Row 37 gets the depreciation total alone (15000 in the example above), also replacing
        ' its earlier contents.
        frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(37, 6).Value = dp
        ' The message is shown once the loop ends, even when no heading matched and only rows 36
        ' and 37 changed. An exception from the grid access or from CShort stops the method before
        ' it.
        MsgBox("Balance Sheet Generated Successfully.")
    End Sub
End Class
