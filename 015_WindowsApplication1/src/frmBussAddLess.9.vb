' Fills the Add/Less sheet's description drop-downs and, on request, fills its rows from the tax
' audit (Form 3CD) tables. The choice lists for the addition column (0) and the deduction column
' (3) depend on the business type text in column 1 of the active row of frmBusiness's sheet. The
' audit fill reads sums from several Form3CD tables for the current intAssesseeNo and strAY,
' writes them into fixed rows, and then recalculates totals through TotalAddLessAmount. Other
' handlers open related forms, copy turnover from GST details, delete rows on the Delete key, and
' reload prior-year balance sheet data while blnCopyBSData is set.
Imports FarPoint.Win.Spread.CellType

Partial Public Class frmBussAddLess
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds two editable combo cell types and assigns them to whole columns, so every row of
    ''' column 0 offers the addition list and every row of column 3 offers the deduction list.
    ''' </summary>
    Private Sub AddLessItems()
        Dim tariffPack As String()
        Dim tariffPack1 As String()
        ' Each branch reads the same cell again, which is the business type in column 1 of the row
        ' that is active in frmBusiness. Matching is exact and case-sensitive, so any other text
        ' falls through to the full default lists.
        If frmBusiness.sprBusiness_Sheet1.Cells(frmBusiness.sprBusiness_Sheet1.ActiveRowIndex, 1).Text = "Speculation Business" Then
            ' Speculation and Specified Business get short lists that hold only their own section
            ' 28 to 44DA entries, plus section 35AD on the deduction side for Specified Business.
            tariffPack = {"Additions in accordance with section 28 to 44DA (Speculative Business)"}
            tariffPack1 = {"Deduction In accordance With section 28 To 44DA (Speculative Business)"}
        ElseIf frmBusiness.sprBusiness_Sheet1.Cells(frmBusiness.sprBusiness_Sheet1.ActiveRowIndex, 1).Text = "Specified Business" Then
            tariffPack = {"Additions in accordance with section 28 to 44DA (Specified Business)"}
            tariffPack1 = {"Deduction in accordance with section 28 to 44DA (Specified Business)", "Deduction in accordance with section 35AD"}
        ElseIf frmBusiness.sprBusiness_Sheet1.Cells(frmBusiness.sprBusiness_Sheet1.ActiveRowIndex, 1).Text = "Virtual Digital Asset" Then
        Else
            ' The general addition list offers about thirty entries, more than MaxDrop's 20
            ' visible rows, so the drop-down scrolls. The texts btnfillAudit_Click writes into
            ' column 0 are all taken from this list.
            tariffPack = {"Depreciation debited to P & L A/c", "Expenses debited to P&L A/c considered under other heads of income", "Expenses debited to P & L A/c related to exempt income",
                          "Expenses debited to P & L A/c related to exempt income and disallowed u/s 14A", "Expenditure of the prior period debited to the profit and loss account", "Amount debited to P & L A/c to the extent disallowable u/s 36",
                                  "Amount debited to P & L A/c to the extent disallowable u/s 37", "Amount debited to P & L A/c to the extent disallowable u/s 40",
                                  "Amount debited to P & L A/c to the extent disallowable u/s 40A", "Amount debited to P & L A/c disallowable u/s 43B", "Interest disallowable u/s 23 of the Micro, Small & Medium Ent. Development Act, 2006",
                                  "Deemed income u/s 41", "Deemed income u/s 33AB/33ABA/33AC/35ABB/72A/80HHD/80-IA", "Deemed income under section 43CA",
                           "Any other item or items of addition u/s 28 to 44DA", "Additions in accordance with section 28 to 44DA (Speculative Business)",
                          "Additions in accordance with section 28 to 44DA (Specified Business)", "VAT Payable is Not Paid till the Date Of Audit", "Increase in Profit or Decrease in Loss because of deviation, method of valuation u/s 145A",
                                     "Income of the prior period credited to the profit and loss account", "Others income not included in profit and loss account", "Subsidy", "Grant", "Cash Incentive", "Duty Drawback", "Waiver", "Concession", "Reimbursement", "Other(Specify)"}
            ' The general deduction list includes "Any other amount allowable as deduction", which
            ' btnfillAudit_Click writes into column 3. Of the two list builders, only this one
            ' contains that entry.
            tariffPack1 = {"Depreciation allowable as per Income Tax act", "Income credited to P&L A/c consider under other heads of income", "Income of the prior period credited to the profit and loss account", "Exempt Income included  in P & L A/c", "Deduction in accordance with section 28 to 44DA (Speculative Business)",
                           "Deduction in accordance with section 28 to 44DA (Specified Business)", "Deduction in accordance with section 35AD",
                           "Amt disallowable u/s 40 in any preceding PY but allowable during PY", "Amt disallowable u/s 43B in any preceding PY but allowable during PY",
                               "Deduction allowable u/s 32(1)(iii)", "Deduction allowable u/s 35AC", "Deduction u/s 35 in excess of amount debited to P & L A/c", "Deduction allowable u/s 32AD", "Deduction in Respect of Incurred for Obtaining Right to use Spectrum for Telecommunication Services [u/s 35ABA]",
                               "Depreciation allowable under section 32(1)(i)(Make your own computation refer Appendix-IA of IT Rules)", "Commodities Transaction Tax 36(i)(xvi)", "Income Received in India in Indian Currency by a Foreign Company u/s 10(48)",
                          "Investment Allowance for Acquisition and Installation of New Plant and Machinery.[sec32AC] ", "Expenditure of the prior period debited to the profit and loss account", "Tea/coffee/rubber development account u/s 33AB",
                          "Professional Tax", "Decrease in Profit or Increase in Loss because of deviation, method of valuation u/s 145A", "Profit  included in Net Profit, which is referred to in section 44AD", "Profit  included in Net Profit, which is referred to in section 44AE",
                          "Profit  included in Net Profit, which is referred to in section 44AF", "Profit  included in Net Profit, which is referred to in section 44B", "Profit  included in Net Profit, which is referred to in section 44BB",
                          "Profit  included in Net Profit, which is referred to in section 44BBA", "Profit  included in Net Profit, which is referred to in section 44BBB", "Profit  included in Net Profit, which is referred to in section 44D",
                          "Profit  included in Net Profit, which is referred to in section 44DA", "Any other amount allowable as deduction", "Other(Specify)"}


        End If


        Dim ty As New ComboBoxCellType
        ' Editable lets the user type a description that is not in the list, so a cell can hold
        ' text outside these arrays.
        ty.Editable = True
        ty.ListWidth = 0
        ' MaxDrop limits the open drop-down to 20 visible entries before it scrolls.
        ty.MaxDrop = 20
        ty.Items = tariffPack
        ' Assigning at column level replaces any earlier cell type for the whole column, so
        ' calling this again with a different business type swaps the lists.
        sprAddLess_Sheet1.Columns(0).CellType = ty
        Dim ty1 As New ComboBoxCellType
        ty1.Editable = True
        ty1.ListWidth = 0
        ty1.MaxDrop = 20
        ty1.Items = tariffPack1
        ' Column 3 holds deduction descriptions. The deduction amounts go in column 4, as
        ' btnfillAudit_Click shows at row 2.
        sprAddLess_Sheet1.Columns(3).CellType = ty1

    End Sub
    ''' <summary>
    ''' Same branching and column setup as AddLessItems, but the default lists are shorter. The
    ''' additions omit "Expenditure of the prior period debited…" and "Others income not included in
    ''' profit and loss account". The deductions omit "Income of the prior period credited…" and
    ''' "Any other amount allowable as deduction".
    ''' </summary>
    Private Sub AddLessItemsold()
        Dim tariffPack As String()
        Dim tariffPack1 As String()
        If frmBusiness.sprBusiness_Sheet1.Cells(frmBusiness.sprBusiness_Sheet1.ActiveRowIndex, 1).Text = "Speculation Business" Then
            tariffPack = {"Additions in accordance with section 28 to 44DA (Speculative Business)"}
            tariffPack1 = {"Deduction In accordance With section 28 To 44DA (Speculative Business)"}
        ElseIf frmBusiness.sprBusiness_Sheet1.Cells(frmBusiness.sprBusiness_Sheet1.ActiveRowIndex, 1).Text = "Specified Business" Then
            tariffPack = {"Additions in accordance with section 28 to 44DA (Specified Business)"}
            tariffPack1 = {"Deduction in accordance with section 28 to 44DA (Specified Business)", "Deduction in accordance with section 35AD"}
        ElseIf frmBusiness.sprBusiness_Sheet1.Cells(frmBusiness.sprBusiness_Sheet1.ActiveRowIndex, 1).Text = "Virtual Digital Asset" Then
        Else
            tariffPack = {"Depreciation debited to P & L A/c", "Expenses debited to P&L A/c considered under other heads of income", "Expenses debited to P & L A/c related to exempt income",
                          "Expenses debited to P & L A/c related to exempt income and disallowed u/s 14A", "Amount debited to P & L A/c to the extent disallowable u/s 36",
                                  "Amount debited to P & L A/c to the extent disallowable u/s 37", "Amount debited to P & L A/c to the extent disallowable u/s 40",
                                  "Amount debited to P & L A/c to the extent disallowable u/s 40A", "Amount debited to P & L A/c disallowable u/s 43B", "Interest disallowable u/s 23 of the Micro, Small & Medium Ent. Development Act, 2006",
                                  "Deemed income u/s 41", "Deemed income u/s 33AB/33ABA/33AC/35ABB/72A/80HHD/80-IA", "Deemed income under section 43CA",
                           "Any other item or items of addition u/s 28 to 44DA", "Additions in accordance with section 28 to 44DA (Speculative Business)",
                          "Additions in accordance with section 28 to 44DA (Specified Business)", "VAT Payable is Not Paid till the Date Of Audit", "Increase in Profit or Decrease in Loss because of deviation, method of valuation u/s 145A",
                                     "Income of the prior period credited to the profit and loss account", "Subsidy", "Grant", "Cash Incentive", "Duty Drawback", "Waiver", "Concession", "Reimbursement", "Other(Specify)"}
            tariffPack1 = {"Depreciation allowable as per Income Tax act", "Income credited to P&L A/c consider under other heads of income", "Exempt Income included  in P & L A/c", "Deduction in accordance with section 28 to 44DA (Speculative Business)",
                           "Deduction in accordance with section 28 to 44DA (Specified Business)", "Deduction in accordance with section 35AD",
                           "Amt disallowable u/s 40 in any preceding PY but allowable during PY", "Amt disallowable u/s 43B in any preceding PY but allowable during PY",
                               "Deduction allowable u/s 32(1)(iii)", "Deduction allowable u/s 35AC", "Deduction u/s 35 in excess of amount debited to P & L A/c", "Deduction allowable u/s 32AD", "Deduction in Respect of Incurred for Obtaining Right to use Spectrum for Telecommunication Services [u/s 35ABA]",
                               "Depreciation allowable under section 32(1)(i)(Make your own computation refer Appendix-IA of IT Rules)", "Commodities Transaction Tax 36(i)(xvi)", "Income Received in India in Indian Currency by a Foreign Company u/s 10(48)",
                          "Investment Allowance for Acquisition and Installation of New Plant and Machinery.[sec32AC] ", "Expenditure of the prior period debited to the profit and loss account", "Tea/coffee/rubber development account u/s 33AB",
                          "Professional Tax", "Decrease in Profit or Increase in Loss because of deviation, method of valuation u/s 145A", "Profit  included in Net Profit, which is referred to in section 44AD", "Profit  included in Net Profit, which is referred to in section 44AE",
                          "Profit  included in Net Profit, which is referred to in section 44AF", "Profit  included in Net Profit, which is referred to in section 44B", "Profit  included in Net Profit, which is referred to in section 44BB",
                          "Profit  included in Net Profit, which is referred to in section 44BBA", "Profit  included in Net Profit, which is referred to in section 44BBB", "Profit  included in Net Profit, which is referred to in section 44D",
                          "Profit  included in Net Profit, which is referred to in section 44DA", "Other(Specify)"}


        End If


        Dim ty As New ComboBoxCellType
        ty.Editable = True
        ty.ListWidth = 0
        ty.MaxDrop = 20
        ty.Items = tariffPack
        sprAddLess_Sheet1.Columns(0).CellType = ty
        Dim ty1 As New ComboBoxCellType
        ty1.Editable = True
        ty1.ListWidth = 0
        ty1.MaxDrop = 20
        ty1.Items = tariffPack1
        sprAddLess_Sheet1.Columns(3).CellType = ty1

    End Sub
    Private Sub lblOI_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lblOI.LinkClicked
        ' Show on the default form instance does nothing new if the form is already open, so
        ' BringToFront is what brings an existing window forward.
        frmBusinessOtherDetails.Show()
        frmBusinessOtherDetails.BringToFront()
    End Sub

    Private Sub btnfillAudit_Click(sender As Object, e As EventArgs) Handles btnfillAudit.Click
        ' The sheet is rebuilt only on a Yes answer. A No answer still reaches the total
        ' recalculation at the end.
        If ShowDialogMSG("This will clear all the details from Addition/Deduction cloumn." & vbCrLf & vbCrLf & "Do you sure want to fill Audit form field which are required in ITR?" & vbCrLf) = DialogResult.Yes Then
            ' Shrinking to 1 row discards every row after the first, and growing to 12 then adds
            ' empty rows 1 to 11. Row 0 keeps whatever it held, and the fill below writes only
            ' rows 1 to 5.
            sprAddLess_Sheet1.RowCount = 1
            sprAddLess_Sheet1.RowCount = 12
            Dim DblTotSec28 As Double
            Dim DblTotCreT As Double
            Dim DblTotExcl As Double
            Dim DblTotOther As Double
            ' Each single quote in strAY is doubled so it stays inside the SQL string literal. Val
            ' turns a result with no leading number into 0, so a table with no matching rows adds
            ' nothing.
            StrSql = "select sum(Amount) from Form3CDItemSection28 where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & Replace(strAY.ToString, "'", "''") & "'"
            DblTotSec28 = Val(GetSqlvalue(StrSql, Nothing).ToString)
            StrSql = "select sum(Amount) from Form3CDCreditDrawbacks where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & Replace(strAY.ToString, "'", "''") & "'"
            DblTotCreT = Val(GetSqlvalue(StrSql, Nothing).ToString)
            StrSql = "select sum(Amount) from Form3CDEscalationClaims where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & Replace(strAY.ToString, "'", "''") & "'"
            DblTotExcl = Val(GetSqlvalue(StrSql, Nothing).ToString)
            StrSql = "select sum(Amount) from Form3CDOtherItemOfIncome where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & Replace(strAY.ToString, "'", "''") & "'"
            DblTotOther = Val(GetSqlvalue(StrSql, Nothing).ToString)
            Dim DblTotAny As Double
            ' The four Form3CD tables collapse into one "Any other item" addition. For example,
            ' sums of 1000, 0, 250 and 50 give 1300 in row 1, column 1.
            DblTotAny = DblTotSec28 + DblTotCreT + DblTotExcl + DblTotOther
            sprAddLess_Sheet1.Cells(1, 0).Text = "Any other item or items of addition u/s 28 to 44DA"
            sprAddLess_Sheet1.Cells(1, 1).Text = DblTotAny
            sprAddLess_Sheet1.Cells(2, 0).Text = "Increase in Profit or Decrease in Loss because of deviation, method of valuation u/s 145A"
            ' Every deviation row adds its IncreaseProfit to row 2's addition amount (column 1)
            ' and its DecreaseProfit to row 2's deduction amount (column 4). For example,
            ' increases of 100 and 40 give 140.
            StrSql = "Select * From Form3CDMethodofDeviationChange Where AssesseeNo=" & intAssesseeNo.ToString & " And AY ='" & Replace(strAY, "'", "''") & "'"
            Dim tbl As DataTable = GetTable(StrSql)
            If tbl.Rows.Count > 0 Then
                For i = 0 To tbl.Rows.Count - 1
                    ' The cell's Value starts out blank after the row reset, and adding the Val
                    ' result to it makes the running sum. Rows 3 and 4 get the same running sum
                    ' through Val of the cell Text.
                    sprAddLess_Sheet1.Cells(2, 1).Text = sprAddLess_Sheet1.Cells(2, 1).Value + Val(tbl.Rows(i)("IncreaseProfit").ToString)
                    sprAddLess_Sheet1.Cells(2, 4).Text = sprAddLess_Sheet1.Cells(2, 4).Value + Val(tbl.Rows(i)("DecreaseProfit").ToString)
                Next
            End If
            sprAddLess_Sheet1.Cells(3, 0).Text = "Deemed income u/s 41"
            ' All AmountOfIncome values in section 41 rows for this assessee and year are summed
            ' into row 3, column 1.
            StrSql = "Select * From Form3CDProfitSection41 Where AssesseeNo=" & intAssesseeNo.ToString & " And AY ='" & Replace(strAY, "'", "''") & "'"
            tbl = GetTable(StrSql)
            If tbl.Rows.Count > 0 Then
                For i = 0 To tbl.Rows.Count - 1
                    sprAddLess_Sheet1.Cells(3, 1).Text = Val(sprAddLess_Sheet1.Cells(3, 1).Text) + Val(tbl.Rows(i)("AmountOfIncome").ToString)
                Next
            End If
            sprAddLess_Sheet1.Cells(4, 0).Text = "Expenses debited to P & L A/c related to exempt income and disallowed u/s 14A"
            ' Section 14A inadmissible amounts are summed into row 4 as the exempt-income
            ' disallowance.
            StrSql = "Select * From Form3CDDeductionInadmissible14A Where AssesseeNo=" & intAssesseeNo.ToString & " And AY ='" & Replace(strAY, "'", "''") & "'"
            tbl = GetTable(StrSql)
            If tbl.Rows.Count > 0 Then
                For i = 0 To tbl.Rows.Count - 1
                    sprAddLess_Sheet1.Cells(4, 1).Text = Val(sprAddLess_Sheet1.Cells(4, 1).Text) + Val(tbl.Rows(i)("Amount").ToString)
                Next
            End If

            sprAddLess_Sheet1.Cells(5, 0).Text = "Interest disallowable u/s 23 of the Micro, Small & Medium Ent. Development Act, 2006"
            ' The MSMED Act interest comes from column txt22 of Form3CDMain. There is no row-count
            ' check, but a table with no rows simply leaves row 5's amount empty.
            StrSql = "Select * From Form3CDMain Where AssesseeNo=" & intAssesseeNo.ToString & " And AY ='" & Replace(strAY, "'", "''") & "'"
            tbl = GetTable(StrSql)
            For i = 0 To tbl.Rows.Count - 1
                sprAddLess_Sheet1.Cells(5, 1).Text = sprAddLess_Sheet1.Cells(5, 1).Value + Val(tbl.Rows(i)("txt22").ToString)
            Next
            ' These deduction descriptions are written without amounts, except row 2, which
            ' already got its column 4 value from the deviation loop. The user fills the rest.
            sprAddLess_Sheet1.Cells(1, 3).Text = "Any other amount allowable as deduction"
            sprAddLess_Sheet1.Cells(2, 3).Text = "Decrease in Profit or Increase in Loss because of deviation, method of valuation u/s 145A"
            sprAddLess_Sheet1.Cells(3, 3).Text = "Deduction u/s 35 in excess of amount debited to P & L A/c"
        End If



        ' Runs after every click, confirmed or not, so the totals always match the sheet's current
        ' contents.
        TotalAddLessAmount()
    End Sub
    Private Sub btnvalidate_Click(sender As Object, e As EventArgs) Handles btnvalidate.Click
        ' The message is shown before the comparison form opens, so the user reads the instruction
        ' first.
        ShowMessage("Following fields of ITR should be tallied with corresponding amount mentioned in Tax Audit report i.e Form 3CD.")
        frmTaxAuditCompare.Show()
        frmTaxAuditCompare.BringToFront()
    End Sub

    Private Sub sprSchICDS_TextTipFetch(sender As Object, e As FarPoint.Win.Spread.TextTipFetchEventArgs) Handles sprSchICDS.TextTipFetch
        ' Setting ShowTip on every fetch lets the ICDS spreadsheet show text tips for any cell
        ' that asks for one.
        e.ShowTip = True
    End Sub

    Private Sub sprSchICDS_KeyDown(sender As Object, e As KeyEventArgs) Handles sprSchICDS.KeyDown
        ' Key value 46 is the Delete key. DeleteRows acts on activeSpread, not on the sender, so
        ' it works on whichever spreadsheet that variable names.
        If e.KeyValue = 46 Then
            DeleteRows(activeSpread)
        End If
    End Sub


    Private Sub picGST_Click(sender As Object, e As EventArgs) Handles picGST.Click
        ' Sums GSTAmt over this assessee's GST rows for the year. Here AssesseeNo is compared as a
        ' quoted string.
        StrSql = "select sum(GSTAmt) as GSTTurnover from GSTDetails where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & Replace(strAY, "'", "''") & "'"
        Dim DblGST As Double = Val(GetSqlvalue(StrSql, Nothing).ToString)
        ' A sum of zero or less, including the case where no number comes back, counts as no GST
        ' data.
        If DblGST <= 0 Then
            ShowMessage("Data not found in Schedule GST Details")
        Else
            ' Confirmation is needed only when a positive turnover is already entered. Otherwise
            ' the GST total is copied straight into both boxes.
            If Val(txtTotalTurnOver.Text) > 0 Then
                If ShowDialogMSG("This will clear the existing data.Do you want to continue.") = System.Windows.Forms.DialogResult.Yes Then
                    txtacGTO.Text = DblGST
                    ' txtTotalTurnOver receives the numeric value of txtacGTO, so both boxes show
                    ' the same GST total.
                    txtTotalTurnOver.Text = Val(txtacGTO.Text)
                End If
            Else
                txtacGTO.Text = DblGST
                txtTotalTurnOver.Text = Val(txtacGTO.Text)
            End If

        End If
    End Sub


    Private Sub grp44ADA_Enter(sender As Object, e As EventArgs) Handles grp44ADA.Enter

    End Sub

    Private Sub btnPrvCopyData_Click(sender As Object, e As EventArgs) Handles btnPrvCopyData.Click
        If ShowDialogMSG("Do you want to copied P.Y BS Data ?") = Windows.Forms.DialogResult.Yes Then
            ' LoadBookAccountDetails runs with the flag on, and that switches it into copying
            ' prior-year balance sheet data.
            blnCopyBSData = True
            LoadBookAccountDetails()
            ShowMessage("Data copied Successfully.")
        End If
        ' Reset outside the If, so the flag is off after every click and later calls to
        ' LoadBookAccountDetails do not copy.
        blnCopyBSData = False
    End Sub

End Class
