' Keeps the form's derived fields in step with what the user types. Text-box and grid Change
' handlers recompute totals with Val and write them into other boxes or cells, and those writes
' raise further TextChanged events, so totals cascade; the Part B 33 sum, for example, feeds the
' 34/36 totals. Schedule buttons place the shared grbER group box on a tab and set strSchName, and
' intSchRow where needed, before calling ScheduleDetail. Several grids share one context menu, the
' activeSpread field, row-appending Advance handlers and enter/leave resizing. Closing the column
' 0 combo in trustee-style grids splits a "name | PAN" entry and fills address columns from
' AssesseeInfo through FillTrusteeDtls.
Imports System.Data.OleDb
Imports CrystalDecisions.CrystalReports.Engine
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports BriteRex.EVCFlowAPI
Imports System.Web.HttpUtility
Imports Newtonsoft.Json
Imports WindowsApplication1.common
Imports BriteRex.API21
Partial Public Class frmUtilizationOfFund23
    Inherits Form

    ''' <summary>
    ''' Val returns 0 for empty or non-numeric text, so clearing the source box writes "0" into the
    ''' target rather than leaving it blank.
    ''' </summary>
    Private Sub txtA2TotRepayment_TextChanged(sender As Object, e As EventArgs) Handles txtA2TotRepayment.TextChanged
        txtRepaymentOfLoan.Text = Val(txtA2TotRepayment.Text)
    End Sub

    Private Sub txtTotAmtDepositedBack_TextChanged(sender As Object, e As EventArgs) Handles txtTotAmtDepositedBack.TextChanged
        txtAmtAppliedSpecifiedMode.Text = Val(txtTotAmtDepositedBack.Text)
    End Sub

    ''' <summary>
    ''' Adding grbER to TabPage9 moves it off any previous parent, because a WinForms control has
    ''' one parent. strSchName is set before ScheduleDetail is called, the same order every schedule
    ''' button handler here follows.
    ''' </summary>
    Private Sub sprBalanceSheet_ButtonClicked(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprBalanceSheet.ButtonClicked
        TabPage9.Controls.Add(grbER)
        strSchName = "SchBS"
        grbER.Visible = True
        grbER.BringToFront()
        ScheduleDetail()
    End Sub

    Private Sub txtTotClosingBlc_TextChanged(sender As Object, e As EventArgs) Handles txtTotClosingBlc.TextChanged

    End Sub

    ''' <summary>
    ''' Recomputes the schedule total from scratch on each edit. Column 0 tags classify each row and
    ''' column 3 holds its amount. Rows "(CO80G)" 100, "(COOT)" 50 and an untagged 25 give 100, 50
    ''' and 25 in the three local sums, and 175 in txtTotSchJb, which counts every row whatever its
    ''' tag.
    ''' </summary>
    Private Sub sprSchJB_Change(sender As Object, e As ChangeEventArgs) Handles sprSchJB.Change
        txtTotSchJb.Text = 0
        Dim DblSchJB_80G As Double
        Dim DblSchJB_OOT As Double
        Dim dblSum As Double

        ' NonEmptyRowCount bounds the loop, so rows after the last non-empty row are not read.
        For inti As Int16 = 0 To sprSchJB_Sheet1.NonEmptyRowCount - 1
            If sprSchJB_Sheet1.Cells(inti, 0).Value = "(CO80G)" Then
                DblSchJB_80G = DblSchJB_80G + Val(sprSchJB_Sheet1.Cells(inti, 3).Value)
            ElseIf sprSchJB_Sheet1.Cells(inti, 0).Value = "(COOT)" Then
                DblSchJB_OOT = DblSchJB_OOT + Val(sprSchJB_Sheet1.Cells(inti, 3).Value)
            Else
                dblSum = dblSum + Val(sprSchJB_Sheet1.Cells(inti, 3).Value)
            End If
            ' The running total is kept in the box itself and re-parsed on each pass, which is why
            ' it is set to 0 before the loop.
            txtTotSchJb.Text = Val(txtTotSchJb.Text) + Val(sprSchJB_Sheet1.Cells(inti, 3).Value)
        Next
    End Sub

    ''' <summary>
    ''' Calls the Change handler directly with Nothing for both arguments, so that recomputation
    ''' must not depend on sender or e.
    ''' </summary>
    Private Sub sprSchKPartB_ComboCloseUp(sender As Object, e As EditorNotifyEventArgs) Handles sprSchKPartB.ComboCloseUp
        sprSchKPartB_Change(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Any of the three inputs changing recomputes the allowed total. For example, applied 1000,
    ''' not paid 200 and paid 150 give 1000 - 200 + 150 = 950.
    ''' </summary>
    Private Sub txtTotAmtAppDrngYrCapAcc_TextChanged(sender As Object, e As EventArgs) Handles txtTotAmtAppDrngYrCapAcc.TextChanged, txtAmountPaidPY.TextChanged, txtAmountNotPaidPY.TextChanged
        txtTotAmountAllowedApplication.Text = Val(txtTotAmtAppDrngYrCapAcc.Text) - Val(txtAmountNotPaidPY.Text) + Val(txtAmountPaidPY.Text)
    End Sub

    ''' <summary>
    ''' When checked with CorpusFundExempt true, the held income is voluntary contribution plus
    ''' previous-year aggregate, e.g. 500 + 300 = 800. When checked with the flag false, the box is
    ''' left as it was. Unchecking clears both boxes.
    ''' </summary>
    Private Sub chkAuto6_CheckedChanged(sender As Object, e As EventArgs) Handles chkAuto6.CheckedChanged
        If chkAuto6.Checked = True Then
            If Me.CorpusFundExempt = True Then
                txtIncomeHeldUnderTrust.Text = Val(txtVolContribution.Text) + Val(txtPreYrAggrIncome.Text)
            End If
        ElseIf chkAuto6.Checked = False Then
            txtIncomeHeldUnderTrust.Text = ""
            txtAmtAccumulatedAmtTotal.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Only the button in column 6 opens the detail box. The clicked row is stored in intSchRow
    ''' before ScheduleDetail runs, so the detail belongs to that row.
    ''' </summary>
    Private Sub sprAccumulated_ButtonClicked(sender As Object, e As EditorNotifyEventArgs) Handles sprAccumulated.ButtonClicked
        If e.Column = 6 Then
            intSchRow = e.Row
            TabPage1.Controls.Add(grbER)
            strSchName = "SchIDtls"
            grbER.Visible = True
            ScheduleDetail()
        End If
    End Sub

    ''' <summary>
    ''' Same path as the accumulated grid, but with strSchName "SchDDtls".
    ''' </summary>
    Private Sub sprScheduleD_ButtonClicked(sender As Object, e As EditorNotifyEventArgs) Handles sprScheduleD.ButtonClicked
        If e.Column = 6 Then
            intSchRow = e.Row
            TabPage1.Controls.Add(grbER)
            strSchName = "SchDDtls"
            grbER.Visible = True
            ScheduleDetail()
        End If
    End Sub

    ''' <summary>
    ''' Row 7 of column 1 holds the sum of rows 1 to 6, and that total is copied into two text
    ''' boxes. Rows holding 10, 20, 0, 0, 5 and 0 give 35 in both. Row 1 is the value fed from
    ''' txtAccumulate15.
    ''' </summary>
    Private Sub spr115BBI_Change(sender As Object, e As ChangeEventArgs) Handles spr115BBI.Change
        spr115BBI_Sheet1.Cells(7, 1).Value = Val(spr115BBI_Sheet1.Cells(1, 1).Value) + Val(spr115BBI_Sheet1.Cells(2, 1).Value) + Val(spr115BBI_Sheet1.Cells(3, 1).Value) + Val(spr115BBI_Sheet1.Cells(4, 1).Value) + Val(spr115BBI_Sheet1.Cells(5, 1).Value) + Val(spr115BBI_Sheet1.Cells(6, 1).Value)

        txtIncomeChargeable11B.Text = Val(spr115BBI_Sheet1.Cells(7, 1).Value)
        txtPartB34i.Text = Val(spr115BBI_Sheet1.Cells(7, 1).Value)

    End Sub

    ''' <summary>
    ''' Feeds row 1 of the special-rate grid, one of the six rows summed into row 7.
    ''' </summary>
    Private Sub txtAccumulate15_TextChanged(sender As Object, e As EventArgs) Handles txtAccumulate15.TextChanged
        spr115BBI_Sheet1.Cells(1, 1).Value = Val(txtAccumulate15.Text)
    End Sub

    ''' <summary>
    ''' Sums the nine items into txttotalPartB33x. That box is one of the inputs watched by the
    ''' 34/36 handler below, so this change carries on into txtSumPartB36.
    ''' </summary>
    Private Sub txtPartB33i_TextChanged(sender As Object, e As EventArgs) Handles txtPartB33i.TextChanged, txtPartB33ii.TextChanged, txtPartB33iii.TextChanged, txtPartB33iv.TextChanged, txtPartB33v.TextChanged, txtPartB33vi.TextChanged, txtPartB33vii.TextChanged, txtPartB33viii.TextChanged, txtPartB33ix.TextChanged
        txttotalPartB33x.Text = Val(txtPartB33i.Text) + Val(txtPartB33ii.Text) + Val(txtPartB33iii.Text) + Val(txtPartB33iv.Text) + Val(txtPartB33v.Text) + Val(txtPartB33vi.Text) + Val(txtPartB33vii.Text) + Val(txtPartB33viii.Text) + Val(txtPartB33ix.Text)
        txtPartB34i.Text = spr115BBI_Sheet1.Cells(7, 1).Value   'total of income chargeable at special rates
    End Sub
    ''' <summary>
    ''' This handler also watches its own output, txtSumPartB36, so writing that box re-enters it
    ''' once. The second pass computes the same value, and WinForms raises TextChanged only when the
    ''' text actually changes, so the chain stops there. Example: 31 = 1000, 32 = 200, 33x = 50,
    ''' 34vi = 30 and 35 = 20 give 1000 - 200 + 50 + 30 + 20 = 900.
    ''' </summary>
    Private Sub txtPartB34i_TextChanged(sender As Object, e As EventArgs) Handles txtPartB34i.TextChanged, txtPartB34v.TextChanged, txtPartB34iv.TextChanged, txtSumPartB36.TextChanged, txtPartB34iii.TextChanged, txtPartB34ii.TextChanged, txtPartB32.TextChanged, txtPartB35.TextChanged, txtPartB31.TextChanged, txttotalPartB33x.TextChanged
        txttotalPartB34vi.Text = Val(txtPartB34i.Text) + Val(txtPartB34ii.Text) + Val(txtPartB34iii.Text) + Val(txtPartB34iv.Text) + Val(txtPartB34v.Text)
        txtSumPartB36.Text = Val(txtPartB31.Text) - Val(txtPartB32.Text) + Val(txttotalPartB33x.Text) + Val(txttotalPartB34vi.Text) + Val(txtPartB35.Text)
    End Sub

    ''' <summary>
    ''' SelectedIndex is zero-based, so 9 selects the tenth tab page of PartB3.
    ''' </summary>
    Private Sub btn115BBI1_Click(sender As Object, e As EventArgs) Handles btn115BBI1.Click
        PartB3.SelectedIndex = 9
    End Sub

    Private Sub btn115BBI_Click(sender As Object, e As EventArgs) Handles btn115BBI.Click
        PartB3.SelectedIndex = 9
    End Sub

    ''' <summary>
    ''' Recomputes the derived rows in dependency order. Rows 2 and 6 are computed before row 8 uses
    ''' them, and row 12 before row 14, so each result uses values from the same pass. Example: 1000
    ''' - 100 = 900 in row 2; 50 + 30 + 20 = 100 in row 6; with row 7 at 10, row 8 is 900 - 100 - 10
    ''' = 790.
    ''' </summary>
    Private Sub spr115TD_Change(sender As Object, e As ChangeEventArgs) Handles spr115TD.Change
        spr115TD_Sheet1.Cells(2, 1).Value = Val(spr115TD_Sheet1.Cells(0, 1).Value) - Val(spr115TD_Sheet1.Cells(1, 1).Value)
        spr115TD_Sheet1.Cells(6, 1).Value = Val(spr115TD_Sheet1.Cells(3, 1).Value) + Val(spr115TD_Sheet1.Cells(4, 1).Value) + Val(spr115TD_Sheet1.Cells(5, 1).Value)
        spr115TD_Sheet1.Cells(8, 1).Value = Val(spr115TD_Sheet1.Cells(2, 1).Value) - Val(spr115TD_Sheet1.Cells(6, 1).Value) - Val(spr115TD_Sheet1.Cells(7, 1).Value)
        spr115TD_Sheet1.Cells(12, 1).Value = Val(spr115TD_Sheet1.Cells(9, 1).Value) + Val(spr115TD_Sheet1.Cells(10, 1).Value)
        spr115TD_Sheet1.Cells(14, 1).Value = Val(spr115TD_Sheet1.Cells(12, 1).Value) - Val(spr115TD_Sheet1.Cells(13, 1).Value)
    End Sub

    Private Sub SchVC_Click(sender As Object, e As EventArgs) Handles SchVC.Click
        PartB3.SelectedIndex = 5
    End Sub

    Private Sub SchVC1_Click(sender As Object, e As EventArgs) Handles SchVC1.Click
        PartB3.SelectedIndex = 5
    End Sub

    Private Sub SchET_Click(sender As Object, e As EventArgs) Handles SchET.Click
        PartB3.SelectedIndex = 7
    End Sub

    Private Sub SchVC2_Click(sender As Object, e As EventArgs) Handles SchVC2.Click
        PartB3.SelectedIndex = 5
    End Sub

    ''' <summary>
    ''' Only the cell in row 13, column 2 feeds the claimed income box; edits to other cells change
    ''' nothing else.
    ''' </summary>
    Private Sub sprET_Change(sender As Object, e As ChangeEventArgs) Handles sprET.Change
        txtIncomeClaimed.Text = Val(sprET_Sheet1.Cells(13, 2).Value)
    End Sub

    ''' <summary>
    ''' Row 5 totals rows 0 and 1 separately for columns 1 to 3, and those totals are copied into
    ''' balance-sheet rows 2 to 4 of column 6. Example: column 1 values 100 and 50 put 150 into
    ''' balance-sheet cell (2, 6).
    ''' </summary>
    Private Sub SprScheduleR_Change(sender As Object, e As ChangeEventArgs) Handles SprScheduleR.Change
        SprScheduleR_Sheet1.Cells(5, 1).Value = Val(SprScheduleR_Sheet1.Cells(0, 1).Value) + Val(SprScheduleR_Sheet1.Cells(1, 1).Value)
        SprScheduleR_Sheet1.Cells(5, 2).Value = Val(SprScheduleR_Sheet1.Cells(0, 2).Value) + Val(SprScheduleR_Sheet1.Cells(1, 2).Value)
        SprScheduleR_Sheet1.Cells(5, 3).Value = Val(SprScheduleR_Sheet1.Cells(0, 3).Value) + Val(SprScheduleR_Sheet1.Cells(1, 3).Value)

        sprBalanceSheet_Sheet1.Cells(2, 6).Value = SprScheduleR_Sheet1.Cells(5, 1).Value
        sprBalanceSheet_Sheet1.Cells(3, 6).Value = SprScheduleR_Sheet1.Cells(5, 2).Value
        sprBalanceSheet_Sheet1.Cells(4, 6).Value = SprScheduleR_Sheet1.Cells(5, 3).Value
    End Sub

    ''' <summary>
    ''' Appends a row whenever the grid reports a forward advance, so entry can continue past the
    ''' current last row; backward advances leave the row count unchanged.
    ''' </summary>
    Private Sub SprScheduleR_Advance(sender As Object, e As AdvanceEventArgs) Handles SprScheduleR.Advance
        If e.AdvanceNext Then
            SprScheduleR_Sheet1.RowCount += 1
        End If
    End Sub

    ''' <summary>
    ''' Adds each non-empty row's column 3 amount onto the current value of txtTotSchJb.
    ''' </summary>
    Private Sub sprSchJB_Sheet1_TextChanged(sender As Object, e As EventArgs) Handles sprSchJB.TextChanged
        For inti As Int16 = 0 To sprSchJB_Sheet1.NonEmptyRowCount - 1
            txtTotSchJb.Text = Val(txtTotSchJb.Text) + Val(sprSchJB_Sheet1.Cells(inti, 3).Value)
        Next
    End Sub

    ''' <summary>
    ''' Reads the cell's Text rather than its Value, so the copied total is whatever the cell
    ''' currently displays, parsed by Val.
    ''' </summary>
    Private Sub btn115B1_Click(sender As Object, e As EventArgs) Handles btn115B1.Click
        PartB3.SelectedIndex = 2
        txtIncomeChargeable11B.Text = Val(spr115BBI_Sheet1.Cells(7, 1).Text)
    End Sub

    Private Sub btnET1_Click(sender As Object, e As EventArgs) Handles btnET1.Click
        PartB3.SelectedIndex = 2
    End Sub

    ''' <summary>
    ''' Same row-appending rule as the other growable grids, applied to the Point A grid.
    ''' </summary>
    Private Sub sprSchK_PointA_Advance(sender As Object, e As AdvanceEventArgs) Handles sprSchK_PointA.Advance
        If e.AdvanceNext = True Then
            sprSchK_PointA_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprSchK_PointB_Advance(sender As Object, e As AdvanceEventArgs) Handles sprSchK_PointB.Advance
        If e.AdvanceNext = True Then
            sprSchK_PointB_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprSchK_PointC_Advance(sender As Object, e As AdvanceEventArgs) Handles sprSchK_PointC.Advance
        If e.AdvanceNext = True Then
            sprSchK_PointC_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprSchK_PointD_Advance(sender As Object, e As AdvanceEventArgs) Handles sprSchK_PointD.Advance
        If e.AdvanceNext = True Then
            sprSchK_PointD_Sheet1.RowCount += 1
        End If

    End Sub

    ''' <summary>
    ''' Each Enter/Leave pair enlarges the grid while it has focus and shrinks it again when focus
    ''' leaves.
    ''' </summary>
    Private Sub sprSchK_PointA_Enter(sender As Object, e As EventArgs) Handles sprSchK_PointA.Enter
        MaximiseSpread(sprSchK_PointA)
    End Sub

    Private Sub sprSchK_PointA_Leave(sender As Object, e As EventArgs) Handles sprSchK_PointA.Leave
        MinimisedSprad(sprSchK_PointA)
    End Sub

    Private Sub sprSchK_PointB_Enter(sender As Object, e As EventArgs) Handles sprSchK_PointB.Enter
        MaximiseSpread(sprSchK_PointB)
    End Sub

    Private Sub sprSchK_PointB_Leave(sender As Object, e As EventArgs) Handles sprSchK_PointB.Leave
        MinimisedSprad(sprSchK_PointB)
    End Sub

    Private Sub sprSchK_PointC_Enter(sender As Object, e As EventArgs) Handles sprSchK_PointC.Enter
        MaximiseSpread(sprSchK_PointC)
    End Sub

    Private Sub sprSchK_PointC_Leave(sender As Object, e As EventArgs) Handles sprSchK_PointC.Leave
        MinimisedSprad(sprSchK_PointC)
    End Sub

    Private Sub sprSchLNamePY_Enter(sender As Object, e As EventArgs) Handles sprSchLNamePY.Enter
        MaximiseSpread(sprSchLNamePY)
    End Sub
    Private Sub sprSchLNamePY_Leave(sender As Object, e As EventArgs) Handles sprSchLNamePY.Leave
        MinimisedSprad(sprSchLNamePY)
    End Sub

    Private Sub sprSchK_PointD_Enter(sender As Object, e As EventArgs) Handles sprSchK_PointD.Enter
        MaximiseSpread(sprSchK_PointD)
    End Sub
    Private Sub sprSchK_PointD_Leave(sender As Object, e As EventArgs) Handles sprSchK_PointD.Leave
        MinimisedSprad(sprSchK_PointD)
    End Sub

    ''' <summary>
    ''' A right click shows the shared ContextMenuStrip1 at the click point inside this grid, and
    ''' any other button hides it. Either way, activeSpread is set to this grid; every MouseDown
    ''' handler here shares that field.
    ''' </summary>
    Private Sub sprSchK_PointA_MouseDown(sender As Object, e As MouseEventArgs) Handles sprSchK_PointA.MouseDown
        If Control.MouseButtons = MouseButtons.Right Then
            ContextMenuStrip1.Show(sprSchK_PointA, e.X, e.Y)
        Else
            ContextMenuStrip1.Visible = False
        End If
        activeSpread = sprSchK_PointA
    End Sub

    Private Sub sprSchK_PointB_MouseDown(sender As Object, e As MouseEventArgs) Handles sprSchK_PointB.MouseDown
        If Control.MouseButtons = MouseButtons.Right Then
            ContextMenuStrip1.Show(sprSchK_PointB, e.X, e.Y)
        Else
            ContextMenuStrip1.Visible = False
        End If
        activeSpread = sprSchK_PointB
    End Sub

    Private Sub sprSchK_PointC_MouseDown(sender As Object, e As MouseEventArgs) Handles sprSchK_PointC.MouseDown
        If Control.MouseButtons = MouseButtons.Right Then
            ContextMenuStrip1.Show(sprSchK_PointC, e.X, e.Y)
        Else
            ContextMenuStrip1.Visible = False
        End If
        activeSpread = sprSchK_PointC
    End Sub

    Private Sub sprSchK_PointD_MouseDown(sender As Object, e As MouseEventArgs) Handles sprSchK_PointD.MouseDown
        If Control.MouseButtons = MouseButtons.Right Then
            ContextMenuStrip1.Show(sprSchK_PointD, e.X, e.Y)
        Else
            ContextMenuStrip1.Visible = False
        End If
        activeSpread = sprSchK_PointD
    End Sub

    Private Sub sprSchLNamePY_MouseDown(sender As Object, e As MouseEventArgs) Handles sprSchLNamePY.MouseDown
        If Control.MouseButtons = MouseButtons.Right Then
            ContextMenuStrip1.Show(sprSchLNamePY, e.X, e.Y)
        Else
            ContextMenuStrip1.Visible = False
        End If
        activeSpread = sprSchLNamePY
    End Sub

    ''' <summary>
    ''' Loads trustee details for strPrevAY, then reports success naming that same year.
    ''' </summary>
    Private Sub btnCopyTrusteeDtls_Click_1(sender As Object, e As EventArgs) Handles btnCopyTrusteeDtls.Click
        LoadTrusteeDtls(strPrevAY)
        ShowMessage("Data Copied Successfully from AY " & strPrevAY)
    End Sub

    ''' <summary>
    ''' After a pick in column 0, a non-empty entry fills the row from AssesseeInfo and moves the
    ''' cursor to column 1. An empty entry exits with nothing filled. Closing a combo in any other
    ''' column sends a Tab keystroke to move to the next cell.
    ''' </summary>
    Private Sub sprSchK_PointA_ComboCloseUp(sender As Object, e As EditorNotifyEventArgs) Handles sprSchK_PointA.ComboCloseUp
        Select Case e.Column
            Case 0
                If sprSchK_PointA_Sheet1.Cells(e.Row, 0).Text = "" Then Exit Sub
                FillTrusteeDtls(e.Row, sprSchK_PointA_Sheet1, "sprSchK_PointA")
                sprSchK_PointA_Sheet1.ActiveColumnIndex = 1
            Case Else
                SendKeys.Send("{Tab}")
        End Select
    End Sub

    ''' <summary>
    ''' Only sends Tab; unlike the A, C and D grids, this grid does no lookup on close.
    ''' </summary>
    Private Sub sprSchK_PointB_ComboCloseUp(sender As Object, e As EditorNotifyEventArgs) Handles sprSchK_PointB.ComboCloseUp
        SendKeys.Send("{Tab}")
    End Sub

    Private Sub sprSchK_Pointc_ComboCloseUp(sender As Object, e As EditorNotifyEventArgs) Handles sprSchK_PointC.ComboCloseUp
        Select Case e.Column
            Case 0
                If sprSchK_PointC_Sheet1.Cells(e.Row, 0).Text = "" Then Exit Sub
                FillTrusteeDtls(e.Row, sprSchK_PointC_Sheet1, "sprSchK_PointC")
                sprSchK_PointC_Sheet1.ActiveColumnIndex = 1
            Case Else
                SendKeys.Send("{Tab}")
        End Select
    End Sub

    Private Sub sprSchK_PointD_ComboCloseUp(sender As Object, e As EditorNotifyEventArgs) Handles sprSchK_PointD.ComboCloseUp
        Select Case e.Column
            Case 0
                If sprSchK_PointD_Sheet1.Cells(e.Row, 0).Text = "" Then Exit Sub
                FillTrusteeDtls(e.Row, sprSchK_PointD_Sheet1, "sprSchK_PointD")
                sprSchK_PointD_Sheet1.ActiveColumnIndex = 1
            Case Else
                SendKeys.Send("{Tab}")
        End Select
    End Sub

    ''' <summary>
    ''' Acts only on entries containing "|", such as "Name | PAN". The trimmed text before the first
    ''' bar is the name and the text after it is the PAN used to query AssesseeInfo; backslashes and
    ''' single quotes are doubled before the PAN is placed in the SQL text. Only the first matching
    ''' row is used. If no row matches, the cell keeps its combined text. The "sprSchK_PointA"
    ''' layout packs the address into columns 1 to 4 and puts the PAN, Aadhar number, status and a
    ''' fixed "INDIA-91" into columns 6 to 9. Every other sheet name gets the wider layout in
    ''' columns 3 to 10.
    ''' </summary>
    Private Sub FillTrusteeDtls(ByVal intRow As Integer, ByRef sprSheet As SheetView, ByVal StrsheetName As String)
        If sprSheet.Cells(intRow, 0).Text.Contains("|") = True Then
            Dim strName As String = Trim(Split(sprSheet.Cells(intRow, 0).Text, "|")(0))
            Dim strPan As String = Trim(Split(sprSheet.Cells(intRow, 0).Text, "|")(1))
            StrSql = "SELECT PAFlat,PAPremises,PARoad,PAArea,PATown,PADistrict,PAState,PAPin,AadharNo,Status FROM AssesseeInfo WHERE PAN='" & strPan.Replace("\", "\\").Replace("'", "''") & "'"
            Dim dtblAssesseeInfo As DataTable = GetTable(StrSql)
            If dtblAssesseeInfo.Rows.Count > 0 Then
                If StrsheetName = "sprSchK_PointA" Then
                    sprSheet.Cells(intRow, 0).Text = strName
                    ' The first address line joins flat, premises, road and area; Trim on the
                    ' middle part removes edge spaces when premises or road is empty.
                    sprSheet.Cells(intRow, 1).Text = Trim(dtblAssesseeInfo.Rows(0)("PAFlat").ToString()) & Trim(dtblAssesseeInfo.Rows(0)("PAPremises").ToString() & " " & dtblAssesseeInfo.Rows(0)("PARoad").ToString()) & " " & Trim(dtblAssesseeInfo.Rows(0)("PAArea").ToString())
                    sprSheet.Cells(intRow, 2).Text = Trim(dtblAssesseeInfo.Rows(0)("PATown").ToString() & " " & dtblAssesseeInfo.Rows(0)("PADistrict").ToString())
                    sprSheet.Cells(intRow, 3).Text = dtblAssesseeInfo.Rows(0)("PAState").ToString()
                    sprSheet.Cells(intRow, 4).Text = dtblAssesseeInfo.Rows(0)("PAPin").ToString()
                    sprSheet.Cells(intRow, 6).Text = strPan
                    sprSheet.Cells(intRow, 7).Text = dtblAssesseeInfo.Rows(0)("AadharNo").ToString()
                    sprSheet.Cells(intRow, 8).Text = dtblAssesseeInfo.Rows(0)("Status").ToString()
                    sprSheet.Cells(intRow, 9).Text = "INDIA-91"
                Else
                    sprSheet.Cells(intRow, 0).Text = strName
                    sprSheet.Cells(intRow, 3).Text = Trim(dtblAssesseeInfo.Rows(0)("PAFlat").ToString())               'Flat No
                    sprSheet.Cells(intRow, 4).Text = Trim(dtblAssesseeInfo.Rows(0)("PAPremises").ToString() & " " & dtblAssesseeInfo.Rows(0)("PARoad").ToString())
                    sprSheet.Cells(intRow, 5).Text = Trim(dtblAssesseeInfo.Rows(0)("PAArea").ToString())
                    sprSheet.Cells(intRow, 6).Text = Trim(dtblAssesseeInfo.Rows(0)("PATown").ToString() & " " & dtblAssesseeInfo.Rows(0)("PADistrict").ToString())
                    sprSheet.Cells(intRow, 7).Text = dtblAssesseeInfo.Rows(0)("PAState").ToString()
                    sprSheet.Cells(intRow, 8).Text = dtblAssesseeInfo.Rows(0)("PAPin").ToString()
                    sprSheet.Cells(intRow, 9).Text = strPan
                    sprSheet.Cells(intRow, 10).Text = dtblAssesseeInfo.Rows(0)("AadharNo").ToString()
                End If
            End If
            ' The table is disposed whether or not a row was found.
            dtblAssesseeInfo.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Part B3's panel is enabled only when the combo text is exactly "Yes"; any other text,
    ''' including an empty selection, disables it.
    ''' </summary>
    Private Sub cbo22provisionFlag_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbo22provisionFlag.SelectedIndexChanged
        If cbo22provisionFlag.Text = "Yes" Then
            pnlPartB3.Enabled = True
        Else
            pnlPartB3.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Same shared context-menu and activeSpread handling as the Schedule K grids, applied to
    ''' Schedule D.
    ''' </summary>
    Private Sub sprScheduleD_MouseDown(sender As Object, e As MouseEventArgs) Handles sprScheduleD.MouseDown
        If Control.MouseButtons = MouseButtons.Right Then
            ContextMenuStrip1.Show(sprScheduleD, e.X, e.Y)
        Else
            ContextMenuStrip1.Visible = False
        End If
        activeSpread = sprScheduleD
    End Sub

    ''' <summary>
    ''' The sheet name passed here is not "sprSchK_PointA", so FillTrusteeDtls uses the wider
    ''' address layout from column 3 onward.
    ''' </summary>
    Private Sub sprSchLNamePY_ComboCloseUp(sender As Object, e As EditorNotifyEventArgs) Handles sprSchLNamePY.ComboCloseUp
        Select Case e.Column
            Case 0
                If sprSchLNamePY_Sheet1.Cells(e.Row, 0).Text = "" Then Exit Sub
                FillTrusteeDtls(e.Row, sprSchLNamePY_Sheet1, "sprSchLNamePY")
                sprSchLNamePY_Sheet1.ActiveColumnIndex = 1
            Case Else
                SendKeys.Send("{Tab}")
        End Select
    End Sub

    Private Sub sprSchLNamePY_Advance(sender As Object, e As AdvanceEventArgs) Handles sprSchLNamePY.Advance
        If e.AdvanceNext = True Then
            sprSchLNamePY_Sheet1.RowCount += 1
        End If
    End Sub

    ''' <summary>
    ''' Same right-click handling as the other MouseDown handler for this grid, leaving
    ''' sprSchLNamePY in activeSpread.
    ''' </summary>
    Private Sub sprSchLNamePY_MouseDown_1(sender As Object, e As MouseEventArgs) Handles sprSchLNamePY.MouseDown
        If Control.MouseButtons = MouseButtons.Right Then
            ContextMenuStrip1.Show(sprSchLNamePY, e.X, e.Y)
        Else
            ContextMenuStrip1.Visible = False
        End If
        activeSpread = sprSchLNamePY
    End Sub

    ''' <summary>
    ''' Index 2 is the same page the 115B and ET buttons select.
    ''' </summary>
    Private Sub btnVC1_Click(sender As Object, e As EventArgs) Handles btnVC1.Click
        PartB3.SelectedIndex = 2
    End Sub

    ''' <summary>
    ''' Grows Schedule D one row per forward advance, as the other entry grids do.
    ''' </summary>
    Private Sub sprScheduleD_Advance(sender As Object, e As AdvanceEventArgs) Handles sprScheduleD.Advance
        If e.AdvanceNext = True Then
            sprScheduleD_Sheet1.RowCount += 1
        End If
    End Sub

    ''' <summary>
    ''' Moves focus one cell on after any combo closes in the detail grid, with no lookup.
    ''' </summary>
    Private Sub sprERDetails_ComboCloseUp(sender As Object, e As EditorNotifyEventArgs) Handles sprERDetails.ComboCloseUp
        SendKeys.Send("{Tab}")
    End Sub

End Class
