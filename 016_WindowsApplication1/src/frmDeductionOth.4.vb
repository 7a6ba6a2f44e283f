' Loads and saves the deduction schedules for one assessee and assessment year, filling
' spreadsheet grids from tables keyed by intAssesseeNo and strAY through the shared StrSql,
' GetTable and GetSqlvalue. Load80CCE fills the investment grid, then PopulateANSIInterest and
' PopulateSuperannuationFund overwrite or append computed rows; an append calls btn80CSave_Click,
' which persists and closes the form. Saving rewrites every investment row, then pushes the total
' and the capped deductible amount into frmDeduction's grid and re-totals it. Grid event handlers
' keep the running total and the editable "Other" combo entry in step through the shared OthFlag.
#Region "Imports"
Imports BriteRex.ConnectDB
Imports FarPoint.Win.Spread
Imports FarPoint.Win
#End Region

Partial Public Class frmDeductionOth
    Inherits System.Windows.Forms.Form

#Region "Deduction Load Functions"

    ''' <summary>
    ''' Copies each Schedule80M row into the grid as type, date and amount; Val turns a non-numeric
    ''' amount into 0.
    ''' </summary>
    Private Sub Load80M()
        Dim objDt As DataTable
        Dim nRow As Short
        StrSql = "select * from Schedule80M where AssesseeNo=" & intAssesseeNo.ToString _
                        & " and AY='" & strAY & "'"
        objDt = GetTable(StrSql)
        For nRow = 0 To objDt.Rows.Count - 1
            ' Grows the sheet when the row about to be written is the last one or beyond. For
            ' example, with 3 rows, writing row 2 first raises RowCount to 4, leaving an empty row
            ' below.
            If nRow >= spr80M_Sheet1.RowCount - 1 Then spr80M_Sheet1.RowCount += 1
            spr80M_Sheet1.Cells(nRow, 0).Text = objDt.Rows(nRow)("DedType").ToString
            spr80M_Sheet1.Cells(nRow, 1).Value = objDt.Rows(nRow)("DedDate").ToString
            spr80M_Sheet1.Cells(nRow, 2).Value = Val(objDt.Rows(nRow)("DedAmount").ToString)
        Next
    End Sub

    ''' <summary>
    ''' Fills rows 0 to 4 of column 1 from the first matching row only, then writes their sum into
    ''' row 5. Any error is logged and reported, and the method then exits through L0.
    ''' </summary>
    Private Sub LoadSec80IA()
        Dim nRow As Integer
        Dim dSumDed As Double
        On Error GoTo L1
        Dim objDt As New DataTable
        StrSql = "select * from Deduction80IA where AssesseeNo=" & intAssesseeNo.ToString _
            & " and AY='" & strAY & "'"
        objDt = GetTable(StrSql)
        ' Resets the total cell before loading. When no row matches, the five cells keep their
        ' earlier values, and the sum below is recomputed from them.
        sprDeductionSec80IA_Sheet1.Cells(5, 1).Value = 0
        If objDt.Rows.Count > 0 Then
            sprDeductionSec80IA_Sheet1.Cells(0, 1).Value = objDt.Rows(0)("AmtInfraStructure").ToString
            sprDeductionSec80IA_Sheet1.Cells(1, 1).Value = objDt.Rows(0)("AmtTelecommunication").ToString
            sprDeductionSec80IA_Sheet1.Cells(2, 1).Value = objDt.Rows(0)("AmtSEZ").ToString
            sprDeductionSec80IA_Sheet1.Cells(3, 1).Value = objDt.Rows(0)("AmtPower").ToString
            sprDeductionSec80IA_Sheet1.Cells(4, 1).Value = objDt.Rows(0)("AmtRevivalOfPower").ToString
        End If
        ' Val makes blank cells count as 0, so 100, empty and 50 give 150. This is the same total
        ' that sprDeductionSec80IA_Change keeps up to date on edits.
        For nRow = 0 To 4
            dSumDed += Val(sprDeductionSec80IA_Sheet1.Cells(nRow, 1).Value)
        Next
        sprDeductionSec80IA_Sheet1.Cells(5, 1).Value = dSumDed
L0:
        Exit Sub
