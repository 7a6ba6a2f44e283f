' Builds a trust or association computation by appending rows to two shared tables through
' AddRowWithData: one title row goes to SOITitle, and every later row goes to ComputationTable.
' Each row appears in the order its call runs, so moving a call moves that line in the printed
' computation. Queries go through the shared BriteRexMain.StrSql buffer, keyed by the current
' assessee number and AY, and each result is read from Connect.GetTable before the buffer is
' overwritten. Several blocks appear only when their stored total is nonzero, so a zero total
' hides both the heading and its detail lines. The caller's dtTaxDetailsOther is disposed at the
' end.
Partial Public Class clsSTIncWord

    ''' <summary>
    ''' Builds the computation for a trust or association. The records for
    ''' BriteRexMain.intAssesseeNo and BriteRexMain.strAY are read from the trust details, Schedule
    ''' AI and u/s 10 tables. Amounts mostly come from the stored figures rather than being worked
    ''' out here. dtTaxDetailsOther is expected to hold the other tax details in its first row.
    ''' </summary>
    Private Shared Sub AOP_Trust2024(ByVal dtTaxDetailsOther As DataTable)
        'Corpus amount applied, added for computation u/s 11(1)(c)
        Dim strotherthanCorpus As String = ""
        ' Holds the title line for SOITitle. It stays an empty string unless the return-furnished
        ' code is one of the four matched values below and the exemption description contains a
        ' colon.
        Dim strotherthanCorpus1 As String = ""


        ' Single quotes in the AY are doubled so the value stays inside its SQL string literal.
        ' The assessee number is inserted as its ToString text.
        BriteRexMain.StrSql = "Select * from AOPTrustDetails where AssesseeNo='" + BriteRexMain.intAssesseeNo.ToString + "' and AY='" + BriteRexMain.strAY.ToString.Replace("'", "''") + "'"
        ' Only the first row of this result is read, so any further rows for the same assessee and
        ' AY are ignored.
        Dim dtAOPTrustDetails As System.Data.DataTable = Connect.GetTable(BriteRexMain.StrSql)
        If dtAOPTrustDetails.Rows.Count > 0 Then
            ' Item(...).ToString turns a DBNull column into an empty string, so a missing value
            ' falls through every branch below and leaves the title empty.
            Dim ReturnFurnished As String = dtAOPTrustDetails.Rows(0).Item("ReturnFurnished").ToString
            Dim ExemptDesc1 As String = dtAOPTrustDetails.Rows(0).Item("Us10ExemptDesc1").ToString

            ' The codes are compared exactly, with case and spacing as shown. Any other value,
            ' including an empty one, adds no title text.
            If ReturnFurnished = "139-4A" Then
                ' Substring(3) drops the first three characters, so a description shaped like
                ' "AB:text" contributes just "text" after the fixed prefix.
                If ExemptDesc1.Contains(":") = True Then
                    strotherthanCorpus1 = " • Return Furnished u/s * 139-4A- Exemption claimed u/s - " & ExemptDesc1.Substring(3)
                Else
                End If

            ElseIf ReturnFurnished = "139-4B" Then
                If ExemptDesc1.Contains(":") = True Then
                    strotherthanCorpus1 = " • Return Furnished u/s * 139-4B- Exemption claimed u/s - " & ExemptDesc1.Substring(3)
                Else
                End If
            ElseIf ReturnFurnished = "139-4C" Then
                If ExemptDesc1.Contains(":") = True Then
                    strotherthanCorpus1 = " • Return Furnished u/s * 139-4C- Exemption claimed u/s - " & ExemptDesc1.Substring(3)
                Else
                End If
            ElseIf ReturnFurnished = "139-4D" Then
                If ExemptDesc1.Contains(":") = True Then
                    strotherthanCorpus1 = " • Return Furnished u/s * 139-4D- Exemption claimed u/s - " & ExemptDesc1.Substring(3)
                Else
                End If
            Else
            End If
        End If

        ' This call runs whether or not the trust-details row exists, so SOITitle always receives
        ' a row, even when its text is empty.
        AddRowWithData(SOITitle, strotherthanCorpus1, "", "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, True, False, False, False)

        ' Everything from here down reads only Rows(0) of the caller's table, so the caller must
        ' put the other tax details in the first row.
        If dtTaxDetailsOther.Rows.Count > 0 Then
            BriteRexMain.StrSql = "select * from AOPTrustScheduleAI where AssesseeNo='" + BriteRexMain.intAssesseeNo.ToString + "' and AY='" + BriteRexMain.strAY.ToString.Replace("'", "''") + "'"
            ' Items 1 to 4 and the approval lines read the first row of this Schedule AI result.
            Dim dtAOPTrustSchdAI As System.Data.DataTable = Connect.GetTable(BriteRexMain.StrSql)
            Dim OtherIncomeExemptionUs11 As Double
            If dtAOPTrustSchdAI.Rows.Count > 0 Then

                ' Val reads the leading number of the text and gives 0 for an empty or non-numeric
                ' value. For example, "1500" becomes 1500, "" becomes 0 and "1,000" becomes 1
                ' because Val stops at the comma. The headline amount goes in the third string
                ' argument.
                AddRowWithData(ComputationTable, "1. Voluntary Contributions other than Corpus fund [C- Ai-Bi+E] of Schedule VC)", "", Val(dtAOPTrustSchdAI.Rows(0).Item("DonationER").ToString).ToString, "", True, False, False, False, True, False, False, False, False, False, False, False, False, False, False, False, False)
                AddRowWithData(ComputationTable, "2. Voluntary contribution forming part of corpus other than anonymous donations taxable u/s 115BBC[(A + B)]", "", Val(dtAOPTrustSchdAI.Rows(0).Item("ForegTrvExpER2").ToString).ToString, "", True, False, False, False, True, False, False, False, False, False, False, False, False, False, False, False, False)
                ' Sub-items a) and b) put their amount in the first amount argument, one place
                ' before the headline amounts of items 1 and 2.
                AddRowWithData(ComputationTable, "a).Corpus representing donations received for the renovation or repair of places notified u/s 80G(2)(b) ", CStr(Val(dtTaxDetailsOther.Rows(0).Item("CorpusFund").ToString)), "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                AddRowWithData(ComputationTable, "b).Corpus other than u/s 80G(2)(b) ", CStr(Val(dtTaxDetailsOther.Rows(0).Item("NonCorpusFund").ToString)), "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                ' Item 3 and its details are printed only when the stored aggregate
                ' AmtAccumulated11A is nonzero. The detail lines use Schedule AI columns, but the
                ' shown total comes from the tax-details row.
                If Val(dtTaxDetailsOther.Rows(0).Item("AmtAccumulated11A").ToString) <> 0 Then
                    AddRowWithData(ComputationTable, "3.  Aggregate of income referred to in sections  11, 12 and sections 10(23C)(iv),10(23C)(v),10(23C)(vi) and 10(23C)(via) derived during the previous year excluding Voluntary contribution  included in 1 above(10 of Schedule AI)", "", "", "", True, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                    AddRowWithData(ComputationTable, "# Details of Aggregate of income", "", "", "", False, False, False, False, False, False, False, False, True, False, False, False, False, False, False, False, False)
                    ' Each detail line below is added only when its own value is nonzero, so an
                    ' income head with a zero amount is left out instead of printed as 0.
                    If Val(dtAOPTrustSchdAI.Rows(0).Item("RecptMainObjAI").ToString) <> 0 Then AddRowWithData(ComputationTable, " Receipts from main objects", CStr(Val(dtAOPTrustSchdAI.Rows(0).Item("RecptMainObjAI").ToString)), "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                    If Val(dtAOPTrustSchdAI.Rows(0).Item("RecptsIncidentalObjAI").ToString) <> 0 Then AddRowWithData(ComputationTable, " Receipts from incidental object", CStr(Val(dtAOPTrustSchdAI.Rows(0).Item("RecptsIncidentalObjAI").ToString)), "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                    If Val(dtAOPTrustSchdAI.Rows(0).Item("RentAI").ToString) <> 0 Then AddRowWithData(ComputationTable, "Rent Income", CStr(Val(dtAOPTrustSchdAI.Rows(0).Item("RentAI").ToString)), "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                    If Val(dtAOPTrustSchdAI.Rows(0).Item("CommissionAI").ToString) <> 0 Then AddRowWithData(ComputationTable, "Commission Income", CStr(Val(dtAOPTrustSchdAI.Rows(0).Item("CommissionAI").ToString)), "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                    If Val(dtAOPTrustSchdAI.Rows(0).Item("DividendIncomeAI").ToString) <> 0 Then AddRowWithData(ComputationTable, "Divident Income", CStr(Val(dtAOPTrustSchdAI.Rows(0).Item("DividendIncomeAI").ToString)), "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                    If Val(dtAOPTrustSchdAI.Rows(0).Item("InterestIncomeAI").ToString) <> 0 Then AddRowWithData(ComputationTable, "Interest Income", CStr(Val(dtAOPTrustSchdAI.Rows(0).Item("InterestIncomeAI").ToString)), "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                    If Val(dtAOPTrustSchdAI.Rows(0).Item("AgricultureIncomeAI").ToString) <> 0 Then AddRowWithData(ComputationTable, "Agriculture Income", CStr(Val(dtAOPTrustSchdAI.Rows(0).Item("AgricultureIncomeAI").ToString)), "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                    If Val(dtAOPTrustSchdAI.Rows(0).Item("TotalofOtherIncomesAI").ToString) <> 0 Then AddRowWithData(ComputationTable, "Any Other Income", CStr(Val(dtAOPTrustSchdAI.Rows(0).Item("TotalofOtherIncomesAI").ToString)), "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                    ' The net-consideration and pass-through lines read the DonationER2 and
                    ' RoyaltyER2 columns as written.
                    If Val(dtAOPTrustSchdAI.Rows(0).Item("DonationER2").ToString) <> 0 Then AddRowWithData(ComputationTable, "Net consideration on transfer of capital asset", CStr(Val(dtAOPTrustSchdAI.Rows(0).Item("DonationER2").ToString)), "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                    If Val(dtAOPTrustSchdAI.Rows(0).Item("RoyaltyER2").ToString) <> 0 Then AddRowWithData(ComputationTable, "Pass Through Income", CStr(Val(dtAOPTrustSchdAI.Rows(0).Item("RoyaltyER2").ToString)), "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                    ' The total is the stored AmtAccumulated11A figure and is not summed from the
                    ' detail lines above, so the two can differ if the stored data disagree.
                    AddRowWithData(ComputationTable, "Total Aggregate of income", "", CStr(Val(dtTaxDetailsOther.Rows(0).Item("AmtAccumulated11A").ToString)), "", True, False, False, False, True, False, False, False, False, False, False, False, False, False, False, False, False)
                End If
                ' Item 4 is always printed while Schedule AI has a row, even when AmtExemption11C
                ' is zero.
                AddRowWithData(ComputationTable, "4.Amount eligible for exemption under section 11(1)(c)", "", CStr(Val(dtTaxDetailsOther.Rows(0).Item("AmtExemption11C").ToString)), "", True, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                Dim ApprovalDate As String = dtTaxDetailsOther.Rows(0).Item("ApprovalDate").ToString
                ' The approval number passes through Val into a Double, so only its leading
                ' numeric part is shown. For example, "123/ABC" prints as 123 and an empty value
                ' prints as 0.
                Dim ApprovalNumber As Double = Val(dtTaxDetailsOther.Rows(0).Item("ApprovalNumber").ToString)
                AddRowWithData(ComputationTable, "a)Approval No given by board--" & ApprovalNumber.ToString, "", "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                ' The approval date is printed exactly as the column's ToString gives it, with no
                ' reformatting.
                AddRowWithData(ComputationTable, "b)Date of Approval--" & ApprovalDate.ToString, "", "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
            End If

            ' The Schedule A adjustment is the first column minus the second. For example, 50000
            ' and 20000 give 30000. Val treats an empty column as 0.
            OtherIncomeExemptionUs11 = Val(dtAOPTrustSchdAI.Rows(0)("OthThanCorpus100_T").ToString) - Val(dtAOPTrustSchdAI.Rows(0)("OthThanCorpusER").ToString)
            ' The label joins the raw column text, so the row reads like "...50000-20000" with
            ' 30000 as its amount. An empty column shows as blank in the label but counts as 0 in
            ' the result.
            AddRowWithData(ComputationTable, "* (A1-A1a of Schedule A)" & dtAOPTrustSchdAI.Rows(0)("OthThanCorpus100_T").ToString & "-" & dtAOPTrustSchdAI.Rows(0)("OthThanCorpusER").ToString, "", OtherIncomeExemptionUs11.ToString, "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)

            ' AmtExemption11D is shown as raw text, without Val, in both the third and fourth
            ' arguments, so a DBNull value prints blank instead of 0. The formula in the label is
            ' not worked out here.
            AddRowWithData(ComputationTable, "5. Income to be applied [1+3-4-(A1-A1a of Schedule A)", "", dtTaxDetailsOther.Rows(0).Item("AmtExemption11D").ToString, dtTaxDetailsOther.Rows(0).Item("AmtExemption11D").ToString, True, False, False, False, False, False, True, False, False, False, False, False, False, False, False, False, False)
            ' The whole deduction block, from its heading to item 6vii, appears only when the
            ' stored Total is nonzero.
            If Val(dtTaxDetailsOther.Rows(0).Item("Total").ToString) <> 0 Then
                AddRowWithData(ComputationTable, "Deduction Claimed", "", "", "", False, False, False, False, False, False, False, False, True, False, False, False, False, False, False, False, False)

                AddRowWithData(ComputationTable, "6. Application of income for charitable or religious purposes or for the stated objects of the trust/institution", "", "", "", True, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                AddRowWithData(ComputationTable, "i. Amount applied during the previous year - Revenue Account [Excluding application from borrowed fund, deemed application, previous year accumulation upto 15% etc, i.e not from the income  of prev year][Sl. No. G of Schedule A]", CStr(Val(dtTaxDetailsOther.Rows(0).Item("AmtApplied").ToString)), "", "", False, False, True, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                AddRowWithData(ComputationTable, "#Bifurcation of Revenue/Capital[Sl.No.G Of Schedule A]", "", "", "", True, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                ' The revenue and capital split comes from the Schedule AI columns F3_R and F3_C.
                ' Their sum is not checked against 6i.
                AddRowWithData(ComputationTable, "a.Revenue-", CStr(Val(dtAOPTrustSchdAI.Rows(0)("F3_R").ToString)), "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                AddRowWithData(ComputationTable, "b.Capital-", CStr(Val(dtAOPTrustSchdAI.Rows(0)("F3_C").ToString)), "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                AddRowWithData(ComputationTable, "ii. Repayment of loan during the previous year [Sr.no. 4 of table A2 of Schedule J]", CStr(Val(dtTaxDetailsOther.Rows(0).Item("AmtAppliedRepayment").ToString)), "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                ' Item 6iii takes its amount from the AggegateAnnualRcpt column of the tax-details
                ' row.
                AddRowWithData(ComputationTable, strotherthanCorpus & "iii. Amount applied during the previous year- invested or deposited back into specified mode of Corpus fund (disallowed earlier on application of fund for object of trust/institution) invested or deposited back, into one or more of the forms or modes specified in section 11(5) maintained specifically for such corpus, from the income of that year and to the extent of such investment or deposit [Sr.no. 4 of table A1 of Schedule J]", CStr(Val(dtTaxDetailsOther.Rows(0).Item("AggegateAnnualRcpt").ToString)), "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                AddRowWithData(ComputationTable, "iv. Amount deemed to have been applied during the previous year as per clause (2) of Explanation to section 11(1) < Col 2 of Schedule D>", CStr(Val(dtTaxDetailsOther.Rows(0).Item("AmtDeemedtoBeApplied").ToString)), "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                ' The Form 9A answer comes from cboYesNo and its date from IsClaimUs10. Both are
                ' printed as stored text after the "--" marker.
                Dim OtherIncomeExemptionUs111 As String = dtTaxDetailsOther.Rows(0).Item("cboYesNo").ToString
                Dim Form9DateText As String = dtTaxDetailsOther.Rows(0).Item("IsClaimUs10").ToString
                AddRowWithData(ComputationTable, "(a) If above applicable, whether option Form No. 9A  has been  furnished to the Assessing Officer--" & OtherIncomeExemptionUs111.ToString, "", "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                AddRowWithData(ComputationTable, "(b) If yes, date of furnishing Form No. 9A (DD/MM/YYYY)--" & Form9DateText.ToString, "", "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                ' Items v and vi are printed only when nonzero, but the Form 10 answer and date
                ' lines that follow are always printed inside this block.
                If Val(dtTaxDetailsOther.Rows(0).Item("AmtAccumulatedAmtTotal").ToString) <> 0 Then AddRowWithData(ComputationTable, "v. Amount accumulated or set apart for application to charitable or religious purposes or for the stated objects of the trust/institution to the extent it does not exceed 15 per cent of income derived from property held in trust/ institution under section 11(1)(a)/11(1)(b) or in terms of third proviso to section 10(23C) [restricted to maximum of 15% of [(1+3 above)-(A1 of Schedule A)]]", CStr(Val(dtTaxDetailsOther.Rows(0).Item("AmtAccumulatedAmtTotal").ToString)), "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                ' A tab character is appended to the label text of item vi.
                If Val(dtTaxDetailsOther.Rows(0).Item("AmtAccumulated112").ToString) <> 0 Then AddRowWithData(ComputationTable, "vi. Amount in addition to amount referred to in (v) above, accumulated or set apart for specified purposes if all the conditions in section 11(2) and 11(5) or third proviso to section 10(23C) are fulfilled (Col 2 of Sch-I)" & vbTab, CStr(Val(dtTaxDetailsOther.Rows(0).Item("AmtAccumulated112").ToString)), "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                Dim IsFrm10filed As String = dtTaxDetailsOther.Rows(0).Item("IsFrm10filed").ToString
                Dim Form10DateText As String = dtTaxDetailsOther.Rows(0).Item("Form10Date").ToString
                AddRowWithData(ComputationTable, "(a)If (vi) above applicable, whether option in Form No. 10 has been furnished to the Assessing Officer--" & IsFrm10filed.ToString, "", "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                AddRowWithData(ComputationTable, "(b)If yes, date of furnishing Form No. 10 (DD/MM/YYYY)--" & Form10DateText.ToString, "", "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)

                ' Item vii shows the stored Total in both the first and last amount arguments. It
                ' is not summed from 6i to 6vi.
                AddRowWithData(ComputationTable, "vii. Total Deduction [6i+6ii+6iii+6iv+6v+6vi] ", CStr(Val(dtTaxDetailsOther.Rows(0).Item("Total").ToString)), "", CStr(Val(dtTaxDetailsOther.Rows(0).Item("Total").ToString)), True, False, False, False, True, False, False, False, False, False, False, False, False, False, False, False, False)
            End If
            ' The addition block appears only when TotalAddition is nonzero. Once shown, all eight
            ' lines are printed, including any that are zero.
            If Val(dtTaxDetailsOther.Rows(0).Item("TotalAddition").ToString) <> 0 Then
                AddRowWithData(ComputationTable, "• Addition To Income", "", "", "", False, False, False, False, False, False, False, False, True, False, False, False, False, False, False, False, False)
                AddRowWithData(ComputationTable, "i.Income chargeable under section 115BBI < Total of SI.No 7 of Schedule 115BBI>", CStr(Val(dtTaxDetailsOther.Rows(0).Item("IncomeChargeable11B").ToString)), "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                AddRowWithData(ComputationTable, "ii.Income in respect of which exemption u/s 11 is not available Being anonymous donation at Diii of schedule VC ", CStr(Val(dtTaxDetailsOther.Rows(0).Item("IncomeExemptionUs11").ToString)), "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                AddRowWithData(ComputationTable, "iii.Income chargeable under section 12(2)", CStr(Val(dtTaxDetailsOther.Rows(0).Item("IncomeChargeableUs12").ToString)), "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                ' Items iv and v read CommissionER2 and ShlrshipER2 from the Schedule AI row. The
                ' other addition items read the tax-details row.
                AddRowWithData(ComputationTable, "iv.Amount disallowable under section 11(1) r.w.s 40(a)(ia) or 10(23C) r.w.s  40(a)(ia)", CStr(Val(dtAOPTrustSchdAI.Rows(0).Item("CommissionER2").ToString)), "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                AddRowWithData(ComputationTable, "v.Amount disallowable under section 11(1) r.w.s 40A(3)/(3A) or 10(23C) r.w.s 40A(3)/(3A)", CStr(Val(dtAOPTrustSchdAI.Rows(0).Item("ShlrshipER2").ToString)), "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                AddRowWithData(ComputationTable, "vi.Income as per Explanation 3B in case of violation of clause (a) or (b) or (c) or (d) of Explanation 3A to section 11(1) read with section 80G(2)(b)", CStr(Val(dtTaxDetailsOther.Rows(0).Item("TotalAmt").ToString)), "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                AddRowWithData(ComputationTable, "vii.Income as per Explanation 1B in case of violation of clause (a) or (b) or (c) or (d) of Explanation 1A to section 10(23C) read with section 80G(2)(b)", CStr(Val(dtTaxDetailsOther.Rows(0).Item("purpose").ToString)), "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                AddRowWithData(ComputationTable, "viii. Any other income on which exemption is not allowable under the Income-tax Act", CStr(Val(dtTaxDetailsOther.Rows(0).Item("OthExmpNotITact").ToString)), "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                ' The total is the stored TotalAddition, not a sum of lines i to viii, and it goes
                ' in both the first and last amount arguments.
                AddRowWithData(ComputationTable, "ix. Total (i + ii + iii + iv + v + vi + vii + viii)", CStr(Val(dtTaxDetailsOther.Rows(0).Item("TotalAddition").ToString)), "", CStr(Val(dtTaxDetailsOther.Rows(0).Item("TotalAddition").ToString)), True, False, False, False, False, False, True, False, False, False, False, False, False, False, False, False, False)
            End If
            ' Item 8 is printed whether or not the block above appeared, and a zero amount still
            ' prints. Its amount sits only in the last amount argument.
            AddRowWithData(ComputationTable, " 8.Add Income from profit && gain of business or profession chargeable to Tax u/s 11[4]", "", "", CStr(Val(dtTaxDetailsOther.Rows(0)("IncomeChargableUs114").ToString)), True, False, False, False, False, False, True, False, False, False, False, False, False, False, False, False, False)
            ' Item 9 shows the stored Us10ExemptAmt1 value. The bracketed formula in its label is
            ' not evaluated here.
            AddRowWithData(ComputationTable, " 9. Gross income after Exemption u/s 11/10(23C)(iv)/10(23C)(v)/ 10(23C)(vi)/10(23C)(via) [(5 - 6vii)+7ix+8]", "", "", CStr(Val(dtTaxDetailsOther.Rows(0)("Us10ExemptAmt1").ToString)), True, False, False, False, False, False, False, False, False, False, False, True, False, False, False, False, False)
            ' This test is strictly greater than zero, unlike the nonzero tests elsewhere, so a
            ' negative total also hides the u/s 10 details.
            If Val(dtTaxDetailsOther.Rows(0).Item("Us10ExemptAmtTotal").ToString) > 0 Then
                AddRowWithData(ComputationTable, "• Income claimed exempt u/s 10", "", "", "", True, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                ' The shared SQL buffer is overwritten here, and the same variable is then bound
                ' to the u/s 10 rows. After this point, dtAOPTrustSchdAI no longer holds the
                ' Schedule AI row, so code added below must not read Schedule AI columns from it.
                BriteRexMain.StrSql = "Select Description,Amt from AOPIncDtlUS10 where AssesseeNo='" + BriteRexMain.intAssesseeNo.ToString + "' and AY='" + BriteRexMain.strAY.ToString.Replace("'", "''") + "'"
                dtAOPTrustSchdAI = New DataTable
                dtAOPTrustSchdAI = Connect.GetTable(BriteRexMain.StrSql)
                Dim i As Int16
                ' Every u/s 10 row is printed in the order the query returns it, with zero amounts
                ' included. No order is imposed by the query.
                For i = 0 To dtAOPTrustSchdAI.Rows.Count - 1
                    ' Each row's Description is appended after the "u/s " prefix. Its amount
                    ' passes through Val, so a non-numeric value prints as 0.
                    AddRowWithData(ComputationTable, "• Income claimed exempt u/s " & dtAOPTrustSchdAI.Rows(i)("Description").ToString, CStr(Val(dtAOPTrustSchdAI.Rows(i)("Amt").ToString)), "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                Next
                dtAOPTrustSchdAI.Dispose()
            End If

            ' The 11(3), 13A, 13B and voluntary-contribution lines are each added only when their
            ' own value is nonzero.
            If Val(dtTaxDetailsOther.Rows(0).Item("IncomeChargeable113").ToString) <> 0 Then AddRowWithData(ComputationTable, "• Income chargeable under section 11(3) read with section 10(21)", CStr(Val(dtTaxDetailsOther.Rows(0).Item("IncomeChargeable113").ToString)), "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)


            If Val(dtTaxDetailsOther.Rows(0).Item("AmtApplied111A").ToString) <> 0 Then AddRowWithData(ComputationTable, " a. Income claimed as exempt under section 13A in case of a Political Party", CStr(Val(dtTaxDetailsOther.Rows(0).Item("AmtApplied111A").ToString)), "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
            If Val(dtTaxDetailsOther.Rows(0).Item("IncomeClaimed").ToString) <> 0 Then AddRowWithData(ComputationTable, " b. Income claimed as exempt under section 13B in case of an Electoral Trust", CStr(Val(dtTaxDetailsOther.Rows(0).Item("IncomeClaimed").ToString)), "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)

            ' The voluntary-contribution line reads the column named OtherIncomeExemptionUs11 in
            ' the tax-details row. This is separate from the local variable of the same name
            ' worked out above.
            If Val(dtTaxDetailsOther.Rows(0).Item("OtherIncomeExemptionUs11").ToString) <> 0 Then AddRowWithData(ComputationTable, "• Voluntary Contribution received during the year", CStr(Val(dtTaxDetailsOther.Rows(0).Item("OtherIncomeExemptionUs11").ToString)), "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
            ' The table passed in by the caller is disposed here, so the caller should not use it
            ' after this call returns.
            dtTaxDetailsOther.Dispose()
            ' This disposes whichever table the variable holds at this point. That is the u/s 10
            ' result if the block above ran, and the Schedule AI result otherwise.
            dtAOPTrustSchdAI.Dispose()
        End If

    End Sub

End Class
