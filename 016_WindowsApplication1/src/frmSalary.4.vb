' Runs the salary-entry screen. Buttons switch which detail panel lies over the employer grid,
' check-box and radio handlers turn dependent group boxes on or off, and SaveData writes the grids
' to the database. HideGroupBox runs before each panel is shown, so the other panels and the
' arrears box are hidden first. Saving takes one of two paths set by chkSalFromForm16: one
' rebuilds SalaryForm16 from the summary grid and clears the detailed salary tables, the other
' clears SalaryForm16 and hands off to the per-employer save routines. Both then rewrite arrears,
' TaxDetails and the income-head flags, and TsbNext_Click runs compute, save and navigation in
' that order.
Imports WindowsApplication1.BriteRexMain
Imports WindowsApplication1.Connect

Partial Public Class frmSalary

    ''' <summary>
    ''' Picking "Others (Specify)" opens the employer box with every field blank so a new employer
    ''' can be typed in. Any other pick is treated as a pipe-delimited record.
    ''' </summary>
    Private Sub sprSalaryDetails_ComboCloseUp(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprSalaryDetails.ComboCloseUp
        If sprSalaryDetails_Sheet1.Cells(e.Row, e.Column).Text = "Others (Specify)" Then
            grbEmployer.Visible = True
            grbEmployer.BringToFront()
            grbEmployer.Size = New Point(540, 214)
            grbEmployer.Location = New Point(10, 70)

            txtEmployerName.Text = ""
            txtPAN.Text = ""
            txtTAN.Text = ""
            txtAddress.Text = ""
            txtTown.Text = ""
            txtPIN.Text = ""
            cboState.Text = ""
            txtEmployerName.Focus()
        Else
            Dim strName As String
            strName = sprSalaryDetails_Sheet1.Cells(e.Row, e.Column).Text

            ' The cell shows only the first field, trimmed, and the sixth field (index 5) goes
            ' into Tag. For example "Name | a | b | c | d | 17" becomes Text "Name" and Tag "17".
            ' Text without a pipe is left as it is and gets no Tag.
            If strName.Contains("|") Then
                sprSalaryDetails_Sheet1.Cells(e.Row, e.Column).Text = Trim(Split(strName, "|")(0))
                sprSalaryDetails_Sheet1.Cells(e.Row, e.Column).Tag = Trim(Split(strName, "|")(5))
            End If

            ' Focus moves to the first cell of the allowance grid so entry continues there.
            sprAllowance.Focus()
            sprAllowance_Sheet1.SetActiveCell(0, 0)
        End If
    End Sub

    Private Sub btnBasic_Click(sender As Object, e As EventArgs) Handles btnBasic.Click
        HideGroupBox()
        ' The caption is refreshed only when a column at index 1 or beyond is active. It reads the
        ' row-0 cell of column intEmployerId, not the active column.
        If sprSalaryDetails_Sheet1.ActiveColumnIndex >= 1 Then lblBasic.Text = "Basic && Allowances From - " & sprSalaryDetails_Sheet1.Cells(0, intEmployerId).Text
        pnlAllowance.Location = New Point(10, 260)
        pnlAllowance.Size = New Point(1000, 400)
        pnlAllowance.Visible = True
        pnlAllowance.BringToFront()
    End Sub

    Private Sub btnEquityShares_Click(sender As Object, e As EventArgs) Handles btnEquityShares.Click
        ' Any error jumps to the log-and-report block, and Resume then leaves through Exit_Renamed
        ' so the handler returns normally.
        On Error GoTo Err_Renamed
        grbEquityShares.Location = New Point(4, 100)
        grbEquityShares.Size = New Point(800, 195)
        grbEquityShares.Visible = True
        grbEquityShares.BringToFront()
Exit_Renamed:
        Exit Sub
Err_Renamed:
        ClsError.LogError("frmSalary - btnEquityShares_Click")
        ClsError.ReportErrors()
        Resume Exit_Renamed
    End Sub

    Private Sub btnPerk_Click(sender As Object, e As EventArgs) Handles btnPerk.Click
        HideGroupBox()
        pnlPerk.Location = New Point(10, 260)
        pnlPerk.Size = New Point(1000, 400)
        pnlPerk.Visible = True
        pnlPerk.BringToFront()
        chkAccomodation.Focus()
        ' Unlike btnBasic, this caption is taken from row 0 of the active column itself.
        If sprSalaryDetails_Sheet1.ActiveColumnIndex >= 1 Then Label60.Text = "Perk - Accomodation/ Car from - " & sprSalaryDetails_Sheet1.Cells(0, sprSalaryDetails_Sheet1.ActiveColumnIndex).Text
        ' Copies row 0, column 1 of the allowance grid into the rent-free accommodation box each
        ' time the panel opens.
        txtRentFreeAccoM.Text = sprAllowance_Sheet1.Cells(0, 1).Text
    End Sub

    Private Sub btnPerquisite_Click(sender As Object, e As EventArgs) Handles btnPerquisite.Click
        HideGroupBox()
        pnlOtherPerk.Location = New Point(10, 260)
        pnlOtherPerk.Size = New Point(1000, 400)
        pnlOtherPerk.Visible = True
        pnlOtherPerk.BringToFront()
        chkGas.Focus()
        If sprSalaryDetails_Sheet1.ActiveColumnIndex >= 1 Then Label61.Text = "Other Perquisites From - " & sprSalaryDetails_Sheet1.Cells(0, sprSalaryDetails_Sheet1.ActiveColumnIndex).Text
    End Sub

    Private Sub btnDeferred_Click(sender As Object, e As EventArgs) Handles btnDeferred.Click
        HideGroupBox()
        If sprSalaryDetails_Sheet1.ActiveColumnIndex >= 1 Then lblDeffered.Text = "Deferred Benefit From - " & sprSalaryDetails_Sheet1.Cells(0, intEmployerId).Text
        pnlArrears.Location = New Point(10, 260)
        pnlArrears.Size = New Point(1000, 400)
        pnlArrears.Visible = True
        pnlArrears.BringToFront()
        chkLeaveSalEncash.Focus()
    End Sub

    Private Sub btnCompensation_Click(sender As Object, e As EventArgs) Handles btnCompensation.Click
        HideGroupBox()
        pnlCompensation.Location = New Point(10, 260)
        pnlCompensation.Size = New Point(1000, 420)
        pnlCompensation.Visible = True
        pnlCompensation.BringToFront()
        ' Adding grbArrears here makes this panel its parent, taking it out of grbForm16 if it was
        ' placed there by the Form16 handler.
        pnlCompensation.Controls.Add(grbArrears)
        ' ComputePerquisite runs before the sum below, which reads the form-level exemption
        ' figures.
        ComputePerquisite()
        ' Example: gratuity 100000, VRS 50000 and pension 20000 with exemptions 30000, 10000 and
        ' 5000 give 170000 - (30000 + 10000 - 5000) = 135000.
        dblTaxableCompensation = Val(txtGratuityRec.Text) + Val(txtVRSAmt.Text) + Val(txtPenTotal.Text) - (dblGratuityExempt + dblVRSAmtExempt - dblPensionExempt)
    End Sub

    ''' <summary>
    ''' Hides every detail panel and the arrears box. Callers then show just the one they need.
    ''' </summary>
    Private Sub HideGroupBox()
        pnlPerk.Visible = False
        pnlCompensation.Visible = False
        pnlArrears.Visible = False
        pnlOtherPerk.Visible = False
        pnlAllowance.Visible = False
        grbArrears.Visible = False
    End Sub

    ''' <summary>
    ''' Ties the Enabled state of four group boxes to the accommodation check box. The
    ''' CheckedChanged handler below calls it.
    ''' </summary>
    Sub chkAccomodatCheck()
        If chkAccomodation.Checked = True Then
            GroupBox3.Enabled = True
            GroupBox4.Enabled = True
            GroupBox5.Enabled = True
            GroupBox2.Enabled = True
        Else
            GroupBox3.Enabled = False
            GroupBox4.Enabled = False
            GroupBox5.Enabled = False
            GroupBox2.Enabled = False
        End If
    End Sub
    Private Sub chkAccomodation_CheckedChanged(sender As Object, e As EventArgs) Handles chkAccomodation.CheckedChanged
        chkAccomodatCheck()
    End Sub

    ''' <summary>
    ''' GroupBox4 is also set by chkAccomodatCheck and by the remote-area radio, so whichever
    ''' handler runs last decides its state.
    ''' </summary>
    Private Sub rdoAccoOther_CheckedChanged(sender As Object, e As EventArgs) Handles rdoAccoOther.CheckedChanged
        If rdoAccoOther.Checked = True Then
            GroupBox4.Enabled = True
        Else
            GroupBox4.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Setting one radio in a group to Checked clears the others in that group. Clearing
    ''' chkAccomodation and chkMotorCar raises their CheckedChanged events if they were ticked, and
    ''' those events disable the dependent boxes.
    ''' </summary>
    Private Sub SalaryDefaultSetting()
        chkAccomodation.Checked = False
        chkMotorCar.Checked = False
        rdoAccoGovtEmp.Checked = True
        rdoAccoOwned.Checked = True
        rdoFurnished.Checked = True
        rdoMotorCar.Checked = True
        rdoOwnEmployer.Checked = True
        rdoBothPourpose.Checked = True
        rdoMaintEmployer.Checked = True
        rdoBelow16Lit.Checked = True
        rdoLeaveSalNonGovt.Checked = True
        rdoGratuityGA1972.Checked = True
        ' Val returns 0 for empty or non-numeric text, so a blank, bad or zero month count becomes
        ' 12.
        If Val(txtCarForMonths.Text) = 0 Then txtCarForMonths.Text = 12
        ' Clears the navigation flags that TsbNext_Click sets.
        blnNext = False
        blnBack = False
    End Sub

    ''' <summary>
    ''' Ties the motor-car group boxes and the car/cycle radios to chkMotorCar. The handler below
    ''' calls it.
    ''' </summary>
    Sub chkMotorCheck()
        If chkMotorCar.Checked = True Then
            GroupBox7.Enabled = True
            GroupBox8.Enabled = True
            GroupBox10.Enabled = True
            GroupBox9.Enabled = True
            rdoMotorCar.Enabled = True
            rdoMotorCycle.Enabled = True
        Else
            GroupBox7.Enabled = False
            GroupBox8.Enabled = False
            GroupBox10.Enabled = False
            GroupBox9.Enabled = False
            rdoMotorCar.Enabled = False
            rdoMotorCycle.Enabled = False
        End If
    End Sub
    Private Sub chkMotorCar_CheckedChanged(sender As Object, e As EventArgs) Handles chkMotorCar.CheckedChanged
        chkMotorCheck()
    End Sub

    ''' <summary>
    ''' Remote-area accommodation disables GroupBox4, GroupBox5 and GroupBox2 but leaves GroupBox3
    ''' as it was. Unchecking turns the three back on without checking chkAccomodation.
    ''' </summary>
    Private Sub rdooptAccoEmpRemoteArea_CheckedChanged(sender As Object, e As EventArgs) Handles rdooptAccoEmpRemoteArea.CheckedChanged
        If rdooptAccoEmpRemoteArea.Checked = True Then
            GroupBox4.Enabled = False
            GroupBox5.Enabled = False
            GroupBox2.Enabled = False
        Else
            GroupBox4.Enabled = True
            GroupBox5.Enabled = True
            GroupBox2.Enabled = True
        End If
    End Sub

    Private Sub rdoFurnished_CheckedChanged(sender As Object, e As EventArgs) Handles rdoFurnished.CheckedChanged
        txtFurnitureHire.Enabled = True
        txtFurnitureCost.Enabled = True
    End Sub

    Private Sub rdoUnfurnished_CheckedChanged(sender As Object, e As EventArgs) Handles rdoUnfurnished.CheckedChanged
        txtFurnitureHire.Enabled = False
        txtFurnitureCost.Enabled = False
    End Sub

    ''' <summary>
    ''' Choosing a motor cycle forces employer maintenance and employee ownership, and turns off
    ''' GroupBox9 and the driver option.
    ''' </summary>
    Private Sub rdoMotorCycle_CheckedChanged(sender As Object, e As EventArgs) Handles rdoMotorCycle.CheckedChanged
        rdoMaintEmployer.Checked = True
        rdoOwnEmployee.Checked = True
        GroupBox9.Enabled = False
        chkDriverProvided.Enabled = False
    End Sub

    ''' <summary>
    ''' When ticked, grbForm16 fills pnlMain less a margin; for a 1020 x 700 panel it becomes 1010 x
    ''' 550. The arrears box is moved into it at y = 250. When unticked, the per-employer grid and
    ''' allowance panel come back. Either way LoadDataForAllEmployer reloads the data.
    ''' </summary>
    Private Sub chkSalFromForm16_CheckedChanged(sender As Object, e As EventArgs) Handles chkSalFromForm16.CheckedChanged

        If chkSalFromForm16.Checked = True Then
            picForm16.Visible = True
            grbForm16.Location = New Point(3, 35)
            grbForm16.Size = New Point(pnlMain.Width - 10, pnlMain.Height - 150)
            sprSalaryForm16.Width = grbForm16.Width - 50
            grbForm16.Visible = True
            grbForm16.BringToFront()
            grbSalaryDetails.Visible = False
            pnlAllowance.Visible = False
            cboNoOfEmployer.Visible = False
            lblEmployer.Visible = False
            grbForm16.Controls.Add(grbArrears)
            grbArrears.Location = New Point(3, 250)
            grbArrears.Size = New Size(1000, 393)
            grbArrears.Visible = True
            sprArrears.Enabled = True
            grbArrears.Text = "Arrears Detail"
            sprSalaryForm16.Focus()
            sprSalaryForm16_Sheet1.SetActiveCell(0, 0)
        Else
            picForm16.Visible = False
            grbSalaryDetails.Visible = True
            pnlAllowance.Location = New Point(10, 260)
            pnlAllowance.Size = New Point(1000, 400)
            pnlAllowance.Visible = True
            grbForm16.Visible = False
            pnlAllowance.BringToFront()
            cboNoOfEmployer.Visible = True
            lblEmployer.Visible = True
        End If
        Call LoadDataForAllEmployer()
    End Sub

    Private Sub SaveData()
        On Error GoTo Err_Renamed
        Dim dtrSalaryForm16 As DataRow
        Dim dtSalaryForm16 As DataTable
        Dim i As Short
        Dim MaxEmp As Short
        ' The Form16 path stores one summary row per filled grid line and then clears the detailed
        ' tables for this assessee and AY.
        If chkSalFromForm16.Checked = True Then
            ' Rows are deleted first, so the Select below returns an empty table that still has
            ' the schema. New rows are added to it and inserted by UpdateDataSet with the same
            ' query.
            StrSql = "Delete from SalaryForm16 where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
            RunSql(StrSql)

            StrSql = "Select * from SalaryForm16 where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
            dtSalaryForm16 = GetTable(StrSql)

            ' NonEmptyRowCount limits the loop to the filled part of the grid. SrNo runs from 1 in
            ' grid order.
            For i = 0 To sprSalaryForm16_Sheet1.NonEmptyRowCount - 1
                dtrSalaryForm16 = dtSalaryForm16.NewRow
                dtrSalaryForm16("AssesseeNo") = intAssesseeNo.ToString
                dtrSalaryForm16("AY") = strAY
                dtrSalaryForm16("EmployerName") = sprSalaryForm16_Sheet1.Cells(i, 0).Text
                ' A row whose name cell has no Tag, such as a typed name not picked from the list,
                ' is saved with EmployerId 0.
                dtrSalaryForm16("EmployerId") = IIf(sprSalaryForm16_Sheet1.Cells(i, 0).Tag = Nothing, 0, sprSalaryForm16_Sheet1.Cells(i, 0).Tag)

                ' Val turns an empty cell into 0. Grid columns 2, 4, 6, 9 and 15 are not saved.
                dtrSalaryForm16("SalaryProvision") = Val(sprSalaryForm16_Sheet1.Cells(i, 1).Value)
                dtrSalaryForm16("ValuePerk") = Val(sprSalaryForm16_Sheet1.Cells(i, 3).Value)
                dtrSalaryForm16("ProfitLieo") = Val(sprSalaryForm16_Sheet1.Cells(i, 5).Value)
                dtrSalaryForm16("TotalSalary") = Val(sprSalaryForm16_Sheet1.Cells(i, 7).Value)

                dtrSalaryForm16("AllowanceExempt") = Val(sprSalaryForm16_Sheet1.Cells(i, 8).Value)
                dtrSalaryForm16("EntertainmentAllow") = Val(sprSalaryForm16_Sheet1.Cells(i, 10).Value)
                dtrSalaryForm16("ProfTax") = Val(sprSalaryForm16_Sheet1.Cells(i, 11).Value)
                dtrSalaryForm16("SalaryIncome") = Val(sprSalaryForm16_Sheet1.Cells(i, 12).Value)

                dtrSalaryForm16("EmplomentType") = sprSalaryForm16_Sheet1.Cells(i, 13).Text
                dtrSalaryForm16("IncomeNotified89A") = Val(sprSalaryForm16_Sheet1.Cells(i, 14).Value)
                dtrSalaryForm16("IncomeNotifiedOther89A") = Val(sprSalaryForm16_Sheet1.Cells(i, 16).Value)
                dtrSalaryForm16("Relief89AClaimed") = Val(sprSalaryForm16_Sheet1.Cells(i, 17).Value)
                ' Every row gets the same Relief89 value, taken from txtStandardDed.
                dtrSalaryForm16("Relief89") = Val(txtStandardDed.Text)
                dtrSalaryForm16("SalFromForm16") = "Yes"
                dtrSalaryForm16("SrNo") = (i + 1).ToString()

                ' The AY strings share one "YYYY-YY" format, so comparing them as text orders them
                ' by year. For example "2022-23" >= "2021-22".
                If strAY >= "2021-22" Then
                    ' For Individual or HUF under the new regime, these two figures come from the
                    ' cells' Tag instead of their displayed Value.
                    If blnNewTaxRegime = True And (strAssesseeStatus = "Individual" Or strAssesseeStatus = "HUF") Then
                        dtrSalaryForm16("EntAllowNewRegime") = Val(sprSalaryForm16_Sheet1.Cells(i, 10).Tag)
                        dtrSalaryForm16("ProfTaxNewRegime") = Val(sprSalaryForm16_Sheet1.Cells(i, 11).Tag)
                    Else
                        dtrSalaryForm16("EntAllowNewRegime") = Val(sprSalaryForm16_Sheet1.Cells(i, 10).Value)
                        dtrSalaryForm16("ProfTaxNewRegime") = Val(sprSalaryForm16_Sheet1.Cells(i, 11).Value)
                    End If
                End If

                dtSalaryForm16.Rows.Add(dtrSalaryForm16)
            Next

            Call UpdateDataSet(StrSql, dtSalaryForm16)

            ' These deletes remove the per-employer detail for this assessee and AY, so only the
            ' Form16 summary rows remain.
            StrSql = "Delete from SalBasicAllowances where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
            RunSql(StrSql)

            StrSql = "Delete from SalHRA where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
            RunSql(StrSql)

            StrSql = "Delete from SalAssetUsePerk where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
            RunSql(StrSql)

            StrSql = "Delete from SalAssetTranPerk where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' "
            RunSql(StrSql)

            StrSql = "Delete from SalPerk where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' "
            RunSql(StrSql)

            StrSql = "Delete from SalMain where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
            RunSql(StrSql)

        Else
            StrSql = "Delete from SalaryForm16 where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
            RunSql(StrSql)

            ' Saves the employer now on screen first, then the rest through
            ' SaveDataForAllEmployer.
            Call SaveSalaryData(intEmployerId)
            Call SaveDataForAllEmployer()

            ' With 3 employers MaxEmp is 4, so allowance rows with EmployerId 4 or higher are
            ' deleted. This drops employers removed by lowering the count. Blank or non-numeric
            ' text makes CInt raise an error, which goes to the handler.
            MaxEmp = CInt(cboNoOfEmployer.Text) + 1
            StrSql = "Delete from SalBasicAllowances where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' and EmployerId >=" & MaxEmp.ToString & " "
            RunSql(StrSql)
        End If

        ' Arrears are saved on both paths.
        Call SaveArrears()

        ' dtTaxDetails is cleared and reloaded from strQsql after the update, so it holds the new
        ' SalIncome.
        dtTaxDetails.Clear()

        StrSql = "Update TaxDetails Set SalIncome=" & Val(txtSalIncome.Text).ToString & " Where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.ToString & "'"
        RunSql(StrSql)
        dtTaxDetails = Connect.GetTable(strQsql)

        Call UpdateIncHeads("Sal")
        ' Ticks the salary head on frmIncomeHead so that screen shows salary as entered.
        frmIncomeHead.chkSalary.Checked = True

        ' From AY 2021-22 on, the salary figure is also written to the new-regime income table.
        If Not strAY < "2021-22" Then
            Dim clsNewRegimeIncome As New clsNewRegimeInc()
            If blnNewTaxRegime = True Then
                ' Under the new regime, an amount above 50000 is sent less 50000; for example
                ' 600000 is sent as 550000. An amount of 50000 or less, such as 40000, is sent
                ' unchanged.
                If Val(txtNewTaxRegime.Text) > 50000 Then
                    clsNewRegimeIncome.UpdateTable(Val(txtNewTaxRegime.Text) - 50000, "Salary", 0, 0, 0, 0, 0, 0, 0)
                Else
                    clsNewRegimeIncome.UpdateTable(Val(txtNewTaxRegime.Text), "Salary", 0, 0, 0, 0, 0, 0, 0)
                End If
            Else
                clsNewRegimeIncome.UpdateTable(Val(txtNewTaxRegime.Text), "Salary", 0, 0, 0, 0, 0, 0, 0)
            End If
        End If

        ' Clearing the change flag marks the form as saved.
        blnFormChang = False

Exit_Renamed:
        Exit Sub
Err_Renamed:
        ClsError.LogError("frmSalary - SaveData")
        ClsError.ReportErrors()
        Resume Exit_Renamed
    End Sub

    ''' <summary>
    ''' Follows SaveData's pattern: delete, reselect the empty table, add rows, then write them with
    ''' UpdateDataSet using that same query.
    ''' </summary>
    Private Sub SaveArrears()
        Dim i As Int16
        Dim dtrArrears As DataRow
        Dim dtArrears As New DataTable

        StrSql = "Delete from SalArrears where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' "
        RunSql(StrSql)

        StrSql = "Select * from SalArrears where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dtArrears = GetTable(StrSql)

        For i = 0 To sprArrears_Sheet1.NonEmptyRowCount - 1
            ' Lines with a blank previous-year cell are skipped, even inside the non-empty range.
            If sprArrears_Sheet1.Cells(i, 0).Text <> "" Then
                dtrArrears = dtArrears.NewRow
                dtrArrears("AssesseeNo") = intAssesseeNo.ToString
                dtrArrears("AY") = strAY
                dtrArrears("PreviousYear") = sprArrears_Sheet1.Cells(i, 0).Text
                dtrArrears("AssmentYear") = sprArrears_Sheet1.Cells(i, 1).Text
                dtrArrears("TaxableIncome") = Val(sprArrears_Sheet1.Cells(i, 2).Value)
                dtrArrears("Arrears") = Val(sprArrears_Sheet1.Cells(i, 3).Value)
                dtrArrears("ContributionAmount") = Val(sprArrears_Sheet1.Cells(i, 4).Value)
                dtrArrears("TotalIncome") = Val(sprArrears_Sheet1.Cells(i, 5).Value)
                dtrArrears("Rebate") = Val(sprArrears_Sheet1.Cells(i, 6).Value)
                dtrArrears("Relief") = Val(sprArrears_Sheet1.Cells(i, 7).Value)
                dtrArrears("TaxColEAftRebate") = Val(sprArrears_Sheet1.Cells(i, 8).Value)
                dtrArrears("TaxColCAftRebate") = Val(sprArrears_Sheet1.Cells(i, 9).Value)
                dtrArrears("TotalArrears") = Val(sprArrears_Sheet1.Cells(i, 10).Value)

                dtArrears.Rows.Add(dtrArrears)
            End If
        Next

        Call UpdateDataSet(StrSql, dtArrears)
    End Sub

    Private Sub TsbNext_Click(sender As Object, e As EventArgs) Handles TsbNext.Click
        On Error GoTo Err_Renamed

        ' Computing runs before saving, so the saved totals match the current inputs.
        Call btnCompute_Click(sender, e)
        Call SaveData()

        ' When blnCntrl is True, the save is kept but the form does not move to the next screen.
        If blnCntrl = True Then Exit Sub

        ' Opens the first ticked income head in this order: house property, business, capital
        ' gains, other sources. With none ticked it opens deductions.
        If frmIncomeHead.chkHP.Checked = True Then
            frmHouseProperty.Show()
            frmHouseProperty.BringToFront()
        ElseIf frmIncomeHead.chkBP.Checked = True Then
            frmBusiness.Show()
            frmBusiness.BringToFront()
        ElseIf frmIncomeHead.chkCG.Checked = True Then
            ' AY 2021-22 and later use frmCapitalGain; earlier years use frmCapitalGain19.
            If Not strAY < "2021-22" Then
                frmCapitalGain.Show()
                frmCapitalGain.BringToFront()
            Else

                frmCapitalGain19.Show()
                frmCapitalGain19.BringToFront()
            End If
        ElseIf frmIncomeHead.chkOS.Checked = True Then
            frmOtherSource.Show()
            frmOtherSource.BringToFront()
        Else
            frmDeduction.Show()
            frmDeduction.BringToFront()
        End If
        frmAssesseeIndex.Visible = False
        ' blnNext records that the user left forward. SalaryDefaultSetting resets it.
        blnNext = True
        Me.Visible = False
Exit_Renamed:
        Exit Sub
Err_Renamed:
        ClsError.LogError("frmSalary - TsbNext_Click")
        ClsError.ReportErrors()
        Resume Exit_Renamed

    End Sub

End Class
