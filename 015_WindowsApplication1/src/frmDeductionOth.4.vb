' Loads one assessee's saved deduction and investment data into the Spread grids on this form, and
' writes the investment grid back. The assessee and year come from the shared fields intAssesseeNo
' and stray. Each Load routine builds a query from those fields and fetches it with GetTable. It
' then grows the target sheet as needed, copies columns into cells, and often calls that grid's
' change handler to refresh its totals. Load80CCE clears and refills the investment grid, then
' calls PopulateANSIInterest and PopulateSuperannuationFund, which may add computed rows and save
' at once through btn80CSave_Click. That save rewrites the Investment80CCE rows, pushes the total
' and capped deductible into frmDeduction's grid, and closes this form, while the grid events
' share OthFlag to decide whether the description combo accepts typed text.
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Partial Public Class frmDeductionOth
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills spr10A with rows whose SectionName is 10A or 10AA, in ID order, leaving existing cells
    ''' beyond the loaded rows untouched.
    ''' </summary>
    Private Sub Load10AA()
        Dim DT As DataTable
        Dim RCount, i As Short
        strSql = "select * from BussAdjDetails where AssesseeNo=" & intAssesseeNo.ToString() & " and AY='" & stray & "' and SectionName in ('10A','10AA') order by ID"
        DT = GetTable(strSql)
        RCount = DT.Rows.Count - 1
        For i = 0 To RCount
            ' A row is added once i reaches RowCount - 1, so one spare row always stays below the
            ' data; e.g. RowCount 3 and four records grows to 4 at i = 2 and to 5 at i = 3,
            ' leaving row 4 empty.
            If i >= (spr10A_Sheet1.RowCount - 1) Then
                spr10A_Sheet1.RowCount += 1
            End If
            spr10A_Sheet1.Cells(i, 0).Text = DT.Rows(i).Item("ID").ToString()
            spr10A_Sheet1.Cells(i, 1).Value = DT.Rows(i).Item("SectionName").ToString()
            ' Description can carry two values joined by "|": the part before it goes to column 2
            ' and the part after it to column 4, e.g. "A|B" gives "A" and "B"; any further parts
            ' are ignored.
            If DT.Rows(i).Item("Description").ToString().Contains("|") = True Then
                spr10A_Sheet1.Cells(i, 2).Value = DT.Rows(i).Item("Description").ToString().Split("|")(0)
                spr10A_Sheet1.Cells(i, 4).Value = DT.Rows(i).Item("Description").ToString().Split("|")(1)
            Else
                spr10A_Sheet1.Cells(i, 2).Value = DT.Rows(i).Item("Description").ToString()
            End If

            ' Val reads the leading number of the text and gives 0 for empty or non-numeric text,
            ' so a missing amount shows as 0.
            spr10A_Sheet1.Cells(i, 3).Value = Val(DT.Rows(i).Item("Amount").ToString())
        Next
        ' Nothing is passed for sender and args, so the handler must work without them; it is
        ' called to recompute values that depend on the freshly loaded cells.
        spr10A_Change(Nothing, Nothing)
    End Sub
    ''' <summary>
    ''' Same fill-and-grow pattern as Load10AA for spr80M, but no change handler runs afterwards.
    ''' </summary>
    Private Sub Load80M()
        Dim DT As DataTable
        Dim RCount, i As Short
        strSql = "select * from Schedule80M where AssesseeNo=" & intAssesseeNo.ToString() & " and AY='" & stray & "'"
        DT = GetTable(strSql)
        RCount = DT.Rows.Count - 1
        For i = 0 To RCount
            If i >= (spr80M_Sheet1.RowCount - 1) Then
                spr80M_Sheet1.RowCount += 1
            End If
            spr80M_Sheet1.Cells(i, 0).Text = DT.Rows(i).Item("DedType").ToString()
            ' The date is stored as the text ToString returns, so its format follows the stored
            ' value and the current culture.
            spr80M_Sheet1.Cells(i, 1).Value = DT.Rows(i).Item("DedDate").ToString()
            spr80M_Sheet1.Cells(i, 2).Value = Val(DT.Rows(i).Item("DedAmount").ToString())

        Next
    End Sub


    ''' <summary>
    ''' Loads loan rows for the section held in strDed. The stamp value box is not cleared here, so
    ''' each row's PropertyStampValue is added onto whatever it already holds.
    ''' </summary>
    Private Sub Load80EDeduction()
        Dim DT As DataTable
        Dim RCount, i As Short
        strSql = "select * from Deduction80EDetails where AssesseeNo='" & intAssesseeNo.ToString() & "'  and AY='" & stray.ToString() & "' and Section= '" + strDed + "'"
        DT = GetTable(strSql)
        RCount = DT.Rows.Count - 1
        For i = 0 To RCount
            If i >= (sprDeductionLoanDetails_Sheet1.RowCount - 1) Then
                sprDeductionLoanDetails_Sheet1.RowCount += 1
            End If
            ' E.g. a box holding 0 and rows of 500000 and 300000 ends at 800000.
            txt80EEAStampValue.Text = Val(txt80EEAStampValue.Text) + Val(DT.Rows(i).Item("PropertyStampValue").ToString())
            sprDeductionLoanDetails_Sheet1.Cells(i, 0).Text = DT.Rows(i).Item("LoanTakenFrom").ToString()

            sprDeductionLoanDetails_Sheet1.Cells(i, 1).Text = DT.Rows(i).Item("BankName").ToString()
            sprDeductionLoanDetails_Sheet1.Cells(i, 2).Text = DT.Rows(i).Item("LoanACNo").ToString()

            sprDeductionLoanDetails_Sheet1.Cells(i, 3).Text = DT.Rows(i).Item("LoanSanctionDate").ToString()
            sprDeductionLoanDetails_Sheet1.Cells(i, 4).Value = Val(DT.Rows(i).Item("LoanTotAmt").ToString())

            sprDeductionLoanDetails_Sheet1.Cells(i, 5).Value = Val(DT.Rows(i).Item("LoanOutSandingAmt").ToString())

            sprDeductionLoanDetails_Sheet1.Cells(i, 6).Value = Val(DT.Rows(i).Item("LoanIntAmt").ToString())
            sprDeductionLoanDetails_Sheet1.Cells(i, 7).Text = DT.Rows(i).Item("VehicleRegNo").ToString()
        Next
        ' Runs after the loop so any totals in the loan grid reflect every loaded row.
        sprDeductionLoanDetails_Change(Nothing, Nothing)

    End Sub
    ''' <summary>
    ''' Only the first matching row is read; its five amounts go to rows 0 to 4 of column 1 and row
    ''' 5 receives their sum.
    ''' </summary>
    Private Sub LoadSec80IA()
        Dim DT As New DataTable
        Dim SUM As Double
        Dim i As Integer
        On Error GoTo L1
        strSql = "select * from Deduction80IA where AssesseeNo=" & intAssesseeNo.ToString() & " and AY='" & stray & "'"
        DT = GetTable(strSql)
        ' The total cell is zeroed before the query so a stale total is not shown if anything
        ' below fails.
        sprDeductionSec80IA_Sheet1.Cells(5, 1).Value = 0
        If DT.Rows.Count > 0 Then
            sprDeductionSec80IA_Sheet1.Cells(0, 1).Value = DT.Rows(0)("AmtInfraStructure").ToString()
            sprDeductionSec80IA_Sheet1.Cells(1, 1).Value = DT.Rows(0)("AmtTelecommunication").ToString()
            sprDeductionSec80IA_Sheet1.Cells(2, 1).Value = DT.Rows(0)("AmtSEZ").ToString()
            sprDeductionSec80IA_Sheet1.Cells(3, 1).Value = DT.Rows(0)("AmtPower").ToString()
            sprDeductionSec80IA_Sheet1.Cells(4, 1).Value = DT.Rows(0)("AmtRevivalOfPower").ToString()
        End If
        ' The sum runs even when no row was found, using whatever rows 0 to 4 already hold; e.g.
        ' 100, 0, 50, 0, 0 gives 150.
        For i = 0 To 4
            SUM = SUM + Val(sprDeductionSec80IA_Sheet1.Cells(i, 1).Value)
        Next
        sprDeductionSec80IA_Sheet1.Cells(5, 1).Value = SUM
L0:
        Exit Sub
' Records the routine name, logs and reports the error, then Resume L0 leaves the routine normally
' so the caller carries on.
L1:
        strError = "frmDeduction - LoadSec80IA()"
        LogError(strError)
        ReportErrors()
        Resume L0
    End Sub
    ''' <summary>
    ''' Copies fourteen amounts from the first matching row into rows 0 to 13; with no row the cells
    ''' keep their values, but the change handler still runs to refresh totals.
    ''' </summary>
    Private Sub loadSec80IB()
        On Error GoTo L1
        strSql = "select * from Deduction80IB where AssesseeNo=" + intAssesseeNo.ToString() + " and AY='" & stray.ToString() & "'"
        Dim DT As DataTable = GetTable(strSql)
        If (DT.Rows.Count > 0) Then
            sprDeductionSec80IB_Sheet1.Cells(0, 1).Value = DT.Rows(0)("AmtSmallCaseIndst").ToString()
            sprDeductionSec80IB_Sheet1.Cells(1, 1).Value = DT.Rows(0)("AmtJammuKashmir").ToString()
            sprDeductionSec80IB_Sheet1.Cells(2, 1).Value = DT.Rows(0)("AmtBackwordState").ToString()
            sprDeductionSec80IB_Sheet1.Cells(3, 1).Value = DT.Rows(0)("AmtBackwordDistrict").ToString()
            sprDeductionSec80IB_Sheet1.Cells(4, 1).Value = DT.Rows(0)("AmtMultiplexTheater").ToString()
            sprDeductionSec80IB_Sheet1.Cells(5, 1).Value = DT.Rows(0)("AmtConvention").ToString()
            sprDeductionSec80IB_Sheet1.Cells(6, 1).Value = DT.Rows(0)("AmtScientificResearch").ToString()
            sprDeductionSec80IB_Sheet1.Cells(7, 1).Value = DT.Rows(0)("AmtMineralOil").ToString()
            sprDeductionSec80IB_Sheet1.Cells(8, 1).Value = DT.Rows(0)("AmtHouseProjects").ToString()
            sprDeductionSec80IB_Sheet1.Cells(9, 1).Value = DT.Rows(0)("AmtChainFacility").ToString()
            sprDeductionSec80IB_Sheet1.Cells(10, 1).Value = DT.Rows(0)("AmtPackaging").ToString()
            sprDeductionSec80IB_Sheet1.Cells(11, 1).Value = DT.Rows(0)("AmtTransportation").ToString()
            sprDeductionSec80IB_Sheet1.Cells(12, 1).Value = DT.Rows(0)("AmtRuralHospital").ToString()
            sprDeductionSec80IB_Sheet1.Cells(13, 1).Value = DT.Rows(0)("AmtMainTrainHospital").ToString()
        End If
        sprDeductionSec80IB_Change(Nothing, Nothing)
L0:
        Exit Sub
L1:
        strError = "frmDeduction - LoadSec80IB()"
        LogError(strError)
        ReportErrors()
        Resume L0
    End Sub

    ''' <summary>
    ''' Grid row i and data row CurInvstDetailsRowNo are separate counters because grid row 3 is
    ''' skipped. Data rows 0, 1, 2 land in grid rows 0, 1, 2, and data row 3 lands in grid row 4.
    ''' </summary>
    Private Sub LoadSec80IC()
        Dim RRow As DataRow
        Dim CurInvstDetailsRowNo, intNonNewRow As Integer

        Dim dtInvestAmt As New DataTable
        On Error GoTo L1
        strSql = "select * from DeductionSec80IC where AssesseeNo='" & intAssesseeNo.ToString() & "'  and AY='" & stray.ToString() & "'"
        Dim DT As New DataTable
        DT = GetTable(strSql)
        If DT.Rows.Count > 0 Then
            CurInvstDetailsRowNo = 0

            intNonNewRow = DT.Rows.Count - 1
            For i As Integer = 0 To intNonNewRow
                If i = 3 Then
                    Continue For
                End If
                sprDeductionSec80IC_Sheet1.Cells(i, 1).Text = DT.Rows(CurInvstDetailsRowNo)("DeductionAmt").ToString
                CurInvstDetailsRowNo = CurInvstDetailsRowNo + 1
            Next
        End If

L0:
        Exit Sub
L1:
        strError = "frmDeduction - LoadSec80IC()"
        LogError(strError)
        ReportErrors()
        Resume L0
    End Sub
    ''' <summary>
    ''' Rebuilds the investment grid from Investment80CCE and keeps the running total in
    ''' txtInvestment80CAmtTotal.
    ''' </summary>
    Private Sub Load80CCE()
        Dim DT As New DataTable
        Dim RCount, i As Short

        txtInvestment80CAmtTotal.Text = 0
        ' With the last argument True, ClearRange clears only data, so column types such as the
        ' description combo are kept.
        sprInvestment_Sheet1.ClearRange(0, 0, sprInvestment_Sheet1.RowCount, sprInvestment_Sheet1.ColumnCount, True)
        strSql = "select * from Investment80CCE where AssesseeNo='" & intAssesseeNo.ToString() & "'  and AY='" & stray.ToString() & "'"
        DT = GetTable(strSql)
        RCount = DT.Rows.Count - 1
        For i = 0 To RCount
            If i >= (sprInvestment_Sheet1.RowCount - 1) Then
                sprInvestment_Sheet1.RowCount += 1
            End If
            sprInvestment_Sheet1.Cells(i, 0).Text = DT.Rows(i).Item("InvestmentDesc").ToString()
            sprInvestment_Sheet1.Cells(i, 1).Value = DT.Rows(i).Item("InvestmentAmt").ToString()
            sprInvestment_Sheet1.Cells(i, 2).Text = DT.Rows(i).Item("InvestmentOthInfo").ToString()
            ' The total is rebuilt from the cell just written, so it adds the same number the grid
            ' shows.
            txtInvestment80CAmtTotal.Text = Val(txtInvestment80CAmtTotal.Text) + Val(sprInvestment_Sheet1.Cells(i, 1).Value)
        Next
        ' Both calls scan the rows loaded above; each may append a row and save the grid straight
        ' away.
        PopulateANSIInterest()
        PopulateSuperannuationFund()
    End Sub
    ''' <summary>
    ''' Sums EmpSuperAnnuation from SalPerk. If a "Superannuation Fund" row exists, its amount is
    ''' overwritten with that sum, even 0. If no such row exists and the sum is positive, a row is
    ''' appended and saved.
    ''' </summary>
    Private Sub PopulateSuperannuationFund()
        Dim dblAmount As Double = Nothing
        Dim shtFlag, RCount As Short
        shtFlag = 0
        strSql = "select sum(EmpSuperAnnuation) from SalPerk where AssesseeNo='" & intAssesseeNo.ToString() & "'  and AY='" & stray.ToString() & "'"
        dblAmount = Val(Connect.GetSqlvalue(strSql, Nothing).ToString())
        RCount = sprInvestment_Sheet1.NonEmptyRowCount - 1
        For shtFlag = 0 To RCount
            If sprInvestment_Sheet1.Cells(shtFlag, 0).Text = "Superannuation Fund" Then
                sprInvestment_Sheet1.Cells(shtFlag, 1).Value = dblAmount
                ' Zeroing dblAmount marks the amount as placed, so the append block below is
                ' skipped.
                dblAmount = 0
                txtInvestment80CAmtTotal.Text = 0
                For i As Short = 0 To sprInvestment_Sheet1.NonEmptyRowCount - 1
                    txtInvestment80CAmtTotal.Text = Val(txtInvestment80CAmtTotal.Text) + Val(sprInvestment_Sheet1.Cells(i, 1).Value)
                Next
                Exit For
            End If
        Next
        If dblAmount > 0 Then
            ' Without Exit For the loop leaves shtFlag at NonEmptyRowCount; e.g. 3 filled rows and
            ' RowCount 4 gives 3 >= 3, so RowCount grows to 5 and row 3 receives the new entry.
            If shtFlag >= (sprInvestment_Sheet1.RowCount - 1) Then
                sprInvestment_Sheet1.RowCount += 1
            End If
            shtFlag = sprInvestment_Sheet1.NonEmptyRowCount
            sprInvestment_Sheet1.Cells(shtFlag, 0).Text = "Superannuation Fund"
            sprInvestment_Sheet1.Cells(shtFlag, 1).Value = dblAmount
            ' The save persists the grid at once; it also updates frmDeduction and closes this
            ' form unless it stops at the OtherInfo check.
            txtInvestment80CAmtTotal.Text = 0
            btn80CSave_Click(Nothing, Nothing)
        End If
    End Sub
    ''' <summary>
    ''' Builds accrued NSC interest from AINSC plus OthIncome rows tagged "Accrued Interest", then
    ''' places it like PopulateSuperannuationFund, but only when the total is positive.
    ''' </summary>
    Private Sub PopulateANSIInterest()
        Dim RCount, AINSCInterest As Integer
        Dim Temptotal As Double
        Dim dtAINSC As New DataTable
        strSql = "Select NSCIssue,NSCAccruedInt,yearofAccrual from AINSC where AssesseeNo='" & intAssesseeNo.ToString() & "' and AY='" & stray.ToString() & "'"

        dtAINSC = GetTable(strSql)
        If dtAINSC.Rows.Count > 0 Then
            ' Val returns a number, so "9" is converted and compared numerically. If the first
            ' row's NSCIssue is 9, accruals with yearofAccrual up to 9 are summed; otherwise only
            ' those up to 5.
            If Val(dtAINSC.Rows(0).Item("NSCIssue").ToString) = "9" Then
                Temptotal = Val(dtAINSC.Compute("sum(NSCAccruedInt)", "yearofAccrual <=9").ToString)
            Else
                Temptotal = Val(dtAINSC.Compute("sum(NSCAccruedInt)", "yearofAccrual <=5").ToString)
            End If
        End If

        strSql = "select sum(OthIncTaxable) from OthIncome where AssesseeNo='" & intAssesseeNo.ToString() & "'  and AY='" & stray.ToString() & "' and strOthIncomeSource='Accrued Interest'"
        Temptotal = Temptotal + Val(Connect.GetSqlvalue(strSql, Nothing).ToString())
        RCount = sprInvestment_Sheet1.NonEmptyRowCount - 1
        For AINSCInterest = 0 To RCount
            ' The loop has no Exit For, but Temptotal is zeroed on the first match, so later rows
            ' with the same description are left alone.
            If sprInvestment_Sheet1.Cells(AINSCInterest, 0).Text = "Accrued Interest on NSC" And Temptotal > 0 Then
                sprInvestment_Sheet1.Cells(AINSCInterest, 1).Value = Temptotal
                Temptotal = 0
                txtInvestment80CAmtTotal.Text = 0
                For i As Integer = 0 To sprInvestment_Sheet1.NonEmptyRowCount - 1
                    txtInvestment80CAmtTotal.Text = Val(txtInvestment80CAmtTotal.Text) + Val(sprInvestment_Sheet1.Cells(i, 1).Value)
                Next
            End If
        Next
        If Temptotal > 0 Then
            ' After the loop AINSCInterest equals NonEmptyRowCount, the first empty row, which
            ' decides whether the sheet must grow.
            If AINSCInterest >= (sprInvestment_Sheet1.RowCount - 1) Then
                sprInvestment_Sheet1.RowCount += 1
            End If
            AINSCInterest = sprInvestment_Sheet1.NonEmptyRowCount
            sprInvestment_Sheet1.Cells(AINSCInterest, 0).Text = "Accrued Interest on NSC"
            sprInvestment_Sheet1.Cells(AINSCInterest, 1).Value = Temptotal
            txtInvestment80CAmtTotal.Text = 0
            btn80CSave_Click(Nothing, Nothing)
        End If
    End Sub
    ''' <summary>
    ''' Moving past the last cell adds a row at the end and reapplies the alternating row colours.
    ''' </summary>
    Private Sub sprInvestment_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprInvestment.Advance
        If e.AdvanceNext Then
            sprInvestment_Sheet1.Rows.Add(sprInvestment_Sheet1.RowCount, 1)
            SetSpreadAlternatingRowColor(sprInvestment_Sheet1)
        End If
    End Sub 'sprInvestment_Advance

    ''' <summary>
    ''' Each edit rechecks the "Other" state and warns for the two NPS descriptions, which need
    ''' details on the deduction sheet. It then recomputes the total.
    ''' </summary>
    Private Sub sprInvestment_EditChange(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprInvestment.EditChange
        CheckOthSpecify(e.Row)
        If sprInvestment_Sheet1.Cells(e.Row, 0).Text = "Employer Contribution to New Pension Scheme u/s 80CCD(2)" Or sprInvestment_Sheet1.Cells(e.Row, 0).Text = "Contribution to NPS by individual u/s 80CCD(1B)" Then

            ShowMessage("Provide Details in Deduction Sheet.")
        End If
        Tot80CCE()
    End Sub
    ''' <summary>
    ''' Recomputes the total over the non-empty rows; an empty amount cell counts as 0.
    ''' </summary>
    Private Sub Tot80CCE()
        Dim i As Short
        txtInvestment80CAmtTotal.Text = 0
        For i = 0 To sprInvestment_Sheet1.NonEmptyRowCount - 1
            txtInvestment80CAmtTotal.Text = Val(txtInvestment80CAmtTotal.Text) + Val(sprInvestment_Sheet1.Cells(i, 1).Value)
        Next
    End Sub
    ''' <summary>
    ''' Editable is set on the whole column's combo type, not one cell. A description starting with
    ''' "Other" makes it editable and sets OthFlag. Otherwise it is locked only if OthFlag is not
    ''' set, so it stays editable until LeaveCell clears the flag.
    ''' </summary>
    Public Sub CheckOthSpecify(ByVal Row As Integer)
        If sprInvestment_Sheet1.Cells(Row, 0).Text.StartsWith("Other") Then
            ' The cast expects column 0 to hold a ComboBoxCellType; any other type raises
            ' InvalidCastException.
            CType(sprInvestment_Sheet1.Columns(0).CellType, FarPoint.Win.Spread.CellType.ComboBoxCellType).Editable = True
            OthFlag = True
        Else
            If Not OthFlag Then
                CType(sprInvestment_Sheet1.Columns(0).CellType, FarPoint.Win.Spread.CellType.ComboBoxCellType).Editable = False
            End If
        End If
    End Sub

    Private Sub sprInvestment_ComboSelChange(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprInvestment.ComboSelChange
        CheckOthSpecify(e.Row)
    End Sub

    Private Sub sprInvestment_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles sprInvestment.KeyPress
        CheckOthSpecify(sprInvestment_Sheet1.ActiveRowIndex)
    End Sub

    ''' <summary>
    ''' When OthFlag is set and the user leaves a filled description cell in column 0, a text not
    ''' yet in the customize table under '80C' is inserted there and added to the combo. OthFlag is
    ''' always cleared afterwards.
    ''' </summary>
    Private Sub sprInvestment_LeaveCell(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.LeaveCellEventArgs) Handles sprInvestment.LeaveCell
        Dim DT As DataTable
        Dim TRows() As DataRow
        Dim ct As FarPoint.Win.Spread.CellType.ComboBoxCellType
        Dim IComboLenth As Integer

        If sprInvestment_Sheet1.Cells(e.Row, 0).Text <> "" And OthFlag Then
            strSql = "Select distinct col1 from customize where Description='80C' order by col1"
            DT = GetTable(strSql)
            ct = sprInvestment_Sheet1.Columns(0).CellType
            IComboLenth = ct.Items.Length
            If e.Column = 0 Then
                ' Single quotes are doubled for the DataTable filter, e.g. O'Neil becomes O''Neil.
                TRows = DT.Select("col1='" + sprInvestment_Sheet1.Cells(e.Row, 0).Text.Replace("'", "''") + "'")
                If TRows.Length = 0 Then
                    ' Backslashes and quotes are doubled so the text survives as an SQL string
                    ' literal.
                    strSql = "insert into customize(Description,col1) values('80C','" + sprInvestment_Sheet1.Cells(e.Row, 0).Text.Replace("\", "\\").Replace("'", "''") + "')"
                    RunSql(strSql)
                    ' ReDim Preserve grows the list by one, so the new item goes at the old
                    ' length. The type is assigned back so the column uses the longer list.
                    ReDim Preserve ct.Items(IComboLenth)
                    ct.Items(IComboLenth) = sprInvestment_Sheet1.Cells(e.Row, 0).Text
                    sprInvestment_Sheet1.Columns(0).CellType = ct
                End If
            End If
        End If

        OthFlag = False
    End Sub

    ''' <summary>
    ''' Closing goes through the save, which closes the form itself.
    ''' </summary>
    Private Sub btn80Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn80Close.Click
        btn80CSave_Click(sender, e)
    End Sub
    ''' <summary>
    ''' Replaces the stored rows with the grid contents and then pushes the total and the capped
    ''' deductible into frmDeduction's 80CCE row.
    ''' </summary>
    Private Sub btn80CSave_Click(sender As Object, e As EventArgs) Handles btn80CSave.Click
        Dim RRow As DataRow
        Dim DT80CCESave As DataTable
        Dim CurInvstDetailsRowNo As Short
        Dim Amt As New ButtonCellType
        Dim totSpecCont As Double
        Dim OtherInfoBlank As Boolean
        On Error GoTo L1

        totSpecCont = 0
        OtherInfoBlank = False
        ' Deleting first means the grid fully replaces the stored rows. The select that follows
        ' returns an empty table used only for its columns.
        strSql = "Delete from Investment80CCE where AssesseeNo='" & intAssesseeNo.ToString() & "'  and AY='" & stray.ToString() & "'"
        RunSql(strSql)
        strSql = "select * from Investment80CCE where AssesseeNo='" & intAssesseeNo.ToString() & "'  and AY='" & stray.ToString() & "'"
        DT80CCESave = GetTable(strSql)

        For CurInvstDetailsRowNo = 0 To sprInvestment_Sheet1.NonEmptyRowCount - 1
            RRow = DT80CCESave.NewRow()

            RRow("AssesseeNo") = intAssesseeNo.ToString()
            RRow("AY") = stray.ToString()

            ' The Investment column stores the row's position in the grid.
            RRow("Investment") = Val(CurInvstDetailsRowNo)
            RRow("InvestmentDesc") = sprInvestment_Sheet1.Cells(CurInvstDetailsRowNo, 0).Text
            RRow("InvestmentAmt") = Val(sprInvestment_Sheet1.Cells(CurInvstDetailsRowNo, 1).Value)
            RRow("InvestmentOthInfo") = sprInvestment_Sheet1.Cells(CurInvstDetailsRowNo, 2).Text
            DT80CCESave.Rows.Add(RRow)

            ' These two NPS amounts are tallied apart so they are added on top of the cap applied
            ' below.
            If sprInvestment_Sheet1.Cells(CurInvstDetailsRowNo, 0).Text = "Employer Contribution to New Pension Scheme u/s 80CCD(2)" Or sprInvestment_Sheet1.Cells(CurInvstDetailsRowNo, 0).Text = "Contribution to NPS by individual u/s 80CCD(1B)" Then

                totSpecCont = totSpecCont + Val(sprInvestment_Sheet1.Cells(CurInvstDetailsRowNo, 1).Value)
            End If
            If sprInvestment_Sheet1.Cells(CurInvstDetailsRowNo, 2).Text = "" Then
                OtherInfoBlank = True
            End If
        Next
        UpdateDataSet(strSql, DT80CCESave)
        ' The text comparison works because the year strings share one fixed pattern. The rows are
        ' already stored when this message shows, and the form stays open.
        If strAY >= "2025-26" And OtherInfoBlank Then
            ShowErrorMessage("Enter Policy No. /Document Identification Number in OtherInfo column")
            Exit Sub
        End If
        Amt = New ButtonCellType
        ' The button cell in frmDeduction displays the full uncapped total.
        Amt.Text = Val(txtInvestment80CAmtTotal.Text)
        'Sec 80CCE changes for the AY 2021-22
        If strAY >= "2021-22" And blnNewTaxRegime = True Then
            Amt.Text = 0
        End If
        frmDeduction.sprDeduction_Sheet1.Cells(frmDeduction.int80CCERow, 2).CellType = Amt
        grb80CCE.Visible = False
        If Val(strAYLeft) >= 2015 Then
            ' E.g. a total of 200000 with 30000 of NPS gives 170000 >= 150000, so 180000 is shown.
            ' A total of 120000 with 10000 of NPS stays at 120000.
            If (Val(txtInvestment80CAmtTotal.Text) - totSpecCont) >= 150000 Then
                frmDeduction.sprDeduction_Sheet1.Cells(frmDeduction.int80CCERow, 3).Text = 150000 + totSpecCont
            Else
                frmDeduction.sprDeduction_Sheet1.Cells(frmDeduction.int80CCERow, 3).Text = Val(txtInvestment80CAmtTotal.Text)

            End If
            ' With the new tax regime from 2021-22 the deductible is forced to 0 after the cap is
            ' worked out.
            If strAY >= "2021-22" And blnNewTaxRegime = True Then
                frmDeduction.sprDeduction_Sheet1.Cells(frmDeduction.int80CCERow, 3).Text = 0
            End If
        Else
            If (Val(txtInvestment80CAmtTotal.Text) - totSpecCont) >= 100000 Then
                frmDeduction.sprDeduction_Sheet1.Cells(frmDeduction.int80CCERow, 3).Text = 100000 + totSpecCont
            Else
                frmDeduction.sprDeduction_Sheet1.Cells(frmDeduction.int80CCERow, 3).Text = Val(txtInvestment80CAmtTotal.Text)
            End If
        End If
        ' The deductible total is rebuilt from column 3 of every non-empty row so it includes the
        ' updated 80CCE value.
        frmDeduction.txtDeductibleAmtTotal.Text = 0
        For Cnt As Short = 0 To frmDeduction.sprDeduction_Sheet1.NonEmptyRowCount - 1
            frmDeduction.txtDeductibleAmtTotal.Text = Val(frmDeduction.txtDeductibleAmtTotal.Text) + Val(frmDeduction.sprDeduction_Sheet1.Cells(Cnt, 3).Value)
        Next
        frmDeduction.sprDeduction.Focus()
        ' Focus goes to the first empty row of frmDeduction's grid, ready for the next entry.
        frmDeduction.sprDeduction_Sheet1.SetActiveCell(frmDeduction.sprDeduction_Sheet1.NonEmptyRowCount, 0)

        Me.Close()
L0:
        Exit Sub
' The error is logged under a fixed label and reported, and Resume L0 then exits without closing
' the form.
L1:
        strError = "frmDeduction - TsbSave_Click"
        LogError(strError)
        ReportErrors()
        Resume L0

    End Sub
End Class
