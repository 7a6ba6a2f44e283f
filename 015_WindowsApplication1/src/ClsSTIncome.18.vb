' Builds the trust/AOP section of an income statement preview by reading tax rows and appending
' labelled lines through AddRow. A shared assessee number and assessment year select rows from
' AOPTrustDetails, AOPTrustScheduleAI and AOPIncDtlUS10, while the caller supplies the tax-details
' row already read. Output follows a fixed order: return-furnished heading, contributions and
' income aggregation, exemption, application of income, additions, then exempt-income items. Some
' steps write a total into the last row of dtReport after their detail lines instead of adding a
' new row, so the order of AddRow calls matters.
Partial Public Class clsSTIncome
    ''' <summary>
    ''' Preview choices start at 1 and each later member takes the previous value plus one, so
    ''' PreviewPartnerDetails is 2 and PreviewCompensation is 7.
    ''' </summary>
    Public Enum PreviewStatement
        PreviewStatementOfIncome = 1
        PreviewPartnerDetails
        PreviewCYLA
        PreviewBFLA
        PreviewUnAbsorbedLosses
        PreviewArrears
        PreviewCompensation
    End Enum
    ''' <summary>
    ''' Uses row 0 of the caller's table plus rows it queries itself. Nearly every amount goes
    ''' through Val, which gives 0 for empty or non-numeric text, and DBNull.ToString gives an empty
    ''' string, so a null column counts as zero and its line is skipped. sno is a String used in two
    ''' ways: as a counter through Val(sno) + 1, and as an indent prefix.
    ''' </summary>
    Private Shared Sub AOP_Trust2023(dtTaxDetailsOther As DataTable)
        Dim sno As String = ""
        ' Filters by the shared assessee number and assessment year. Only the first returned row
        ' is read.
        StrSql = "Select * from AOPTrustDetails where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY.ToString & "'"
        Dim dtAOPTrustDetails As DataTable = Connect.GetTable(StrSql)
        If dtAOPTrustDetails.Rows.Count > 0 Then
            ' ReturnFurnished chooses which heading is printed, and Us10ExemptDesc1 supplies the
            ' exemption text.
            Dim Return_FurnishedID As String = dtAOPTrustDetails.Rows(0)("ReturnFurnished").ToString
            Dim cboUs10ExemptionCode As String = dtAOPTrustDetails.Rows(0)("Us10ExemptDesc1").ToString
            ' The four branches differ only in their heading text. Any other value prints no
            ' heading, but the separator below is still written.
            If Return_FurnishedID = "139-4A" Then
                AddRow(" • Return Furnished u/s * 139-4A", "", "", "", "", "", "", "")

                ' The exemption line is printed only when the stored text contains ':'.
                ' Substring(3) then drops the first three characters.
                If cboUs10ExemptionCode.Contains(":") Then
                    AddRow(" • Exemption claimed u/s - " & cboUs10ExemptionCode.Substring(3), "", "", "", "", "", "", "")
                End If
            ElseIf Return_FurnishedID = "139-4B" Then
                AddRow(" • Return Furnished u/s * 139-4B", "", "", "", "", "", "", "")

                If cboUs10ExemptionCode.Contains(":") Then
                    AddRow(" • Exemption claimed u/s - " & cboUs10ExemptionCode.Substring(3), "", "", "", "", "", "", "")
                End If
            ElseIf Return_FurnishedID = "139-4C" Then
                AddRow(" • Return Furnished u/s * 139-4C", "", "", "", "", "", "", "")

                If cboUs10ExemptionCode.Contains(":") Then
                    AddRow(" • Exemption claimed u/s - " & cboUs10ExemptionCode.Substring(3), "", "", "", "", "", "", "")
                End If
            ElseIf Return_FurnishedID = "139-4D" Then
                AddRow(" • Return Furnished u/s * 139-4D", "", "", "", "", "", "", "")

                If cboUs10ExemptionCode.Contains(":") Then
                    AddRow(" • Exemption claimed u/s - " & cboUs10ExemptionCode.Substring(3), "", "", "", "", "", "", "")
                End If
            End If
            ' Closes the heading block whenever a details row exists, whether or not a heading was
            ' printed.
            AddRow("  *************************", "", "", "", "", "", "", "")
        End If
        ' All remaining sections need at least one tax-details row and read only row 0.
        If dtTaxDetailsOther.Rows.Count > 0 Then
            ' This Schedule AI row supplies the contribution, income-head, Revenue/Capital and
            ' disallowance amounts for the later sections. It is read once here and reused until
            ' it is replaced further down.
            StrSql = "select * from AOPTrustScheduleAI where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY.ToString & "'"
            Dim dtAOPTrust As DataTable = Connect.GetTable(StrSql)
            ' Contributions and the income aggregation appear only when TotalAddition or
            ' AmtAccumulated11A is nonzero; one nonzero value is enough.
            If Val(dtTaxDetailsOther.Rows(0)("TotalAddition").ToString) <> 0 Or Val(dtTaxDetailsOther.Rows(0)("AmtAccumulated11A").ToString) <> 0 Then
                sno = 0
                If dtAOPTrust.Rows.Count > 0 Then
                    sno = 0
                    ' These two contribution lines use > 0, so a negative stored amount is hidden,
                    ' while most other checks use <> 0 and show negatives. Their amount goes in
                    ' the third AddRow argument.
                    If Val(dtAOPTrust.Rows(0)("DonationER").ToString) > 0 Then
                        AddRow("  1. Voluntary contributions other than corpus fund", "", Val(dtAOPTrust.Rows(0)("DonationER").ToString).ToString, "", "", "", "", "")
                    End If
                    If Val(dtAOPTrust.Rows(0)("ForegTrvExpER2").ToString) > 0 Then
                        ' The ForegTrvExpER2 column carries the corpus contribution amount for
                        ' this line.
                        AddRow("  2. Voluntary contribution forming part of corpus", "", Val(dtAOPTrust.Rows(0)("ForegTrvExpER2").ToString).ToString, "", "", "", "", "")
                    End If
                    ' Corpus sub-items a) and b) put their amount in the second argument, one
                    ' column left of the contribution amounts above.
                    If Val(dtTaxDetailsOther.Rows(0)("CorpusFund").ToString) <> 0 Then
                        AddRow("  a).Corpus representing donations received for the renovation or repair of places notified u/s 80G(2)(b) ", Val(dtTaxDetailsOther.Rows(0)("CorpusFund").ToString), "", "", "", "", "", "")
                    End If

                    If Val(dtTaxDetailsOther.Rows(0)("NonCorpusFund").ToString) <> 0 Then
                        AddRow("  b).Corpus other than u/s 80G(2)(b) ", Val(dtTaxDetailsOther.Rows(0)("NonCorpusFund").ToString), "", "", "", "", "", "")
                    End If
                    ' The heading and the '#' caption come before the income heads. Each head that
                    ' is printed adds one to sno, and the total placement below uses that count.
                    If Val(dtTaxDetailsOther.Rows(0)("AmtAccumulated11A").ToString) <> 0 Then
                        If Val(dtTaxDetailsOther.Rows(0)("AmtAccumulated11A").ToString) <> 0 Then
                            AddRow("  3. Aggregate of income referred to in sections  11, 12 and sections 10(23C)(iv),10(23C)(v),10(23C)(vi) and 10(23C)(via) as per Schedule AI", "", "", "", "", "", "", "")
                        End If
                        AddRow(" # Details of Aggregate of income", "", "", "", "", "", "", "")

                        If Val(dtAOPTrust.Rows(0)("RecptMainObjAI").ToString) <> 0 Then
                            AddRow("    Receipts from main objects", Val(dtAOPTrust.Rows(0)("RecptMainObjAI").ToString), "", "", "", "", "", "")
                            sno = Val(sno) + 1
                        End If
                        If Val(dtAOPTrust.Rows(0)("RecptsIncidentalObjAI").ToString) <> 0 Then
                            AddRow("    Receipts from incidental object", Val(dtAOPTrust.Rows(0)("RecptsIncidentalObjAI").ToString), "", "", "", "", "", "")
                            sno = Val(sno) + 1
                        End If
                        If Val(dtAOPTrust.Rows(0)("RentAI").ToString) <> 0 Then
                            AddRow("    Rent Income", Val(dtAOPTrust.Rows(0)("RentAI").ToString), "", "", "", "", "", "")
                            sno = Val(sno) + 1
                        End If
                        If Val(dtAOPTrust.Rows(0)("CommissionAI").ToString) <> 0 Then
                            AddRow("    Commission Income", Val(dtAOPTrust.Rows(0)("CommissionAI").ToString), "", "", "", "", "", "")
                            sno = Val(sno) + 1
                        End If
                        If Val(dtAOPTrust.Rows(0)("DividendIncomeAI").ToString) <> 0 Then
                            AddRow("    Divident Income", Val(dtAOPTrust.Rows(0)("DividendIncomeAI").ToString), "", "", "", "", "", "")
                            sno = Val(sno) + 1
                        End If
                        If Val(dtAOPTrust.Rows(0)("InterestIncomeAI").ToString) <> 0 Then
                            AddRow("    Interest Income", Val(dtAOPTrust.Rows(0)("InterestIncomeAI").ToString), "", "", "", "", "", "")
                            sno = Val(sno) + 1
                        End If
                        If Val(dtAOPTrust.Rows(0)("AgricultureIncomeAI").ToString) <> 0 Then
                            AddRow("    Agriculture Income", Val(dtAOPTrust.Rows(0)("AgricultureIncomeAI").ToString), "", "", "", "", "", "")
                            sno = Val(sno) + 1
                        End If

                        ' TotalofOtherIncomesAI, DonationER2 and RoyaltyER2 feed the other-income,
                        ' capital-asset and pass-through lines, as the labels show.
                        If Val(dtAOPTrust.Rows(0)("TotalofOtherIncomesAI").ToString) <> 0 Then
                            AddRow("    Any Other Income", Val(dtAOPTrust.Rows(0)("TotalofOtherIncomesAI").ToString), "", "", "", "", "", "")
                            sno = Val(sno) + 1
                        End If
                        If Val(dtAOPTrust.Rows(0)("DonationER2").ToString) <> 0 Then
                            AddRow("    Net consideration on transfer of capital asset", Val(dtAOPTrust.Rows(0)("DonationER2").ToString), "", "", "", "", "", "")
                            sno = Val(sno) + 1
                        End If
                        If Val(dtAOPTrust.Rows(0)("RoyaltyER2").ToString) <> 0 Then
                            AddRow("    Pass Through Income", Val(dtAOPTrust.Rows(0)("RoyaltyER2").ToString), "", "", "", "", "", "")
                            sno = Val(sno) + 1
                        End If
                        ' The aggregate is written into the last row of dtReport rather than into
                        ' a new row. If two or more heads were printed, that row gets Line in Und1
                        ' and the total in col2, beside its own amount. If one or none was
                        ' printed, col1 is cleared and col2 takes the total. Example: only rent of
                        ' 50000 printed, with AmtAccumulated11A at 50000, leaves that row showing
                        ' 50000 in col2 only.
                        If Val(dtTaxDetailsOther.Rows(0)("AmtAccumulated11A").ToString) <> 0 Then
                            If Val(sno) > 1 Then
                                dtReport.Rows(dtReport.Rows.Count - 1)("Und1") = Line
                                dtReport.Rows(dtReport.Rows.Count - 1)("col2") = Val(dtTaxDetailsOther.Rows(0)("AmtAccumulated11A").ToString)
                            Else
                                dtReport.Rows(dtReport.Rows.Count - 1)("col1") = DBNull.Value
                                dtReport.Rows(dtReport.Rows.Count - 1)("col2") = Val(dtTaxDetailsOther.Rows(0)("AmtAccumulated11A").ToString)
                            End If
                        End If

                    End If

                    ' Approval details are printed only when the 11(1)(c) amount is nonzero.
                    If Val(dtTaxDetailsOther.Rows(0)("AmtExemption11C").ToString) <> 0 Then
                        AddRow(" • Less: Amount eligible for exemption under section 11(1)(c)", "", Val(dtTaxDetailsOther.Rows(0)("AmtExemption11C").ToString), "", "", "", "", "")
                        Dim ApprovalDate As String = dtTaxDetailsOther.Rows(0)("ApprovalDate").ToString
                        ' Val keeps only the leading number, so an approval number stored as
                        ' "12AB" prints as 12, and text with no leading digits prints 0. The date
                        ' is shown as stored.
                        Dim ApprovalNo As Double = Val(dtTaxDetailsOther.Rows(0)("ApprovalNumber").ToString)
                        AddRow("   a)Approval No given by board--" & ApprovalNo.ToString, "", "", "", "", "", "", "")
                        AddRow("   b)Date of Approval--" & ApprovalDate.ToString, "", "", "", "", "", "", "")
                    End If
                End If
            End If
            ' The check is >= 0, so this row also appears when the amount is zero or blank; only a
            ' negative value hides it. Summary rows like this one pass 1 as the sixth AddRow
            ' argument, and the detail rows do not.
            If Val(dtTaxDetailsOther.Rows(0)("AmtExemption11D").ToString) >= 0 Then
                AddRow(" • Total Income to be applied", "", Val(dtTaxDetailsOther.Rows(0)("AmtExemption11D").ToString), "", "", 1, "", "")
            End If
            ' The application block starts when Total or IncomeClaimed is nonzero. Inside it, each
            ' item is printed only when its own column is nonzero.
            If Val(dtTaxDetailsOther.Rows(0)("Total").ToString) <> 0 Or Val(dtTaxDetailsOther.Rows(0)("IncomeClaimed").ToString) <> 0 Then
                ' From here sno acts as an indent prefix. It is empty for the first printed item
                ' and becomes two spaces once an item has been written.
                sno = ""
                AddRow(" • Less: Application of income for charitable or religious purposes or for the stated objects of the trust/institution -", "", "", "", "", "", "", "")
                If Val(dtTaxDetailsOther.Rows(0)("AmtApplied").ToString) <> 0 Then
                    AddRow(sno & " i.  Amount applied during the previous year -[Excluding application from borrowed fund, deemed application, previous year accumulation upto 15% etc, i.e not from the income  of prev year][Sl. No. G of Schedule A]", Val(dtTaxDetailsOther.Rows(0)("AmtApplied").ToString), "", "", "", "", "", "")
                    sno = "  "
                    AddRow(" #Bifurcation of Revenue/Capital[Sl.No.G Of Schedule A]", "", "", "", "", "", "", "")
                    ' The Revenue and Capital figures come from the Schedule AI row read earlier,
                    ' not from dtTaxDetailsOther.
                    AddRow("a.Revenue-", Val(dtAOPTrust.Rows(0)("F3_R").ToString), "", "", "", "", "", "")
                    sno = "  "
                    AddRow("b.Capital-", Val(dtAOPTrust.Rows(0)("F3_C").ToString), "", "", "", "", "", "")
                    sno = "  "
                End If
                ' Item ii is indented by two spaces when item i was printed before it, and has no
                ' prefix when printed alone.
                If Val(dtTaxDetailsOther.Rows(0)("AmtAppliedRepayment").ToString) <> 0 Then
                    AddRow(sno & " ii.  Repayment of loan during the previous year [Sr.no. 4 of table A2 of Schedule J]", Val(dtTaxDetailsOther.Rows(0)("AmtAppliedRepayment").ToString), "", "", "", "", "", "")
                    sno = "  "
                End If

                If Val(dtTaxDetailsOther.Rows(0)("AggegateAnnualRcpt").ToString) <> 0 Then
                    AddRow(sno & " iii.  Amount applied during the previous year- invested or deposited back into specified mode of Corpus fund (disallowed earlier on application of fund for object of trust/institution) invested or deposited back, into one or more of the forms or modes specified in section 11(5) maintained specifically for such corpus, from the income of that year and to the extent of such investment or deposit [Sr.no. 4 of table A1 of Schedule J]", Val(dtTaxDetailsOther.Rows(0)("AggegateAnnualRcpt").ToString), "", "", "", "", "", "")
                    sno = "  "
                End If
                ' Items iv to vi ignore the sno prefix and use fixed indentation.
                If Val(dtTaxDetailsOther.Rows(0)("AmtDeemedtoBeApplied").ToString) <> 0 Then
                    AddRow(" iv.  Amount deemed to have been applied during the previous year as per clause (2) of Explanation to section 11(1) < Col 2 of Schedule D for Previous FY>", Val(dtTaxDetailsOther.Rows(0)("AmtDeemedtoBeApplied").ToString), "", "", "", "", "", "")

                    ' cboYesNo and IsClaimUs10 are printed as the answers to (a) and (b), as text
                    ' exactly as stored.
                    Dim Claimus11 As String = dtTaxDetailsOther.Rows(0)("cboYesNo").ToString
                    Dim Claimus10 As String = dtTaxDetailsOther.Rows(0)("IsClaimUs10").ToString
                    AddRow("  (a) If above applicable, whether option Form No. 9A  has been  furnished to the Assessing Officer--" & Claimus11.ToString, "", "", "", "", "", "", "")
                    AddRow("  (b) If yes, date of furnishing Form No. 9A (DD/MM/YYYY)--" & Claimus10.ToString, "", "", "", "", "", "", "")
                End If
                If Val(dtTaxDetailsOther.Rows(0)("AmtAccumulatedAmtTotal").ToString) <> 0 Then
                    AddRow("  v.  Amount accumulated or set apart for application to charitable or religious purposes or for the stated objects of the trust/institution to the extent it does not exceed 15 per cent of income derived from property held in trust/ institution under section 11(1)(a)/11(1)(b) or in terms of third proviso to section 10(23C) [restricted to the maximum of 15% of   (1 + 3) above", Val(dtTaxDetailsOther.Rows(0)("AmtAccumulatedAmtTotal").ToString), "", "", "", "", "", "")
                End If
                If Val(dtTaxDetailsOther.Rows(0)("AmtAccumulated112").ToString) <> 0 Then
                    AddRow("  vi.  Amount in addition to amount referred to in (iv) above, accumulated or set apart for specified purposes if all the conditions in section 11(2) and 11(5) or third proviso to section 10(23C) are fulfilled (fillout schedule I-Col2)", Val(dtTaxDetailsOther.Rows(0)("AmtAccumulated112").ToString), "", "", "", "", "", "")
                End If
                If Val(dtTaxDetailsOther.Rows(0)("Total").ToString) <> 0 Then ' 09.01.2018 check on Total deduction column instead of Amt Applied
                    ' The Line marker goes on the last row already written, which is the row just
                    ' above the total row added next.
                    dtReport.Rows(dtReport.Rows.Count - 1)("Und1") = Line
                    AddRow("  viii. Total Deduction ", "", Val(dtTaxDetailsOther.Rows(0)("Total").ToString), "", "", 1, "", "")
                End If
            End If

            ' sno is reset to a counter for the addition items.
            If Val(dtTaxDetailsOther.Rows(0)("TotalAddition").ToString) <> 0 Then
                AddRow(" • : Addition To Income", "", "", "", "", "", "", "")
                sno = 0
                If Val(dtTaxDetailsOther.Rows(0)("IncomeChargeable11B").ToString) <> 0 Then
                    ' IncomeChargeable11B supplies the 115BBI amount for item i.
                    AddRow("  i.Income chargeable under section 115BBI < Total of SI.No 7 of Schedule 115BBI>", Val(dtTaxDetailsOther.Rows(0)("IncomeChargeable11B").ToString), "", "", "", "", "", "")
                    sno = Val(sno) + 1
                End If
                If Val(dtTaxDetailsOther.Rows(0)("IncomeExemptionUs11").ToString) <> 0 Then
                    AddRow("  ii.Income in respect of which exemption u/s 11 is not available Being anonymous donation at Diii of schedule VC ", Val(dtTaxDetailsOther.Rows(0)("IncomeExemptionUs11").ToString), "", "", "", "", "", "")
                    sno = Val(sno) + 1
                End If
                If Val(dtTaxDetailsOther.Rows(0)("IncomeChargeableUs12").ToString) <> 0 Then
                    AddRow("  iii.Income chargeable under section 12(2)", Val(dtTaxDetailsOther.Rows(0)("IncomeChargeableUs12").ToString), "", "", "", "", "", "")
                    sno = Val(sno) + 1
                End If
                ' Items iv and v read the Schedule AI row; the other addition items read
                ' dtTaxDetailsOther.
                If Val(dtAOPTrust.Rows(0)("CommissionER2").ToString) <> 0 Then
                    AddRow("  iv. Amount disallowable under section 11(1) r.w.s 40(a)(ia) or 10(23C) r.w.s  40(a)(ia)", Val(dtAOPTrust.Rows(0)("CommissionER2").ToString), "", "", "", "", "", "")
                    sno = Val(sno) + 1
                End If

                If Val(dtAOPTrust.Rows(0)("ShlrshipER2").ToString) <> 0 Then
                    AddRow("  v. Amount disallowable under section 11(1) r.w.s 40A(3)/(3A) or 10(23C) r.w.s 40A(3)/(3A)", Val(dtAOPTrust.Rows(0)("ShlrshipER2").ToString), "", "", "", "", "", "")
                    sno = Val(sno) + 1
                End If

                If Val(dtTaxDetailsOther.Rows(0)("TotalAmt").ToString) <> 0 Then
                    AddRow("  vi. Income as per Explanation 3B in case of violation of clause (a) or (b) or (c) or (d) of Explanation 3A to section 11(1) read with section 80G(2)(b)", Val(dtTaxDetailsOther.Rows(0)("TotalAmt").ToString), "", "", "", "", "", "")
                    sno = Val(sno) + 1
                End If
                If Val(dtTaxDetailsOther.Rows(0)("purpose").ToString) <> 0 Then
                    AddRow("  vii. Income as per Explanation 1B in case of violation of clause (a) or (b) or (c) or (d) of Explanation 1A to section 10(23C) read with section 80G(2)(b)", Val(dtTaxDetailsOther.Rows(0)("purpose").ToString), "", "", "", "", "", "")
                    sno = Val(sno) + 1
                End If
                ' The addition total is placed the same way as the aggregate above. If sno is 2 or
                ' more, the last row gets Line in Und1 and TotalAddition in Col2; otherwise Col1
                ' is cleared and Col2 holds the total. Example: items i and iii printed with
                ' TotalAddition at 30000 put 30000 in Col2 of item iii's row. If no item was
                ' printed, the ' • : Addition To Income' heading row receives the total.
                If Val(dtTaxDetailsOther.Rows(0)("TotalAddition").ToString) <> 0 Then
                    If Val(sno) > 1 Then
                        dtReport.Rows(dtReport.Rows.Count - 1)("Und1") = Line
                        dtReport.Rows(dtReport.Rows.Count - 1)("Col2") = Val(dtTaxDetailsOther.Rows(0)("TotalAddition").ToString)
                    Else
                        dtReport.Rows(dtReport.Rows.Count - 1)("Col1") = DBNull.Value
                        dtReport.Rows(dtReport.Rows.Count - 1)("Col2") = Val(dtTaxDetailsOther.Rows(0)("TotalAddition").ToString)
                    End If
                End If
            End If

            If Val(dtTaxDetailsOther.Rows(0)("IncomeChargableUs114").ToString) <> 0 Then
                ' Business income chargeable under 11(4) is written as a summary row, with its
                ' amount in the third argument.
                AddRow(" • Add Income from profit && gain of business or profession chargeable to Tax u/s 11[4]", "", Val(dtTaxDetailsOther.Rows(0)("IncomeChargableUs114").ToString), "", "", 1, "", "")
            End If
            If Val(dtTaxDetailsOther.Rows(0)("Us10ExemptAmt1").ToString) <> 0 Then
                AddRow(" • Gross income after Exemption u/s 11/10(23C)(iv)/10(23C)(v)/ 10(23C)(vi)/10(23C)(via)", "", Val(dtTaxDetailsOther.Rows(0)("Us10ExemptAmt1").ToString), "", "", 1, "", "")
            End If
            ' The individual exemptions are listed only when Us10ExemptAmtTotal is positive. Each
            ' AOPIncDtlUS10 row becomes one line showing its Description and Amt.
            If Val(dtTaxDetailsOther.Rows(0)("Us10ExemptAmtTotal").ToString) > 0 Then
                AddRow("1 . Income claimed exempt u/s 10", "", "", "", "", "", "", "")
                Dim incNo As Short
                StrSql = "Select Description,Amt from AOPIncDtlUS10 where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY.ToString & "'"
                ' dtAOPTrust is replaced here, so the Schedule AI row is no longer available after
                ' this block.
                dtAOPTrust = New DataTable
                dtAOPTrust = Connect.GetTable(StrSql)
                For incNo = 0 To dtAOPTrust.Rows.Count - 1
                    AddRow("Income claimed exempt u/s " & dtAOPTrust.Rows(incNo)("Description").ToString, Val(dtAOPTrust.Rows(incNo)("Amt").ToString), "", "", "", "", "", "")
                Next
                dtAOPTrust.Dispose()
            End If

            ' Items 2 to 4 are independent checks, each printed for its own nonzero column. sno
            ' keeps counting from whatever the earlier sections left; a two-space prefix counts as
            ' 0 under Val.
            If Val(dtTaxDetailsOther.Rows(0)("IncomeChargeable113").ToString) <> 0 Then
                AddRow("2.  Income chargeable under section 11(3) read with section 10(21)", Val(dtTaxDetailsOther.Rows(0)("IncomeChargeable113").ToString), "", "", "", "", "", "")
                sno = Val(sno) + 1
            End If
            If Val(dtTaxDetailsOther.Rows(0)("AmtApplied111A").ToString) <> 0 Then
                AddRow("3.  a.  Income claimed as exempt under section 13A in case of a Political Party", Val(dtTaxDetailsOther.Rows(0)("AmtApplied111A").ToString), "", "", "", "", "", "")
                sno = Val(sno) + 1
            End If
            If Val(dtTaxDetailsOther.Rows(0)("IncomeClaimed").ToString) <> 0 Then
                AddRow("    b. Income claimed as exempt under section 13B in case of an Electoral Trust", Val(dtTaxDetailsOther.Rows(0)("IncomeClaimed").ToString), "", "", "", "", "", "")
                sno = Val(sno) + 1
            End If
            If Val(dtTaxDetailsOther.Rows(0)("OtherIncomeExemptionUs11").ToString) <> 0 Then
                AddRow("4.  Voluntary Contribution received during the year", Val(dtTaxDetailsOther.Rows(0)("OtherIncomeExemptionUs11").ToString), "", "", "", "", "", "")
                sno = Val(sno) + 1
            End If
            ' The caller's dtTaxDetailsOther is disposed here along with the local table.
            dtTaxDetailsOther.Dispose()
            dtAOPTrust.Dispose()
        End If
    End Sub

End Class