L1:
        LogError("frmDeduction - LoadSec80IA()")
        ReportErrors()
        Resume L0
    End Sub

    ''' <summary>
    ''' Fills fourteen amount cells, rows 0 to 13, from the first matching row only. Errors are
    ''' logged and reported, and the method then exits through L0.
    ''' </summary>
    Private Sub loadSec80IB()
        On Error GoTo L1
        Dim objDt As DataTable
        StrSql = "select * from Deduction80IB where AssesseeNo=" & intAssesseeNo.ToString _
            & " and AY='" & strAY.ToString & "'"
        objDt = GetTable(StrSql)
        If objDt.Rows.Count > 0 Then
            sprDeductionSec80IB_Sheet1.Cells(0, 1).Value = objDt.Rows(0)("AmtSmallCaseIndst").ToString
            sprDeductionSec80IB_Sheet1.Cells(1, 1).Value = objDt.Rows(0)("AmtJammuKashmir").ToString
            sprDeductionSec80IB_Sheet1.Cells(2, 1).Value = objDt.Rows(0)("AmtBackwordState").ToString
            sprDeductionSec80IB_Sheet1.Cells(3, 1).Value = objDt.Rows(0)("AmtBackwordDistrict").ToString
            sprDeductionSec80IB_Sheet1.Cells(4, 1).Value = objDt.Rows(0)("AmtMultiplexTheater").ToString
            sprDeductionSec80IB_Sheet1.Cells(5, 1).Value = objDt.Rows(0)("AmtConvention").ToString
            sprDeductionSec80IB_Sheet1.Cells(6, 1).Value = objDt.Rows(0)("AmtScientificResearch").ToString
            sprDeductionSec80IB_Sheet1.Cells(7, 1).Value = objDt.Rows(0)("AmtMineralOil").ToString
            sprDeductionSec80IB_Sheet1.Cells(8, 1).Value = objDt.Rows(0)("AmtHouseProjects").ToString
            sprDeductionSec80IB_Sheet1.Cells(9, 1).Value = objDt.Rows(0)("AmtChainFacility").ToString
            sprDeductionSec80IB_Sheet1.Cells(10, 1).Value = objDt.Rows(0)("AmtPackaging").ToString
            sprDeductionSec80IB_Sheet1.Cells(11, 1).Value = objDt.Rows(0)("AmtTransportation").ToString
            sprDeductionSec80IB_Sheet1.Cells(12, 1).Value = objDt.Rows(0)("AmtRuralHospital").ToString
            sprDeductionSec80IB_Sheet1.Cells(13, 1).Value = objDt.Rows(0)("AmtMainTrainHospital").ToString
        End If
        ' Runs the sheet's change handler directly so its recalculation happens after loading.
        ' Because Nothing is passed for both arguments, the handler must not depend on sender or
        ' e.
        sprDeductionSec80IB_Change(Nothing, Nothing)
L0:
        Exit Sub
L1:
        LogError("frmDeduction - LoadSec80IB()")
        ReportErrors()
        Resume L0
    End Sub

    ''' <summary>
    ''' Here AssesseeNo is compared as a quoted literal. Each DeductionAmt goes into column 1 of the
    ''' grid.
    ''' </summary>
    Private Sub LoadSec80IC()
        On Error GoTo L1
        StrSql = "select * from DeductionSec80IC where AssesseeNo='" _
                 & intAssesseeNo.ToString & "'  and AY='" & strAY.ToString & "'"
        Dim objDt As New DataTable
        Dim nIndex As Integer
        Dim nRow As Integer
        objDt = GetTable(StrSql)
        If objDt.Rows.Count > 0 Then
            nIndex = 0
            For nRow = 0 To objDt.Rows.Count - 1
                ' Sheet row 3 gets no data, so the data index nIndex falls one behind the sheet
                ' row after it. For example, with five data rows, sheet rows 0, 1, 2 and 4 take
                ' data rows 0 to 3 in order.
                If nRow = 3 Then Continue For
                sprDeductionSec80IC_Sheet1.Cells(nRow, 1).Text = objDt.Rows(nIndex).Item("DeductionAmt").ToString
                nIndex += 1
            Next
        End If
L0:
        Exit Sub
