Imports WindowsApplication1.Connect
Imports BriteRexAPI
Partial Public Class frmUtilizationOfFund22
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Maps the Roman-numeral codes "I" to "XIX" to their section label, matching only exact
    ''' strings. Any other code, including Nothing or a different case, reaches End If with no
    ''' assignment, so the function returns Nothing, the default for a String result.
    ''' </summary>
    Private Function GetProjectSectionName(ByVal strCode As String) As String
        If strCode = "I" Then
            GetProjectSectionName = "Section 10(21) read with section 35"
        ElseIf strCode = "II" Then
            GetProjectSectionName = "Section 10(22B)"
        ElseIf strCode = "III" Then
            GetProjectSectionName = "Section 10(23A)"
        ElseIf strCode = "IV" Then
            GetProjectSectionName = "Section 10(23B)"
        ElseIf strCode = "V" Then
            GetProjectSectionName = "Section 10(23C)(iiiad)"
        ElseIf strCode = "VI" Then
            GetProjectSectionName = "Section 10(23C)(iiiae)"
        ElseIf strCode = "VII" Then
            GetProjectSectionName = "Section 10(23C)(iv)"
        ElseIf strCode = "VIII" Then
            GetProjectSectionName = "Section 10(23C)(v)"
        ElseIf strCode = "IX" Then
            GetProjectSectionName = "Section 10(23C)(vi)"
        ElseIf strCode = "X" Then
            GetProjectSectionName = "Section 10(23C)(via)"
        ElseIf strCode = "XI" Then
            GetProjectSectionName = "Section(10(23D))"
        ElseIf strCode = "XII" Then
            GetProjectSectionName = "Section 10(23DA)"
        ElseIf strCode = "XIII" Then
            GetProjectSectionName = "Section 10(23FB)"
        ElseIf strCode = "XIV" Then
            GetProjectSectionName = "Section 10(24)"
        ElseIf strCode = "XV" Then
            GetProjectSectionName = "Section 10(46)"
        ElseIf strCode = "XVI" Then
            GetProjectSectionName = "Section 10(47)"
        ElseIf strCode = "XVII" Then
            GetProjectSectionName = "Section 11"
        ElseIf strCode = "XVIII" Then
            GetProjectSectionName = "Section 13A"
        ElseIf strCode = "XIX" Then
            GetProjectSectionName = "Section 13B"

        End If

    End Function
    ''' <summary>
    ''' Maps a project code to a label with the code appended after a hyphen; for example "vA" gives
    ''' "Law-vA" and "iiiD" gives "Any other research-iiiD". An unmatched code returns Nothing,
    ''' because the function's return variable is never assigned.
    ''' </summary>
    Private Function GetProjectCode(ByVal strCode As String) As String
        If strCode = "iA" Then
            GetProjectCode = "Relief of the poor-iA"
        ElseIf strCode = "iB" Then
            GetProjectCode = "Education-iB"
        ElseIf strCode = "iC" Then
            GetProjectCode = "Medical Relief-iC"
        ElseIf strCode = "iD" Then
            GetProjectCode = "Preservation of environment including watersheds, forests and  wildlife-iD"
        ElseIf strCode = "iE" Then
            GetProjectCode = "Preservation of monuments or places or objects of artistic or historic interest-iE"
        ElseIf strCode = "iF" Then
            GetProjectCode = "Object of general public utility-iF"
        ElseIf strCode = "iG" Then
            GetProjectCode = "Development of khadi or village industries-iG"
        ElseIf strCode = "RELIGIOUS" Then
            GetProjectCode = "Religious-RELIGIOUS"
        ElseIf strCode = "iiiA" Then
            GetProjectCode = "Scientific Research-iiiA"
        ElseIf strCode = "iiiB" Then
            GetProjectCode = "Social Research-iiiB"
        ElseIf strCode = "iiiC" Then
            GetProjectCode = "Statistical research-iiiC"
        ElseIf strCode = "iiiD" Then
            GetProjectCode = "Any other research-iiiD"
        ElseIf strCode = "NEWSAGENCY" Then
            GetProjectCode = "News Agency-NEWSAGENCY"
        ElseIf strCode = "vA" Then
            GetProjectCode = "Law-vA"
        ElseIf strCode = "vB" Then
            GetProjectCode = "Medicine-vB"
        ElseIf strCode = "vC" Then
            GetProjectCode = "Accountancy-vC"
        ElseIf strCode = "vD" Then
            GetProjectCode = "Engineering-vD"
        ElseIf strCode = "vE" Then
            GetProjectCode = "Architecture-vE"
        ElseIf strCode = "vF" Then
            GetProjectCode = "Company secretaries-vF"
        ElseIf strCode = "vG" Then
            GetProjectCode = "Chemistry-vG"
        ElseIf strCode = "vH" Then
            GetProjectCode = "Materials management-vH"
        ElseIf strCode = "vI" Then
            GetProjectCode = "Town planning-vI"
        ElseIf strCode = "vJ" Then
            GetProjectCode = "Any other profession-vJ"
        ElseIf strCode = "TRADEUNION" Then
            GetProjectCode = "Trade union-TRADEUNION"
        ElseIf strCode = "POLITICAL_PARTY" Then
            GetProjectCode = "Political party-POLITICAL_PARTY"
        ElseIf strCode = "ELECTORALTRUST" Then
            GetProjectCode = "Electoral trust-ELECTORALTRUST"
        ElseIf strCode = "ixA" Then
            GetProjectCode = "Specified income arising to a body/authority/Board/Trust/Commission u/s 1046-ixA"
        ElseIf strCode = "ixB" Then
            GetProjectCode = "Infrastructure Debt fund u/s 1047-ixB"
        ElseIf strCode = "ixC" Then
            GetProjectCode = "Any other-ixC"

        End If

    End Function
    ''' <summary>
    ''' Copies last year's trust details into the controls by reading AOPTrustDetails for the
    ''' current assessee and strPrevAY. Only the first returned row is used. If no row exists, every
    ''' control keeps its current value, but project details are still loaded and the success
    ''' message still appears.
    ''' </summary>
    Private Sub btnImportXML_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImportXML.Click
        ' From prev year
        StrSql = "Select * from AOPTrustDetails where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strPrevAY.ToString & "'"
        Dim mTable = GetTable(StrSql)
        If mTable.Rows.Count > 0 Then
            ' Values go in through Text, so a combo box shows the stored string even when it is
            ' not one of its list items.
            cboReturnFurnished.Text = mTable.Rows(0).Item("ReturnFurnished").ToString
            cboSecExemptionClaimed.Text = mTable.Rows(0).Item("Us10ExemptDesc1").ToString
            cboYesno.Text = mTable.Rows(0).Item("cboYesNo").ToString
            txtApprovalNo.Text = mTable.Rows(0).Item("ApprovalNumber").ToString
            mskApprovalDate.Text = mTable.Rows(0).Item("ApprovalDate").ToString
            cboIsBooksMaintainedYes.Text = mTable.Rows(0).Item("IsBooksMaintained").ToString
            cboIsRecordExcessYes.Text = mTable.Rows(0).Item("IsRecordExcess").ToString
            cboIsAuditedYes.Text = mTable.Rows(0).Item("IsAudited").ToString
            cboIsReportSubmittedYes.Text = mTable.Rows(0).Item("IsReportSubmitted").ToString
            mskAuditDate.Text = mTable.Rows(0).Item("AuditDate").ToString
            cboCharitable.Text = mTable.Rows(0).Item("IsCharitable").ToString
            cboCommercialUs215.Text = mTable.Rows(0).Item("IsCommercialUs215").ToString
            cboAggregate.Text = mTable.Rows(0).Item("IsAggregate").ToString
            mskAuditDate.Text = mTable.Rows(0).Item("AuditDate").ToString
            ' Val turns a blank or non-numeric column into 0 rather than raising an error, so a
            ' missing amount is copied as 0.
            txtIncomeHeldUnderTrust.Text = Val(mTable.Rows(0).Item("IncomeHeldUnderTrust").ToString)
            ' The business-profession amount goes into a form-level field rather than a control,
            ' so it is kept for other code in the form and is not shown here.
            dblTrustBP = Val(mTable.Rows(0).Item("TrustBP").ToString)
            cboCharitable.Text = mTable.Rows(0).Item("IsCharitable").ToString
            cboCommercialUs215.Text = mTable.Rows(0).Item("IsCommercialUs215").ToString
            txtPercntNatOfTrade.Text = mTable.Rows(0).Item("IsCommercialUs215Per").ToString
            txtPercntAnyTrade.Text = mTable.Rows(0).Item("IsAggregatePer").ToString
            cboAggregate.Text = mTable.Rows(0).Item("IsAggregate").ToString
            cboChangeInActivitiesDuringYr.Text = mTable.Rows(0).Item("IsChange").ToString
            mskDateOfChange.Text = mTable.Rows(0).Item("IsChangeDate").ToString
            cboFreshRegSec12A.Text = mTable.Rows(0).Item("FreshReg").ToString
            cboFreshRegGrantedUs12AA.Text = mTable.Rows(0).Item("FreshReg12A").ToString
            mskDateOfFreshReg.Text = mTable.Rows(0).Item("FreshRegDate").ToString
            cboMarginalRateUs164.Text = mTable.Rows(0).Item("LiabletoTaxUS164").ToString
            cboFirstReturnFlag.Text = mTable.Rows(0).Item("FirstReturn").ToString
        End If

        ' Runs whether or not a trust row was found, because project details are loaded separately
        ' for the same previous year.
        LoadProjectDtls(strPrevAY)
        ShowMessage("Data Copied Successfully from AY " & strPrevAY)
    End Sub
    Private Sub btnImportXML_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnImportXML.MouseHover
        ' Hover styling is left to the shared helper, which receives the button as sender.
        MouseHoverEvent(sender)
    End Sub
    Private Sub btnImportXML_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnImportXML.MouseLeave
        MouseLeaveEvent(sender)
    End Sub
    Private Sub sprAccumulated_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs)
        ' Every total is reset first; without this, each change would add the whole grid again on
        ' top of the old totals.
        txtAccumulate2.Text = 0
        txtAccumulate4.Text = 0
        txtAccumulate5.Text = 0
        txtAccumulate6.Text = 0
        txtAccumulate7.Text = 0
        txtAccumulate8.Text = 0
        txtAccumulate9.Text = 0
        txtAccumulate10.Text = 0
        txtAccumulate11.Text = 0
        txtAccumulate12.Text = 0
        txtAccumulate13.Text = 0
        ' NonEmptyRowCount limits the loop to rows up to the last one holding data. A blank cell
        ' adds 0 through Val. For example, 500 and 300 in column 1 of two rows give txtAccumulate2
        ' = 800.
        For iRow As Int16 = 0 To CInt(sprAccumulated_Sheet1.NonEmptyRowCount - 1)
            txtAccumulate2.Text = Val(txtAccumulate2.Text) + Val(sprAccumulated_Sheet1.Cells(iRow, 1).Value)
            txtAccumulate4.Text = Val(txtAccumulate4.Text) + Val(sprAccumulated_Sheet1.Cells(iRow, 3).Value)
            txtAccumulate5.Text = Val(txtAccumulate5.Text) + Val(sprAccumulated_Sheet1.Cells(iRow, 4).Value)
            txtAccumulate6.Text = Val(txtAccumulate6.Text) + Val(sprAccumulated_Sheet1.Cells(iRow, 5).Value)
            txtAccumulate7.Text = Val(txtAccumulate7.Text) + Val(sprAccumulated_Sheet1.Cells(iRow, 6).Value)
            txtAccumulate8.Text = Val(txtAccumulate8.Text) + Val(sprAccumulated_Sheet1.Cells(iRow, 7).Value)
            txtAccumulate9.Text = Val(txtAccumulate9.Text) + Val(sprAccumulated_Sheet1.Cells(iRow, 8).Value)
            txtAccumulate10.Text = Val(txtAccumulate10.Text) + Val(sprAccumulated_Sheet1.Cells(iRow, 9).Value)
            txtAccumulate11.Text = Val(txtAccumulate11.Text) + Val(sprAccumulated_Sheet1.Cells(iRow, 10).Value)
            txtAccumulate12.Text = Val(txtAccumulate12.Text) + Val(sprAccumulated_Sheet1.Cells(iRow, 11).Value)
            txtAccumulate13.Text = Val(txtAccumulate13.Text) + Val(sprAccumulated_Sheet1.Cells(iRow, 12).Value)
        Next iRow
    End Sub

    ''' <summary>
    ''' Recomputes the two derived columns of each Schedule D row, then the five column totals. Both
    ''' results are passed on to the balance sheet grid and the section 11 chargeable income box.
    ''' </summary>
    Private Sub sprScheduleD_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs)
        txtTotAmountAppliedPY.Text = 0
        txtTotAmountToBeApplied.Text = 0
        txtTotAmountAppliedCurrAY.Text = 0
        txtTotAmountNotAppliedCurrAY.Text = 0
        txtTotBalanceAmount.Text = 0
        For iRow As Integer = 0 To sprScheduleD_Sheet1.NonEmptyRowCount - 1
            ' Column 7 is column 1 minus column 4, floored at 0. For example, 1000 and 600 give
            ' 400, while 600 and 1000 give 0 rather than -400.
            If Val(sprScheduleD_Sheet1.Cells(iRow, 1).Value) - Val(sprScheduleD_Sheet1.Cells(iRow, 4).Value) < 0 Then
                sprScheduleD_Sheet1.Cells(iRow, 7).Value = 0
            Else
                sprScheduleD_Sheet1.Cells(iRow, 7).Value = (Val(sprScheduleD_Sheet1.Cells(iRow, 1).Value) - Val(sprScheduleD_Sheet1.Cells(iRow, 4).Value))
            End If
            ' Column 6 is column 4 minus column 5, floored at 0. For example, 600 and 250 give
            ' 350.
            If Val(sprScheduleD_Sheet1.Cells(iRow, 4).Value) - Val(sprScheduleD_Sheet1.Cells(iRow, 5).Value) < 0 Then
                sprScheduleD_Sheet1.Cells(iRow, 6).Value = 0
            Else
                sprScheduleD_Sheet1.Cells(iRow, 6).Value = (Val(sprScheduleD_Sheet1.Cells(iRow, 4).Value) - Val(sprScheduleD_Sheet1.Cells(iRow, 5).Value))
            End If
            ' The derived columns are written before the sums, so the totals of columns 6 and 7
            ' use this pass's values and not stale ones.
            txtTotAmountAppliedPY.Text = Val(txtTotAmountAppliedPY.Text) + Val(sprScheduleD_Sheet1.Cells(iRow, 1).Value)
            txtTotAmountToBeApplied.Text = Val(txtTotAmountToBeApplied.Text) + Val(sprScheduleD_Sheet1.Cells(iRow, 4).Value)
            txtTotAmountAppliedCurrAY.Text = Val(txtTotAmountAppliedCurrAY.Text) + Val(sprScheduleD_Sheet1.Cells(iRow, 5).Value)
            txtTotAmountNotAppliedCurrAY.Text = Val(txtTotAmountNotAppliedCurrAY.Text) + Val(sprScheduleD_Sheet1.Cells(iRow, 6).Value)
            txtTotBalanceAmount.Text = Val(txtTotBalanceAmount.Text) + Val(sprScheduleD_Sheet1.Cells(iRow, 7).Value)
            ' The row whose year text in column 0 equals the current financial year supplies the
            ' deemed-applied amount. If several rows match, the last one wins, and if none match
            ' the box keeps its previous value.
            If sprScheduleD_Sheet1.Cells(iRow, 0).Text = strFinancialYear Then
                txtAmtDeemedToBeApplied.Text = Val(sprScheduleD_Sheet1.Cells(iRow, 1).Value)
            End If
        Next iRow

        ' Fixed cell (6,6) of the balance sheet grid receives the balance total, so moving that
        ' row or column there would break this link.
        sprBalanceSheet_Sheet1.Cells(6, 6).Value = Val(txtTotBalanceAmount.Text)
        txtIncomeChargeable11B.Text = Val(txtTotAmountNotAppliedCurrAY.Text)
    End Sub
    Private Sub btnCopyPartC_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCopyPartC.Click
        ' Loads trustee details for strPrevAY and always confirms afterwards, with no check on
        ' whether any rows were copied.
        LoadTrusteeDtls(strPrevAY)
        ShowMessage("Data Copied Successfully from AY " & strPrevAY)
    End Sub

    ''' <summary>
    ''' Totals column 1 of the section 10 income grid when a cell change is committed.
    ''' </summary>
    Private Sub sprIncUS10_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs)
        txtUs10ExemptAmtTotal.Text = 0
        For iRow As Integer = 0 To sprIncUS10_Sheet1.NonEmptyRowCount - 1
            txtUs10ExemptAmtTotal.Text = Val(txtUs10ExemptAmtTotal.Text) + Val(sprIncUS10_Sheet1.Cells(iRow, 1).Value)
        Next
    End Sub
    ''' <summary>
    ''' Runs the same summing as the change handler, so the total is also rebuilt from this editor
    ''' event. Any change to the logic must be made in both handlers.
    ''' </summary>
    Private Sub sprIncUS10_EditChange(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs)
        txtUs10ExemptAmtTotal.Text = 0
        For iRow As Integer = 0 To sprIncUS10_Sheet1.NonEmptyRowCount - 1
            txtUs10ExemptAmtTotal.Text = Val(txtUs10ExemptAmtTotal.Text) + Val(sprIncUS10_Sheet1.Cells(iRow, 1).Value)
        Next
    End Sub

    Private Sub spr115TDDetails_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles spr115TDDetails.Advance

        ' The grid grows by one row whenever the advance is forward, so entry can carry on past
        ' the last row; a backward advance adds nothing.
        If e.AdvanceNext = True Then
            spr115TDDetails_Sheet1.RowCount += 1
        End If
    End Sub
    Private Sub cboReturnFurnished_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboReturnFurnished.SelectedIndexChanged
        ' The list of exemptions claimed is refilled from whatever text the return-furnished combo
        ' box now shows.
        ListExemptionClaimed(cboReturnFurnished.Text)
    End Sub

    Private Sub txtSchAIRec_TextChanged(sender As Object, e As EventArgs)
        ' All nine income fields are summed again rather than adjusted by the changed field, so
        ' the result does not depend on which box raised the event. Blank or non-numeric boxes
        ' count as 0.
        txtSchAITot.Text = Val(txtSchAIRec.Text) + Val(txtSchAIIncidental.Text) + Val(txtSchAIRent.Text) + Val(txtSchAIComm.Text) + Val(txtSchAIDivident.Text) + Val(txtSchAIOtherInc.Text) + Val(txtSchAIAgri.Text) + Val(txtSchAIInterest.Text) + Val(txtSchAINetConsdrnTrnsfrCapAsst.Text)
        ' The aggregate previous-year income simply mirrors this total.
        txtPreYrAggrIncome.Text = Val(txtSchAITot.Text)
    End Sub

    Private Sub btnEC_Click(sender As Object, e As EventArgs)
        ' The group is shown at a fixed position and size and brought to the front so it covers
        ' the controls beneath it.
        grbEC19.Visible = True
        grbEC19.Location = New System.Drawing.Point(16, 60)
        grbEC19.Size = New System.Drawing.Point(970, 600)
        grbEC19.BringToFront()
    End Sub

    Private Sub btnSchI_Click(sender As Object, e As EventArgs)
        pnlDetails.Visible = True
        pnlDetails.Location = New System.Drawing.Point(20, 224)
        ' The panel is made 50 pixels narrower than the utilization panel and 480 high, and the
        ' grid is set to the panel's width so it fills it.
        pnlDetails.Size = New System.Drawing.Size(pnlUtilization.Width - 50, 480)
        sprAccumulated.Width = pnlDetails.Width
        pnlDetails.BringToFront()
    End Sub

    Private Sub btnAI_Click(sender As Object, e As EventArgs)
        grbAI.Visible = True
        grbAI.Location = New System.Drawing.Point(16, 100)
        ' The fixed 970 by 600 size matches the EC group box shown by btnEC_Click.
        grbAI.Size = New System.Drawing.Point(970, 600)

        grbAI.BringToFront()
    End Sub

    Private Sub btnIclose_Click(sender As Object, e As EventArgs)
        For iRow As Integer = 0 To sprAccumulated_Sheet1.NonEmptyRowCount - 1
            ' Grid indexes are zero-based while messages count from 1, so index 9 against 8 is
            ' reported as column 10 against column 9, and the row number is iRow + 1.
            If Val(sprAccumulated_Sheet1.Cells(iRow, 9).Value) > Val(sprAccumulated_Sheet1.Cells(iRow, 8).Value) Then
                ShowErrorMessage("Schedule I: column 10 should be less than Column 9 in row no." & iRow + 1)
            End If
            If Val(sprAccumulated_Sheet1.Cells(iRow, 10).Value) > Val(sprAccumulated_Sheet1.Cells(iRow, 8).Value) Then
                ShowErrorMessage("Schedule I: column 11 should be less than Column 9 row no." & iRow + 1)
            End If
            ' As in Schedule D, the row for the current financial year supplies the accumulated
            ' amount from column 1, and the last matching row wins.
            If strFinancialYear = sprAccumulated_Sheet1.Cells(iRow, 0).Text Then
                txtAmtAccumulated112.Text = Val(sprAccumulated_Sheet1.Cells(iRow, 1).Value)
            End If
        Next iRow
        pnlDetails.Visible = False
        ' txtAccumulate13 holds the column 12 total built by sprAccumulated_Change, so this value
        ' is only current if that handler ran after the last edit.
        txtIncomeChargeable113.Text = Val(txtAccumulate13.Text)
    End Sub

    Private Sub sprRegApprUnderOthITADtls_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprRegApprUnderOthITADtls.Advance
        ' Same forward-advance rule as the other grids: each forward advance past the end adds one
        ' row.
        If e.AdvanceNext = True Then
            sprRegApprUnderOthITADtls_Sheet1.RowCount += 1
        End If
    End Sub
    Private Sub sprRegApprUnderITADtls_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprRegApprUnderITADtls.Advance
        ' Forward advance adds one row to the ITA registration grid, in the same way as the grid
        ' above.
        If e.AdvanceNext = True Then
            sprRegApprUnderITADtls_Sheet1.RowCount += 1
        End If
    End Sub
    Private Sub txtSchECCapitalWork19_TextChanged(sender As Object, e As EventArgs)
        ' Total of other capital expenditure, summed again from all four fields so that an edit to
        ' any one of them yields the full sum.
        txtECTotofOthCapExp.Text = Val(txtSchECCapitalWork19.Text) + Val(txtECAcqtFixAsst.Text) + Val(txtECExetnus111A.Text) + Val(txtECOtherCapitalExp.Text)
    End Sub
End Class
