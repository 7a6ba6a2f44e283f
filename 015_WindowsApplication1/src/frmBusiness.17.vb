' Drives the business-income screen. Enter and Delete keys are routed in three spread grids, and
' the grid clicked last is remembered so that printing and row deletion act on it. Buttons move
' between the income-head screens: each one sets blnCntrl and runs TsbNext_Click before it shows
' the target form and hides this one. ReportAddIncomeFromAOPBOI reads one BookAccountDetails row
' and appends AOP/BOI lines to the clsSTIncome statement. BPSetOff fills the set-off grid by
' taking a business loss first against speculation profit and then against specified profit.
Partial Public Class frmBusiness
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

#Region "Add Income From AOP / BOI"
    Private lstProfessionList As New ArrayList
    Private lstNoDeemedSec As New ArrayList
    ''' <summary>
    ''' Adds the AOP/BOI lines to the statement of income for business serial BussSrNo of the
    ''' current assessee (intAssesseeNo) and assessment year (strAY). Only the first matching row is
    ''' read, and if no row matches nothing is added. Both database branches build the same query
    ''' text, fetch it through Connect.GetTable and emit identical rows, so a change to one branch
    ''' has to be copied to the other.
    ''' </summary>
    Private Sub ReportAddIncomeFromAOPBOI(ByRef dtReport As DataTable, ByVal BussSrNo As String)
        If blnIsMySql = False Then
            StrSql = "SELECT * FROM BookAccountDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND BussSrNo = " & BussSrNo.ToString
            Dim ds As New SqlClient.SqlCommand(StrSql, cnTPIT)
            Dim DT As DataTable = Connect.GetTable(StrSql)
            If DT.Rows.Count > 0 Then
                Dim DA As DataRow = DT.Rows(0)
                ' Each component is printed only when it is nonzero. The sixth AddRow argument is
                ' either clsSTIncome.Line or blank, depending on which later components are
                ' present. DBNull commission counts as zero, and a DBNull profit-share flag counts
                ' as off.
                If DA.Item("AOPSalary") <> 0 Then
                    If IIf(IsDBNull(DA.Item("AOPSalary")), 0, DA.Item("AOPSalary")) = 0 And IIf(IsDBNull(DA.Item("AOPCommission")), 0, DA.Item("AOPCommission")) = 0 And IIf(IsDBNull(DA.Item("AOPProfitSharFlag")), False, DA.Item("AOPProfitSharFlag")) = False Then
                        clsSTIncome.AddRow("   Remuneration", "", DA.Item("AOPSalary"), "", "", clsSTIncome.Line, "", "")
                    Else
                        clsSTIncome.AddRow("   Remuneration", "", DA.Item("AOPSalary"), "", "", "", "", "")
                    End If
                End If
                ' Interest gets clsSTIncome.Line only when commission is zero and the profit-share
                ' flag is off, because in that case no further component follows before the total.
                If DA.Item("AOPInterest") <> 0 Then
                    If IIf(IsDBNull(DA.Item("AOPCommission")), 0, DA.Item("AOPCommission")) = 0 And IIf(IsDBNull(DA.Item("AOPProfitSharFlag")), False, DA.Item("AOPProfitSharFlag")) = False Then
                        clsSTIncome.AddRow("   Interest", "", DA.Item("AOPInterest"), "", "", clsSTIncome.Line, "", "")
                    Else
                        clsSTIncome.AddRow("   Interest", "", DA.Item("AOPInterest"), "", "", "", "", "")
                    End If
                End If
                ' Commission is blank in the sixth column only when a Profit Share line will
                ' follow it.
                If DA.Item("AOPCommission") <> 0 Then
                    If IIf(IsDBNull(DA.Item("AOPProfitSharFlag")), False, DA.Item("AOPProfitSharFlag")) = False Then
                        clsSTIncome.AddRow("   Commission", "", DA.Item("AOPCommission"), "", "", clsSTIncome.Line, "", "")
                    Else
                        clsSTIncome.AddRow("   Commission", "", DA.Item("AOPCommission"), "", "", "", "", "")
                    End If
                End If
                ' With the flag set, Profit Share is listed as a component and the total follows
                ' it, and both carry clsSTIncome.Line. With the flag off, the total is printed on
                ' its own and the share becomes a trailing note. For example, a share of 5000
                ' gives the note "**Profit Share from AOP/BOI Rs.5000 exempt".
                If IIf(IsDBNull(DA.Item("AOPProfitSharFlag")), False, DA.Item("AOPProfitSharFlag")) Then
                    clsSTIncome.AddRow("   Profit Share", "", DA.Item("AOPProfitShare"), "", "", clsSTIncome.Line, "", "")
                    clsSTIncome.AddRow("   Income from AOP / BOI", "", DA.Item("AOPTotalIncome"), "", "", clsSTIncome.Line, "", "")
                Else
                    clsSTIncome.AddRow("   Income from AOP / BOI", "", DA.Item("AOPTotalIncome"), "", "", clsSTIncome.Line, "", "")
                    clsSTIncome.AddRow("   **Profit Share from AOP/BOI Rs." & DA.Item("AOPProfitShare").ToString & " exempt", "", "", "", "", "", "", "")
                End If
            End If

        Else
            ' Same query and row layout as the branch above, taken when blnIsMySql is true.
            StrSql = "SELECT * FROM BookAccountDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND BussSrNo = " & BussSrNo.ToString
            Dim ds As New MySql.Data.MySqlClient.MySqlCommand(StrSql, cnTPITMysql)
            Dim DT As DataTable = Connect.GetTable(StrSql)
            If DT.Rows.Count > 0 Then
                Dim DA As DataRow = DT.Rows(0)
                If DA.Item("AOPSalary") <> 0 Then
                    If IIf(IsDBNull(DA.Item("AOPSalary")), 0, DA.Item("AOPSalary")) = 0 And IIf(IsDBNull(DA.Item("AOPCommission")), 0, DA.Item("AOPCommission")) = 0 And IIf(IsDBNull(DA.Item("AOPProfitSharFlag")), False, DA.Item("AOPProfitSharFlag")) = False Then
                        clsSTIncome.AddRow("   Remuneration", "", DA.Item("AOPSalary"), "", "", clsSTIncome.Line, "", "")
                    Else
                        clsSTIncome.AddRow("   Remuneration", "", DA.Item("AOPSalary"), "", "", "", "", "")
                    End If
                End If
                If DA.Item("AOPInterest") <> 0 Then
                    If IIf(IsDBNull(DA.Item("AOPCommission")), 0, DA.Item("AOPCommission")) = 0 And IIf(IsDBNull(DA.Item("AOPProfitSharFlag")), False, DA.Item("AOPProfitSharFlag")) = False Then
                        clsSTIncome.AddRow("   Interest", "", DA.Item("AOPInterest"), "", "", clsSTIncome.Line, "", "")
                    Else
                        clsSTIncome.AddRow("   Interest", "", DA.Item("AOPInterest"), "", "", "", "", "")
                    End If
                End If
                If DA.Item("AOPCommission") <> 0 Then
                    If IIf(IsDBNull(DA.Item("AOPProfitSharFlag")), False, DA.Item("AOPProfitSharFlag")) = False Then
                        clsSTIncome.AddRow("   Commission", "", DA.Item("AOPCommission"), "", "", clsSTIncome.Line, "", "")
                    Else
                        clsSTIncome.AddRow("   Commission", "", DA.Item("AOPCommission"), "", "", "", "", "")
                    End If
                End If
                If IIf(IsDBNull(DA.Item("AOPProfitSharFlag")), False, DA.Item("AOPProfitSharFlag")) Then
                    clsSTIncome.AddRow("   Profit Share", "", DA.Item("AOPProfitShare"), "", "", clsSTIncome.Line, "", "")
                    clsSTIncome.AddRow("   Income from AOP / BOI", "", DA.Item("AOPTotalIncome"), "", "", clsSTIncome.Line, "", "")
                Else
                    clsSTIncome.AddRow("   Income from AOP / BOI", "", DA.Item("AOPTotalIncome"), "", "", clsSTIncome.Line, "", "")
                    clsSTIncome.AddRow("   **Profit Share from AOP/BOI Rs." & DA.Item("AOPProfitShare").ToString & " exempt", "", "", "", "", "", "", "")
                End If
            End If
        End If
    End Sub
#End Region
    ''' <summary>
    ''' strOpenSOIWordPDF is converted with CBool, so it must hold text such as "True" or "False" or
    ''' the conversion throws. When it is true, frmTaxDetail's statement handler produces the
    ''' report, but only if dtIncomeHead has rows; the form is shown, used, then closed and disposed
    ''' in that order. When it is false, the report table is built here and then previewed.
    ''' </summary>
    Private Sub TsbComputation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TsbComputation.Click
        If CBool(strOpenSOIWordPDF) Then
            If dtIncomeHead.Rows.Count > 0 Then
                frmTaxDetail.Show()
                frmTaxDetail.BringToFront()
                frmTaxDetail.btnStatementOfIncome_Click(Nothing, Nothing)
                frmTaxDetail.Close()
                frmTaxDetail.Dispose()
            End If
        Else
            StatementOfIncomeReportTable()
            clsSTIncome.PreveiwStatementOfIncome(clsSTIncome.PreviewStatement.PreviewStatementOfIncome)
        End If
    End Sub

    ''' <summary>
    ''' Each grid's MouseDown stores that grid in activeSpread, so printing and the Delete key
    ''' follow the grid clicked last.
    ''' </summary>
    Private Sub sprBusiness_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprBusiness.MouseDown
        activeSpread = sprBusiness
    End Sub
    Private Sub sprFirmSalInt_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprFirmSalInt.MouseDown
        activeSpread = sprFirmSalInt
    End Sub
    Private Sub sprPartnersDetails_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprPartnersDetails.MouseDown
        activeSpread = sprPartnersDetails
    End Sub

    ''' <summary>
    ''' Enter in the business grid: columns 0, 4, 6 and 7 move on with Tab. Columns 1 to 3 send F4
    ''' unless the cell is locked, in which case the next column is activated directly. Column 5
    ''' runs BusinessSpreadChange for the active cell. Any other column gets no special handling.
    ''' </summary>
    Private Sub sprBusiness_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles sprBusiness.KeyDown
        If e.KeyCode = Keys.Enter Then
            Select Case sprBusiness_Sheet1.ActiveColumnIndex
                Case 0, 4, 6, 7 : SendKeys.Send("{Tab}")
                Case 1, 2, 3
                    If sprBusiness_Sheet1.ActiveCell.Locked = True Then
                        sprBusiness_Sheet1.SetActiveCell(sprBusiness_Sheet1.ActiveRowIndex, sprBusiness_Sheet1.ActiveColumnIndex + 1)
                    Else : SendKeys.Send("{F4}")
                    End If
                Case 5
                    BusinessSpreadChange(sprBusiness_Sheet1.ActiveRowIndex, sprBusiness_Sheet1.ActiveColumnIndex)
            End Select
        End If
    End Sub
    ''' <summary>
    ''' Delete removes rows from activeSpread, which is the grid clicked last and may not be this
    ''' one. Enter tabs forward in every column except 6, where the empty Case stops it.
    ''' </summary>
    Private Sub sprFirmSalInt_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles sprFirmSalInt.KeyDown
        If e.KeyValue = Keys.Delete Then DeleteRows(activeSpread)
        If e.KeyCode = Keys.Enter Then
            Select Case sprFirmSalInt_Sheet1.ActiveColumnIndex
                Case 6
                Case Else
                    SendKeys.Send("{Tab}")
            End Select
        End If
    End Sub
    ''' <summary>
    ''' Delete acts on activeSpread as in the other grids. Enter sends F4 in columns 0, 10 and 12
    ''' and tabs forward everywhere else.
    ''' </summary>
    Private Sub sprPartnersDetails_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles sprPartnersDetails.KeyDown
        If e.KeyValue = Keys.Delete Then DeleteRows(activeSpread)
        If e.KeyCode = Keys.Enter Then
            Select Case sprPartnersDetails_Sheet1.ActiveColumnIndex
                Case 0, 10, 12 : SendKeys.Send("{F4}")
                Case Else : SendKeys.Send("{Tab}")
            End Select
        End If
    End Sub
    ''' <summary>
    ''' Both menu items print whichever grid was clicked last, under the same title.
    ''' </summary>
    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click
        PrintSpr(activeSpread, "", "TaxPro IT")
    End Sub
    Private Sub ToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem4.Click
        PrintSpr(activeSpread, "", "TaxPro IT")
    End Sub
    ''' <summary>
    ''' When the cursor moves forward past the last cell, a row is appended to the partners sheet.
    ''' Stripe colouring and scrolling then use activeSpread's active sheet, so the new last row is
    ''' coloured and scrolled into the top of the view only if the partners grid was the one clicked
    ''' last.
    ''' </summary>
    Private Sub sprPartnersDetails_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprPartnersDetails.Advance
        If e.AdvanceNext = True Then
            sprPartnersDetails_Sheet1.RowCount += 1
            SetSpreadAlternatingRowColor(DirectCast(activeSpread, FarPoint.Win.Spread.FpSpread).ActiveSheet)
            DirectCast(activeSpread, FarPoint.Win.Spread.FpSpread).SetViewportTopRow(0, 0, DirectCast(activeSpread, FarPoint.Win.Spread.FpSpread).ActiveSheet.RowCount - 1)
        End If
    End Sub

    ''' <summary>
    ''' Toggles the control bar. Hiding it also clears blnCntrl, while showing it resets the bar to
    ''' a fixed 955 by 42 and brings it to the front.
    ''' </summary>
    Private Sub picNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picNext.Click
        If grbCrtl.Visible = True Then
            grbCrtl.Visible = False
            blnCntrl = False
        Else
            grbCrtl.Visible = True
            grbCrtl.Size = New Point(955, 42)
            grbCrtl.BringToFront()
        End If
    End Sub
    ''' <summary>
    ''' The partner serial is 1-based: active row 0 of the salary/interest grid saves serial 1.
    ''' </summary>
    Private Sub btnSavePartner_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSavePartner.Click
        SavePartnersDetails(sprFirmSalInt_Sheet1.ActiveRowIndex + 1)
        ShowMessage("Partner Details Save Successfully.")
    End Sub
    Private Sub btnClosePartner_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClosePartner.Click
        grbPartnerDetails.Visible = False
    End Sub
    ''' <summary>
    ''' blnCntrl is set to true before TsbNext_Click runs. strAY is compared as text, which orders
    ''' correctly because every label has the same "yyyy-yy" shape. For example, "2025-26" fails the
    ''' first test, passes the second and opens frmCapitalGain25, while any year before "2021-22"
    ''' falls through to frmCapitalGain19. The tests must stay in descending order.
    ''' </summary>
    Private Sub btnCG_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCG.Click
        blnCntrl = True
        TsbNext_Click(sender, e)
        If strAY >= "2026-27" Then
            frmCapitalGain26.Show()
            frmCapitalGain26.BringToFront()
        ElseIf strAY >= "2025-26" Then
            frmCapitalGain25.Show()
            frmCapitalGain25.BringToFront()
        ElseIf strAY >= "2021-22" Then
            frmCapitalGain.Show()
            frmCapitalGain.BringToFront()
        Else
            frmCapitalGain19.Show()
            frmCapitalGain19.BringToFront()
        End If
        Me.Visible = False
    End Sub
    ''' <summary>
    ''' Same hand-off as the capital gains button: set blnCntrl, run this form's next step, show the
    ''' house property screen and hide this form.
    ''' </summary>
    Private Sub btnHP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHP.Click
        blnCntrl = True
        TsbNext_Click(sender, e)
        frmHouseProperty.Show()
        frmHouseProperty.BringToFront()
        Me.Visible = False
    End Sub
    ''' <summary>
    ''' Same hand-off sequence, with the other-sources screen as the target.
    ''' </summary>
    Private Sub btnOS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOS.Click
        blnCntrl = True
        TsbNext_Click(sender, e)
        frmOtherSource.Show()
        frmOtherSource.BringToFront()
        Me.Visible = False
    End Sub
    ''' <summary>
    ''' Same hand-off sequence, with the salary screen as the target.
    ''' </summary>
    Private Sub btnSalary_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSalary.Click
        blnCntrl = True
        TsbNext_Click(sender, e)
        frmSalary.Show()
        frmSalary.BringToFront()
        Me.Visible = False
    End Sub
    ''' <summary>
    ''' After the deduction screen is shown, its own TsbNext_Click is also run with the same sender
    ''' and arguments, so that screen's next step happens at once.
    ''' </summary>
    Private Sub btnTaxDetails_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTaxDetails.Click
        blnCntrl = True
        TsbNext_Click(sender, e)
        frmDeduction.Show()
        frmDeduction.BringToFront()
        frmDeduction.TsbNext_Click(sender, e)
        Me.Visible = False
    End Sub
    ''' <summary>
    ''' Each click toggles the set-off grid. The grid is placed at a fixed position and size and is
    ''' brought to the front before it becomes visible.
    ''' </summary>
    Private Sub btnSettOff_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSettOff.Click
        sprSetoff.Location = New Point(90, 450)
        sprSetoff.Size = New Point(784, 166)
        sprSetoff.BringToFront()
        sprSetoff.Visible = Not sprSetoff.Visible
    End Sub
    ''' <summary>
    ''' Fills the set-off grid from a business result. Column 1 holds the available profit and
    ''' column 2 the loss used against it; row 0 holds the loss, row 1 speculation profit and row 2
    ''' specified profit. The profits come from the text boxes through Val, so text with no leading
    ''' number reads as 0. For example, income -10000 with speculation 4000 and specified 8000 gives
    ''' row 0 = 10000, row 1 = 4000/4000, row 2 = 8000/6000, and nothing is left over.
    ''' </summary>
    Private Sub BPSetOff(ByVal BusinessIncome As Double)
        Dim dblSpeculationProfit As Double
        Dim dblSpecifiedProfit As Double

        dblSpeculationProfit = Val(txtSpeculationProfit.Text)
        dblSpecifiedProfit = Val(txtSpecifiedProfit.Text)

        ' Column 1 of both profit rows is reset on every call. For non-negative income the method
        ' only clears row 0, so these rows stay at zero.
        sprSetoff_Sheet1.Cells(1, 1).Value = 0
        sprSetoff_Sheet1.Cells(2, 1).Value = 0

        If BusinessIncome < 0 Then
            ' The loss is held as a positive amount and reduced as it is applied, with the
            ' speculation row always taken first.
            Dim NegativeBusinessIncome As Double = Val(-Val(BusinessIncome))
            sprSetoff_Sheet1.Cells(0, 2).Value = NegativeBusinessIncome
            If dblSpeculationProfit > 0 Then
                sprSetoff_Sheet1.Cells(1, 1).Value = Val(dblSpeculationProfit)
                ' When the loss covers the whole profit, the full profit is set off and the rest
                ' carries on. Otherwise the whole remaining loss is used and the balance drops to
                ' zero.
                If NegativeBusinessIncome >= dblSpeculationProfit Then
                    sprSetoff_Sheet1.Cells(1, 2).Value = dblSpeculationProfit
                    NegativeBusinessIncome = NegativeBusinessIncome - dblSpeculationProfit
                Else
                    sprSetoff_Sheet1.Cells(1, 2).Value = NegativeBusinessIncome
                    NegativeBusinessIncome = 0
                End If
            Else
                sprSetoff_Sheet1.Cells(1, 1).Text = ""
                sprSetoff_Sheet1.Cells(1, 2).Text = ""
            End If

            ' A zero or negative profit blanks both cells of the row instead of showing zero.
            If dblSpecifiedProfit > 0 Then
                sprSetoff_Sheet1.Cells(2, 1).Value = Val(dblSpecifiedProfit)
                ' If the speculation row used up the whole loss, column 2 of this row is not
                ' written at all and keeps whatever it held before.
                If NegativeBusinessIncome > 0 Then
                    If NegativeBusinessIncome >= dblSpecifiedProfit Then
                        sprSetoff_Sheet1.Cells(2, 2).Value = dblSpecifiedProfit
                        NegativeBusinessIncome = NegativeBusinessIncome - dblSpecifiedProfit
                    Else
                        sprSetoff_Sheet1.Cells(2, 2).Value = NegativeBusinessIncome
                        NegativeBusinessIncome = 0
                    End If
                End If
            Else
                sprSetoff_Sheet1.Cells(2, 1).Text = ""
                sprSetoff_Sheet1.Cells(2, 2).Text = ""
            End If

        Else
            sprSetoff_Sheet1.Cells(0, 2).Text = ""
        End If

    End Sub
    ''' <summary>
    ''' Every key release in the business grid, arrows included, reloads the details for the active
    ''' row. intBussSrNo is the 1-based serial, so row 0 gives 1.
    ''' </summary>
    Private Sub sprBusiness_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles sprBusiness.KeyUp
        intBussSrNo = sprBusiness_Sheet1.ActiveRowIndex + 1
        LoadBusinessDetailOfSelectedBusiness(sprBusiness_Sheet1.ActiveRowIndex)
    End Sub
    ''' <summary>
    ''' A blank choice in column 0 is ignored. Otherwise the selected partner's details are loaded
    ''' for that row and the cursor jumps to column 2. Closing a combo in any other column just tabs
    ''' forward.
    ''' </summary>
    Private Sub sprPartnersDetails_ComboCloseUp(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprPartnersDetails.ComboCloseUp
        Select Case e.Column
            Case 0
                If sprPartnersDetails_Sheet1.Cells(e.Row, 0).Text = "" Then Exit Sub
                LoadSelectedPartnerDetails(e.Row)
                sprPartnersDetails_Sheet1.ActiveColumnIndex = 2
            Case Else : SendKeys.Send("{Tab}")
        End Select
    End Sub

    ''' <summary>
    ''' Each hover/leave pair passes its button to the shared MouseHoverEvent and MouseLeaveEvent
    ''' routines.
    ''' </summary>
    Private Sub btnCustomize_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCustomize.MouseHover
        MouseHoverEvent(btnCustomize)
    End Sub
    Private Sub btnCustomize_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCustomize.MouseLeave
        MouseLeaveEvent(btnCustomize)
    End Sub

    Private Sub btnMAT_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMAT.MouseHover
        MouseHoverEvent(btnMAT)
    End Sub
    Private Sub btnMAT_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMAT.MouseLeave
        MouseLeaveEvent(btnMAT)
    End Sub

    Private Sub btnSettOff_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSettOff.MouseHover
        MouseHoverEvent(btnSettOff)
    End Sub
    Private Sub btnSettOff_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSettOff.MouseLeave
        MouseLeaveEvent(btnSettOff)
    End Sub

    Private Sub btnSalary_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSalary.MouseLeave
        MouseLeaveEvent(btnSalary)
    End Sub
    Private Sub btnSalary_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSalary.MouseHover
        MouseHoverEvent(btnSalary)
    End Sub

    Private Sub btnHP_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnHP.MouseHover
        MouseHoverEvent(btnHP)
    End Sub
    Private Sub btnHP_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnHP.MouseLeave
        MouseLeaveEvent(btnHP)
    End Sub

    Private Sub btnBusiness_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBusiness.MouseLeave
        MouseLeaveEvent(btnBusiness)
    End Sub
    Private Sub btnBusiness_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBusiness.MouseHover
        MouseHoverEvent(btnBusiness)
    End Sub

    Private Sub btnCG_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCG.MouseHover
        MouseHoverEvent(btnCG)
    End Sub
    Private Sub btnCG_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCG.MouseLeave
        MouseLeaveEvent(btnCG)
    End Sub

    Private Sub btnOS_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOS.MouseHover
        MouseHoverEvent(btnOS)
    End Sub
    Private Sub btnOS_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOS.MouseLeave
        MouseLeaveEvent(btnOS)
    End Sub

    Private Sub btnDeduction_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDeduction.MouseHover
        MouseHoverEvent(btnDeduction)
    End Sub
    Private Sub btnDeduction_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDeduction.MouseLeave
        MouseLeaveEvent(btnDeduction)
    End Sub

    Private Sub btnTaxDetails_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnTaxDetails.MouseHover
        MouseHoverEvent(btnTaxDetails)
    End Sub
    Private Sub btnTaxDetails_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnTaxDetails.MouseLeave
        MouseLeaveEvent(btnTaxDetails)
    End Sub

    ''' <summary>
    ''' sender is the close button itself, so these calls work the same way as the pairs above.
    ''' </summary>
    Private Sub btnClosePartner_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClosePartner.MouseHover
        MouseHoverEvent(sender)
    End Sub
    Private Sub btnClosePartner_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClosePartner.MouseLeave
        MouseLeaveEvent(sender)
    End Sub
    ''' <summary>
    ''' Opens the previous-year data form on top of this one. Unlike the navigation buttons, it does
    ''' not hide this form or run TsbNext_Click.
    ''' </summary>
    Private Sub picPreviousData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picPreviousData.Click
        frmPreviousYearData.Show()
        frmPreviousYearData.BringToFront()
    End Sub
End Class