L1:
        LogError("frmDeduction - LoadSec80IC()")
        ReportErrors()
        Resume L0
    End Sub

    ''' <summary>
    ''' Rebuilds the 80C investment grid and its total from Investment80CCE, then adds the computed
    ''' NSC interest and superannuation rows.
    ''' </summary>
    Private Sub Load80CCE()
        Dim objDt As New DataTable
        Dim nIndex As Integer
        txtInvestment80CAmtTotal.Text = 0
        ' The final True clears data only, so the combo and other cell types set on the columns
        ' survive the reload.
        sprInvestment_Sheet1.ClearRange(0, 0, sprInvestment_Sheet1.RowCount, sprInvestment_Sheet1.ColumnCount, True)
        StrSql = "select * from Investment80CCE where AssesseeNo='" _
                 & intAssesseeNo.ToString & "'  and AY='" & strAY.ToString & "'"
        objDt = GetTable(StrSql)
        For nIndex = 0 To objDt.Rows.Count - 1
            If nIndex >= sprInvestment_Sheet1.RowCount - 1 Then sprInvestment_Sheet1.RowCount += 1
            sprInvestment_Sheet1.Cells(nIndex, 0).Text = objDt.Rows(nIndex)("InvestmentDesc").ToString
            sprInvestment_Sheet1.Cells(nIndex, 1).Value = objDt.Rows(nIndex)("InvestmentAmt").ToString
            sprInvestment_Sheet1.Cells(nIndex, 2).Text = objDt.Rows(nIndex)("InvestmentOthInfo").ToString
            txtInvestment80CAmtTotal.Text = Val(txtInvestment80CAmtTotal.Text) + Val(sprInvestment_Sheet1.Cells(nIndex, 1).Value)
        Next
        ' NSC interest is handled before superannuation. Either step may append a row, save and
        ' close the form; a later step then works on a closed form.
        Call PopulateANSIInterest()

        PopulateSuperannuationFund()
    End Sub
    ''' <summary>
    ''' Sums the employer superannuation from SalPerk. It overwrites the first "Superannuation Fund"
    ''' row if one exists, and otherwise appends such a row when the sum is positive.
    ''' </summary>
    Private Sub PopulateSuperannuationFund()
        Dim dSuperannuation As Double = 0
        Dim nIndex As Short = 0
        Dim i As Integer

        StrSql = "select sum(EmpSuperAnnuation) from SalPerk where AssesseeNo='" & _
                  intAssesseeNo.ToString & "'  and AY='" & strAY.ToString & "'"
        ' Val turns a non-numeric result, such as an empty one, into 0.
        dSuperannuation = Val(GetSqlvalue(StrSql, Nothing).ToString)

        For nIndex = 0 To sprInvestment_Sheet1.NonEmptyRowCount - 1
            If sprInvestment_Sheet1.Cells(nIndex, 0).Text = "Superannuation Fund" Then
                sprInvestment_Sheet1.Cells(nIndex, 1).Value = dSuperannuation
                ' Zeroing the amount marks it as placed, so the append block below is skipped. The
                ' total is then rebuilt from every non-empty row.
                dSuperannuation = 0
                txtInvestment80CAmtTotal.Text = 0
                For i = 0 To sprInvestment_Sheet1.NonEmptyRowCount - 1
                    txtInvestment80CAmtTotal.Text = Val(txtInvestment80CAmtTotal.Text) + Val(sprInvestment_Sheet1.Cells(i, 1).Value)
                Next

                Exit For
            End If
        Next

        ' Reached with a positive amount only when no matching row was found. In that case the
        ' loop has finished with nIndex equal to NonEmptyRowCount.
        If dSuperannuation > 0 Then
            If nIndex >= sprInvestment_Sheet1.RowCount - 1 Then sprInvestment_Sheet1.RowCount += 1
            ' The new row goes directly after the last non-empty row.
            nIndex = sprInvestment_Sheet1.NonEmptyRowCount
            sprInvestment_Sheet1.Cells(nIndex, 0).Text = "Superannuation Fund"
            sprInvestment_Sheet1.Cells(nIndex, 1).Value = dSuperannuation
            txtInvestment80CAmtTotal.Text = 0
            btn80CSave_Click(Nothing, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Works out accrued NSC interest from AINSC plus the taxable "Accrued Interest" other income,
    ''' then places it in the "Accrued Interest on NSC" row in the same way as the superannuation
    ''' row.
    ''' </summary>
    Private Sub PopulateANSIInterest()
        Dim nIndex As Integer
        Dim i As Integer
        Dim dANSIAmount As Double = 0

        Dim odt As New DataTable

        StrSql = "Select NSCIssue,NSCAccruedInt,yearofAccrual from AINSC where AssesseeNo='" & _
              intAssesseeNo.ToString & "' and AY='" & strAY.ToString & "'"
        odt = GetTable(StrSql)

        If odt.Rows.Count > 0 Then
            ' The first row's NSCIssue alone decides the accrual window for every row: 9 sums
            ' years up to 9, and anything else sums years up to 5. For example, years 1 to 10 with
            ' issue 9 sum years 1 to 9.
            If Val(odt.Rows(0)("NSCIssue").ToString) = "9" Then
                ' When no row passes the filter, Compute yields DBNull, and Val of its empty text
                ' gives 0.
                dANSIAmount = Val(odt.Compute("sum(NSCAccruedInt)", "yearofAccrual <=9").ToString())

            Else
                dANSIAmount = Val(odt.Compute("sum(NSCAccruedInt)", "yearofAccrual <=5").ToString())

            End If
        End If

        StrSql = "select sum(OthIncTaxable) from OthIncome where " _
               & "AssesseeNo='" & intAssesseeNo.ToString & "'  and AY='" & _
               strAY.ToString & "' and strOthIncomeSource='Accrued Interest'"
        dANSIAmount += Val(GetSqlvalue(StrSql, Nothing).ToString)

        For nIndex = 0 To sprInvestment_Sheet1.NonEmptyRowCount - 1
            ' Because the amount is zeroed after the first match, only the first matching row is
            ' updated. A zero amount leaves an existing row's value untouched.
            If sprInvestment_Sheet1.Cells(nIndex, 0).Text = "Accrued Interest on NSC" And dANSIAmount > 0 Then
                sprInvestment_Sheet1.Cells(nIndex, 1).Value = dANSIAmount
                dANSIAmount = 0
                txtInvestment80CAmtTotal.Text = 0
                For i = 0 To sprInvestment_Sheet1.NonEmptyRowCount - 1
                    txtInvestment80CAmtTotal.Text = Val(txtInvestment80CAmtTotal.Text) + Val(sprInvestment_Sheet1.Cells(i, 1).Value)
                Next
            End If
        Next

        If dANSIAmount > 0 Then
            If nIndex >= sprInvestment_Sheet1.RowCount - 1 Then sprInvestment_Sheet1.RowCount += 1
            nIndex = sprInvestment_Sheet1.NonEmptyRowCount
            sprInvestment_Sheet1.Cells(nIndex, 0).Text = "Accrued Interest on NSC"
            sprInvestment_Sheet1.Cells(nIndex, 1).Value = dANSIAmount
            txtInvestment80CAmtTotal.Text = 0
            btn80CSave_Click(Nothing, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' When the user advances past the last cell, a new row is added at the end and the alternating
    ''' row colours are reapplied.
    ''' </summary>
    Private Sub sprInvestment_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprInvestment.Advance
        If e.AdvanceNext = True Then
            sprInvestment_Sheet1.Rows.Add(sprInvestment_Sheet1.RowCount, 1)
            SetSpreadAlternatingRowColor(sprInvestment_Sheet1)
        End If
    End Sub

    ''' <summary>
    ''' Every edit rechecks whether the description combo should be editable and warns for the two
    ''' NPS descriptions. The warning is needed because those amounts are handled separately in
    ''' btn80CSave_Click. The total is then recomputed.
    ''' </summary>
    Private Sub sprInvestment_EditChange(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprInvestment.EditChange
        CheckOthSpecify(e.Row)

        If sprInvestment_Sheet1.Cells(e.Row, 0).Text = "Employer Contribution to New Pension Scheme u/s 80CCD(2)" Or sprInvestment_Sheet1.Cells(e.Row, 0).Text = "Contribution to NPS by individual u/s 80CCD(1B)" Then
            ShowMessage("Provide Details in Deduction Sheet.")
        End If
        Tot80CCE()
    End Sub

    ''' <summary>
    ''' Sums column 1 over the non-empty rows; Val makes blanks and text count as 0.
    ''' </summary>
    Private Sub Tot80CCE()

        txtInvestment80CAmtTotal.Text = 0
        Dim nIndex As Short
        For nIndex = 0 To sprInvestment_Sheet1.NonEmptyRowCount - 1
            txtInvestment80CAmtTotal.Text = Val(txtInvestment80CAmtTotal.Text) + Val(sprInvestment_Sheet1.Cells(nIndex, 1).Value)
        Next
    End Sub
    ''' <summary>
    ''' Makes the whole description column's combo editable when the row text starts with "Other",
    ''' and sets OthFlag. Once OthFlag is set, the column stays editable until
    ''' sprInvestment_LeaveCell clears it.
    ''' </summary>
    Public Sub CheckOthSpecify(ByVal Row As Integer)
        If sprInvestment_Sheet1.Cells(Row, 0).Text.StartsWith("Other") Then
            CType(sprInvestment_Sheet1.Columns(0).CellType, FarPoint.Win.Spread.CellType.ComboBoxCellType).Editable = True
            OthFlag = True
        Else
            If OthFlag = False Then CType(sprInvestment_Sheet1.Columns(0).CellType, FarPoint.Win.Spread.CellType.ComboBoxCellType).Editable = False
        End If
    End Sub
    Private Sub sprInvestment_ComboSelChange(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprInvestment.ComboSelChange
        CheckOthSpecify(e.Row)
    End Sub
    Private Sub sprInvestment_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles sprInvestment.KeyPress
        CheckOthSpecify(sprInvestment_Sheet1.ActiveRowIndex)
    End Sub
    ''' <summary>
    ''' When leaving a non-empty description cell after an "Other" edit, stores newly typed text in
    ''' the customize table under '80C' and adds it to the combo list. OthFlag is always cleared at
    ''' the end.
    ''' </summary>
    Private Sub sprInvestment_LeaveCell(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.LeaveCellEventArgs) Handles sprInvestment.LeaveCell
        If sprInvestment_Sheet1.Cells(e.Row, 0).Text <> "" And OthFlag = True Then
            StrSql = "Select distinct col1 from customize where Description='80C' order by col1"
            Dim odt As DataTable = GetTable(StrSql)
            Dim iLen As Integer
            Dim drO() As DataRow
            Dim cboCell As FarPoint.Win.Spread.CellType.ComboBoxCellType = CType(sprInvestment_Sheet1.Columns(0).CellType, FarPoint.Win.Spread.CellType.ComboBoxCellType)
            iLen = cboCell.Items.Length
            If e.Column = 0 Then
                ' Single quotes are doubled because the text is embedded in both the DataTable
                ' filter and the SQL insert literal.
                Dim strCol1 As String = sprInvestment_Sheet1.Cells(e.Row, 0).Text.Replace("'", "''")
                drO = odt.Select("col1='" & strCol1 & "'")
                If drO.Length = 0 Then
                    StrSql = "insert into customize(Description,col1) values('80C','" & strCol1 & "')"
                    RunSql(StrSql)
                    ' Grows the items array by one, to iLen+1 entries, so the new text fills the
                    ' last slot. The cell type is then reassigned so the grid uses the longer
                    ' list.
                    ReDim Preserve cboCell.Items(iLen)
                    cboCell.Items(iLen) = sprInvestment_Sheet1.Cells(e.Row, 0).Text
                    sprInvestment_Sheet1.Columns(0).CellType = cboCell
                End If
            End If
        End If
        OthFlag = False
    End Sub
    ''' <summary>
    ''' Closing also saves, because btn80CSave_Click closes the form itself.
    ''' </summary>
    Private Sub btn80Close_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn80Close.Click
        btn80CSave_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Replaces all stored investment rows for this assessee and year with the grid's non-empty
    ''' rows. It then writes the total and the capped deductible amount into frmDeduction's row
    ''' int80CCERow, re-totals that grid and closes.
    ''' </summary>
    Private Sub btn80CSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn80CSave.Click
        On Error GoTo L1
        Dim nIndex As Short
        Dim objDt As DataTable
        Dim objDr As DataRow
        Dim btnCell As FarPoint.Win.Spread.CellType.ButtonCellType
        Dim dNPS As Double = 0

        StrSql = "Delete from Investment80CCE where AssesseeNo='" & _
                        intAssesseeNo.ToString & "'  and AY='" & strAY.ToString & "'"
        RunSql(StrSql)
        ' Run after the delete, so it returns an empty table that supplies the schema for the new
        ' rows.
        StrSql = "select * from Investment80CCE where AssesseeNo='" _
            & intAssesseeNo.ToString & "'  and AY='" & strAY.ToString & "'"
        objDt = GetTable(StrSql)
        For nIndex = 0 To sprInvestment_Sheet1.NonEmptyRowCount - 1
            objDr = objDt.NewRow
            objDr("AssesseeNo") = intAssesseeNo.ToString
            objDr("AY") = strAY.ToString
            ' Stores each row's grid position in the Investment column.
            objDr("Investment") = Val(nIndex)
            objDr("InvestmentDesc") = sprInvestment_Sheet1.Cells(nIndex, 0).Text
            objDr("InvestmentAmt") = Val(sprInvestment_Sheet1.Cells(nIndex, 1).Value)
            objDr("InvestmentOthInfo") = sprInvestment_Sheet1.Cells(nIndex, 2).Text
            objDt.Rows.Add(objDr)

            If sprInvestment_Sheet1.Cells(nIndex, 0).Text = "Employer Contribution to New Pension Scheme u/s 80CCD(2)" Or sprInvestment_Sheet1.Cells(nIndex, 0).Text = "Contribution to NPS by individual u/s 80CCD(1B)" Then
                ' NPS amounts are collected separately so they sit outside the cap applied below.
                dNPS = dNPS + Val(sprInvestment_Sheet1.Cells(nIndex, 1).Value)
            End If

        Next
        UpdateDataSet(StrSql, objDt)
        btnCell = New FarPoint.Win.Spread.CellType.ButtonCellType
        btnCell.Text = Val(txtInvestment80CAmtTotal.Text)
        frmDeduction.sprDeduction_Sheet1.Cells(frmDeduction.int80CCERow, 2).CellType = btnCell
        grb80CCE.Visible = False


        If Val(strAYLeft) >= 2015 Then

            ' The cap applies to the non-NPS part only. A total of 180000 with 20000 NPS gives
            ' 160000 above the cap, so 170000 is used; a total of 120000 is used as it is.
            If (Val(txtInvestment80CAmtTotal.Text) - dNPS) >= 150000 Then
                frmDeduction.sprDeduction_Sheet1.Cells(frmDeduction.int80CCERow, 3).Text = 150000 + dNPS
            Else
                frmDeduction.sprDeduction_Sheet1.Cells(frmDeduction.int80CCERow, 3).Text = Val(txtInvestment80CAmtTotal.Text)

            End If

            ' This is a string comparison, which orders correctly for years in the same "YYYY-YY"
            ' form. Under the new regime the deductible amount becomes 0.
            If strAY >= "2021-22" And blnNewTaxRegime = True Then
                frmDeduction.sprDeduction_Sheet1.Cells(frmDeduction.int80CCERow, 3).Text = 0

            End If

        Else

            ' Years before 2015 use a cap of 100000 in the same way.
            If (Val(txtInvestment80CAmtTotal.Text) - dNPS) >= 100000 Then
                frmDeduction.sprDeduction_Sheet1.Cells(frmDeduction.int80CCERow, 3).Text = 100000 + dNPS
            Else
                frmDeduction.sprDeduction_Sheet1.Cells(frmDeduction.int80CCERow, 3).Text = Val(txtInvestment80CAmtTotal.Text)
            End If


        End If

        ' Re-sums column 3 of the parent grid so its total includes the updated 80C figure.
        frmDeduction.txtDeductibleAmtTotal.Text = 0
        Dim nRow As Short
        For nRow = 0 To frmDeduction.sprDeduction_Sheet1.NonEmptyRowCount - 1
            frmDeduction.txtDeductibleAmtTotal.Text = Val(frmDeduction.txtDeductibleAmtTotal.Text) + Val(frmDeduction.sprDeduction_Sheet1.Cells(nRow, 3).Value)
        Next

        frmDeduction.sprDeduction.Focus()
        ' Places the cursor on the first empty row of the parent grid.
        frmDeduction.sprDeduction_Sheet1.SetActiveCell(frmDeduction.sprDeduction_Sheet1.NonEmptyRowCount, 0)
        Me.Close()
L0:
        Exit Sub
L1:
        LogError("frmDeduction - TsbSave_Click")
        ReportErrors()
        Resume L0
    End Sub

    ''' <summary>
    ''' Keeps the row 5 total equal to the sum of rows 0 to 4 whenever a cell changes.
    ''' </summary>
    Private Sub sprDeductionSec80IA_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprDeductionSec80IA.Change
        sprDeductionSec80IA_Sheet1.Cells(5, 1).Value = Val(sprDeductionSec80IA_Sheet1.Cells(0, 1).Value) _
                                                    + Val(sprDeductionSec80IA_Sheet1.Cells(1, 1).Value) _
                                                    + Val(sprDeductionSec80IA_Sheet1.Cells(2, 1).Value) _
                                                    + Val(sprDeductionSec80IA_Sheet1.Cells(3, 1).Value) _
                                                    + Val(sprDeductionSec80IA_Sheet1.Cells(4, 1).Value)
    End Sub

#End Region


End Class
