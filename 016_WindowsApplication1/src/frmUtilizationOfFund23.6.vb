' A partial Windows Forms class whose LoadData routine fills the screen from stored records for
' one assessee and one assessment year. It first loads project details, then reads one table after
' another, keyed by intAssesseeNo and strAY. Single-row tables go into text boxes, combo boxes and
' fixed grid cells. Multi-row tables are matched to existing grid rows or appended as new ones.
' After each grid is filled, its change handler is called directly so anything derived from that
' grid runs against the loaded values. The last step reads dtTaxDetails and the dblTrustBP value
' saved earlier to overwrite the business-trust income box, so dtTaxDetails must already hold at
' least one row.
Partial Public Class frmUtilizationOfFund23
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs top to bottom with no early exit. A table with no matching row leaves its controls
    ''' exactly as they were, so any values cleared or defaulted beforehand stay visible.
    ''' </summary>
    Private Sub LoadData()
        ' Called first with the same year, before any of this routine's own tables are read.
        LoadProjectDtls(strAY)
        ' Both keys are compared as quoted text in the SQL. Only row 0 of the result is used, so
        ' any further rows for the same assessee and year are ignored.
        StrSql = "Select * from AOPTrustDetails where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY.ToString & "'"
        Dim dt As DataTable = Connect.GetTable(StrSql)
        If dt.Rows.Count > 0 Then
            ' Combo boxes are set through Text, so the stored string appears as is, with no lookup
            ' by list index.
            cboReturnFurnished.Text = dt.Rows(0)("ReturnFurnished").ToString()
            cboSecExemptionClaimed.Text = dt.Rows(0)("Us10ExemptDesc1").ToString()
            txtAmtApplied.Text = dt.Rows(0)("AmtApplied").ToString()
            txtIncChrgbleUS13A.Text = dt.Rows(0)("AmtApplied111A").ToString()
            ' Val turns an empty or non-numeric value into 0, so these two boxes show "0" where
            ' the neighbouring boxes, assigned raw, would show an empty string.
            txtCorpusOtherThan80G.Text = Val(dt.Rows(0)("NonCorpusFund").ToString())
            txtCorpusDonationUS80G.Text = Val(dt.Rows(0)("CorpusFund").ToString())
            txtCorpusNotExemption.Text = dt.Rows(0)("AmtExemption11D").ToString()
            txtRepaymentOfLoan.Text = dt.Rows(0)("AmtAppliedRepayment").ToString()
            txtAmtAppliedSpecifiedMode.Text = dt.Rows(0)("AggegateAnnualRcpt").ToString()
            txtIncExp3BUS80G.Text = dt.Rows(0)("TotalAmt").ToString()
            txtIncExp1BUS80G.Text = dt.Rows(0)("purpose").ToString()
            txtAmtDeemedToBeApplied.Text = dt.Rows(0)("AmtDeemedtoBeApplied").ToString()
            txtAmtAccumulated112.Text = dt.Rows(0)("AmtAccumulated112").ToString()
            txtAmtExemption11C.Text = dt.Rows(0)("AmtExemption11C").ToString()
            ' Totals are shown as stored. Nothing here recomputes them from the individual amounts
            ' above.
            txtTotal.Text = dt.Rows(0)("Total").ToString()
            txtUs10ExemptAmtTotal.Text = dt.Rows(0)("Us10ExemptAmtTotal").ToString()
            txtAmtAccumulatedAmtTotal.Text = dt.Rows(0)("AmtAccumulatedAmtTotal").ToString()
            txtIncomeClaimed.Text = dt.Rows(0)("IncomeClaimed").ToString()
            txtIncomeChargeable11B.Text = dt.Rows(0)("IncomeChargeable11B").ToString()
            txtIncomeChargeable113.Text = dt.Rows(0)("IncomeChargeable113").ToString()
            txtIncomeExemptionUs11.Text = dt.Rows(0)("IncomeExemptionUs11").ToString()
            txtt2VoluntaryContributions.Text = dt.Rows(0)("OtherIncomeExemptionUs11").ToString()
            txtIncomeChargeableUs12.Text = dt.Rows(0)("IncomeChargeableUs12").ToString()
            ' This value can be replaced at the end of the routine when the tax details report
            ' business income above zero.
            txtBusinessTrustIncome.Text = dt.Rows(0)("IncomeChargableUs114").ToString()
            cboYesno.Text = dt.Rows(0)("cboYesNo").ToString()
            txtApprovalNo.Text = dt.Rows(0)("ApprovalNumber").ToString()
            ' Date columns are assigned as raw text. The mask on each box decides how that text is
            ' displayed, and nothing is converted or validated here.
            mskApprovalDate.Text = dt.Rows(0)("ApprovalDate").ToString()
            cboIsBooksMaintainedYes.Text = dt.Rows(0)("IsBooksMaintained").ToString()
            cboIsRecordExcessYes.Text = dt.Rows(0)("IsRecordExcess").ToString()
            cboIsAuditedYes.Text = dt.Rows(0)("IsAudited").ToString()
            cboIsReportSubmittedYes.Text = dt.Rows(0)("IsReportSubmitted").ToString()
            mskAuditDate.Text = dt.Rows(0)("AuditDate").ToString()
            ' Val again, so a missing amount shows as 0 rather than blank.
            txtIncomeHeldUnderTrust.Text = Val(dt.Rows(0)("IncomeHeldUnderTrust").ToString())
            ' Kept in a form-level field rather than a control, because the final statement of
            ' this routine subtracts it from the business income in dtTaxDetails.
            dblTrustBP = Val(dt.Rows(0)("TrustBP").ToString())
            cboCharitable.Text = dt.Rows(0)("IsCharitable").ToString()
            cboCommercialUs215.Text = dt.Rows(0)("IsCommercialUs215").ToString()
            txtPercntNatOfTrade.Text = dt.Rows(0)("IsCommercialUs215Per").ToString()
            txtPercntAnyTrade.Text = dt.Rows(0)("IsAggregatePer").ToString()
            cboAggregate.Text = dt.Rows(0)("IsAggregate").ToString()
            mskDate9A.Text = dt.Rows(0)("IsClaimUs10").ToString()
            cboChangeInActivitiesDuringYr.Text = dt.Rows(0)("IsChange").ToString()
            mskDateOfChange.Text = dt.Rows(0)("IsChangeDate").ToString()
            cboFreshRegSec12A.Text = dt.Rows(0)("FreshReg").ToString()
            cboFreshRegGrantedUs12AA.Text = dt.Rows(0)("FreshReg12A").ToString()
            mskDateOfFreshReg.Text = dt.Rows(0)("FreshRegDate").ToString()
            cboMarginalRateUs164.Text = dt.Rows(0)("LiabletoTaxUS164").ToString()
            cboFirstReturnFlag.Text = dt.Rows(0)("FirstReturn").ToString()
            cbo22provisionFlag.Text = dt.Rows(0)("Twentysecondprovision").ToString()
        End If

        ' Part B3 is a separate single-row table. Only row 0 is used, and an empty result leaves
        ' these boxes untouched.
        StrSql = "Select * from AOPTrustSchPartB3 where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY.ToString & "'"
        dt = Connect.GetTable(StrSql)
        If dt.Rows.Count > 0 Then
            cboPartB3Ia.Text = dt.Rows(0)("PartB3Ia").ToString()
            cboPartB3Ib.Text = dt.Rows(0)("PartB3Ib").ToString()
            cboPartB3Ic.Text = dt.Rows(0)("PartB3Ic").ToString()
            cboPartB3Id.Text = dt.Rows(0)("PartB3Id").ToString()
            txtPartB31.Text = dt.Rows(0)("PartB31").ToString()
            txtPartB32.Text = dt.Rows(0)("PartB32").ToString()
            txtPartB33i.Text = dt.Rows(0)("PartB33i").ToString()
            txtPartB33ii.Text = dt.Rows(0)("PartB33ii").ToString()
            txtPartB33iii.Text = dt.Rows(0)("PartB33iii").ToString()
            txtPartB33iv.Text = dt.Rows(0)("PartB33iv").ToString()
            txtPartB33v.Text = dt.Rows(0)("PartB33v").ToString()
            txtPartB33vi.Text = dt.Rows(0)("PartB33vi").ToString()
            txtPartB33vii.Text = dt.Rows(0)("PartB33vii").ToString()
            txtPartB33viii.Text = dt.Rows(0)("PartB33viii").ToString()
            txtPartB33ix.Text = dt.Rows(0)("PartB33ix").ToString()
            txttotalPartB33x.Text = dt.Rows(0)("totalPartB33x").ToString()
            txtPartB34i.Text = dt.Rows(0)("PartB34i").ToString()
            txtPartB34ii.Text = dt.Rows(0)("PartB34ii").ToString()
            txtPartB34iii.Text = dt.Rows(0)("PartB34iii").ToString()
            txtPartB34iv.Text = dt.Rows(0)("PartB34iv").ToString()
            txtPartB34v.Text = dt.Rows(0)("PartB34v").ToString()
            txttotalPartB34vi.Text = dt.Rows(0)("totalPartB34vi").ToString()
            txtPartB35.Text = dt.Rows(0)("PartB35").ToString()
            txtSumPartB36.Text = dt.Rows(0)("SumPartB36").ToString()
        End If

        dt = New DataTable
        ' Ordering by year means that rows with no matching line in the grid are appended in
        ' ascending year order.
        StrSql = "Select * from AOPTrustDetailsofAmountAccumulated where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY.ToString & "' order by YearOfAccumulation"
        dt = Connect.GetTable(StrSql)
        ' Each stored year either overwrites the grid row whose first column already shows that
        ' year, or is added as a new row.
        For i As Integer = 0 To dt.Rows.Count - 1
            Dim blnPrYearExist As Boolean = False
            ' Only rows counted by NonEmptyRowCount are searched, so a year label sitting in a row
            ' the grid counts as empty will not be matched.
            For j As Short = 0 To sprAccumulated_Sheet1.NonEmptyRowCount - 1
                ' Years stored as four characters are turned into a range label before comparing.
                ' For example, "2016" takes its last two digits, 16, adds 1, and becomes
                ' "2016-17". Any other length, such as an already-formatted "2016-17", is compared
                ' unchanged. Both sides are trimmed.
                If Trim(sprAccumulated_Sheet1.Cells(j, 0).Text) = Trim(IIf(dt.Rows(i)("YearOfAccumulation").ToString.Length = 4, dt.Rows(i)("YearOfAccumulation").ToString & "-" & (Val(Strings.Right(dt.Rows(i)("YearOfAccumulation").ToString, 2).ToString) + 1).ToString, dt.Rows(i)("YearOfAccumulation").ToString)) Then
                    ' Column 6 is never written in this block or the append block, so whatever the
                    ' grid already holds there is kept.
                    sprAccumulated_Sheet1.Cells(j, 1).Text = dt.Rows(i)("AmountAccumulated").ToString
                    sprAccumulated_Sheet1.Cells(j, 2).Text = dt.Rows(i)("PurposeOfAccumulation").ToString
                    sprAccumulated_Sheet1.Cells(j, 3).Text = dt.Rows(i)("AmtCharitableUptoBegOfPrevYr").ToString
                    sprAccumulated_Sheet1.Cells(j, 4).Text = dt.Rows(i)("AmtDepositedUS115").ToString
                    sprAccumulated_Sheet1.Cells(j, 5).Text = dt.Rows(i)("EarlierAYTaxAmt").ToString
                    sprAccumulated_Sheet1.Cells(j, 7).Text = dt.Rows(i)("BalanceAvailApp").ToString
                    sprAccumulated_Sheet1.Cells(j, 8).Text = dt.Rows(i)("AmtCharitableDuringPrevYr").ToString
                    sprAccumulated_Sheet1.Cells(j, 9).Text = dt.Rows(i)("BalanceAmtAvailable").ToString
                    sprAccumulated_Sheet1.Cells(j, 10).Text = dt.Rows(i)("AmtDeemedtAOPoBeIncome").ToString
                    sprAccumulated_Sheet1.Cells(j, 11).Text = dt.Rows(i)("BalanceAmount").ToString
                    sprAccumulated_Sheet1.Cells(j, 12).Text = dt.Rows(i)("AmountInvested").ToString
                    sprAccumulated_Sheet1.Cells(j, 13).Text = dt.Rows(i)("AmountInvestedInOtherMode").ToString
                    sprAccumulated_Sheet1.Cells(j, 14).Text = dt.Rows(i)("AmountNotUtilized").ToString
                    sprAccumulated_Sheet1.Cells(j, 15).Text = dt.Rows(i)("AmountDeemedUs11").ToString
                    ' Exit For stops at the first matching row, so if two grid rows carry the same
                    ' year label, only the first is filled.
                    blnPrYearExist = True
                    Exit For
                End If
            Next
            ' No existing row carried this year, so a new row is added after the current RowCount.
            ' That can place it after trailing blank rows rather than directly after the last
            ' non-empty one.
            If Not blnPrYearExist Then
                sprAccumulated_Sheet1.RowCount += 1
                Dim RowCnt As Short = sprAccumulated_Sheet1.RowCount - 1
                ' The label is built by the same four-character rule used for the comparison, so
                ' reloading the same data matches this row instead of appending it again.
                sprAccumulated_Sheet1.Cells(RowCnt, 0).Text = IIf(dt.Rows(i)("YearOfAccumulation").ToString.Length = 4, dt.Rows(i)("YearOfAccumulation").ToString & "-" & (Val(Strings.Right(dt.Rows(i)("YearOfAccumulation").ToString, 2).ToString) + 1).ToString, dt.Rows(i)("YearOfAccumulation").ToString)
                sprAccumulated_Sheet1.Cells(RowCnt, 1).Text = dt.Rows(i)("AmountAccumulated").ToString
                sprAccumulated_Sheet1.Cells(RowCnt, 2).Text = dt.Rows(i)("PurposeOfAccumulation").ToString
                sprAccumulated_Sheet1.Cells(RowCnt, 3).Text = dt.Rows(i)("AmtCharitableUptoBegOfPrevYr").ToString
                sprAccumulated_Sheet1.Cells(RowCnt, 4).Text = dt.Rows(i)("AmtDepositedUS115").ToString
                sprAccumulated_Sheet1.Cells(RowCnt, 5).Text = dt.Rows(i)("EarlierAYTaxAmt").ToString
                sprAccumulated_Sheet1.Cells(RowCnt, 7).Text = dt.Rows(i)("BalanceAvailApp").ToString
                sprAccumulated_Sheet1.Cells(RowCnt, 8).Text = dt.Rows(i)("AmtCharitableDuringPrevYr").ToString
                sprAccumulated_Sheet1.Cells(RowCnt, 9).Text = dt.Rows(i)("BalanceAmtAvailable").ToString
                sprAccumulated_Sheet1.Cells(RowCnt, 10).Text = dt.Rows(i)("AmtDeemedtAOPoBeIncome").ToString
                sprAccumulated_Sheet1.Cells(RowCnt, 11).Text = dt.Rows(i)("BalanceAmount").ToString
                sprAccumulated_Sheet1.Cells(RowCnt, 12).Text = dt.Rows(i)("AmountInvested").ToString
                sprAccumulated_Sheet1.Cells(RowCnt, 13).Text = dt.Rows(i)("AmountInvestedInOtherMode").ToString
                sprAccumulated_Sheet1.Cells(RowCnt, 14).Text = dt.Rows(i)("AmountNotUtilized").ToString
                sprAccumulated_Sheet1.Cells(RowCnt, 15).Text = dt.Rows(i)("AmountDeemedUs11").ToString
            End If
        Next i

        ' Every amount column that Val reads as 0 is cleared, whether the zero was loaded here or
        ' was already there. Zero amounts therefore display as empty cells. Columns 0 and 6 are
        ' left alone.
        For j As Short = 0 To sprAccumulated_Sheet1.NonEmptyRowCount - 1
            If Val(sprAccumulated_Sheet1.Cells(j, 1).Value) = 0 Then sprAccumulated_Sheet1.Cells(j, 1).Text = ""
            If Val(sprAccumulated_Sheet1.Cells(j, 2).Value) = 0 Then sprAccumulated_Sheet1.Cells(j, 2).Text = ""
            If Val(sprAccumulated_Sheet1.Cells(j, 3).Value) = 0 Then sprAccumulated_Sheet1.Cells(j, 3).Text = ""
            If Val(sprAccumulated_Sheet1.Cells(j, 4).Value) = 0 Then sprAccumulated_Sheet1.Cells(j, 4).Text = ""
            If Val(sprAccumulated_Sheet1.Cells(j, 5).Value) = 0 Then sprAccumulated_Sheet1.Cells(j, 5).Text = ""
            If Val(sprAccumulated_Sheet1.Cells(j, 7).Value) = 0 Then sprAccumulated_Sheet1.Cells(j, 7).Text = ""
            If Val(sprAccumulated_Sheet1.Cells(j, 8).Value) = 0 Then sprAccumulated_Sheet1.Cells(j, 8).Text = ""
            If Val(sprAccumulated_Sheet1.Cells(j, 9).Value) = 0 Then sprAccumulated_Sheet1.Cells(j, 9).Text = ""
            If Val(sprAccumulated_Sheet1.Cells(j, 10).Value) = 0 Then sprAccumulated_Sheet1.Cells(j, 10).Text = ""
            If Val(sprAccumulated_Sheet1.Cells(j, 11).Value) = 0 Then sprAccumulated_Sheet1.Cells(j, 11).Text = ""
            If Val(sprAccumulated_Sheet1.Cells(j, 12).Value) = 0 Then sprAccumulated_Sheet1.Cells(j, 12).Text = ""
            If Val(sprAccumulated_Sheet1.Cells(j, 13).Value) = 0 Then sprAccumulated_Sheet1.Cells(j, 13).Text = ""
            If Val(sprAccumulated_Sheet1.Cells(j, 14).Value) = 0 Then sprAccumulated_Sheet1.Cells(j, 14).Text = ""
            If Val(sprAccumulated_Sheet1.Cells(j, 15).Value) = 0 Then sprAccumulated_Sheet1.Cells(j, 15).Text = ""
        Next
        ' The grid's change handler is invoked directly with Nothing for both arguments so its
        ' logic runs once over the loaded rows. It must therefore not depend on sender or the
        ' event arguments.
        sprAccumulated_Change(Nothing, Nothing)

        dt = New DataTable
        StrSql = "Select * from ScheduleLA where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY.ToString & "'"
        dt = Connect.GetTable(StrSql)
        For i As Integer = 0 To dt.Rows.Count - 1
            ' Table rows are paired with grid rows by position, i with i. The amount is written
            ' only when that grid row's column 1 Tag equals the stored BooksMaintained text, so a
            ' row stored out of order is skipped rather than moved.
            If sprSchLA_Sheet1.Cells(i, 1).Tag = dt.Rows(i)("BooksMaintained").ToString Then
                sprSchLA_Sheet1.Cells(i, 2).Text = dt.Rows(i)("VoluntaryContribution").ToString()
            End If
        Next

        dt = New DataTable
        StrSql = "Select * from ScheduleET where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY.ToString & "'"
        dt = Connect.GetTable(StrSql)
        If dt.Rows.Count > 0 Then
            ' Fixed layout: each stored column maps to one grid row in column 2. Row 6 is not
            ' written, so its contents stay as they were.
            sprET_Sheet1.Cells(0, 2).Text = dt.Rows(0)("BooksMaintained").ToString()
            sprET_Sheet1.Cells(1, 2).Text = dt.Rows(0)("RecordOfViluntary").ToString()
            sprET_Sheet1.Cells(2, 2).Text = dt.Rows(0)("RecordOfPerson").ToString()
            sprET_Sheet1.Cells(3, 2).Text = dt.Rows(0)("AccountAudited").ToString()
            sprET_Sheet1.Cells(4, 2).Text = dt.Rows(0)("DateOfAudit").ToString()
            sprET_Sheet1.Cells(5, 2).Text = dt.Rows(0)("rule17CA").ToString()
            sprET_Sheet1.Cells(7, 2).Text = dt.Rows(0)("OpeningBal").ToString()
            sprET_Sheet1.Cells(8, 2).Text = dt.Rows(0)("VoluntaryContribution").ToString()
            sprET_Sheet1.Cells(9, 2).Text = dt.Rows(0)("TotalVoluntary").ToString()
            sprET_Sheet1.Cells(10, 2).Text = dt.Rows(0)("AmtDistributed").ToString()
            sprET_Sheet1.Cells(11, 2).Text = dt.Rows(0)("AmtSpent").ToString()
            sprET_Sheet1.Cells(12, 2).Text = dt.Rows(0)("TotalAmt").ToString()
            sprET_Sheet1.Cells(13, 2).Text = dt.Rows(0)("ClosingBal").ToString()
        End If


        dt = New DataTable
        StrSql = "Select * from ScheduleVC where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY.ToString & "'"
        dt = Connect.GetTable(StrSql)
        If dt.Rows.Count > 0 Then
            ' Amounts go into column 4 as numbers via Val, so missing values become 0. Rows 0, 4,
            ' 11 and 19 are not touched by this block.
            sprVC_Sheet1.Cells(1, 4).Value = Val(dt.Rows(0)("Local_corpus").ToString())
            sprVC_Sheet1.Cells(2, 4).Value = Val(dt.Rows(0)("Local_corpus80G2b").ToString())
            sprVC_Sheet1.Cells(3, 4).Value = Val(dt.Rows(0)("Local_corpusOth").ToString())
            sprVC_Sheet1.Cells(5, 4).Value = Val(dt.Rows(0)("GrantsReceivedFormGovt").ToString())
            sprVC_Sheet1.Cells(6, 4).Value = Val(dt.Rows(0)("GrantsReceivedFromCompanie").ToString())
            sprVC_Sheet1.Cells(7, 4).Value = Val(dt.Rows(0)("OtherSpecificGrants").ToString())
            sprVC_Sheet1.Cells(8, 4).Value = Val(dt.Rows(0)("Local_other").ToString())
            sprVC_Sheet1.Cells(9, 4).Value = Val(dt.Rows(0)("TotLocalother").ToString())
            sprVC_Sheet1.Cells(10, 4).Value = Val(dt.Rows(0)("Local_Voluntary").ToString())
            sprVC_Sheet1.Cells(12, 4).Value = Val(dt.Rows(0)("TotForeign_corpus").ToString())
            sprVC_Sheet1.Cells(13, 4).Value = Val(dt.Rows(0)("Foreign_corpus").ToString())
            sprVC_Sheet1.Cells(14, 4).Value = Val(dt.Rows(0)("Foreign_corpusOth").ToString())
            sprVC_Sheet1.Cells(15, 4).Value = Val(dt.Rows(0)("Foreign_other").ToString())
            sprVC_Sheet1.Cells(16, 4).Value = Val(dt.Rows(0)("Foreign_Foreign").ToString())
            ' The only text entry in this grid, so it is assigned without Val.
            sprVC_Sheet1.Cells(17, 4).Value = dt.Rows(0)("PurposeOfContribution").ToString()
            sprVC_Sheet1.Cells(18, 4).Value = Val(dt.Rows(0)("TotalContribution").ToString())
            sprVC_Sheet1.Cells(20, 4).Value = Val(dt.Rows(0)("Aggregate").ToString())
            sprVC_Sheet1.Cells(21, 4).Value = Val(dt.Rows(0)("donation5per").ToString())
            sprVC_Sheet1.Cells(22, 4).Value = Val(dt.Rows(0)("Donation115BBC").ToString())
        End If

        ' Everything from here to the end of this If block depends on the single AI row. With no
        ' row, the ER20, Schedule R, 115TD and 115BBI grids all keep their current contents.
        StrSql = "select * from AOPTrustScheduleAI where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY.ToString & "'"
        dt = New DataTable
        dt = Connect.GetTable(StrSql)
        If dt.Rows.Count > 0 Then
            txtSchAIRec.Text = dt.Rows(0)("RecptMainObjAI").ToString()
            txtSchAIIncidental.Text = dt.Rows(0)("RecptsIncidentalObjAI").ToString()
            txtSchAIRent.Text = dt.Rows(0)("RentAI").ToString()
            txtSchAIComm.Text = dt.Rows(0)("CommissionAI").ToString()
            txtSchAIDivident.Text = dt.Rows(0)("DividendIncomeAI").ToString()
            txtSchAIInterest.Text = dt.Rows(0)("InterestIncomeAI").ToString()
            txtSchAIAgri.Text = dt.Rows(0)("AgricultureIncomeAI").ToString()
            txtSchAIOtherInc.Text = dt.Rows(0)("TotalofOtherIncomesAI").ToString()

            ' The total is converted through Val before being shown.
            txtSchAITot.Text = Val(dt.Rows(0)("TotalAIIncomeAI").ToString())
            ' This box copies the total just shown rather than reading a column of its own, so
            ' both always show the same figure after a load.
            txtPreYrAggrIncome.Text = Val(txtSchAITot.Text)

            ' These boxes are fed from columns whose names do not match the box names. The pairing
            ' exists only here, so renaming either side means changing this mapping.
            txtSchAINetConsdrnTrnsfrCapAsst.Text = Val(dt.Rows(0)("DonationER2").ToString())
            txtSchAIPassThroughIncome.Text = Val(dt.Rows(0)("RoyaltyER2").ToString())

            txtAmtExemption11D2017.Text = Val(dt.Rows(0)("ShlrshipER2").ToString())
            txtVolContribution.Text = Val(dt.Rows(0)("DonationER").ToString())
            txtVoluntryCorpus.Text = Val(dt.Rows(0)("ForegTrvExpER2").ToString())
            txtAmtDsllwblUs111RWS40AIA.Text = Val(dt.Rows(0)("CommissionER2").ToString())

            ' Each ER20 grid row is filled from three sibling columns: the plain name goes to
            ' column 3, the _C suffix to column 2, and the _R suffix to column 1. Rows 12, 13, 22
            ' and 30 are not filled from the table.
            sprER20_Sheet1.Cells(1, 3).Value = Val(dt.Rows(0)("OthThanCorpusER").ToString())
            sprER20_Sheet1.Cells(1, 2).Value = Val(dt.Rows(0)("OthThanCorpusER_C").ToString())
            sprER20_Sheet1.Cells(1, 1).Value = Val(dt.Rows(0)("OthThanCorpusER_R").ToString())
            sprER20_Sheet1.Cells(2, 3).Value = Val(dt.Rows(0)("RatesTaxPaidPayGovtER").ToString())
            sprER20_Sheet1.Cells(2, 2).Value = Val(dt.Rows(0)("RatesTaxPaidPayGovtER_C").ToString())
            sprER20_Sheet1.Cells(2, 1).Value = Val(dt.Rows(0)("RatesTaxPaidPayGovtER_R").ToString())
            sprER20_Sheet1.Cells(3, 3).Value = Val(dt.Rows(0)("AuditFeeER").ToString())
            sprER20_Sheet1.Cells(3, 2).Value = Val(dt.Rows(0)("AuditFeeER_C").ToString())
            sprER20_Sheet1.Cells(3, 1).Value = Val(dt.Rows(0)("AuditFeeER_R").ToString())
            sprER20_Sheet1.Cells(4, 3).Value = Val(dt.Rows(0)("TotothRevExpER").ToString())
            sprER20_Sheet1.Cells(4, 2).Value = Val(dt.Rows(0)("TotothRevExpER_C").ToString())
            sprER20_Sheet1.Cells(4, 1).Value = Val(dt.Rows(0)("TotothRevExpER_R").ToString())
            sprER20_Sheet1.Cells(5, 3).Value = Val(dt.Rows(0)("ExpTotalER").ToString())
            sprER20_Sheet1.Cells(5, 2).Value = Val(dt.Rows(0)("ExpTotalER_C").ToString())
            sprER20_Sheet1.Cells(5, 1).Value = Val(dt.Rows(0)("ExpTotalER_R").ToString())
            sprER20_Sheet1.Cells(6, 3).Value = Val(dt.Rows(0)("BadDebtsER").ToString())
            sprER20_Sheet1.Cells(6, 2).Value = Val(dt.Rows(0)("BadDebtsER_C").ToString())
            sprER20_Sheet1.Cells(6, 1).Value = Val(dt.Rows(0)("BadDebtsER_R").ToString())
            sprER20_Sheet1.Cells(7, 3).Value = Val(dt.Rows(0)("ProvisionER").ToString())
            sprER20_Sheet1.Cells(7, 2).Value = Val(dt.Rows(0)("ProvisionER_C").ToString())
            sprER20_Sheet1.Cells(7, 1).Value = Val(dt.Rows(0)("ProvisionER_R").ToString())
            sprER20_Sheet1.Cells(8, 3).Value = Val(dt.Rows(0)("InterestER").ToString())
            sprER20_Sheet1.Cells(8, 2).Value = Val(dt.Rows(0)("InterestER_C").ToString())
            sprER20_Sheet1.Cells(8, 1).Value = Val(dt.Rows(0)("InterestER_R").ToString())
            sprER20_Sheet1.Cells(9, 3).Value = Val(dt.Rows(0)("ProvisionER2").ToString())
            sprER20_Sheet1.Cells(9, 2).Value = Val(dt.Rows(0)("ProvisionER2_C").ToString())
            sprER20_Sheet1.Cells(9, 1).Value = Val(dt.Rows(0)("ProvisionER2_R").ToString())
            sprER20_Sheet1.Cells(10, 3).Value = Val(dt.Rows(0)("InterestER2").ToString())
            sprER20_Sheet1.Cells(10, 2).Value = Val(dt.Rows(0)("InterestER2_C").ToString())
            sprER20_Sheet1.Cells(10, 1).Value = Val(dt.Rows(0)("InterestER2_R").ToString())
            sprER20_Sheet1.Cells(11, 3).Value = Val(dt.Rows(0)("RentER").ToString())
            sprER20_Sheet1.Cells(11, 2).Value = Val(dt.Rows(0)("RentER_C").ToString())
            sprER20_Sheet1.Cells(11, 1).Value = Val(dt.Rows(0)("RentER_R").ToString())
            sprER20_Sheet1.Cells(14, 3).Value = Val(dt.Rows(0)("RentER2").ToString())
            sprER20_Sheet1.Cells(14, 2).Value = Val(dt.Rows(0)("RentER2_C").ToString())
            sprER20_Sheet1.Cells(14, 1).Value = Val(dt.Rows(0)("RentER2_R").ToString())
            sprER20_Sheet1.Cells(15, 3).Value = Val(dt.Rows(0)("RepairER2").ToString())
            sprER20_Sheet1.Cells(15, 2).Value = Val(dt.Rows(0)("RepairER2_C").ToString())
            sprER20_Sheet1.Cells(15, 1).Value = Val(dt.Rows(0)("RepairER2_R").ToString())
            sprER20_Sheet1.Cells(16, 3).Value = Val(dt.Rows(0)("CorpusER").ToString())
            sprER20_Sheet1.Cells(16, 2).Value = Val(dt.Rows(0)("CorpusER_C").ToString())
            sprER20_Sheet1.Cells(16, 1).Value = Val(dt.Rows(0)("CorpusER_R").ToString())
            sprER20_Sheet1.Cells(17, 3).Value = Val(dt.Rows(0)("CompensationER2").ToString())
            sprER20_Sheet1.Cells(17, 2).Value = Val(dt.Rows(0)("CompensationER2_C").ToString())
            sprER20_Sheet1.Cells(17, 1).Value = Val(dt.Rows(0)("CompensationER2_R").ToString())
            sprER20_Sheet1.Cells(18, 3).Value = Val(dt.Rows(0)("ER111c").ToString())
            sprER20_Sheet1.Cells(18, 2).Value = Val(dt.Rows(0)("ER111c_C").ToString())
            sprER20_Sheet1.Cells(18, 1).Value = Val(dt.Rows(0)("ER111c_R").ToString())
            sprER20_Sheet1.Cells(19, 3).Value = Val(dt.Rows(0)("ERTrust").ToString())
            sprER20_Sheet1.Cells(19, 2).Value = Val(dt.Rows(0)("ERTrust_C").ToString())
            sprER20_Sheet1.Cells(19, 1).Value = Val(dt.Rows(0)("ERTrust_R").ToString())
            sprER20_Sheet1.Cells(20, 3).Value = Val(dt.Rows(0)("EROthDis").ToString())
            sprER20_Sheet1.Cells(20, 2).Value = Val(dt.Rows(0)("EROthDis_C").ToString())
            sprER20_Sheet1.Cells(20, 1).Value = Val(dt.Rows(0)("EROthDis_R").ToString())
            sprER20_Sheet1.Cells(21, 3).Value = Val(dt.Rows(0)("RepairER").ToString())
            sprER20_Sheet1.Cells(21, 2).Value = Val(dt.Rows(0)("RepairER_C").ToString())
            sprER20_Sheet1.Cells(21, 1).Value = Val(dt.Rows(0)("RepairER_R").ToString())
            sprER20_Sheet1.Cells(23, 3).Value = Val(dt.Rows(0)("InsuranceER2").ToString())
            sprER20_Sheet1.Cells(23, 2).Value = Val(dt.Rows(0)("InsuranceER2_C").ToString())
            sprER20_Sheet1.Cells(23, 1).Value = Val(dt.Rows(0)("InsuranceER2_R").ToString())
            sprER20_Sheet1.Cells(24, 3).Value = Val(dt.Rows(0)("WorkStafWelfareExpER2").ToString())
            sprER20_Sheet1.Cells(24, 2).Value = Val(dt.Rows(0)("WorkStafWelfareExpER2_C").ToString())
            sprER20_Sheet1.Cells(24, 1).Value = Val(dt.Rows(0)("WorkStafWelfareExpER2_R").ToString())
            sprER20_Sheet1.Cells(25, 3).Value = Val(dt.Rows(0)("EntertainHospitER2").ToString())
            sprER20_Sheet1.Cells(25, 2).Value = Val(dt.Rows(0)("EntertainHospitER2_C").ToString())
            sprER20_Sheet1.Cells(25, 1).Value = Val(dt.Rows(0)("EntertainHospitER2_R").ToString())
            sprER20_Sheet1.Cells(26, 3).Value = Val(dt.Rows(0)("AdvertisementER2").ToString())
            sprER20_Sheet1.Cells(26, 2).Value = Val(dt.Rows(0)("AdvertisementER2_C").ToString())
            sprER20_Sheet1.Cells(26, 1).Value = Val(dt.Rows(0)("AdvertisementER2_R").ToString())
            sprER20_Sheet1.Cells(27, 3).Value = Val(dt.Rows(0)("AuditFeeER2").ToString())
            sprER20_Sheet1.Cells(27, 2).Value = Val(dt.Rows(0)("AuditFeeER2_C").ToString())
            sprER20_Sheet1.Cells(27, 1).Value = Val(dt.Rows(0)("AuditFeeER2_R").ToString())
            sprER20_Sheet1.Cells(28, 3).Value = Val(dt.Rows(0)("BarrowedFund").ToString())
            sprER20_Sheet1.Cells(28, 2).Value = Val(dt.Rows(0)("BarrowedFund_C").ToString())
            sprER20_Sheet1.Cells(28, 1).Value = Val(dt.Rows(0)("BarrowedFund_R").ToString())
            sprER20_Sheet1.Cells(29, 3).Value = Val(dt.Rows(0)("CompensationER").ToString())
            sprER20_Sheet1.Cells(29, 2).Value = Val(dt.Rows(0)("CompensationER_C").ToString())
            sprER20_Sheet1.Cells(29, 1).Value = Val(dt.Rows(0)("CompensationER_R").ToString())
            sprER20_Sheet1.Cells(31, 3).Value = Val(dt.Rows(0)("F1").ToString())
            sprER20_Sheet1.Cells(31, 2).Value = Val(dt.Rows(0)("F1_C").ToString())
            sprER20_Sheet1.Cells(31, 1).Value = Val(dt.Rows(0)("F1_R").ToString())
            sprER20_Sheet1.Cells(32, 3).Value = Val(dt.Rows(0)("F2").ToString())
            sprER20_Sheet1.Cells(32, 2).Value = Val(dt.Rows(0)("F2_C").ToString())
            sprER20_Sheet1.Cells(32, 1).Value = Val(dt.Rows(0)("F2_R").ToString())
            sprER20_Sheet1.Cells(33, 3).Value = Val(dt.Rows(0)("F3").ToString())
            sprER20_Sheet1.Cells(33, 2).Value = Val(dt.Rows(0)("F3_C").ToString())
            sprER20_Sheet1.Cells(33, 1).Value = Val(dt.Rows(0)("F3_R").ToString())
            ' Called only after all ER20 cells are set, so the handler sees the complete grid
            ' rather than reacting to each cell.
            sprER20_Change(Nothing, Nothing)

            ' Schedule R is filled as a six-row by three-column block, with every cell passed
            ' through Val, and then its handler runs once.
            SprScheduleR_Sheet1.Cells(0, 1).Value = Val(dt.Rows(0)("AddCapWorkEC").ToString())
            SprScheduleR_Sheet1.Cells(0, 2).Value = Val(dt.Rows(0)("AcqtFixAsstEC").ToString())
            SprScheduleR_Sheet1.Cells(0, 3).Value = Val(dt.Rows(0)("AddCapWorkEC2").ToString())
            SprScheduleR_Sheet1.Cells(1, 1).Value = Val(dt.Rows(0)("NetTrasferCapAsstEC").ToString())
            SprScheduleR_Sheet1.Cells(1, 2).Value = Val(dt.Rows(0)("TotofAddCapAcqEC").ToString())
            SprScheduleR_Sheet1.Cells(1, 3).Value = Val(dt.Rows(0)("Exetnus111AEC").ToString())
            SprScheduleR_Sheet1.Cells(2, 1).Value = Val(dt.Rows(0)("NetTranfCapAssExeus111AEC").ToString())
            SprScheduleR_Sheet1.Cells(2, 2).Value = Val(dt.Rows(0)("TotofOthCapExpEC").ToString())
            SprScheduleR_Sheet1.Cells(2, 3).Value = Val(dt.Rows(0)("TotofCapExpEC").ToString())
            SprScheduleR_Sheet1.Cells(3, 1).Value = Val(dt.Rows(0)("NetTranfCapAssExeus111AEC2").ToString())
            SprScheduleR_Sheet1.Cells(3, 2).Value = Val(dt.Rows(0)("ECCorpusFund").ToString())
            SprScheduleR_Sheet1.Cells(3, 3).Value = Val(dt.Rows(0)("ECIncAccumulatedEarlierYr").ToString())
            SprScheduleR_Sheet1.Cells(4, 1).Value = Val(dt.Rows(0)("AmountNotPaidPY").ToString())
            SprScheduleR_Sheet1.Cells(4, 2).Value = Val(dt.Rows(0)("AmountPaidPY").ToString())
            SprScheduleR_Sheet1.Cells(4, 3).Value = Val(dt.Rows(0)("SchRSpecify").ToString())
            SprScheduleR_Sheet1.Cells(5, 1).Value = Val(dt.Rows(0)("GiftER").ToString())
            SprScheduleR_Sheet1.Cells(5, 2).Value = Val(dt.Rows(0)("DepAmoztionER").ToString())
            SprScheduleR_Sheet1.Cells(5, 3).Value = Val(dt.Rows(0)("TotRevExpER").ToString())
            SprScheduleR_Change(Nothing, Nothing)

            ' Unlike the neighbouring grids, these cells receive raw strings with no Val, so an
            ' empty stored value puts an empty string in the cell instead of 0.
            spr115TD_Sheet1.Cells(0, 1).Value = dt.Rows(0)("FMVTotTrustInstTD").ToString()
            spr115TD_Sheet1.Cells(1, 1).Value = dt.Rows(0)("LessTotLiaTrustInstTD").ToString()
            spr115TD_Sheet1.Cells(2, 1).Value = dt.Rows(0)("NetValAsstTD").ToString()
            spr115TD_Sheet1.Cells(3, 1).Value = dt.Rows(0)("FMVAsstAcqrdRfrdSec101TD").ToString()
            spr115TD_Sheet1.Cells(4, 1).Value = dt.Rows(0)("FMVAsstAcqPeriodFromDateCrtnTD").ToString()
            spr115TD_Sheet1.Cells(5, 1).Value = dt.Rows(0)("FMVAsstTrnfsrdSec115TD2TD").ToString()
            spr115TD_Sheet1.Cells(6, 1).Value = dt.Rows(0)("FMVTotalTD").ToString()
            spr115TD_Sheet1.Cells(7, 1).Value = dt.Rows(0)("LiabilityRespectofAsset4AboveTD").ToString()
            spr115TD_Sheet1.Cells(8, 1).Value = dt.Rows(0)("AccretedIncomeSection115TD").ToString()
            spr115TD_Sheet1.Cells(9, 1).Value = dt.Rows(0)("AddIncPay115TDMarginalRateTD").ToString()
            spr115TD_Sheet1.Cells(10, 1).Value = dt.Rows(0)("InterestPayable115TETD").ToString()
            ' This row takes the stored date through Text rather than Value, so the cell's own
            ' format decides how the string is read.
            spr115TD_Sheet1.Cells(11, 1).Text = dt.Rows(0)("SpecifiedDate115TD").ToString()
            spr115TD_Sheet1.Cells(12, 1).Value = dt.Rows(0)("CovncTrvlExpER").ToString()
            spr115TD_Sheet1.Cells(13, 1).Value = dt.Rows(0)("ForegTrvExpER").ToString()
            spr115TD_Sheet1.Cells(14, 1).Value = dt.Rows(0)("ShlrshipER").ToString()

            ' Seven amounts go into column 1, rows 1 to 7. Row 0 is not written here.
            spr115BBI_Sheet1.Cells(1, 1).Value = Val(dt.Rows(0)("WorkStafWelfareExpER").ToString())
            spr115BBI_Sheet1.Cells(2, 1).Value = Val(dt.Rows(0)("EntertainHospitER").ToString())
            spr115BBI_Sheet1.Cells(3, 1).Value = Val(dt.Rows(0)("AdvertisementER").ToString())
            spr115BBI_Sheet1.Cells(4, 1).Value = Val(dt.Rows(0)("CommissionER").ToString())
            spr115BBI_Sheet1.Cells(5, 1).Value = Val(dt.Rows(0)("RoyaltyER").ToString())
            spr115BBI_Sheet1.Cells(6, 1).Value = Val(dt.Rows(0)("PrfnlCsulncyFeeER").ToString())
            spr115BBI_Sheet1.Cells(7, 1).Value = Val(dt.Rows(0)("InsuranceER").ToString())
        End If


        ' Bank and challan rows for the 115TD schedule. Any number of rows may be returned, and
        ' all are loaded.
        StrSql = "Select * from AOPTrust115TDBank where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY.ToString & "'"
        dt = New DataTable
        dt = Connect.GetTable(StrSql)
        For i As Short = 0 To dt.Rows.Count - 1
            ' The grid grows whenever the index reaches its last row, so one empty row always
            ' stays below the data. For example, with RowCount 3, row 2 triggers growth to 4
            ' before it is filled.
            If i >= spr115TDDetails_Sheet1.RowCount - 1 Then spr115TDDetails_Sheet1.RowCount += 1
            spr115TDDetails_Sheet1.Cells(i, 0).Text = dt.Rows(i)("NameBankBranch").ToString
            spr115TDDetails_Sheet1.Cells(i, 1).Text = dt.Rows(i)("BSRCode").ToString
            spr115TDDetails_Sheet1.Cells(i, 2).Text = dt.Rows(i)("SrlNoOfChaln").ToString
            spr115TDDetails_Sheet1.Cells(i, 3).Text = dt.Rows(i)("DateDep").ToString
            ' The amount is set through Value, while the other columns use Text.
            spr115TDDetails_Sheet1.Cells(i, 4).Value = dt.Rows(i)("Amount115TD").ToString
        Next
        ' Runs after both 115TD grids are filled, so it sees the header figures and the bank rows
        ' together.
        spr115TD_Change(Nothing, Nothing)


        StrSql = "select * from AOPTrustScheduleIE where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY.ToString & "'"
        dt = New DataTable
        dt = Connect.GetTable(StrSql)
        If dt.Rows.Count > 0 Then
            ' IE1 fields are loaded as stored text.
            txtTotRcptVoluntaryContr.Text = dt.Rows(0)("IE1_TotRcptVoluntaryContr").ToString()
            txtAppIncTwrdsObjInstn.Text = dt.Rows(0)("IE1_AppIncTwrdsObjInstn").ToString()
            txtAccmltnOfInc.Text = dt.Rows(0)("IE1_AccmltnOfInc").ToString()

            txtIE2TotRcptVoluntaryContr.Text = dt.Rows(0)("IE2_TotRcptVoluntaryContr").ToString()
            txtIE2AppIncTwrdsObjInstn.Text = dt.Rows(0)("IE2_AppIncTwrdsObjInstn").ToString()
            txtIE2AccmltnOfInc.Text = dt.Rows(0)("IE2_AccmltnOfInc").ToString()
            cboIE2AnyIncomeTaxable.Text = dt.Rows(0)("IE2_AnyIncomeTaxable").ToString()

            ' Each income head sets its Yes/No combo from whether the stored amount is above zero.
            ' The amount box is written only for Yes, so a zero or empty value leaves the box with
            ' its previous text.
            If Val(dt.Rows(0)("IE2_IncomeFromHP").ToString()) > 0 Then
                cboHP.Text = "Yes"
                txtIE2IncomeFromHP.Text = dt.Rows(0)("IE2_IncomeFromHP").ToString()
            Else
                cboHP.Text = "No"
            End If
            If Val(dt.Rows(0)("IE2_IncomeFromBP").ToString()) > 0 Then
                cboBP.Text = "Yes"
                txtIE2IncomeFromBP.Text = dt.Rows(0)("IE2_IncomeFromBP").ToString()
            Else
                cboBP.Text = "No"
            End If
            If Val(dt.Rows(0)("IE2_IncomeFromCG").ToString()) > 0 Then
                cboCG.Text = "Yes"
                txtIE2IncomeFromCG.Text = dt.Rows(0)("IE2_IncomeFromCG").ToString()
            Else
                cboCG.Text = "No"
            End If
            If Val(dt.Rows(0)("IE2_IncomeFromOS").ToString()) > 0 Then
                cboOS.Text = "Yes"
                txtIE2IncomeFromOS.Text = dt.Rows(0)("IE2_IncomeFromOS").ToString()
            Else
                cboOS.Text = "No"
            End If
        End If

        ' Invoked directly after all capital and expense fields are loaded, with Nothing
        ' arguments, so that handler must not rely on sender or event arguments.
        txtECTotofOthCapExp_TextChanged(Nothing, Nothing)

        'Scheduele D
        Application.DoEvents()
        ' Schedule D rows are loaded positionally from row 0. Existing grid rows are overwritten,
        ' not matched by year.
        StrSql = "Select * from ScheduleD where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY.ToString & "'"
        dt = New DataTable
        dt = Connect.GetTable(StrSql)
        For i As Integer = 0 To dt.Rows.Count - 1
            ' Same growth rule as the bank grid: one spare row is kept below the last filled row.
            If i >= sprScheduleD_Sheet1.RowCount - 1 Then sprScheduleD_Sheet1.RowCount += 1
            sprScheduleD_Sheet1.Cells(i, 0).Text = dt.Rows(i)("AppliedYear").ToString()
            sprScheduleD_Sheet1.Cells(i, 1).Value = dt.Rows(i)("AmountAppliedPY").ToString()
            sprScheduleD_Sheet1.Cells(i, 2).Text = dt.Rows(i)("DeemedApplicationReason").ToString()
            sprScheduleD_Sheet1.Cells(i, 3).Text = dt.Rows(i)("ReasonDesc").ToString()
            sprScheduleD_Sheet1.Cells(i, 4).Text = dt.Rows(i)("Amtreqrdtoapp").ToString()
            sprScheduleD_Sheet1.Cells(i, 5).Text = dt.Rows(i)("EarlieranyAYTaxAmt").ToString()
            ' Column 6 is skipped, so anything already there is kept.
            sprScheduleD_Sheet1.Cells(i, 7).Value = dt.Rows(i)("AmountToBeApplied").ToString()
            sprScheduleD_Sheet1.Cells(i, 8).Value = dt.Rows(i)("AmountAppliedCurrAY").ToString()
            sprScheduleD_Sheet1.Cells(i, 9).Value = dt.Rows(i)("AmountNotAppliedCurrAY").ToString()
            sprScheduleD_Sheet1.Cells(i, 10).Value = dt.Rows(i)("BalanceAmount").ToString()
        Next
        ' Runs once after all Schedule D rows are in place.
        sprScheduleD_Change(Nothing, Nothing)

        'Balance Sheet
        StrSql = "Select * from FinITR7BS where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY.ToString & "'"
        ' Balance-sheet amounts are matched by description instead of position.
        dt = New DataTable
        dt = Connect.GetTable(StrSql)
        For i As Integer = 0 To dt.Rows.Count - 1
            ' Grid rows whose column 6 Tag is empty are never candidates. For each stored BSDesc,
            ' the first row whose Tag equals it receives the amount, and a description with no
            ' matching Tag is silently dropped.
            For j As Integer = 0 To sprBalanceSheet_Sheet1.RowCount - 1
                If sprBalanceSheet_Sheet1.Cells(j, 6).Tag <> "" Then
                    If sprBalanceSheet_Sheet1.Cells(j, 6).Tag = dt.Rows(i)("BSDesc").ToString Then
                        ' Val makes a missing or non-numeric amount show as 0 in the matched cell.
                        sprBalanceSheet_Sheet1.Cells(j, 6).Text = Val(dt.Rows(i)("BSAmount").ToString())
                        Exit For
                    End If
                End If
            Next
        Next

        ' Called after every table above has been loaded, in this order, with the same year.
        LoadTrusteeDtls(strAY)
        LoadIE(strAY)
        dt.Dispose()
        ' Requires dtTaxDetails to hold at least one row before LoadData runs. When business
        ' income is above zero, the box loaded earlier from IncomeChargableUs114 is overwritten.
        If Val(dtTaxDetails.Rows(0)("BussIncome").ToString) > 0 Then
            ' The saved trust amount is subtracted, the result is floored at zero, and then it is
            ' rounded. For example, 150000 income with 40000 saved gives 110000, while 150000 with
            ' 200000 saved gives 0.
            txtBusinessTrustIncome.Text = Math.Round(IIf(Val(dtTaxDetails.Rows(0)("BussIncome").ToString) - dblTrustBP > 0, Val(dtTaxDetails.Rows(0)("BussIncome").ToString) - dblTrustBP, 0))
        End If
    End Sub
End Class
