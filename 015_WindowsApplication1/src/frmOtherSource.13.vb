' Handles the interactive parts of the other-sources income screen: showing and hiding a control
' strip, hover effects on the navigation buttons, totals for the immovable-property grid and NSC
' accrued interest, switching the nature-of-income dropdown between exempt, DTAA and special-rate
' lists, and importing pass-through income from Schedule PTI. Grid events feed the total text
' boxes, because each edit in the immovable-property grid reruns the whole row loop and the
' recalculate button rebuilds the NSC columns before summing them. The three list checkboxes share
' one column's cell type, so each one clears the other two before it installs its own list.
' Behaviour that depends on the assessment year is chosen by comparing strAY as text against fixed
' year strings.
Partial Public Class frmOtherSource
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Toggles the control strip. Hiding it also clears blnCntrl. Showing it resizes the strip and
    ''' raises it above overlapping controls, so it is not left hidden behind them.
    ''' </summary>
    Private Sub picNext_Click(sender As System.Object, e As System.EventArgs) Handles picNext.Click
        If grbCrtl.Visible() = True Then
            grbCrtl.Visible = False
            blnCntrl = False
        Else
            grbCrtl.Visible = True
            grbCrtl.Size = New System.Drawing.Point(955, 42)
            grbCrtl.BringToFront()
        End If
    End Sub


    ''' <summary>
    ''' Each button's hover and leave handler passes the button to the shared MouseHoverEvent and
    ''' MouseLeaveEvent routines, so every navigation button gets the same visual feedback from one
    ''' place.
    ''' </summary>
    Private Sub btnBusiness_MouseHover(sender As Object, e As System.EventArgs) Handles btnBusiness.MouseHover
        MouseHoverEvent(sender)
    End Sub

    Private Sub btnBusiness_MouseLeave(sender As Object, e As System.EventArgs) Handles btnBusiness.MouseLeave
        MouseLeaveEvent(sender)
    End Sub

    Private Sub btnCG_MouseHover(sender As Object, e As System.EventArgs) Handles btnCG.MouseHover
        MouseHoverEvent(sender)
    End Sub

    Private Sub btnCG_MouseLeave(sender As Object, e As System.EventArgs) Handles btnCG.MouseLeave
        MouseLeaveEvent(sender)
    End Sub

    Private Sub btnDeduction_MouseHover(sender As Object, e As System.EventArgs) Handles btnDeduction.MouseHover
        MouseHoverEvent(sender)
    End Sub

    Private Sub btnDeduction_MouseLeave(sender As Object, e As System.EventArgs) Handles btnDeduction.MouseLeave
        MouseLeaveEvent(sender)
    End Sub

    Private Sub btnHP_MouseHover(sender As Object, e As System.EventArgs) Handles btnHP.MouseHover
        MouseHoverEvent(sender)
    End Sub

    Private Sub btnHP_MouseLeave(sender As Object, e As System.EventArgs) Handles btnHP.MouseLeave
        MouseLeaveEvent(sender)
    End Sub

    Private Sub btnOS_MouseHover(sender As Object, e As System.EventArgs) Handles btnOS.MouseHover
        MouseHoverEvent(sender)
    End Sub

    Private Sub btnOS_MouseLeave(sender As Object, e As System.EventArgs) Handles btnOS.MouseLeave
        MouseLeaveEvent(sender)
    End Sub

    Private Sub btnSalary_MouseHover(sender As Object, e As System.EventArgs) Handles btnSalary.MouseHover
        MouseHoverEvent(sender)
    End Sub

    Private Sub btnSalary_MouseLeave(sender As Object, e As System.EventArgs) Handles btnSalary.MouseLeave
        MouseLeaveEvent(sender)
    End Sub

    Private Sub btnSaveImmovable_MouseHover(sender As Object, e As System.EventArgs) Handles btnSaveImmovable.MouseHover
        MouseHoverEvent(sender)
    End Sub

    Private Sub btnSaveImmovable_MouseLeave(sender As Object, e As System.EventArgs) Handles btnSaveImmovable.MouseLeave
        MouseLeaveEvent(sender)
    End Sub

    Private Sub btnTaxDetails_MouseHover(sender As Object, e As System.EventArgs) Handles btnTaxDetails.MouseHover
        MouseHoverEvent(sender)
    End Sub

    Private Sub btnTaxDetails_MouseLeave(sender As Object, e As System.EventArgs) Handles btnTaxDetails.MouseLeave
        MouseLeaveEvent(sender)
    End Sub
    ''' <summary>
    ''' When the grid reports that the user moved forward past its end, one row is appended so entry
    ''' can continue without a separate add-row action.
    ''' </summary>
    Private Sub sprImovableProperty_Advance(sender As System.Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprImovableProperty.Advance
        If e.AdvanceNext Then
            sprImovableProperty_Sheet1.RowCount += 1
        End If
    End Sub

    ''' <summary>
    ''' Recomputes column 3 for every filled row from columns 1 and 2, then rebuilds the total from
    ''' scratch. The total is reset to 0 first, so rerunning this on each edit never double counts.
    ''' </summary>
    Private Sub sprImovableProperty_Change(sender As System.Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprImovableProperty.Change
        txtTotalImovable.Text = 0
        ' The loop stops at NonEmptyRowCount - 1, so trailing blank rows are ignored and an empty
        ' grid leaves the total at 0.
        For I As Int16 = 0 To sprImovableProperty_Sheet1.NonEmptyRowCount - 1
            ' Assessment years are compared as text. This works only because every value uses the
            ' same "YYYY-YY" form. For example, "2022-23" >= "2021-22" is true and "2020-21" is
            ' false.
            If strAY >= "2021-22" Then
                ' For these years, column 1 is tested against column 2 plus 10 percent, rounded.
                ' With 100 in column 2 the limit is 110. A column 1 value of 115 exceeds it, so
                ' the next branch stores 115 - 100 = 15.
                If Val(sprImovableProperty_Sheet1.Cells(I, 1).Value) <= Math.Round((Val(sprImovableProperty_Sheet1.Cells(I, 2).Value) * 1.1)) Then
                    sprImovableProperty_Sheet1.Cells(I, 3).Value = (Val(sprImovableProperty_Sheet1.Cells(I, 2).Value) - Val(sprImovableProperty_Sheet1.Cells(I, 2).Value))
                Else
                    sprImovableProperty_Sheet1.Cells(I, 3).Value = (Val(sprImovableProperty_Sheet1.Cells(I, 1).Value) - Val(sprImovableProperty_Sheet1.Cells(I, 2).Value))
                End If
            Else
                ' For years from "2019-20" up to but not including "2021-22", the tolerance is 5
                ' percent. With 100 in column 2 the limit is Math.Round(105) = 105, so a column 1
                ' value of 108 gives 8 in column 3.
                If strAY >= "2019-20" Then
                    If Val(sprImovableProperty_Sheet1.Cells(I, 1).Value) <= Math.Round(Val(sprImovableProperty_Sheet1.Cells(I, 2).Value) * 1.05) Then
                        sprImovableProperty_Sheet1.Cells(I, 3).Value = (Val(sprImovableProperty_Sheet1.Cells(I, 2).Value) - Val(sprImovableProperty_Sheet1.Cells(I, 2).Value))
                    Else
                        sprImovableProperty_Sheet1.Cells(I, 3).Value = (Val(sprImovableProperty_Sheet1.Cells(I, 1).Value) - Val(sprImovableProperty_Sheet1.Cells(I, 2).Value))
                    End If
                Else
                    ' For earlier years there is no tolerance, and column 3 is simply column 1
                    ' minus column 2.
                    sprImovableProperty_Sheet1.Cells(I, 3).Value = (Val(sprImovableProperty_Sheet1.Cells(I, 1).Value) - Val(sprImovableProperty_Sheet1.Cells(I, 2).Value))
                End If
            End If

            ' Negative differences are floored at zero before being added, so the total never
            ' drops because a row's column 1 is lower than its column 2.
            If Val(sprImovableProperty_Sheet1.Cells(I, 3).Value) < 0 Then
                sprImovableProperty_Sheet1.Cells(I, 3).Text = 0
            End If
            ' Val turns blank or non-numeric cells and text into 0, so such rows add nothing
            ' instead of raising an error.
            txtTotalImovable.Text = Val(txtTotalImovable.Text) + Val(sprImovableProperty_Sheet1.Cells(I, 3).Value)
        Next I
    End Sub

    Private Sub picPreviousData_Click(sender As System.Object, e As System.EventArgs) Handles picPreviousData.Click
        frmPreviousYearData.Show()
        frmPreviousYearData.BringToFront()
    End Sub

    ''' <summary>
    ''' Rebuilds the NSC grid in two passes. The first pass refreshes the derived columns of every
    ''' row, and the second pass adds up the refreshed column 4.
    ''' </summary>
    Private Sub btnRecalculate_Click(sender As System.Object, e As System.EventArgs) Handles btnRecalculate.Click
        Dim intRow As Integer
        txtNSCAccruedInt.Text = 0

        For intRow = 0 To sprAINSC_Sheet1.NonEmptyRowCount - 1
            ' Column 3 is recomputed only when column 1 parses as a date. Otherwise the row keeps
            ' its previous column 3 value, but column 4 is still recalculated.
            If IsDate(sprAINSC_Sheet1.Cells(intRow, 1).Text) Then
                ' Column 3 is written before CalcAINSC runs for the same row, so any use that
                ' routine makes of it sees the updated year.
                sprAINSC_Sheet1.Cells(intRow, 3).Value = CalcYrOfAccrualOfNSC(sprAINSC_Sheet1.Cells(intRow, 1).Text)
            End If
            sprAINSC_Sheet1.Cells(intRow, 4).Value = CalcAINSC(intRow)
        Next

        ' Summing happens only after every row has been recomputed, so the total reflects the new
        ' column 4 values. The text box was reset to 0 above to avoid adding onto an old total.
        For intRow = 0 To sprAINSC_Sheet1.NonEmptyRowCount - 1
            txtNSCAccruedInt.Text = Val(txtNSCAccruedInt.Text) + Val(sprAINSC_Sheet1.Cells(intRow, 4).Value)
        Next
    End Sub

    ''' <summary>
    ''' After a value is picked from a dropdown cell, a Tab keystroke moves focus to the next cell,
    ''' so the user can keep typing without clicking.
    ''' </summary>
    Private Sub sprMinorIncome_ComboCloseUp(sender As System.Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprMinorIncome.ComboCloseUp
        SendKeys.Send("{Tab}")
    End Sub

    Private Sub sprImovableProperty_ComboCloseUp(sender As System.Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprImovableProperty.ComboCloseUp
        SendKeys.Send("{Tab}")
    End Sub

    ''' <summary>
    ''' Recalculates on every keystroke inside a cell, not only when the edit is committed. Nothing
    ''' is passed because the Change handler never reads its arguments.
    ''' </summary>
    Private Sub sprImovableProperty_EditChange(sender As System.Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprImovableProperty.EditChange
        sprImovableProperty_Change(Nothing, Nothing)
    End Sub


    ''' <summary>
    ''' Records this grid as the active one, so shared code that works on activeSpread acts on the
    ''' grid the user last clicked.
    ''' </summary>
    Private Sub sprImovableProperty_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles sprImovableProperty.MouseDown
        activeSpread = sprImovableProperty
    End Sub


    ''' <summary>
    ''' strDed is set before Show so the shared deduction form knows which item it is handling when
    ''' it opens. The same form serves the spouse and son's-wife boxes with different keys.
    ''' </summary>
    Private Sub txtOSSubStantial_Click(sender As System.Object, e As System.EventArgs) Handles txtOSSubStantial.Click
        frmDeductionOth.strDed = "SubStantial"
        frmDeductionOth.Show()
        frmDeductionOth.BringToFront()
    End Sub

    Private Sub txtOSSpouseAdequate_Click(sender As System.Object, e As System.EventArgs) Handles txtOSSpouseAdequate.Click
        frmDeductionOth.strDed = "SpouseAdequate"
        frmDeductionOth.Show()
        frmDeductionOth.BringToFront()
    End Sub

    ''' <summary>
    ''' The three list checkboxes act as a mutually exclusive group. Clearing another box fires its
    ''' own handler, which restores the default list. This box's list is installed afterwards so it
    ''' is not overwritten.
    ''' </summary>
    Private Sub chkExemptList_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkExemptList.CheckedChanged
        If chkExemptList.Checked = True Then
            ChkDTAAlist.Checked = False
            chkSpecialRateIncome.Checked = False
            ExemptIncomeList()
            ' The explanatory dialog appears only for years whose dropdown shows grouped
            ' categories instead of individual sections.
            If strAY >= "2026-27" Then
                ExemptListMsg()
            End If
        Else
            OSNatureOfIncomeList()
        End If
    End Sub

    ''' <summary>
    ''' Builds a modal window at run time that shows fixed read-only text grouping the individual
    ''' exemptions under the category names used by ExemptIncomeList. Word wrap is off and both
    ''' scroll bars are on, so long lines scroll instead of wrapping.
    ''' </summary>
    Private Sub ExemptListMsg()
        Dim frm As New Form()
        frm.Text = "Exempt Income List Applicable from AY 2026-27"
        frm.Size = New System.Drawing.Size(900, 700)
        frm.StartPosition = FormStartPosition.CenterScreen

        Dim txt As New TextBox()
        txt.Multiline = True
        txt.ReadOnly = True
        txt.ScrollBars = ScrollBars.Both
        txt.WordWrap = False
        txt.Dock = DockStyle.Fill
        ' The text box fills the whole form, and the Close button is docked to the bottom after
        ' it. Docking then lays out the button along the bottom edge.
        txt.Font = New Font("Calibri", 14)

        txt.Text =
        "
New Exempt Income List Applicable from AY 2026-27

#1 Case Exempt-Agricultural & related incomes
1.Exempt-Sec 10(30)-Subsidy received from or through the Tea Board
2.Exempt-Sec 10(31)-Subsidy received for Rubber/Coffee/Tea replantation, replacement, rejuvenation etc.
3.Exempt-Sec 10(37)-Capital gains on compulsory acquisition of urban agricultural land
            
#2 Case Exempt-Compensation/other sums received by government or other approved entities
1.Exempt-Sec 10(10BB)-Payments made under the Bhopal Gas Leak Disaster
2.Exempt-Sec 10(10BC)-Amount received from Central/State Govt./local authority by way of compensation on account of any disaster
3.Exempt-Sec 10(17A)-Award instituted by Government
           
 #3 Case Exempt-Income from specified investments
1.Exempt-Sec 10(12AB)-Lump sum amount received as per clause (vi) of paragraph 2 of notification number FX-1/3/2024-PR
2.Exempt-Sec 10(15)-Interest on specified securities/investments
3.Exempt-Sec 10(23FBB)-Income referred to in section 115UB received by a unit holder of an investment fund
4.Exempt-Sec 10(23FD)-Unit holder income from Business Trust
5.Exempt-Sec 10(35)-Income from specified Mutual Funds
6.Exempt-Sec 10(35A)-Distributed income received from securitisation trust under section 115TA
7.Exempt-Sec 10(23FBC)-Income from specified fund or transfer of units in specified fund
8.Exempt-Sec 10(33)-Income from transfer of units of Unit Scheme, 1964
9.Exempt-Sec 10(4B)-Interest on specified savings certificates
10.Exempt-Sec 10(4C)-Interest on Rupee denominated bonds
11.Exempt-Sec 10(4E)-Income from non-deliverable forwards/ODI/OTC with IFSC OBU
12.Exempt-Sec 10(36)-LTCG on certain listed shares
13.Exempt-Sec 10(37A)-Capital gains on transfer of specified capital asset
           
 #4 Case Exempt-Specified sums received by armed forces personnel
1.Exempt-Sec 10(12C)-Agniveer Corpus Fund income
2.Exempt-Sec 10(18)-Pension received by gallantry award winners
3.Exempt-Sec 10(19)-Armed Forces family pension on death during operational duty
4.Exempt-Sec 10(23AA)-Sum received on behalf of armed forces fund
5.Exempt-DMD-Defence Medical Disability Pension
          
 #5 Case Exempt-Sums received by Senior Citizens/Minors
1.Exempt-Sec 10(32)-Minor child income exemption
2.Exempt-Sec 10(43)-Reverse mortgage payments to senior citizens
            
#6 Case Exempt-Sums received by specified category of taxpayers
1.Exempt-Sec 10(19A)-Annual value of one palace occupied by ex-ruler
2.Exempt-Sec 10(26)-Income referred to in section 10(26)
3.Exempt-Sec 10(26AAA)-Income referred to in section 10(26AAA)
           
 #7 Case Exempt-Sums received from policies/contributions such as LIC/NPS/PF/Sukanya Samriddhi Yojana
1.Exempt-Sec 10(10D)-Amount received under life insurance policy including bonus
2.Exempt-Sec 10(11)-Statutory Provident Fund received
3.Exempt-Sec 10(11A)-Amount received under Sukanya Samriddhi Yojana
4.Exempt-Sec 10(12)-Recognized Provident Fund received
5.Exempt-Sec 10(12A)-Payment received from National Pension System Trust
6.Exempt-Sec 10(12AA)-Payment received from National Pension System Trust
7.Exempt-Sec 10(12B)-Payment received from National Pension System Trust by Central Govt. employee
8.Exempt-Sec 10(12BA)-Partial withdrawal from National Pension System
9.Exempt-Sec 10(13)-Approved superannuation fund received
10.Exempt-Sec 10(25)-Sum received by trustees on behalf of approved superannuation/gratuity/pension funds
11.Exempt-Sec 10(44)-Income received for or on behalf of New Pension System Trust

 #8 Case Exempt-Other incomes
1.Exempt-Sec 10(2)-Member share received from HUF
2.Exempt-Sec 10(16)-Scholarship for education
3.Exempt-Sec 10(4)(ii)-Interest on NRE account
4.Exempt-Sec 10(2A)-Partner’s share in firm/LLP
5.Exempt-Sec 10(8)-Income of individuals on cooperative technical assistance programmes
6.Exempt-Sec 10(8A)-Remuneration or any other income of Consultant
7.Exempt-Sec 10(8B)-Income from tech assistance programme in accordance with an agreement entered into by the Central Government and the agency
8.Exempt-Sec 10(9)-Income of any family member of any individual accompanying him to India, which accrues or arises outside India
9.Exempt-Income exempt as per CBDT Circular
10.Exempt-Income exempt as per CBDT Notification
11.Exempt-Receipts not in the nature of Income

 #9 Case Exempt-Other exempt income for Non-Residents
1.Exempt-Sec 10(4)(i)-Interest on specified bonds
2.Exempt-Sec 10(4F)-Royalty/interest on lease of aircraft/ship by IFSC unit
3.Exempt-Sec 10(4G)-Portfolio income managed in IFSC OBU accruing outside India
4.Exempt-Sec 10(6B)-Tax paid under Govt./international agreements
5.Exempt-Sec 10(6D)-Royalty/FTS to non-resident for services to NTRO
6.Exempt-Sec 10(4H)-Income from business of leasing of an aircraft
7.Exempt-Sec 10(6BB)-Tax paid on consideration for aircraft/engine leases (approved by CG)
8.Exempt-Sec 10(23FF)-Capital Gains on transfer of shares from wholly owned special purpose vehicle to the resultant fund in relocation
"

        frm.Controls.Add(txt)

        Dim btn As New Button()
        btn.Text = "Close"
        btn.Dock = DockStyle.Bottom
        ' The lambda closes the runtime form. ShowDialog blocks until then, so the checkbox
        ' handler continues only after the user dismisses the window.
        AddHandler btn.Click, Sub() frm.Close()
        frm.Controls.Add(btn)

        frm.ShowDialog()
    End Sub

    ''' <summary>
    ''' Chooses the exempt-income choices for column 0 of the other-income grid by assessment year.
    ''' From "2026-27" on, nine grouped categories are offered. Earlier years get the individual
    ''' section entries.
    ''' </summary>
    Private Sub ExemptIncomeList()
        Dim lstExemptIncomeList As String()
        If strAY >= "2026-27" Then
            lstExemptIncomeList = {"Exempt-Agricultural & related incomes",
                                   "Exempt-Compensation/other sums received by government or other approved entities",
                                   "Exempt-Income from specified investments",
                                   "Exempt-Specified sums received by armed forces personnel",
                                   "Exempt-Sums received by Senior Citizens/Minors",
                                   "Exempt-Sums received by specified category of taxpayers",
                                   "Exempt-Sums received from policies/contributions such as LIC/NPS/PF/Sukanya Samriddhi Yojana",
                                   "Exempt-Other incomes",
                                   "Exempt-Other exempt income for Non-Residents"}
        Else
            lstExemptIncomeList = {"Exempt-Sec 10(12BA)-Payment from NPS Trust for partial withdrawal by parent/guardian of a minor.",
                                   "Exempt-Sec 10(12AB)-Payment from NPS Trust for partial withdrawal by the subscriber.",
                                   "Exempt-Sec 10(12AA)-Payment from NPS Trust on closure/exit of scheme.",
                                   "Exempt-Sec 10(10BC)-Any amount from the Central/State Govt./local authority by way of compensation on account of any disaster",
                                   "Exempt-Sec 10(10D)-Any sum received under a life insurance policy except mentioned in sub-clause (a) to (d)",
                                   "Exempt-Sec 10(11)-Statuory Provident Fund received",
                                   "Exempt-Sec 10(12)-Recognised Provident Fund received",
                                   "Exempt-Sec 10(12A)-Any payment from the National Pension System Trust to an assessee",
                                   "Exempt-Sec 10(12B)-Any payment from the National Pension System Trust to an Central Govt. Employee",
                                   "Exempt-Sec 10(12C)-Any payment from the Agniveer Corpus Fund To a person enrolled under the Agnipath Scheme, Or to his nominee",
                                   "Exempt-Sec 10(13)-Approved superannuation fund received",
                                   "Exempt-Sec 10(16)-Scholarships granted to meet the cost of education",
                                   "Exempt-Sec 10(17)-Allownace MP/MLA/MLC",
                                   "Exempt-Sec 10(17A)-Award instituted by Government",
                                   "Exempt-Sec 10(18)-Pension received by winner of Param Vir Chakra Or Maha Vir Chakra Or Vir Chakra Or such other gallantry award",
                                   "Exempt-Defense Medical Disability Pension",
                                   "Exempt-Sec 10(19)-Armed Forces Family pension in case of death during operational duty",
                                   "Exempt-Sec 10(26)-Any income as referred to in section 10(26)",
                                   "Exempt-Sec 10(26AAA)-Any income as referred to in section 10(26AAA)"}
        End If
        ' Replacing column 0's cell type swaps the dropdown for every row at once. Editable lets
        ' the user type a description that is not in the list, and MaxDrop limits how many entries
        ' show before the list scrolls.
        Dim cboOSNatureOfIncomeList As New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        cboOSNatureOfIncomeList.Items = lstExemptIncomeList
        cboOSNatureOfIncomeList.Editable = True
        cboOSNatureOfIncomeList.MaxDrop = 20
        cboOSNatureOfIncomeList.ListWidth = 0
        sprOthIncome_Sheet1.Columns(0).CellType = cboOSNatureOfIncomeList
    End Sub

    Private Sub txtOSSON_Wife_Click(sender As System.Object, e As System.EventArgs) Handles txtOSSON_Wife.Click
        frmDeductionOth.strDed = "SONs_Wife"
        frmDeductionOth.Show()
        frmDeductionOth.BringToFront()
    End Sub

    ''' <summary>
    ''' This acts only when the option becomes selected. It reveals the first NSC column and
    ''' immediately reruns the recalculation, so the totals match the changed view.
    ''' </summary>
    Private Sub rdobothVIIandIXissue_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rdobothVIIandIXissue.CheckedChanged
        If rdobothVIIandIXissue.Checked = True Then
            sprAINSC_Sheet1.Columns(0).Visible = True
            btnRecalculate_Click(Nothing, Nothing)
        End If
    End Sub

    Private Sub lblNSCCalc_Click(sender As System.Object, e As System.EventArgs) Handles lblNSCCalc.Click
        ' Opens the income tax department's online NSC interest calculator in the default browser.
        System.Diagnostics.Process.Start("https://incometaxindia.gov.in/Pages/tools/interest-on-national-savings-certificate.aspx")
    End Sub

    Private Sub PictureBox1_Click(sender As System.Object, e As System.EventArgs) Handles PictureBox1.Click

        OSPYDetails.Show()
        OSPYDetails.BringToFront()

    End Sub

    ''' <summary>
    ''' Works the same way as the exempt checkbox. The other two boxes are cleared first, which may
    ''' restore the default list, and then the DTAA list replaces it.
    ''' </summary>
    Private Sub ChkDTAAlist_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles ChkDTAAlist.CheckedChanged
        If ChkDTAAlist.Checked = True Then
            chkSpecialRateIncome.Checked = False
            chkExemptList.Checked = False
            DTAAIncomeList()
        Else
            OSNatureOfIncomeList()
        End If
    End Sub

    ''' <summary>
    ''' Follows the same exclusive pattern for the special-rate list. Unchecking falls back to the
    ''' default nature-of-income list.
    ''' </summary>
    Private Sub chkSpecialRateIncome_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkSpecialRateIncome.CheckedChanged
        If chkSpecialRateIncome.Checked = True Then
            ChkDTAAlist.Checked = False
            chkExemptList.Checked = False
            SpecialRateIncomeList()
        Else
            OSNatureOfIncomeList()
        End If
    End Sub

    ''' <summary>
    ''' Copies Schedule PTI totals into the other-income grid, one row per income head.
    ''' CalcTaxableIncome runs even when the user declines, so the taxable figure is refreshed
    ''' either way.
    ''' </summary>
    Private Sub mnuPTI_Click(sender As System.Object, e As System.EventArgs) Handles mnuPTI.Click
        If ShowDialogMSG("Do you want to fill details from Schedule PTI?") = Windows.Forms.DialogResult.Yes Then
            ' Rows are summed per IncomeHead for the current assessee and year. Single quotes in
            ' strAY are doubled so they stay inside the SQL string literal.
            StrSql = "select IncomeHead, sum(NetIncomeLoss)as NetIncomeLoss from SchedulePTI where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & Replace(strAY, "'", "''") & "' group by IncomeHead"

            Dim dtIncomes As DataTable
            dtIncomes = GetTable(StrSql)
            ' Only the four heads that belong under other sources are imported. Any other heads
            ' returned by the query are ignored.
            Dim drOtherRows As DataRow() = dtIncomes.Select("IncomeHead in ('Others','Sec23FBB','SectionBIncomeExmptDetails','SectionCIncomeExmptDetails')")
            For Each dr As DataRow In drOtherRows
                ' The new row goes just below the last non-empty row. For example, with 3 filled
                ' rows rowIndex becomes 3. If RowCount is 4, then 3 >= 3 and a row is added, so a
                ' spare empty row always remains at the bottom.
                Dim rowIndex As Int16 = sprOthIncome_Sheet1.NonEmptyRowCount - 1
                rowIndex += 1
                If rowIndex >= sprOthIncome_Sheet1.RowCount - 1 Then
                    sprOthIncome_Sheet1.RowCount += 1
                End If
                Select Case dr.Item("IncomeHead").ToString
                    ' Taxable pass-through income is written both as the amount in column 2 and as
                    ' the taxable figure in column 5.
                    Case "Others", "Sec23FBB"
                        sprOthIncome_Sheet1.Cells(rowIndex, 0).Text = "Pass Through Income in the Nature of Other Sources"
                        sprOthIncome_Sheet1.Cells(rowIndex, 2).Text = Val(dr.Item("NetIncomeLoss").ToString)
                        sprOthIncome_Sheet1.Cells(rowIndex, 5).Text = Val(dr.Item("NetIncomeLoss").ToString)
                    ' Exempt pass-through heads are marked "Exempt" in column 6 and keep their
                    ' amount in column 2, but column 5 is set to 0 so they add nothing to taxable
                    ' income.
                    Case "SectionBIncomeExmptDetails", "SectionCIncomeExmptDetails"
                        sprOthIncome_Sheet1.Cells(rowIndex, 0).Text = "Pass Through Income in the Nature of Other Sources"
                        sprOthIncome_Sheet1.Cells(rowIndex, 6).Text = "Exempt"
                        sprOthIncome_Sheet1.Cells(rowIndex, 2).Text = Val(dr.Item("NetIncomeLoss").ToString)
                        sprOthIncome_Sheet1.Cells(rowIndex, 5).Text = 0
                End Select
            Next
        End If
        CalcTaxableIncome()
    End Sub

    ''' <summary>
    ''' Opens the assessee's other-information form, which is separate from this screen, and brings
    ''' it to the front.
    ''' </summary>
    Private Sub mnuOpenPTI_Click(sender As System.Object, e As System.EventArgs) Handles mnuOpenPTI.Click
        frmAssesseeOthInfo.Show()
        frmAssesseeOthInfo.BringToFront()

    End Sub
End Class
