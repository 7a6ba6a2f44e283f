' Builds the individual balance sheet on frmBalanceSheet_PL from the trial balance held in
' sprTB_Sheet1. PopulateIndHufBalanceSheet walks each non-empty trial-balance row and matches its
' account name against a fixed list of captions. It adds each matched row's amount into a
' hard-wired row of column 6 on sprBalSheetInd_Sheet1. Fixed-asset and depreciation amounts are
' first gathered in locals and written once after the loop. Then the target sheet's change handler
' is run against the finished figures and a confirmation message is shown.
Imports BriteRex.API21
Imports FarPoint.Win.Spread
Imports System.Data.SqlClient
Imports System.Runtime.InteropServices
Imports MySql.Data.MySqlClient
Imports System.Data.SQLite

Partial Public Class frmodbc
    Inherits System.Windows.Forms.Form

#Region "Form 21A"

    ''' <summary>
    ''' Fills the individual balance sheet from the trial balance. Most targets are added to rather
    ''' than replaced, so whatever those cells hold before the call is the starting point for the
    ''' sums. Rows whose name matches no caption are skipped without notice.
    ''' </summary>
    Private Sub PopulateIndHufBalanceSheet()
        Dim Ctr As Short
        Dim Temp As Double
        ' FAGross and FADep start at zero. They collect totals across the whole loop instead of
        ' posting row by row, because their figures are combined only after every row has been
        ' seen.
        Dim FAGross As Double, FADep As Double
        Dim AccountName As String

        ' Ctr is a Short, so the loop overflows if the trial balance has more than 32,767
        ' non-empty rows.
        For Ctr = 0 To (sprTB_Sheet1.NonEmptyRowCount - 1)
            ' Column 5 holds the account name. Trimming and upper-casing both sides makes the
            ' match ignore case and surrounding spaces, but any other difference in spelling,
            ' hyphens or punctuation stops the row from matching.
            AccountName = UCase(Trim(sprTB_Sheet1.Cells(Ctr, 5).Text))

            ' This caption uses a typographic apostrophe, so a name typed with a straight
            ' apostrophe does not match it. Conditions are tested in order and the first match
            ' wins; since every caption is distinct, each row reaches at most one target.
            If AccountName = UCase("Proprietor’s Capital") Then
                ' Reads the current target cell, adds the row's amount and writes the sum back, so
                ' several trial-balance rows with the same name accumulate into one cell. Capital,
                ' reserve and loan captions read their amount from column 4. Val turns blank text
                ' into 0 and stops at the first character it cannot read, so a cell holding the
                ' text "1,250" contributes 1.
                Temp = Val(frmBalanceSheet_PL.sprBalSheetInd_Sheet1.Cells(1, 6).Value) + Val(sprTB_Sheet1.Cells(Ctr, 4).Value)
                frmBalanceSheet_PL.sprBalSheetInd_Sheet1.Cells(1, 6).Value = Temp
            ElseIf AccountName = UCase("Revaluation Reserve") Then
                Temp = Val(frmBalanceSheet_PL.sprBalSheetInd_Sheet1.Cells(3, 6).Value) + Val(sprTB_Sheet1.Cells(Ctr, 4).Value)
                frmBalanceSheet_PL.sprBalSheetInd_Sheet1.Cells(3, 6).Value = Temp
            ElseIf AccountName = UCase("Capital Reserve") Then
                Temp = Val(frmBalanceSheet_PL.sprBalSheetInd_Sheet1.Cells(4, 6).Value) + Val(sprTB_Sheet1.Cells(Ctr, 4).Value)
                frmBalanceSheet_PL.sprBalSheetInd_Sheet1.Cells(4, 6).Value = Temp
            ElseIf AccountName = UCase("Statutory Reserve") Then
                Temp = Val(frmBalanceSheet_PL.sprBalSheetInd_Sheet1.Cells(5, 6).Value) + Val(sprTB_Sheet1.Cells(Ctr, 4).Value)
                frmBalanceSheet_PL.sprBalSheetInd_Sheet1.Cells(5, 6).Value = Temp
            ElseIf AccountName = UCase("Any Other Reserve") Then
                Temp = Val(frmBalanceSheet_PL.sprBalSheetInd_Sheet1.Cells(6, 6).Value) + Val(sprTB_Sheet1.Cells(Ctr, 4).Value)
                frmBalanceSheet_PL.sprBalSheetInd_Sheet1.Cells(6, 6).Value = Temp
            ElseIf AccountName = UCase("Secured Loan From Banks") Then
                Temp = Val(frmBalanceSheet_PL.sprBalSheetInd_Sheet1.Cells(13, 6).Value) + Val(sprTB_Sheet1.Cells(Ctr, 4).Value)
                frmBalanceSheet_PL.sprBalSheetInd_Sheet1.Cells(13, 6).Value = Temp
            ElseIf AccountName = UCase("Secured Loan From Others") Then
                Temp = Val(frmBalanceSheet_PL.sprBalSheetInd_Sheet1.Cells(14, 6).Value) + Val(sprTB_Sheet1.Cells(Ctr, 4).Value)
                frmBalanceSheet_PL.sprBalSheetInd_Sheet1.Cells(14, 6).Value = Temp
            ElseIf AccountName = UCase("Foreign Currency Loans") Then
                ' Foreign Currency Loans posts to row 11, above the secured loan rows 13 and 14,
                ' so branch order does not follow target row order. Check the row index, not the
                ' position, when adding a caption.
                Temp = Val(frmBalanceSheet_PL.sprBalSheetInd_Sheet1.Cells(11, 6).Value) + Val(sprTB_Sheet1.Cells(Ctr, 4).Value)
                frmBalanceSheet_PL.sprBalSheetInd_Sheet1.Cells(11, 6).Value = Temp
            ElseIf AccountName = UCase("Unsecured Loan From Banks") Then
                Temp = Val(frmBalanceSheet_PL.sprBalSheetInd_Sheet1.Cells(18, 6).Value) + Val(sprTB_Sheet1.Cells(Ctr, 4).Value)
                frmBalanceSheet_PL.sprBalSheetInd_Sheet1.Cells(18, 6).Value = Temp
            ElseIf AccountName = UCase("Unsecured Loan From Others") Then
                Temp = Val(frmBalanceSheet_PL.sprBalSheetInd_Sheet1.Cells(19, 6).Value) + Val(sprTB_Sheet1.Cells(Ctr, 4).Value)
                frmBalanceSheet_PL.sprBalSheetInd_Sheet1.Cells(19, 6).Value = Temp
            ElseIf AccountName = UCase("Deferred Tax Liability") Then
                Temp = Val(frmBalanceSheet_PL.sprBalSheetInd_Sheet1.Cells(22, 6).Value) + Val(sprTB_Sheet1.Cells(Ctr, 4).Value)
                frmBalanceSheet_PL.sprBalSheetInd_Sheet1.Cells(22, 6).Value = Temp
            ElseIf AccountName = UCase("Fixed Assets") Then
                ' Fixed Assets rows take their amount from column 3 and are only summed here. The
                ' total is written after the loop.
                FAGross = FAGross + Val(sprTB_Sheet1.Cells(Ctr, 3).Value)
            ElseIf AccountName = UCase("Depreciation") Then
                ' Depreciation is also read from column 3 and kept apart from the gross figure so
                ' it can feed both row 25 and row 26.
                FADep = FADep + Val(sprTB_Sheet1.Cells(Ctr, 3).Value)
            ElseIf AccountName = UCase("Capital Work-in-Progress") Then
                ' From this caption on, asset captions read column 3 instead of column 4.
                Temp = Val(frmBalanceSheet_PL.sprBalSheetInd_Sheet1.Cells(28, 6).Value) + Val(sprTB_Sheet1.Cells(Ctr, 3).Value)
                frmBalanceSheet_PL.sprBalSheetInd_Sheet1.Cells(28, 6).Value = Temp
            ElseIf AccountName = UCase("Long Term - Quoted Securities") Then
                Temp = Val(frmBalanceSheet_PL.sprBalSheetInd_Sheet1.Cells(32, 6).Value) + Val(sprTB_Sheet1.Cells(Ctr, 3).Value)
                frmBalanceSheet_PL.sprBalSheetInd_Sheet1.Cells(32, 6).Value = Temp
            ElseIf AccountName = UCase("Long Term - Unquoted Securities") Then
                Temp = Val(frmBalanceSheet_PL.sprBalSheetInd_Sheet1.Cells(33, 6).Value) + Val(sprTB_Sheet1.Cells(Ctr, 3).Value)
                frmBalanceSheet_PL.sprBalSheetInd_Sheet1.Cells(33, 6).Value = Temp
            ElseIf AccountName = UCase("Short Term - Equity Shares") Then
                Temp = Val(frmBalanceSheet_PL.sprBalSheetInd_Sheet1.Cells(36, 6).Value) + Val(sprTB_Sheet1.Cells(Ctr, 3).Value)
                frmBalanceSheet_PL.sprBalSheetInd_Sheet1.Cells(36, 6).Value = Temp
            ElseIf AccountName = UCase("Short Term - Preference Shares") Then
                Temp = Val(frmBalanceSheet_PL.sprBalSheetInd_Sheet1.Cells(37, 6).Value) + Val(sprTB_Sheet1.Cells(Ctr, 3).Value)
                frmBalanceSheet_PL.sprBalSheetInd_Sheet1.Cells(37, 6).Value = Temp
            ElseIf AccountName = UCase("Short Term - Debentures") Then
                Temp = Val(frmBalanceSheet_PL.sprBalSheetInd_Sheet1.Cells(38, 6).Value) + Val(sprTB_Sheet1.Cells(Ctr, 3).Value)
                frmBalanceSheet_PL.sprBalSheetInd_Sheet1.Cells(38, 6).Value = Temp
            ElseIf AccountName = UCase("Stores/Consumables including Packing Material") Then
                ' Inventory, debtor, cash, other-asset and advance captions post to rows 44
                ' through 59 of column 6. Some rows in that range, such as 48 and 50, receive
                ' nothing from this method.
                Temp = Val(frmBalanceSheet_PL.sprBalSheetInd_Sheet1.Cells(44, 6).Value) + Val(sprTB_Sheet1.Cells(Ctr, 3).Value)
                frmBalanceSheet_PL.sprBalSheetInd_Sheet1.Cells(44, 6).Value = Temp
            ElseIf AccountName = UCase("Raw Materials") Then
                Temp = Val(frmBalanceSheet_PL.sprBalSheetInd_Sheet1.Cells(45, 6).Value) + Val(sprTB_Sheet1.Cells(Ctr, 3).Value)
                frmBalanceSheet_PL.sprBalSheetInd_Sheet1.Cells(45, 6).Value = Temp
            ElseIf AccountName = UCase("Stock-in-Process") Then
                Temp = Val(frmBalanceSheet_PL.sprBalSheetInd_Sheet1.Cells(46, 6).Value) + Val(sprTB_Sheet1.Cells(Ctr, 3).Value)
                frmBalanceSheet_PL.sprBalSheetInd_Sheet1.Cells(46, 6).Value = Temp
            ElseIf AccountName = UCase("Finished Goods/Traded Goods") Then
                Temp = Val(frmBalanceSheet_PL.sprBalSheetInd_Sheet1.Cells(47, 6).Value) + Val(sprTB_Sheet1.Cells(Ctr, 3).Value)
                frmBalanceSheet_PL.sprBalSheetInd_Sheet1.Cells(47, 6).Value = Temp
            ElseIf AccountName = UCase("Sundry Debtors") Then
                Temp = Val(frmBalanceSheet_PL.sprBalSheetInd_Sheet1.Cells(49, 6).Value) + Val(sprTB_Sheet1.Cells(Ctr, 3).Value)
                frmBalanceSheet_PL.sprBalSheetInd_Sheet1.Cells(49, 6).Value = Temp
            ElseIf AccountName = UCase("Cash-in-Hand") Then
                Temp = Val(frmBalanceSheet_PL.sprBalSheetInd_Sheet1.Cells(51, 6).Value) + Val(sprTB_Sheet1.Cells(Ctr, 3).Value)
                frmBalanceSheet_PL.sprBalSheetInd_Sheet1.Cells(51, 6).Value = Temp
            ElseIf AccountName = UCase("Balance with Banks") Then
                Temp = Val(frmBalanceSheet_PL.sprBalSheetInd_Sheet1.Cells(52, 6).Value) + Val(sprTB_Sheet1.Cells(Ctr, 3).Value)
                frmBalanceSheet_PL.sprBalSheetInd_Sheet1.Cells(52, 6).Value = Temp
            ElseIf AccountName = UCase("Other Current Assets") Then
                Temp = Val(frmBalanceSheet_PL.sprBalSheetInd_Sheet1.Cells(54, 6).Value) + Val(sprTB_Sheet1.Cells(Ctr, 3).Value)
                frmBalanceSheet_PL.sprBalSheetInd_Sheet1.Cells(54, 6).Value = Temp
            ElseIf AccountName = UCase("Advances") Then
                Temp = Val(frmBalanceSheet_PL.sprBalSheetInd_Sheet1.Cells(57, 6).Value) + Val(sprTB_Sheet1.Cells(Ctr, 3).Value)
                frmBalanceSheet_PL.sprBalSheetInd_Sheet1.Cells(57, 6).Value = Temp
            ElseIf AccountName = UCase("Deposits and Loans") Then
                Temp = Val(frmBalanceSheet_PL.sprBalSheetInd_Sheet1.Cells(58, 6).Value) + Val(sprTB_Sheet1.Cells(Ctr, 3).Value)
                frmBalanceSheet_PL.sprBalSheetInd_Sheet1.Cells(58, 6).Value = Temp
            ElseIf AccountName = UCase("Balance with Revenue Authorities") Then
                Temp = Val(frmBalanceSheet_PL.sprBalSheetInd_Sheet1.Cells(59, 6).Value) + Val(sprTB_Sheet1.Cells(Ctr, 3).Value)
                frmBalanceSheet_PL.sprBalSheetInd_Sheet1.Cells(59, 6).Value = Temp
            ElseIf AccountName = UCase("Sundry Creditors") Then
                ' Sundry Creditors and the current-liability and provision captions that follow
                ' switch back to column 4.
                Temp = Val(frmBalanceSheet_PL.sprBalSheetInd_Sheet1.Cells(64, 6).Value) + Val(sprTB_Sheet1.Cells(Ctr, 4).Value)
                frmBalanceSheet_PL.sprBalSheetInd_Sheet1.Cells(64, 6).Value = Temp
            ElseIf AccountName = UCase("Liability for Leased Assets") Then
                Temp = Val(frmBalanceSheet_PL.sprBalSheetInd_Sheet1.Cells(65, 6).Value) + Val(sprTB_Sheet1.Cells(Ctr, 4).Value)
                frmBalanceSheet_PL.sprBalSheetInd_Sheet1.Cells(65, 6).Value = Temp
            ElseIf AccountName = UCase("Interest Accrued on above") Then
                Temp = Val(frmBalanceSheet_PL.sprBalSheetInd_Sheet1.Cells(66, 6).Value) + Val(sprTB_Sheet1.Cells(Ctr, 4).Value)
                frmBalanceSheet_PL.sprBalSheetInd_Sheet1.Cells(66, 6).Value = Temp
            ElseIf AccountName = UCase("Interest Accrued but not due on Loans") Then
                Temp = Val(frmBalanceSheet_PL.sprBalSheetInd_Sheet1.Cells(67, 6).Value) + Val(sprTB_Sheet1.Cells(Ctr, 4).Value)
                frmBalanceSheet_PL.sprBalSheetInd_Sheet1.Cells(67, 6).Value = Temp
            ElseIf AccountName = UCase("Income Tax") Then
                Temp = Val(frmBalanceSheet_PL.sprBalSheetInd_Sheet1.Cells(70, 6).Value) + Val(sprTB_Sheet1.Cells(Ctr, 4).Value)
                frmBalanceSheet_PL.sprBalSheetInd_Sheet1.Cells(70, 6).Value = Temp
            ElseIf AccountName = UCase("Wealth Tax") Then
                Temp = Val(frmBalanceSheet_PL.sprBalSheetInd_Sheet1.Cells(71, 6).Value) + Val(sprTB_Sheet1.Cells(Ctr, 4).Value)
                frmBalanceSheet_PL.sprBalSheetInd_Sheet1.Cells(71, 6).Value = Temp
            ElseIf AccountName = UCase("Leave Encashment/Superannuation/Gratuity") Then
                Temp = Val(frmBalanceSheet_PL.sprBalSheetInd_Sheet1.Cells(72, 6).Value) + Val(sprTB_Sheet1.Cells(Ctr, 4).Value)
                frmBalanceSheet_PL.sprBalSheetInd_Sheet1.Cells(72, 6).Value = Temp
            ElseIf AccountName = UCase("Other Provisions") Then
                Temp = Val(frmBalanceSheet_PL.sprBalSheetInd_Sheet1.Cells(73, 6).Value) + Val(sprTB_Sheet1.Cells(Ctr, 4).Value)
                frmBalanceSheet_PL.sprBalSheetInd_Sheet1.Cells(73, 6).Value = Temp
            ElseIf AccountName = UCase("Miscellaneous Expenditure") Then
                ' Miscellaneous Expenditure and Deferred Tax Asset again read column 3 and post to
                ' rows 77 and 78.
                Temp = Val(frmBalanceSheet_PL.sprBalSheetInd_Sheet1.Cells(77, 6).Value) + Val(sprTB_Sheet1.Cells(Ctr, 3).Value)
                frmBalanceSheet_PL.sprBalSheetInd_Sheet1.Cells(77, 6).Value = Temp
            ElseIf AccountName = UCase("Deferred Tax Asset") Then
                Temp = Val(frmBalanceSheet_PL.sprBalSheetInd_Sheet1.Cells(78, 6).Value) + Val(sprTB_Sheet1.Cells(Ctr, 3).Value)
                frmBalanceSheet_PL.sprBalSheetInd_Sheet1.Cells(78, 6).Value = Temp
            End If
        Next
        ' Unlike the other targets, rows 25 and 26 are overwritten rather than added to. Row 25
        ' gets gross plus depreciation. With Fixed Assets of 500000 and Depreciation entered as
        ' -50000, row 25 becomes 450000 and row 26 becomes -50000. With Depreciation entered as
        ' 50000, row 25 becomes 550000.
        frmBalanceSheet_PL.sprBalSheetInd_Sheet1.Cells(25, 6).Value = FAGross + FADep
        frmBalanceSheet_PL.sprBalSheetInd_Sheet1.Cells(26, 6).Value = FADep
        ' Calls the target sheet's change handler directly, once, after every cell has been
        ' written. Both sender and event arguments are Nothing, so whatever that handler does must
        ' work without them.
        frmBalanceSheet_PL.sprBalSheetInd_Change(Nothing, Nothing)
        ' The message appears whenever the loop finishes, even if no trial-balance row matched a
        ' caption and nothing was posted.
        MsgBox("Balance Sheet Generated Successfully.")
    End Sub

#End Region

End Class
