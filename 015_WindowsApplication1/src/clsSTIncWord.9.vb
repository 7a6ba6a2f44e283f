Imports Syncfusion.DocIO.DLS

Partial Public Class clsSTIncWord

    ''' <summary>
    ''' Only row 0 of dtTaxDetailsOther is read. When that table has rows, it is disposed before the
    ''' method returns, so callers should not rely on it afterwards.
    ''' </summary>
    Private Shared Sub AOP_Trust2023(ByVal dtTaxDetailsOther As DataTable)

        '***************Trust Recipt ******************

        Dim strReturnFurnished As String = ""
        ' Stays empty unless the return type and exemption text below both match, and the SOITitle
        ' row is added even then.
        Dim strReturnFurnished1 As String = ""

        ' The assessee number and year are joined into the SQL text inside quotes, and only the
        ' first returned row is used.
        StrSql = "Select * from AOPTrustDetails where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY.ToString & "'"
        Dim GetRow As DataTable = GetTable(StrSql)

        ' With no AOPTrustDetails row, strReturnFurnished1 remains "" and an empty line is still
        ' written at the AddRowWithData call after this block.
        If GetRow.Rows.Count > 0 Then

            Dim strReturnType As String = GetRow.Rows(0)("ReturnFurnished").ToString
            ' Us10ExemptDesc1 supplies the exemption section text shown after the return type.
            Dim strExmp As String = GetRow.Rows(0)("Us10ExemptDesc1").ToString

            ' The four branches differ only in the section code embedded in the text. A return
            ' type outside 139-4A to 139-4D leaves the line empty.
            If strReturnType = "139-4A" Then
                ' The text is used only when it contains a colon. Substring(3) then drops its
                ' first three characters whatever they are, so for example "AB: 10(23C)" becomes "
                ' 10(23C)".
                If strExmp.Contains(":") Then
                    strReturnFurnished1 = " • Return Furnished u/s * 139-4A- Exemption claimed u/s - " + strExmp.Substring(3)
                End If
            ElseIf strReturnType = "139-4B" Then
                If strExmp.Contains(":") Then
                    strReturnFurnished1 = " • Return Furnished u/s * 139-4B- Exemption claimed u/s - " + strExmp.Substring(3)
                End If
            ElseIf strReturnType = "139-4C" Then
                If strExmp.Contains(":") Then
                    strReturnFurnished1 = " • Return Furnished u/s * 139-4C- Exemption claimed u/s - " + strExmp.Substring(3)
                End If
            ElseIf strReturnType = "139-4D" Then
                If strExmp.Contains(":") Then
                    strReturnFurnished1 = " • Return Furnished u/s * 139-4D- Exemption claimed u/s - " + strExmp.Substring(3)
                End If

            End If

        End If
        ' Runs whether or not a trust row was found. The single True in the flag list is what sets
        ' this call apart from the ComputationTable rows below.
        AddRowWithData(SOITitle, strReturnFurnished1, "", "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, True, False, False, False)

        '*********************Income and Application of Income in which Trust Reciept********************************************

        If dtTaxDetailsOther.Rows.Count > 0 Then
            ' Everything from here on depends on dtTaxDetailsOther having at least one row,
            ' because every amount below reads its row 0.
            StrSql = "select * from AOPTrustScheduleAI where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY.ToString & "'"

            Dim dtforegn As DataTable = GetTable(StrSql)
            If dtforegn.Rows.Count > 0 Then

                ' Val turns the text of a column into a number, giving 0 for empty or DBNull
                ' values, and the result is passed back as text in the third argument.
                AddRowWithData(ComputationTable, "1. Voluntary Contributions other than Corpus fund [C- Ai-Bi] of Schedule VC)", "", Val(dtforegn.Rows(0)("DonationER").ToString).ToString, "", True, False, False, False, True, False, False, False, False, False, False, False, False, False, False, False, False)
                AddRowWithData(ComputationTable, "2. Voluntary contribution forming part of corpus other than anonymous donations taxable u/s 115BBC[(A + B)]", "", Val(dtforegn.Rows(0)("ForegTrvExpER2").ToString).ToString, "", True, False, False, False, True, False, False, False, False, False, False, False, False, False, False, False, False)

                ' The corpus split a) and b) takes its amounts from the passed-in table, not from
                ' Schedule AI, and puts them in the first amount column as sub-items.
                AddRowWithData(ComputationTable, "a).Corpus representing donations received for the renovation or repair of places notified u/s 80G(2)(b) ", Val(dtTaxDetailsOther.Rows(0)("CorpusFund").ToString), "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                AddRowWithData(ComputationTable, "b).Corpus other than u/s 80G(2)(b) ", Val(dtTaxDetailsOther.Rows(0)("NonCorpusFund").ToString), "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)

                ' The whole item 3 block, including its breakdown, appears only when
                ' AmtAccumulated11A is non-zero.
                If Val(dtTaxDetailsOther.Rows(0)("AmtAccumulated11A").ToString) <> 0 Then

                    AddRowWithData(ComputationTable, "3.  Aggregate of income referred to in sections  11, 12 and sections 10(23C)(iv),10(23C)(v),10(23C)(vi) and 10(23C)(via) derived during the previous year excluding Voluntary contribution  included in 1 above(10 of Schedule AI)", "", "", "", True, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                    ' Each breakdown item below is written only when its Schedule AI amount is
                    ' non-zero, so zero heads are left out of the report.
                    AddRowWithData(ComputationTable, "# Details of Aggregate of income", "", "", "", False, False, False, False, False, False, False, False, True, False, False, False, False, False, False, False, False)
                    If Val(dtforegn.Rows(0)("RecptMainObjAI").ToString) <> 0 Then AddRowWithData(ComputationTable, " Receipts from main objects", Val(dtforegn.Rows(0)("RecptMainObjAI").ToString), "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                    If Val(dtforegn.Rows(0)("RecptsIncidentalObjAI").ToString) <> 0 Then AddRowWithData(ComputationTable, " Receipts from incidental object", Val(dtforegn.Rows(0)("RecptsIncidentalObjAI").ToString), "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                    If Val(dtforegn.Rows(0)("RentAI").ToString) <> 0 Then AddRowWithData(ComputationTable, "Rent Income", Val(dtforegn.Rows(0)("RentAI").ToString), "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                    If Val(dtforegn.Rows(0)("CommissionAI").ToString) <> 0 Then AddRowWithData(ComputationTable, "Commission Income", Val(dtforegn.Rows(0)("CommissionAI").ToString), "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                    If Val(dtforegn.Rows(0)("DividendIncomeAI").ToString) <> 0 Then AddRowWithData(ComputationTable, "Divident Income", Val(dtforegn.Rows(0)("DividendIncomeAI").ToString), "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                    If Val(dtforegn.Rows(0)("InterestIncomeAI").ToString) <> 0 Then AddRowWithData(ComputationTable, "Interest Income", Val(dtforegn.Rows(0)("InterestIncomeAI").ToString), "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                    If Val(dtforegn.Rows(0)("AgricultureIncomeAI").ToString) <> 0 Then AddRowWithData(ComputationTable, "Agriculture Income", Val(dtforegn.Rows(0)("AgricultureIncomeAI").ToString), "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                    If Val(dtforegn.Rows(0)("TotalofOtherIncomesAI").ToString) <> 0 Then AddRowWithData(ComputationTable, "Any Other Income", Val(dtforegn.Rows(0)("TotalofOtherIncomesAI").ToString), "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                    ' The column names here do not follow the labels: DonationER2 feeds the
                    ' capital asset line and RoyaltyER2 feeds the pass-through line. Change these
                    ' by label with care.
                    If Val(dtforegn.Rows(0)("DonationER2").ToString) <> 0 Then AddRowWithData(ComputationTable, "Net consideration on transfer of capital asset", Val(dtforegn.Rows(0)("DonationER2").ToString), "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                    If Val(dtforegn.Rows(0)("RoyaltyER2").ToString) <> 0 Then AddRowWithData(ComputationTable, "Pass Through Income", Val(dtforegn.Rows(0)("RoyaltyER2").ToString), "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                    ' The total is the stored AmtAccumulated11A value, not a sum of the lines
                    ' above. Adding or removing a breakdown line does not change it.
                    AddRowWithData(ComputationTable, "Total Aggregate of income", "", Val(dtTaxDetailsOther.Rows(0)("AmtAccumulated11A").ToString), "", True, False, False, False, True, False, False, False, False, False, False, False, False, False, False, False, False)
                End If

                AddRowWithData(ComputationTable, "4.Amount eligible for exemption under section 11(1)(c)", "", Val(dtTaxDetailsOther.Rows(0)("AmtExemption11C").ToString), "", True, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
            End If
            ' AmtExemption11D is passed as raw text without Val, into both the second and third
            ' amount columns, so an empty value shows as blank rather than 0.
            AddRowWithData(ComputationTable, "5.Income to be applied(1+2+3-4)", "", dtTaxDetailsOther.Rows(0)("AmtExemption11D").ToString, dtTaxDetailsOther.Rows(0)("AmtExemption11D").ToString, True, False, False, False, False, False, True, False, False, False, False, False, False, False, False, False, False)
            ' The deduction block for item 6 is written only when the stored Total is non-zero.
            ' Items i to iv then always appear, while v and vi appear only when non-zero.
            If Val(dtTaxDetailsOther.Rows(0)("Total").ToString) <> 0 Then
                AddRowWithData(ComputationTable, "Deduction Claimed", "", "", "", False, False, False, False, False, False, False, False, True, False, False, False, False, False, False, False, False)

                AddRowWithData(ComputationTable, "6. Application of income for charitable or religious purposes or for the stated objects of the trust/institution", "", "", "", True, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)

                AddRowWithData(ComputationTable, "i. Amount applied during the previous year - Revenue Account [Excluding application from borrowed fund, deemed application, previous year accumulation upto 15% etc, i.e not from the income  of prev year][Sl. No. G of Schedule A]", Val(dtTaxDetailsOther.Rows(0)("AmtApplied").ToString), "", "", False, False, True, False, False, False, False, False, False, False, False, False, False, False, False, False, False)


                AddRowWithData(ComputationTable, "#Bifurcation of Revenue/Capital[Sl.No.G Of Schedule A]", "", "", "", True, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                ' The revenue and capital split of item 6i is read from Schedule AI columns F3_R
                ' and F3_C.
                AddRowWithData(ComputationTable, "a.Revenue-", Val(dtforegn.Rows(0)("F3_R").ToString), "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                AddRowWithData(ComputationTable, "b.Capital-", Val(dtforegn.Rows(0)("F3_C").ToString), "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)


                AddRowWithData(ComputationTable, "ii. Repayment of loan during the previous year [Sr.no. 4 of table A2 of Schedule J]", Val(dtTaxDetailsOther.Rows(0)("AmtAppliedRepayment").ToString), "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)


                ' strReturnFurnished is prefixed to this label and is not assigned anywhere in
                ' this method.
                AddRowWithData(ComputationTable, strReturnFurnished + "iii. Amount applied during the previous year- invested or deposited back into specified mode of Corpus fund (disallowed earlier on application of fund for object of trust/institution) invested or deposited back, into one or more of the forms or modes specified in section 11(5) maintained specifically for such corpus, from the income of that year and to the extent of such investment or deposit [Sr.no. 4 of table A1 of Schedule J]", Val(dtTaxDetailsOther.Rows(0)("AggegateAnnualRcpt").ToString), "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)

                AddRowWithData(ComputationTable, "iv. Amount deemed to have been applied during the previous year as per clause (2) of Explanation to section 11(1) < Col 2 of Schedule D>", Val(dtTaxDetailsOther.Rows(0)("AmtDeemedtoBeApplied").ToString), "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)

                ' Both Form 9A answers are read as plain text and appended to their labels:
                ' cboYesNo feeds (a) and IsClaimUs10 feeds (b), whatever the variable names say.
                Dim strAmtAccumulatedCCBy As String = dtTaxDetailsOther.Rows(0)("cboYesNo").ToString
                Dim strAmtgrpAccCBoxYesNo As String = dtTaxDetailsOther.Rows(0)("IsClaimUs10").ToString

                AddRowWithData(ComputationTable, "(a) If above applicable, whether option Form No. 9A  has been  furnished to the Assessing Officer--" + strAmtAccumulatedCCBy.ToString, "", "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)

                AddRowWithData(ComputationTable, "(b) If yes, date of furnishing Form No. 9A (DD/MM/YYYY)--" + strAmtgrpAccCBoxYesNo.ToString, "", "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)

                If Val(dtTaxDetailsOther.Rows(0)("AmtAccumulatedAmtTotal").ToString) <> 0 Then AddRowWithData(ComputationTable, "v. Amount accumulated or set apart for application to charitable or religious purposes or for the stated objects of the trust/institution to the extent it does not exceed 15 per cent of income derived from property held in trust/ institution under section 11(1)(a)/11(1)(b) or in terms of third proviso to section 10(23C) [restricted to maximum of 15% of [(1+3 above)-(A1 of Schedule A)]]", Val(dtTaxDetailsOther.Rows(0)("AmtAccumulatedAmtTotal").ToString), "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                If Val(dtTaxDetailsOther.Rows(0)("AmtAccumulated112").ToString) <> 0 Then AddRowWithData(ComputationTable, "vi. Amount in addition to amount referred to in (v) above, accumulated or set apart for specified purposes if all the conditions in section 11(2) and 11(5) or third proviso to section 10(23C) are fulfilled (Col 2 of Sch-I)" & vbTab, Val(dtTaxDetailsOther.Rows(0)("AmtAccumulated112").ToString), "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)

                AddRowWithData(ComputationTable, "vii. Total Deduction [6i+6ii+6iii+6iv+6v+6vi] ", Val(dtTaxDetailsOther.Rows(0)("Total").ToString), "", Val(dtTaxDetailsOther.Rows(0)("Total").ToString), True, False, False, False, True, False, False, False, False, False, False, False, False, False, False, False, False)
            End If

            ' The additions block is written only when TotalAddition is non-zero. Items iv and v
            ' come from Schedule AI columns CommissionER2 and ShlrshipER2, and the rest from the
            ' passed-in table.
            If Val(dtTaxDetailsOther.Rows(0)("TotalAddition").ToString) <> 0 Then
                AddRowWithData(ComputationTable, "• Addition To Income", "", "", "", False, False, False, False, False, False, False, False, True, False, False, False, False, False, False, False, False)
                AddRowWithData(ComputationTable, "i.Income chargeable under section 115BBI < Total of SI.No 7 of Schedule 115BBI>", Val(dtTaxDetailsOther.Rows(0)("IncomeChargeable11B").ToString), "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                AddRowWithData(ComputationTable, "ii.Income in respect of which exemption u/s 11 is not available Being anonymous donation at Diii of schedule VC ", Val(dtTaxDetailsOther.Rows(0)("IncomeExemptionUs11").ToString), "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                AddRowWithData(ComputationTable, "iii.Income chargeable under section 12(2)", Val(dtTaxDetailsOther.Rows(0)("IncomeChargeableUs12").ToString), "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                AddRowWithData(ComputationTable, "iv.Amount disallowable under section 11(1) r.w.s 40(a)(ia) or 10(23C) r.w.s  40(a)(ia)", Val(dtforegn.Rows(0)("CommissionER2").ToString), "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                AddRowWithData(ComputationTable, "v.Amount disallowable under section 11(1) r.w.s 40A(3)/(3A) or 10(23C) r.w.s 40A(3)/(3A)", Val(dtforegn.Rows(0)("ShlrshipER2").ToString), "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                AddRowWithData(ComputationTable, "vi.Income as per Explanation 3B in case of violation of clause (a) or (b) or (c) or (d) of Explanation 3A to section 11(1) read with section 80G(2)(b)", Val(dtTaxDetailsOther.Rows(0)("TotalAmt").ToString), "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                AddRowWithData(ComputationTable, "vii.Income as per Explanation 1B in case of violation of clause (a) or (b) or (c) or (d) of Explanation 1A to section 10(23C) read with section 80G(2)(b)", Val(dtTaxDetailsOther.Rows(0)("purpose").ToString), "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                ' As with item 6vii, the stored TotalAddition is shown in both the first and third
                ' amount columns rather than summed from i to vii.
                AddRowWithData(ComputationTable, "viii. Total (i + ii + iii + iv + v + vi + vii)", Val(dtTaxDetailsOther.Rows(0)("TotalAddition").ToString), "", Val(dtTaxDetailsOther.Rows(0)("TotalAddition").ToString), True, False, False, False, False, False, True, False, False, False, False, False, False, False, False, False, False)
            End If

            AddRowWithData(ComputationTable, " 8.Add Income from profit && gain of business or profession chargeable to Tax u/s 11[4]", "", "", Val(dtTaxDetailsOther.Rows(0)("IncomeChargableUs114").ToString), True, False, False, False, False, False, True, False, False, False, False, False, False, False, False, False, False)
            AddRowWithData(ComputationTable, " 9. Gross income after Exemption u/s 11/10(23C)(iv)/10(23C)(v)/ 10(23C)(vi)/10(23C)(via) [(5 - 6vii)+7viii+8]", "", "", Val(dtTaxDetailsOther.Rows(0)("Us10ExemptAmt1").ToString), True, False, False, False, False, False, False, False, False, False, False, True, False, False, False, False, False)

            ' The test is > 0 rather than <> 0, so a negative or zero Us10ExemptAmtTotal hides the
            ' heading and the whole section 10 list.
            If Val(dtTaxDetailsOther.Rows(0)("Us10ExemptAmtTotal").ToString) > 0 Then
                AddRowWithData(ComputationTable, "• Income claimed exempt u/s 10", "", "", "", True, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                ' This rereads the per-description section 10 exemptions for the same assessee and
                ' year, with one report row per database row.
                StrSql = "Select Description,Amt from AOPIncDtlUS10 where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY.ToString & "'"
                ' dtforegn is reassigned here, so from this point it refers to the section 10
                ' table rather than the Schedule AI table.
                dtforegn = New DataTable
                dtforegn = GetTable(StrSql)
                ' The Int16 counter caps the loop at 32,767 rows before it overflows. An empty
                ' result writes no rows after the heading.
                For i As Int16 = 0 To dtforegn.Rows.Count - 1
                    AddRowWithData(ComputationTable, "• Income claimed exempt u/s " + dtforegn.Rows(i)("Description").ToString, Val(dtforegn.Rows(i)("Amt").ToString), "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                Next
                ' This disposes the section 10 table, and the same object is disposed again at the
                ' end of the outer block.
                dtforegn.Dispose()
            End If

            ' The following three heads, and the voluntary contribution line after them, are each
            ' written only when their amount is non-zero.
            If Val(dtTaxDetailsOther.Rows(0)("IncomeChargeable113").ToString) <> 0 Then AddRowWithData(ComputationTable, "• Income chargeable under section 11(3) read with section 10(21)", Val(dtTaxDetailsOther.Rows(0)("IncomeChargeable113").ToString), "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
            If Val(dtTaxDetailsOther.Rows(0)("AmtApplied111A").ToString) <> 0 Then AddRowWithData(ComputationTable, " a. Income claimed as exempt under section 13A in case of a Political Party", Val(dtTaxDetailsOther.Rows(0)("AmtApplied111A").ToString), "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
            If Val(dtTaxDetailsOther.Rows(0)("IncomeClaimed").ToString) <> 0 Then AddRowWithData(ComputationTable, " b. Income claimed as exempt under section 13B in case of an Electoral Trust", Val(dtTaxDetailsOther.Rows(0)("IncomeClaimed").ToString), "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)

            If Val(dtTaxDetailsOther.Rows(0)("OtherIncomeExemptionUs11").ToString) <> 0 Then
                AddRowWithData(ComputationTable, "• Voluntary Contribution received during the year", Val(dtTaxDetailsOther.Rows(0)("OtherIncomeExemptionUs11").ToString), "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
            End If

            ' This disposes the caller's table, which matters to any caller that reads it again
            ' after this method.
            dtTaxDetailsOther.Dispose()

            ' It disposes whichever table dtforegn last referred to: Schedule AI, or the section
            ' 10 table when the block above ran.
            dtforegn.Dispose()

        End If

    End Sub

End Class
