' Lets the user enter and recalculate a trust's fund utilisation and accumulation schedules in
' spreadsheet grids and text boxes, and copy the previous assessment year's answers into the form.
' The grid Change handlers recompute derived columns row by row, then rebuild the running totals
' from zero on every change, so the totals always reflect the whole sheet. Schedule D totals are
' also pushed into cells of the balance sheet and 115BBI grids. The copy buttons read the year in
' BriteRexMain.strPrevAY and hand project or trustee loading to LoadProjectDtls and
' LoadTrusteeDtls. The button handlers for the Schedule I, A-I and EC sections place their group
' or panel at a fixed spot and bring it to the front.
Partial Public Class frmUtilizationOfFund23
    Inherits System.Windows.Forms.Form

   ''' <summary>
   ''' Maps a short category code to its display label, with the code kept as a suffix after a
   ''' hyphen. For example, "iB" gives "Education-iB". The match is on the exact code text. A code
   ''' not listed falls through every branch, so the function returns Nothing, the String default.
   ''' </summary>
   Private Function GetProjectCode(ByVal strCode As String) As String
        If strCode = "iA" Then
            Return ("Relief of the poor-iA")
        ElseIf strCode = "iB" Then
            Return ("Education-iB")
        ElseIf strCode = "iC" Then
            Return ("Medical Relief-iC")
        ElseIf strCode = "iD" Then
            Return ("Preservation of environment including watersheds, forests and  wildlife-iD")
        ElseIf strCode = "iE" Then
            Return ("Preservation of monuments or places or objects of artistic or historic interest-iE")
        ElseIf strCode = "iF" Then
            Return ("Object of general public utility-iF")
        ElseIf strCode = "iG" Then
            Return ("Development of khadi or village industries-iG")
        ElseIf strCode = "RELIGIOUS" Then
            Return ("Religious-RELIGIOUS")
        ElseIf strCode = "iiiA" Then
            Return ("Scientific Research-iiiA")
        ElseIf strCode = "iiiB" Then
            Return ("Social Research-iiiB")
        ElseIf strCode = "iiiC" Then
            Return ("Statistical research-iiiC")
        ElseIf strCode = "iiiD" Then
            Return ("Any other research-iiiD")
        ElseIf strCode = "NEWSAGENCY" Then
            Return ("News Agency-NEWSAGENCY")
        ElseIf strCode = "vA" Then
            Return ("Law-vA")
        ElseIf strCode = "vB" Then
            Return ("Medicine-vB")
        ElseIf strCode = "vC" Then
            Return ("Accountancy-vC")
        ElseIf strCode = "vD" Then
            Return ("Engineering-vD")
        ElseIf strCode = "vE" Then
            Return ("Architecture-vE")
        ElseIf strCode = "vF" Then
            Return ("Company secretaries-vF")
        ElseIf strCode = "vG" Then
            Return ("Chemistry-vG")
        ElseIf strCode = "vH" Then
            Return ("Materials management-vH")
        ElseIf strCode = "vI" Then
            Return ("Town planning-vI")
        ElseIf strCode = "vJ" Then
            Return ("Any other profession-vJ")
        ElseIf strCode = "TRADEUNION" Then
            Return ("Trade union-TRADEUNION")
        ElseIf strCode = "POLITICAL_PARTY" Then
            Return ("Political party-POLITICAL_PARTY")
        ElseIf strCode = "ELECTORALTRUST" Then
            Return ("Electoral trust-ELECTORALTRUST")
        ElseIf strCode = "ixA" Then
            Return ("Specified income arising to a body/authority/Board/Trust/Commission u/s 1046-ixA")
        ElseIf strCode = "ixB" Then
            Return ("Infrastructure Debt fund u/s 1047-ixB")
        ElseIf strCode = "ixC" Then
            Return ("Any other-ixC")
        End If
    End Function
    ''' <summary>
    ''' Copies the first matching AOPTrustDetails row for this assessee and the previous AY into the
    ''' form controls. When no row is found, the controls keep their current values, but the project
    ''' details are still loaded and the success message is still shown.
    ''' </summary>
    Private Sub btnImportXML_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImportXML.Click
        Dim dtPrvAY As DataTable
        BriteRexMain.StrSql = "Select * from AOPTrustDetails where AssesseeNo='" & BriteRexMain.intAssesseeNo.ToString & "' and AY='" & BriteRexMain.strPrevAY.ToString & "'"
        dtPrvAY = Connect.GetTable(BriteRexMain.StrSql)
        If dtPrvAY.Rows.Count > 0 Then
            cboReturnFurnished.Text = dtPrvAY.Rows(0).Item("ReturnFurnished").ToString
            cboSecExemptionClaimed.Text = dtPrvAY.Rows(0).Item("Us10ExemptDesc1").ToString
            cboYesno.Text = dtPrvAY.Rows(0).Item("cboYesNo").ToString
            txtApprovalNo.Text = dtPrvAY.Rows(0).Item("ApprovalNumber").ToString
            mskApprovalDate.Text = dtPrvAY.Rows(0).Item("ApprovalDate").ToString
            cboIsBooksMaintainedYes.Text = dtPrvAY.Rows(0).Item("IsBooksMaintained").ToString
            cboIsRecordExcessYes.Text = dtPrvAY.Rows(0).Item("IsRecordExcess").ToString
            cboIsAuditedYes.Text = dtPrvAY.Rows(0).Item("IsAudited").ToString
            cboIsReportSubmittedYes.Text = dtPrvAY.Rows(0).Item("IsReportSubmitted").ToString
            mskAuditDate.Text = dtPrvAY.Rows(0).Item("AuditDate").ToString
            cboCharitable.Text = dtPrvAY.Rows(0).Item("IsCharitable").ToString
            cboCommercialUs215.Text = dtPrvAY.Rows(0).Item("IsCommercialUs215").ToString
            cboAggregate.Text = dtPrvAY.Rows(0).Item("IsAggregate").ToString
            mskAuditDate.Text = dtPrvAY.Rows(0).Item("AuditDate").ToString
            ' Val turns a blank or non-numeric stored value into 0 instead of raising an error.
            txtIncomeHeldUnderTrust.Text = Val(dtPrvAY.Rows(0).Item("IncomeHeldUnderTrust").ToString)
            ' Kept in the form-level field rather than in a control, so later calculations can
            ' read it.
            dblTrustBP = Val(dtPrvAY.Rows(0).Item("TrustBP").ToString)
            cboCharitable.Text = dtPrvAY.Rows(0).Item("IsCharitable").ToString
            cboCommercialUs215.Text = dtPrvAY.Rows(0).Item("IsCommercialUs215").ToString
            txtPercntNatOfTrade.Text = dtPrvAY.Rows(0).Item("IsCommercialUs215Per").ToString
            txtPercntAnyTrade.Text = dtPrvAY.Rows(0).Item("IsAggregatePer").ToString
            cboAggregate.Text = dtPrvAY.Rows(0).Item("IsAggregate").ToString
            cboChangeInActivitiesDuringYr.Text = dtPrvAY.Rows(0).Item("IsChange").ToString
            mskDateOfChange.Text = dtPrvAY.Rows(0).Item("IsChangeDate").ToString
            cboFreshRegSec12A.Text = dtPrvAY.Rows(0).Item("FreshReg").ToString
            cboFreshRegGrantedUs12AA.Text = dtPrvAY.Rows(0).Item("FreshReg12A").ToString
            mskDateOfFreshReg.Text = dtPrvAY.Rows(0).Item("FreshRegDate").ToString
            cboMarginalRateUs164.Text = dtPrvAY.Rows(0).Item("LiabletoTaxUS164").ToString
            cboFirstReturnFlag.Text = dtPrvAY.Rows(0).Item("FirstReturn").ToString
        End If

        ' Runs after the header fields are filled, and whether or not a trust row was found.
        Call LoadProjectDtls(BriteRexMain.strPrevAY)

        BriteRexMain.ShowMessage("Data Copied Successfully from AY " & BriteRexMain.strPrevAY)
    End Sub
    Private Sub btnImportXML_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnImportXML.MouseHover
        BriteRexMain.MouseHoverEvent(sender)
    End Sub
    Private Sub btnImportXML_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnImportXML.MouseLeave
        BriteRexMain.MouseLeaveEvent(sender)
    End Sub
    ''' <summary>
    ''' Recomputes the accumulated-income grid each time a cell changes. The derived columns are
    ''' written first in each row, so the totals added below already include the fresh values.
    ''' </summary>
    Private Sub sprAccumulated_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprAccumulated.Change
        ' An Int16 index limits the loop to 32767 rows.
        Dim i As Int16
        ' Each total is reset here, because the loop below adds every row again rather than
        ' adjusting for the one edited cell.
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
        txtAccumulate14.Text = 0
        txtAccumulate15.Text = 0

        For i = 0 To sprAccumulated_Sheet1.NonEmptyRowCount - 1
            ' Column 4 is column 1 minus column 3, and column 7 is column 4 minus column 5. For
            ' example, 1000, 200 and 100 give 800 and then 700.
            sprAccumulated_Sheet1.Cells(i, 4).Value = Val(sprAccumulated_Sheet1.Cells(i, 1).Value) - Val(sprAccumulated_Sheet1.Cells(i, 3).Value)
            sprAccumulated_Sheet1.Cells(i, 7).Value = Val(sprAccumulated_Sheet1.Cells(i, 4).Value) - Val(sprAccumulated_Sheet1.Cells(i, 5).Value)
            ' Column 11 is column 7 minus columns 8, 9 and 10. Continuing the example, with 300,
            ' 50 and 50 this gives 700 - 400 = 300.
            sprAccumulated_Sheet1.Cells(i, 11).Value = Val(sprAccumulated_Sheet1.Cells(i, 7).Value) - Val(sprAccumulated_Sheet1.Cells(i, 8).Value) _
            - Val(sprAccumulated_Sheet1.Cells(i, 9).Value) - Val(sprAccumulated_Sheet1.Cells(i, 10).Value)
            ' The year text in column 0 decides how column 15 is derived. For 2016-17 it is column
            ' 7 minus column 8 (700 - 300 = 400 in the example). For 2017-18 it is left as
            ' entered. For any other year it is the sum of columns 9, 10, 13 and 14.
            If sprAccumulated_Sheet1.Cells(i, 0).Text = "2016-17" Then
                sprAccumulated_Sheet1.Cells(i, 15).Value = Val(sprAccumulated_Sheet1.Cells(i, 7).Value) - Val(sprAccumulated_Sheet1.Cells(i, 8).Value)
            ElseIf sprAccumulated_Sheet1.Cells(i, 0).Text <> "2017-18" Then
                sprAccumulated_Sheet1.Cells(i, 15).Value = Val(sprAccumulated_Sheet1.Cells(i, 9).Value) + Val(sprAccumulated_Sheet1.Cells(i, 10).Value) + Val(sprAccumulated_Sheet1.Cells(i, 13).Value) + Val(sprAccumulated_Sheet1.Cells(i, 14).Value)
            End If
            ' Columns 2 and 6 have no total box. Every other numeric column from 1 to 15 is summed
            ' into its matching txtAccumulate box.
            txtAccumulate2.Text = Val(txtAccumulate2.Text) + Val(sprAccumulated_Sheet1.Cells(i, 1).Value)
            txtAccumulate4.Text = Val(txtAccumulate4.Text) + Val(sprAccumulated_Sheet1.Cells(i, 3).Value)
            txtAccumulate5.Text = Val(txtAccumulate5.Text) + Val(sprAccumulated_Sheet1.Cells(i, 4).Value)
            txtAccumulate6.Text = Val(txtAccumulate6.Text) + Val(sprAccumulated_Sheet1.Cells(i, 5).Value)
            txtAccumulate7.Text = Val(txtAccumulate7.Text) + Val(sprAccumulated_Sheet1.Cells(i, 7).Value)
            txtAccumulate8.Text = Val(txtAccumulate8.Text) + Val(sprAccumulated_Sheet1.Cells(i, 8).Value)
            txtAccumulate9.Text = Val(txtAccumulate9.Text) + Val(sprAccumulated_Sheet1.Cells(i, 9).Value)
            txtAccumulate10.Text = Val(txtAccumulate10.Text) + Val(sprAccumulated_Sheet1.Cells(i, 10).Value)
            txtAccumulate11.Text = Val(txtAccumulate11.Text) + Val(sprAccumulated_Sheet1.Cells(i, 11).Value)
            txtAccumulate12.Text = Val(txtAccumulate12.Text) + Val(sprAccumulated_Sheet1.Cells(i, 12).Value)
            txtAccumulate13.Text = Val(txtAccumulate13.Text) + Val(sprAccumulated_Sheet1.Cells(i, 13).Value)
            txtAccumulate14.Text = Val(txtAccumulate14.Text) + Val(sprAccumulated_Sheet1.Cells(i, 14).Value)
            txtAccumulate15.Text = Val(txtAccumulate15.Text) + Val(sprAccumulated_Sheet1.Cells(i, 15).Value)
        Next
    End Sub
    ''' <summary>
    ''' Recomputes Schedule D whenever a cell changes, clamping both balances at zero and rebuilding
    ''' every total from scratch.
    ''' </summary>
    Private Sub sprScheduleD_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprScheduleD.Change
        Dim i As Int32
        txtTotAmountAppliedPY.Text = 0
        txtTotAmountToBeApplied.Text = 0
        txtTotAmountAppliedCurrAY.Text = 0
        txtTotAmountNotAppliedCurrAY.Text = 0
        txtamtreqrdapp.Text = 0
        txtamttaxanyay.Text = 0
        txtTotBalanceAmount.Text = 0
        For i = 0 To sprScheduleD_Sheet1.NonEmptyRowCount - 1
            ' Column 10 is column 4 minus column 7, floored at 0. For example, 500 and 700 give 0,
            ' not -200.
            If (Val(sprScheduleD_Sheet1.Cells(i, 4).Value) - Val(sprScheduleD_Sheet1.Cells(i, 7).Value)) < 0 Then
                sprScheduleD_Sheet1.Cells(i, 10).Value = 0
            Else
                sprScheduleD_Sheet1.Cells(i, 10).Value = Val(sprScheduleD_Sheet1.Cells(i, 4).Value) - Val(sprScheduleD_Sheet1.Cells(i, 7).Value)
            End If
            ' Column 9 is column 7 minus column 8, also floored at 0. For example, 700 and 450
            ' give 250.
            If (Val(sprScheduleD_Sheet1.Cells(i, 7).Value) - Val(sprScheduleD_Sheet1.Cells(i, 8).Value)) < 0 Then
                sprScheduleD_Sheet1.Cells(i, 9).Value = 0
            Else
                sprScheduleD_Sheet1.Cells(i, 9).Value = Val(sprScheduleD_Sheet1.Cells(i, 7).Value) - Val(sprScheduleD_Sheet1.Cells(i, 8).Value)
            End If

            txtTotAmountAppliedPY.Text = Val(txtTotAmountAppliedPY.Text) + Val(sprScheduleD_Sheet1.Cells(i, 1).Value)
            txtamtreqrdapp.Text = Val(txtamtreqrdapp.Text) + Val(sprScheduleD_Sheet1.Cells(i, 4).Value)
            txtamttaxanyay.Text = Val(txtamttaxanyay.Text) + Val(sprScheduleD_Sheet1.Cells(i, 5).Value)
            txtTotAmountToBeApplied.Text = Val(txtTotAmountToBeApplied.Text) + Val(sprScheduleD_Sheet1.Cells(i, 7).Value)
            txtTotAmountAppliedCurrAY.Text = Val(txtTotAmountAppliedCurrAY.Text) + Val(sprScheduleD_Sheet1.Cells(i, 8).Value)
            txtTotAmountNotAppliedCurrAY.Text = Val(txtTotAmountNotAppliedCurrAY.Text) + Val(sprScheduleD_Sheet1.Cells(i, 9).Value)
            txtTotBalanceAmount.Text = Val(txtTotBalanceAmount.Text) + Val(sprScheduleD_Sheet1.Cells(i, 10).Value)
            ' This is set on every row, so after the loop it holds column 1 of the last counted
            ' row when that row's year equals the current financial year, and 0 otherwise.
            If sprScheduleD_Sheet1.Cells(i, 0).Text = BriteRexMain.strFinancialYear Then
                txtAmtDeemedToBeApplied.Text = Val(sprScheduleD_Sheet1.Cells(i, 1).Value)
            Else
                txtAmtDeemedToBeApplied.Text = 0
            End If
        Next
        ' Sends the balance total to the balance sheet grid and the not-applied total to the
        ' 115BBI grid. Both cells are refreshed on every Schedule D change.
        sprBalanceSheet_Sheet1.Cells(6, 6).Value = Val(txtTotBalanceAmount.Text)
        spr115BBI_Sheet1.Cells(2, 1).Text = Val(txtTotAmountNotAppliedCurrAY.Text)
    End Sub
    ''' <summary>
    ''' Reloads trustee details from the previous AY, then shows the same confirmation used by the
    ''' main copy button.
    ''' </summary>
    Private Sub btnCopyPartC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopyPartC.Click
        Call LoadTrusteeDtls(BriteRexMain.strPrevAY)
        BriteRexMain.ShowMessage("Data Copied Successfully from AY " & BriteRexMain.strPrevAY)
    End Sub
    ''' <summary>
    ''' Sums column 1 of the exemption grid into the exemption total, starting again from 0 each
    ''' time.
    ''' </summary>
    Private Sub sprIncUS10_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprIncUS10.Change
        Dim i As Int32
        txtUs10ExemptAmtTotal.Text = 0
        For i = 0 To sprIncUS10_Sheet1.NonEmptyRowCount - 1
            txtUs10ExemptAmtTotal.Text = Val(txtUs10ExemptAmtTotal.Text) + Val(sprIncUS10_Sheet1.Cells(i, 1).Value)
        Next
    End Sub
    ''' <summary>
    ''' Runs the same summation as the Change handler, so the total also updates on editor changes.
    ''' </summary>
    Private Sub sprIncUS10_EditChange(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprIncUS10.EditChange
        Dim i As Int32
        txtUs10ExemptAmtTotal.Text = 0
        For i = 0 To sprIncUS10_Sheet1.NonEmptyRowCount - 1
            txtUs10ExemptAmtTotal.Text = Val(txtUs10ExemptAmtTotal.Text) + Val(sprIncUS10_Sheet1.Cells(i, 1).Value)
        Next
    End Sub
    ''' <summary>
    ''' Each Advance event with AdvanceNext set adds one row, so moving forward through the sheet
    ''' keeps growing it. A backward advance adds nothing.
    ''' </summary>
    Private Sub spr115TDDetails_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles spr115TDDetails.Advance
        If e.AdvanceNext = True Then
            spr115TDDetails_Sheet1.RowCount += 1
        End If

    End Sub
    ''' <summary>
    ''' Rebuilds the exemption choices from the selected return type's text, so that list depends on
    ''' this combo's current value.
    ''' </summary>
    Private Sub cboReturnFurnished_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboReturnFurnished.SelectedIndexChanged
        Call ListExemptionClaimed(cboReturnFurnished.Text)
    End Sub
    ''' <summary>
    ''' One handler serves all nine income boxes, so editing any of them recomputes the full sum.
    ''' </summary>
    Private Sub txtSchAIRec_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSchAIRec.TextChanged, _
        txtSchAINetConsdrnTrnsfrCapAsst.TextChanged, txtSchAIOtherInc.TextChanged, txtSchAIAgri.TextChanged, txtSchAIInterest.TextChanged, _
        txtSchAIDivident.TextChanged, txtSchAIComm.TextChanged, txtSchAIRent.TextChanged, txtSchAIIncidental.TextChanged, _
        txtSchAIPassThroughIncome.TextChanged
        ' Val makes a blank or non-numeric box count as 0. For example, receipts 1000, rent 200
        ' and an empty interest box give 1200.
        txtSchAITot.Text = Val(txtSchAIRec.Text) + Val(txtSchAIIncidental.Text) + Val(txtSchAIRent.Text) + Val(txtSchAIComm.Text) + Val(txtSchAIDivident.Text) + _
                           Val(txtSchAIOtherInc.Text) + Val(txtSchAIInterest.Text) + Val(txtSchAINetConsdrnTrnsfrCapAsst.Text) + _
                           Val(txtSchAIPassThroughIncome.Text)

        ' The same total is mirrored into the previous-year aggregate income box.
        txtPreYrAggrIncome.Text = Val(txtSchAITot.Text)
    End Sub
    ''' <summary>
    ''' Shows the EC group at a fixed position and size, on top of the other controls.
    ''' </summary>
    Private Sub btnEC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        grbEC19.Visible = True
        grbEC19.Location = New Point(16, 60)
        grbEC19.Size = New Point(970, 600)
        grbEC19.BringToFront()
    End Sub
    ''' <summary>
    ''' Sizes the details panel 50 pixels narrower than the utilisation panel and stretches the
    ''' accumulated grid to the panel's width before bringing the panel to the front.
    ''' </summary>
    Private Sub btnSchI_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSchI.Click
        pnlDetails.Visible = True
        pnlDetails.Location = New Point(20, 224)
        pnlDetails.Size = New Size(pnlUtilization.Width - 50, 520)
        sprAccumulated.Width = pnlDetails.Width
        pnlDetails.BringToFront()
    End Sub
    ''' <summary>
    ''' Shows the A-I group at a fixed spot, 100 pixels from the top, and brings it in front of the
    ''' other controls.
    ''' </summary>
    Private Sub btnAI_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAI.Click
        grbAI.Visible = True
        grbAI.Location = New Point(16, 100)
        grbAI.Size = New Point(970, 600)
        grbAI.BringToFront()
    End Sub
End Class
