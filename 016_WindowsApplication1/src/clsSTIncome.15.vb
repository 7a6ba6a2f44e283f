' Builds the charitable trust or institution section of an income statement by reading the
' assessee's stored figures and appending formatted lines to a report. The method reads
' AOPTrustDetails, AOPTrustScheduleAI and AOPIncDtlUS10 through GetTable, using the shared StrSql,
' intAssesseeNo and strAY, and also takes a tax-details table that its caller has already loaded.
' Every figure is read through Val, so a blank or non-numeric cell counts as zero and its line is
' left out. Lines are written with AddRow. After a group of detail lines, the code edits the last
' row of the shared dtReport to place the group total and an underline, so it relies on AddRow
' having just appended that row. The file also declares the kinds of statement preview.
Imports WindowsApplication1.Connect
Imports WindowsApplication1.ExcelLib
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Excel
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports ElvaTec
Imports Microsoft.Office.Interop.Word
Imports CrystalDecisions.Shared


Partial Public Class clsSTIncome

#Region "Audit Form 29B"

    ''' <summary>
    ''' Appends the return-furnished heading and then the income, application, addition and
    ''' exemption lines for the current assessee and assessment year. Row 0 of dtTaxDetailsOther is
    ''' the only row read, and the second part runs only when that table has rows. The order of the
    ''' AddRow calls is the printed order. The group totals are written into whichever row is last
    ''' when each group ends, so inserting an AddRow call inside a group moves where its total
    ''' lands.
    ''' </summary>
    Private Shared Sub AOP_Trust2023(dtTaxDetailsOther As System.Data.DataTable)
        ' Used as a counter of printed detail lines, and later as an indentation prefix. Assigning
        ' 0 to it stores "0", and Val(strrow) + 1 turns it back into text such as "1".
        Dim strrow As String = ""

        ' The assessee number and year are joined into the SQL text as quoted literals, and
        ' GetTable returns the matching rows.
        StrSql = "Select * from AOPTrustDetails where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY.ToString & "'"
        Dim DtTrusteeDetails As System.Data.DataTable = GetTable(StrSql)
        If DtTrusteeDetails.Rows.Count > 0 Then
            ' Only the first matching trust-details row is used. Any further rows are ignored.
            Dim ReturnFurnished As String = DtTrusteeDetails.Rows(0)("ReturnFurnished").ToString
            Dim Us10ExemptDesc1 As String = DtTrusteeDetails.Rows(0)("Us10ExemptDesc1").ToString
            ' The four branches differ only in the section code they print. A ReturnFurnished
            ' value outside these four prints no heading and no exemption line, but the separator
            ' below is still added.
            If ReturnFurnished = "139-4A" Then
                AddRow(" • Return Furnished u/s * 139-4A", "", "", "", "", "", "", "")
                ' The exemption line is printed only when the description contains a colon.
                ' Substring(3) then drops its first three characters, so "12:Text" is shown as
                ' "Text".
                If Us10ExemptDesc1.Contains(":") Then
                    AddRow(" • Exemption claimed u/s - " & Us10ExemptDesc1.Substring(3), "", "", "", "", "", "", "")
                End If
            ElseIf ReturnFurnished = "139-4B" Then
                AddRow(" • Return Furnished u/s * 139-4B", "", "", "", "", "", "", "")
                If Us10ExemptDesc1.Contains(":") Then
                    AddRow(" • Exemption claimed u/s - " & Us10ExemptDesc1.Substring(3), "", "", "", "", "", "", "")
                End If
            ElseIf ReturnFurnished = "139-4C" Then
                AddRow(" • Return Furnished u/s * 139-4C", "", "", "", "", "", "", "")
                If Us10ExemptDesc1.Contains(":") Then
                    AddRow(" • Exemption claimed u/s - " & Us10ExemptDesc1.Substring(3), "", "", "", "", "", "", "")
                End If
            ElseIf ReturnFurnished = "139-4D" Then
                AddRow(" • Return Furnished u/s * 139-4D", "", "", "", "", "", "", "")
                If Us10ExemptDesc1.Contains(":") Then
                    AddRow(" • Exemption claimed u/s - " & Us10ExemptDesc1.Substring(3), "", "", "", "", "", "", "")
                End If
            End If
            ' The separator is written whenever a trust-details row exists, whatever
            ' ReturnFurnished holds.
            AddRow("  *************************", "", "", "", "", "", "", "")
        End If
        If dtTaxDetailsOther.Rows.Count > 0 Then
            StrSql = "select * from AOPTrustScheduleAI where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY.ToString & "'"
            Dim dtAOPTrustScheduleAI As System.Data.DataTable = GetTable(StrSql)
            ' The whole income block is skipped unless TotalAddition or the 11A accumulation is
            ' non-zero.
            If Val(dtTaxDetailsOther.Rows(0)("TotalAddition").ToString) <> 0 Or Val(dtTaxDetailsOther.Rows(0)("AmtAccumulated11A").ToString) <> 0 Then
                strrow = 0
                If dtAOPTrustScheduleAI.Rows.Count > 0 Then
                    strrow = 0
                    ' The two contribution lines need a strictly positive amount, so negative
                    ' values are not printed. The other lines in this block print any non-zero
                    ' amount.
                    If Val(dtAOPTrustScheduleAI.Rows(0)("DonationER").ToString) > 0 Then
                        AddRow("  1. Voluntary contributions other than corpus fund", "", Val(dtAOPTrustScheduleAI.Rows(0)("DonationER").ToString).ToString, "", "", "", "", "")
                    End If
                    If Val(dtAOPTrustScheduleAI.Rows(0)("ForegTrvExpER2").ToString) > 0 Then
                        AddRow("  2. Voluntary contribution forming part of corpus", "", Val(dtAOPTrustScheduleAI.Rows(0)("ForegTrvExpER2").ToString).ToString, "", "", "", "", "")
                    End If
                    If Val(dtTaxDetailsOther.Rows(0)("CorpusFund").ToString) <> 0 Then
                        ' The corpus split lines pass their amount as the second AddRow argument,
                        ' while the contribution lines above pass it as the third.
                        AddRow("  a).Corpus representing donations received for the renovation or repair of places notified u/s 80G(2)(b) ", Val(dtTaxDetailsOther.Rows(0)("CorpusFund").ToString), "", "", "", "", "", "")
                    End If
                    If Val(dtTaxDetailsOther.Rows(0)("NonCorpusFund").ToString) <> 0 Then
                        AddRow("  b).Corpus other than u/s 80G(2)(b) ", Val(dtTaxDetailsOther.Rows(0)("NonCorpusFund").ToString), "", "", "", "", "", "")
                    End If
                    ' Each income line printed inside this block adds one to strrow. The count
                    ' decides how the AmtAccumulated11A total is placed once the lines are
                    ' written.
                    If Val(dtTaxDetailsOther.Rows(0)("AmtAccumulated11A").ToString) <> 0 Then
                        If Val(dtTaxDetailsOther.Rows(0)("AmtAccumulated11A").ToString) <> 0 Then
                            AddRow("  3. Aggregate of income referred to in sections  11, 12 and sections 10(23C)(iv),10(23C)(v),10(23C)(vi) and 10(23C)(via) as per Schedule AI", "", "", "", "", "", "", "")
                        End If
                        AddRow(" # Details of Aggregate of income", "", "", "", "", "", "", "")
                        If Val(dtAOPTrustScheduleAI.Rows(0)("RecptMainObjAI").ToString) <> 0 Then
                            AddRow("    Receipts from main objects", Val(dtAOPTrustScheduleAI.Rows(0)("RecptMainObjAI").ToString), "", "", "", "", "", "")
                            strrow = Val(strrow) + 1
                        End If
                        If Val(dtAOPTrustScheduleAI.Rows(0)("RecptsIncidentalObjAI").ToString) <> 0 Then
                            AddRow("    Receipts from incidental object", Val(dtAOPTrustScheduleAI.Rows(0)("RecptsIncidentalObjAI").ToString), "", "", "", "", "", "")
                            strrow = Val(strrow) + 1
                        End If
                        If Val(dtAOPTrustScheduleAI.Rows(0)("RentAI").ToString) <> 0 Then
                            AddRow("    Rent Income", Val(dtAOPTrustScheduleAI.Rows(0)("RentAI").ToString), "", "", "", "", "", "")
                            strrow = Val(strrow) + 1
                        End If
                        If Val(dtAOPTrustScheduleAI.Rows(0)("CommissionAI").ToString) <> 0 Then
                            AddRow("    Commission Income", Val(dtAOPTrustScheduleAI.Rows(0)("CommissionAI").ToString), "", "", "", "", "", "")
                            strrow = Val(strrow) + 1
                        End If
                        If Val(dtAOPTrustScheduleAI.Rows(0)("DividendIncomeAI").ToString) <> 0 Then
                            AddRow("    Divident Income", Val(dtAOPTrustScheduleAI.Rows(0)("DividendIncomeAI").ToString), "", "", "", "", "", "")
                            strrow = Val(strrow) + 1
                        End If
                        If Val(dtAOPTrustScheduleAI.Rows(0)("InterestIncomeAI").ToString) <> 0 Then
                            AddRow("    Interest Income", Val(dtAOPTrustScheduleAI.Rows(0)("InterestIncomeAI").ToString), "", "", "", "", "", "")
                            strrow = Val(strrow) + 1
                        End If
                        If Val(dtAOPTrustScheduleAI.Rows(0)("AgricultureIncomeAI").ToString) <> 0 Then
                            AddRow("    Agriculture Income", Val(dtAOPTrustScheduleAI.Rows(0)("AgricultureIncomeAI").ToString), "", "", "", "", "", "")
                            strrow = Val(strrow) + 1
                        End If
                        If Val(dtAOPTrustScheduleAI.Rows(0)("TotalofOtherIncomesAI").ToString) <> 0 Then
                            AddRow("    Any Other Income", Val(dtAOPTrustScheduleAI.Rows(0)("TotalofOtherIncomesAI").ToString), "", "", "", "", "", "")
                            strrow = Val(strrow) + 1
                        End If
                        If Val(dtAOPTrustScheduleAI.Rows(0)("DonationER2").ToString) <> 0 Then
                            AddRow("    Net consideration on transfer of capital asset", Val(dtAOPTrustScheduleAI.Rows(0)("DonationER2").ToString), "", "", "", "", "", "")
                            strrow = Val(strrow) + 1
                        End If
                        If Val(dtAOPTrustScheduleAI.Rows(0)("RoyaltyER2").ToString) <> 0 Then
                            AddRow("    Pass Through Income", Val(dtAOPTrustScheduleAI.Rows(0)("RoyaltyER2").ToString), "", "", "", "", "", "")
                            strrow = Val(strrow) + 1
                        End If

                        ' With two or more detail lines, the last detail row gets the Line
                        ' underline and the total in col2, which closes the column of amounts.
                        ' With one line, that row's col1 amount is cleared and the total is put in
                        ' col2, so the single figure is not shown twice. With zero lines, the last
                        ' row is the "# Details" heading, so the total goes on it. For example, if
                        ' only RentAI is non-zero, strrow is "1" and the Rent Income row ends up
                        ' with an empty col1 and the 11A total in col2.
                        If Val(dtTaxDetailsOther.Rows(0)("AmtAccumulated11A").ToString) <> 0 Then
                            If Val(strrow) > 1 Then
                                dtReport.Rows(dtReport.Rows.Count - 1)("Und1") = Line
                                dtReport.Rows(dtReport.Rows.Count - 1)("col2") = Val(dtTaxDetailsOther.Rows(0)("AmtAccumulated11A").ToString)
                            Else
                                dtReport.Rows(dtReport.Rows.Count - 1)("col1") = DBNull.Value
                                dtReport.Rows(dtReport.Rows.Count - 1)("col2") = Val(dtTaxDetailsOther.Rows(0)("AmtAccumulated11A").ToString)
                            End If
                        End If
                    End If
                    If Val(dtTaxDetailsOther.Rows(0)("AmtExemption11C").ToString) <> 0 Then

                        ' The approval number and date are printed only together with the 11(1)(c)
                        ' exemption.
                        AddRow(" • Less: Amount eligible for exemption under section 11(1)(c)", "", Val(dtTaxDetailsOther.Rows(0)("AmtExemption11C").ToString), "", "", "", "", "")
                        Dim Dates As String = dtTaxDetailsOther.Rows(0)("ApprovalDate").ToString
                        ' Val keeps the leading digits of the stored approval number, and text
                        ' with no leading digits becomes 0. The date is printed as stored text.
                        Dim approvalno As Double = Val(dtTaxDetailsOther.Rows(0)("ApprovalNumber").ToString)
                        AddRow("   a)Approval No given by board--" & approvalno.ToString, "", "", "", "", "", "", "")
                        AddRow("   b)Date of Approval--" & Dates.ToString, "", "", "", "", "", "", "")
                    End If
                End If
            End If
            ' The comparison is >= 0, so this line is printed even when the amount is zero or
            ' blank. Only a negative value suppresses it.
            If Val(dtTaxDetailsOther.Rows(0)("AmtExemption11D").ToString) >= 0 Then
                AddRow(" • Total Income to be applied", "", Val(dtTaxDetailsOther.Rows(0)("AmtExemption11D").ToString), "", "", 1, "", "")
            End If
            If Val(dtTaxDetailsOther.Rows(0)("Total").ToString) <> 0 Or Val(dtTaxDetailsOther.Rows(0)("IncomeClaimed").ToString) <> 0 Then
                ' strrow now serves as a prefix. The first application item printed gets no extra
                ' indent, and each later item using the prefix gets two spaces.
                strrow = ""
                AddRow(" • Less: Application of income for charitable or religious purposes or for the stated objects of the trust/institution -", "", "", "", "", "", "", "")
                If Val(dtTaxDetailsOther.Rows(0)("AmtApplied").ToString) <> 0 Then
                    AddRow(strrow & " i.  Amount applied during the previous year -[Excluding application from borrowed fund, deemed application, previous year accumulation upto 15% etc, i.e not from the income  of prev year][Sl. No. G of Schedule A]", Val(dtTaxDetailsOther.Rows(0)("AmtApplied").ToString), "", "", "", "", "", "")
                    strrow = "  "
                    AddRow(" #Bifurcation of Revenue/Capital[Sl.No.G Of Schedule A]", "", "", "", "", "", "", "")
                    ' The revenue and capital split comes from row 0 of the schedule AI table, not
                    ' from the tax-details row.
                    AddRow("a.Revenue-", Val(dtAOPTrustScheduleAI.Rows(0)("F3_R").ToString), "", "", "", "", "", "")
                    strrow = "  "
                    AddRow("b.Capital-", Val(dtAOPTrustScheduleAI.Rows(0)("F3_C").ToString), "", "", "", "", "", "")
                    strrow = "  "
                End If
                If Val(dtTaxDetailsOther.Rows(0)("AmtAppliedRepayment").ToString) <> 0 Then
                    AddRow(strrow & " ii.  Repayment of loan during the previous year [Sr.no. 4 of table A2 of Schedule J]", Val(dtTaxDetailsOther.Rows(0)("AmtAppliedRepayment").ToString), "", "", "", "", "", "")
                    strrow = "  "
                End If
                If Val(dtTaxDetailsOther.Rows(0)("AggegateAnnualRcpt").ToString) <> 0 Then
                    AddRow(strrow & " iii.  Amount applied during the previous year- invested or deposited back into specified mode of Corpus fund (disallowed earlier on application of fund for object of trust/institution) invested or deposited back, into one or more of the forms or modes specified in section 11(5) maintained specifically for such corpus, from the income of that year and to the extent of such investment or deposit [Sr.no. 4 of table A1 of Schedule J]", Val(dtTaxDetailsOther.Rows(0)("AggegateAnnualRcpt").ToString), "", "", "", "", "", "")
                    strrow = "  "
                End If
                If Val(dtTaxDetailsOther.Rows(0)("AmtDeemedtoBeApplied").ToString) <> 0 Then
                    ' Item iv does not use the strrow prefix. It is followed by two lines showing
                    ' the stored Form 9A answer and the IsClaimUs10 text, each appended after its
                    ' label.
                    AddRow(" iv.  Amount deemed to have been applied during the previous year as per clause (2) of Explanation to section 11(1) < Col 2 of Schedule D for Previous FY>", Val(dtTaxDetailsOther.Rows(0)("AmtDeemedtoBeApplied").ToString), "", "", "", "", "", "")
                    Dim YesNo As String = dtTaxDetailsOther.Rows(0)("cboYesNo").ToString
                    Dim IsClaimMade As String = dtTaxDetailsOther.Rows(0)("IsClaimUs10").ToString
                    AddRow("  (a) If above applicable, whether option Form No. 9A  has been  furnished to the Assessing Officer--" & YesNo.ToString, "", "", "", "", "", "", "")
                    AddRow("  (b) If yes, date of furnishing Form No. 9A (DD/MM/YYYY)--" & IsClaimMade.ToString, "", "", "", "", "", "", "")
                End If

                If Val(dtTaxDetailsOther.Rows(0)("AmtAccumulatedAmtTotal").ToString) <> 0 Then
                    ' Items v and vi print their amounts without any prefix. The 15% restriction
                    ' in the label is not checked here; the stored figure is shown as it is.
                    AddRow("  v.  Amount accumulated or set apart for application to charitable or religious purposes or for the stated objects of the trust/institution to the extent it does not exceed 15 per cent of income derived from property held in trust/ institution under section 11(1)(a)/11(1)(b) or in terms of third proviso to section 10(23C) [restricted to the maximum of 15% of   (1 + 3) above", Val(dtTaxDetailsOther.Rows(0)("AmtAccumulatedAmtTotal").ToString), "", "", "", "", "", "")
                End If
                If Val(dtTaxDetailsOther.Rows(0)("AmtAccumulated112").ToString) <> 0 Then
                    AddRow("  vi.  Amount in addition to amount referred to in (iv) above, accumulated or set apart for specified purposes if all the conditions in section 11(2) and 11(5) or third proviso to section 10(23C) are fulfilled (fillout schedule I-Col2)", Val(dtTaxDetailsOther.Rows(0)("AmtAccumulated112").ToString), "", "", "", "", "", "")
                End If
                If Val(dtTaxDetailsOther.Rows(0)("Total").ToString) <> 0 Then
                    ' Before the total deduction row is added, the underline is placed on the row
                    ' that is currently last. That is the last application item printed, or the
                    ' heading when none was printed.
                    dtReport.Rows(dtReport.Rows.Count - 1)("Und1") = Line
                    AddRow("  viii. Total Deduction ", "", Val(dtTaxDetailsOther.Rows(0)("Total").ToString), "", "", 1, "", "")
                End If
            End If

            If Val(dtTaxDetailsOther.Rows(0)("TotalAddition").ToString) <> 0 Then
                AddRow(" • : Addition To Income", "", "", "", "", "", "", "")
                ' The counter is reset so that only the addition items below are counted. Their
                ' total is then placed by the same one-line versus several-line rule as the 11A
                ' total.
                strrow = 0
                If Val(dtTaxDetailsOther.Rows(0)("IncomeChargeable11B").ToString) <> 0 Then
                    AddRow("  i.Income chargeable under section 115BBI < Total of SI.No 7 of Schedule 115BBI>", Val(dtTaxDetailsOther.Rows(0)("IncomeChargeable11B").ToString), "", "", "", "", "", "")
                    strrow = Val(strrow) + 1
                End If
                If Val(dtTaxDetailsOther.Rows(0)("IncomeExemptionUs11").ToString) <> 0 Then
                    AddRow("  ii.Income in respect of which exemption u/s 11 is not available Being anonymous donation at Diii of schedule VC ", Val(dtTaxDetailsOther.Rows(0)("IncomeExemptionUs11").ToString), "", "", "", "", "", "")
                    strrow = Val(strrow) + 1
                End If
                If Val(dtTaxDetailsOther.Rows(0)("IncomeChargeableUs12").ToString) <> 0 Then
                    AddRow("  iii.Income chargeable under section 12(2)", Val(dtTaxDetailsOther.Rows(0)("IncomeChargeableUs12").ToString), "", "", "", "", "", "")
                    strrow = Val(strrow) + 1
                End If
                ' Items iv and v take their amounts from row 0 of the schedule AI table. The other
                ' addition items come from the tax-details row.
                If Val(dtAOPTrustScheduleAI.Rows(0)("CommissionER2").ToString) <> 0 Then
                    AddRow("  iv. Amount disallowable under section 11(1) r.w.s 40(a)(ia) or 10(23C) r.w.s  40(a)(ia)", Val(dtAOPTrustScheduleAI.Rows(0)("CommissionER2").ToString), "", "", "", "", "", "")
                    strrow = Val(strrow) + 1
                End If
                If Val(dtAOPTrustScheduleAI.Rows(0)("ShlrshipER2").ToString) <> 0 Then
                    AddRow("  v. Amount disallowable under section 11(1) r.w.s 40A(3)/(3A) or 10(23C) r.w.s 40A(3)/(3A)", Val(dtAOPTrustScheduleAI.Rows(0)("ShlrshipER2").ToString), "", "", "", "", "", "")
                    strrow = Val(strrow) + 1
                End If
                If Val(dtTaxDetailsOther.Rows(0)("TotalAmt").ToString) <> 0 Then
                    AddRow("  vi. Income as per Explanation 3B in case of violation of clause (a) or (b) or (c) or (d) of Explanation 3A to section 11(1) read with section 80G(2)(b)", Val(dtTaxDetailsOther.Rows(0)("TotalAmt").ToString), "", "", "", "", "", "")
                    strrow = Val(strrow) + 1
                End If
                If Val(dtTaxDetailsOther.Rows(0)("purpose").ToString) <> 0 Then
                    AddRow("  vii. Income as per Explanation 1B in case of violation of clause (a) or (b) or (c) or (d) of Explanation 1A to section 10(23C) read with section 80G(2)(b)", Val(dtTaxDetailsOther.Rows(0)("purpose").ToString), "", "", "", "", "", "")
                    strrow = Val(strrow) + 1
                End If

                ' With more than one addition item, the last one is underlined and the
                ' TotalAddition goes to Col2. With one item or none, Col1 of the last row is
                ' cleared and the total goes to Col2.
                If Val(dtTaxDetailsOther.Rows(0)("TotalAddition").ToString) <> 0 Then
                    If Val(strrow) > 1 Then
                        dtReport.Rows(dtReport.Rows.Count - 1)("Und1") = Line
                        dtReport.Rows(dtReport.Rows.Count - 1)("Col2") = Val(dtTaxDetailsOther.Rows(0)("TotalAddition").ToString)
                    Else
                        dtReport.Rows(dtReport.Rows.Count - 1)("Col1") = DBNull.Value
                        dtReport.Rows(dtReport.Rows.Count - 1)("Col2") = Val(dtTaxDetailsOther.Rows(0)("TotalAddition").ToString)
                    End If
                End If
            End If
            If Val(dtTaxDetailsOther.Rows(0)("IncomeChargableUs114").ToString) <> 0 Then
                ' This line and the gross-income line below are the other total-style rows that
                ' pass 1 as the sixth AddRow argument, as do the total income to be applied and
                ' total deduction rows.
                AddRow(" • Add Income from profit && gain of business or profession chargeable to Tax u/s 11[4]", "", Val(dtTaxDetailsOther.Rows(0)("IncomeChargableUs114").ToString), "", "", 1, "", "")
            End If
            If Val(dtTaxDetailsOther.Rows(0)("Us10ExemptAmt1").ToString) <> 0 Then
                AddRow(" • Gross income after Exemption u/s 11/10(23C)(iv)/10(23C)(v)/ 10(23C)(vi)/10(23C)(via)", "", Val(dtTaxDetailsOther.Rows(0)("Us10ExemptAmt1").ToString), "", "", 1, "", "")
            End If

            ' The per-description list is printed only when the stored u/s 10 total is positive,
            ' and each AOPIncDtlUS10 row becomes one line. The variable is reassigned to this new
            ' result, so the schedule AI row is no longer reachable after this block.
            If Val(dtTaxDetailsOther.Rows(0)("Us10ExemptAmtTotal").ToString) > 0 Then
                AddRow("1 . Income claimed exempt u/s 10", "", "", "", "", "", "", "")
                StrSql = "Select Description,Amt from AOPIncDtlUS10 where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY.ToString & "'"
                dtAOPTrustScheduleAI = New System.Data.DataTable
                dtAOPTrustScheduleAI = GetTable(StrSql)
                ' The loop index is Int16, so it covers row counts only up to Int16.MaxValue. An
                ' empty result prints only the heading.
                For i As Int16 = 0 To dtAOPTrustScheduleAI.Rows.Count - 1
                    AddRow("Income claimed exempt u/s " & dtAOPTrustScheduleAI.Rows(i)("Description").ToString, Val(dtAOPTrustScheduleAI.Rows(i)("Amt").ToString), "", "", "", "", "", "")
                Next
                dtAOPTrustScheduleAI.Dispose()
            End If

            ' The numbered lines from here on each print only when their stored amount is
            ' non-zero. The strrow increments here are not read later in the method.
            If Val(dtTaxDetailsOther.Rows(0)("IncomeChargeable113").ToString) <> 0 Then
                AddRow("2.  Income chargeable under section 11(3) read with section 10(21)", Val(dtTaxDetailsOther.Rows(0)("IncomeChargeable113").ToString), "", "", "", "", "", "")
                strrow = Val(strrow) + 1
            End If

            If Val(dtTaxDetailsOther.Rows(0)("AmtApplied111A").ToString) <> 0 Then
                AddRow("3.  a.  Income claimed as exempt under section 13A in case of a Political Party", Val(dtTaxDetailsOther.Rows(0)("AmtApplied111A").ToString), "", "", "", "", "", "")
                strrow = Val(strrow) + 1
            End If
            If Val(dtTaxDetailsOther.Rows(0)("IncomeClaimed").ToString) <> 0 Then
                AddRow("    b. Income claimed as exempt under section 13B in case of an Electoral Trust", Val(dtTaxDetailsOther.Rows(0)("IncomeClaimed").ToString), "", "", "", "", "", "")
                strrow = Val(strrow) + 1
            End If

            If Val(dtTaxDetailsOther.Rows(0)("OtherIncomeExemptionUs11").ToString) <> 0 Then
                AddRow("4.  Voluntary Contribution received during the year", Val(dtTaxDetailsOther.Rows(0)("OtherIncomeExemptionUs11").ToString), "", "", "", "", "", "")
                strrow = Val(strrow) + 1
            End If

            ' The caller's tax-details table is disposed here, but only on the path where it had
            ' rows. When it had none, it is left to the caller.
            dtTaxDetailsOther.Dispose()
            dtAOPTrustScheduleAI.Dispose()
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Members are numbered explicitly from 1, so no member has the value 0. Stored or compared
    ''' integers keep their meaning if the members are reordered.
    ''' </summary>
    Public Enum PreviewStatement
        PreviewStatementOfIncome = 1
        PreviewPartnerDetails = 2
        PreviewCYLA = 3
        PreviewBFLA = 4
        PreviewUnAbsorbedLosses = 5
        PreviewArrears = 6
        PreviewCompensation = 7
    End Enum

End Class
