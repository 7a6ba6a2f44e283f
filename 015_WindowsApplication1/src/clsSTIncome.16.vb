' Builds the trust (AOP) part of an income computation report by turning the first row of a
' tax-details table into labelled rows through the shared AddRow helper and, in places, by writing
' directly into the last row of the shared dtReport table. The only method runs in three stages:
' additions to income, then application of income (with one layout for assessment years from
' "2020-21" on and another for earlier years), then the section 11(4) business income line and a
' closing "Total Adjustment" row. A second table with trust-schedule amounts is loaded from the
' database by assessee number and assessment year. Row order matters, because several steps write
' a total or an underline into whichever row of dtReport is last when they run.
Option Strict Off
Option Explicit On

Partial Public Class clsSTIncome

    ''' <summary>
    ''' Reads only row 0 of dtTaxDetailsOther and does nothing when it has no rows. Every amount
    ''' goes through Val(...ToString()), so a DBNull or blank cell counts as 0 and rows for zero
    ''' amounts are skipped. The table is disposed at the end, so the caller must not use it after
    ''' this call.
    ''' </summary>
    Private Shared Sub AOP_Trust(ByVal dtTaxDetailsOther As DataTable)
        ' strAddition is used two ways: first as a count of detail rows held as a string, and
        ' later as the label prefix for the application-of-income rows.
        Dim strAddition As String = ""
        If dtTaxDetailsOther.Rows.Count > 0 Then

            ' The query is built from the shared intAssesseeNo and strAY. Only the first row of
            ' the result is ever read, and every read from it is guarded by a Rows.Count check, so
            ' a missing schedule only drops those lines.
            StrSql = "select ForegTrvExpER2,DonationER,RecptMainObjAI,RecptsIncidentalObjAI,RentAI,CommissionAI,DividendIncomeAI,InterestIncomeAI,AgricultureIncomeAI,TotalofOtherIncomesAI,TotalAIIncomeAI,ShlrshipER2,CommissionER2 from AOPTrustScheduleAI where AssesseeNo='" & intAssesseeNo.ToString() & "' and AY='" & strAY.ToString() & "'"
            Dim taxDtlAOP_AI As DataTable = GetTable(StrSql)
            ' The additions block opens when either the total addition or the 11A accumulated
            ' amount is non-zero. If only AmtAccumulated11A is non-zero, the "Addition to Income"
            ' heading is still written.
            If Val(dtTaxDetailsOther.Rows(0).Item("TotalAddition").ToString()) <> 0 Or Val(dtTaxDetailsOther.Rows(0).Item("AmtAccumulated11A").ToString()) <> 0 Then
                ' With Option Strict Off, assigning 0 stores "0", and each Val(strAddition) + 1
                ' that follows stores "1", "2" and so on.
                strAddition = 0
                AddRow("• Addition to Income", "", "", "", "", "", "", "")
                If Val(dtTaxDetailsOther.Rows(0).Item("IncomeChargeable11B").ToString()) <> 0 Then
                    AddRow("  Income chargeable under section 11(1B)", Val(dtTaxDetailsOther.Rows(0).Item("IncomeChargeable11B").ToString()), "", "", "", "", "", "")
                    strAddition = Val(strAddition) + 1
                End If
                If Val(dtTaxDetailsOther.Rows(0).Item("IncomeChargeable113").ToString()) <> 0 Then
                    AddRow("  Income chargeable under section 11(3)", Val(dtTaxDetailsOther.Rows(0).Item("IncomeChargeable113").ToString()), "", "", "", "", "", "")
                    strAddition = Val(strAddition) + 1
                End If
                If Val(dtTaxDetailsOther.Rows(0).Item("IncomeExemptionUs11").ToString()) <> 0 Then
                    AddRow("  Being anonymous donation to the extent applied for charitable purpose", Val(dtTaxDetailsOther.Rows(0).Item("IncomeExemptionUs11").ToString()), "", "", "", "", "", "")
                    strAddition = Val(strAddition) + 1
                End If
                If Val(dtTaxDetailsOther.Rows(0).Item("OtherIncomeExemptionUs11").ToString()) <> 0 Then
                    AddRow("  Disallowable u/s 13(1)(c) or 13(1)(d)", Val(dtTaxDetailsOther.Rows(0).Item("OtherIncomeExemptionUs11").ToString()), "", "", "", "", "", "")
                    strAddition = Val(strAddition) + 1
                End If
                If Val(dtTaxDetailsOther.Rows(0).Item("IncomeChargeableUs12").ToString()) <> 0 Then
                    AddRow("  Income chargeable under section 12(2)", Val(dtTaxDetailsOther.Rows(0).Item("IncomeChargeableUs12").ToString()), "", "", "", "", "", "")
                    strAddition = Val(strAddition) + 1
                End If

                ' These two disallowance lines come from the schedule table rather than
                ' dtTaxDetailsOther and add to the same count.
                If taxDtlAOP_AI.Rows.Count > 0 Then
                    If Val(taxDtlAOP_AI.Rows(0).Item("CommissionER2").ToString()) <> 0 Then
                        AddRow(" Amount disallowable u/s 11(1) r.w.s 40(a)(ia) or 10(23C)", Val(taxDtlAOP_AI.Rows(0).Item("CommissionER2").ToString()), "", "", "", "", "", "")
                        strAddition = Val(strAddition) + 1
                    End If
                    If Val(taxDtlAOP_AI.Rows(0).Item("ShlrshipER2").ToString()) <> 0 Then
                        AddRow(" Amount disallowable u/s 11(1) r.w.s 40A(3)/(3A) or 10(23C)", Val(taxDtlAOP_AI.Rows(0).Item("ShlrshipER2").ToString()), "", "", "", "", "", "")
                        strAddition = Val(strAddition) + 1
                    End If
                End If

                ' The total goes on the last row written so far. When the count is above 1, for
                ' example "3", that row is marked with Line in Und1 and gets the total in Col2.
                ' Otherwise Col1 is cleared so the amount shows only once, in Col2. With no detail
                ' rows at all, the last row is the heading itself, so the total sits beside
                ' "Addition to Income".
                If Val(dtTaxDetailsOther.Rows(0).Item("TotalAddition").ToString()) <> 0 Then
                    If Val(strAddition) > 1 Then
                        dtReport.Rows(dtReport.Rows.Count - 1).Item("Und1") = Line
                        dtReport.Rows(dtReport.Rows.Count - 1).Item("Col2") = Val(dtTaxDetailsOther.Rows(0).Item("TotalAddition").ToString())
                    Else
                        dtReport.Rows(dtReport.Rows.Count - 1).Item("Col1") = DBNull.Value
                        dtReport.Rows(dtReport.Rows.Count - 1).Item("Col2") = Val(dtTaxDetailsOther.Rows(0).Item("TotalAddition").ToString())
                    End If
                End If
                ' The count is reset so the income breakdown is judged on its own rows and not on
                ' those added above.
                If taxDtlAOP_AI.Rows.Count > 0 Then
                    strAddition = 0
                    If Val(dtTaxDetailsOther.Rows(0).Item("AmtAccumulated11A").ToString()) <> 0 Then
                        ' The subheading is written before its items. If none of the eight amounts
                        ' below is non-zero, this subheading becomes the last row and takes the
                        ' AmtAccumulated11A total.
                        AddRow("  Income u/s 11 or 12 excluding Voluntary Contribution", "", "", "", "", "", "", "")
                        If Val(taxDtlAOP_AI.Rows(0).Item("RecptMainObjAI").ToString()) <> 0 Then
                            AddRow("    Receipts from main objects", Val(taxDtlAOP_AI.Rows(0).Item("RecptMainObjAI").ToString()), "", "", "", "", "", "")
                            strAddition = Val(strAddition) + 1
                        End If
                        If Val(taxDtlAOP_AI.Rows(0).Item("RecptsIncidentalObjAI").ToString()) <> 0 Then
                            AddRow("    Receipts from incidental object", Val(taxDtlAOP_AI.Rows(0).Item("RecptsIncidentalObjAI").ToString()), "", "", "", "", "", "")
                            strAddition = Val(strAddition) + 1
                        End If
                        If Val(taxDtlAOP_AI.Rows(0).Item("RentAI").ToString()) <> 0 Then
                            AddRow("    Rent Income", Val(taxDtlAOP_AI.Rows(0).Item("RentAI").ToString()), "", "", "", "", "", "")
                            strAddition = Val(strAddition) + 1
                        End If
                        If Val(taxDtlAOP_AI.Rows(0).Item("CommissionAI").ToString()) <> 0 Then
                            AddRow("    Commission Income", Val(taxDtlAOP_AI.Rows(0).Item("CommissionAI").ToString()), "", "", "", "", "", "")
                            strAddition = Val(strAddition) + 1
                        End If
                        If Val(taxDtlAOP_AI.Rows(0).Item("DividendIncomeAI").ToString()) <> 0 Then
                            AddRow("    Divident Income", Val(taxDtlAOP_AI.Rows(0).Item("DividendIncomeAI").ToString()), "", "", "", "", "", "")
                            strAddition = Val(strAddition) + 1
                        End If
                        If Val(taxDtlAOP_AI.Rows(0).Item("InterestIncomeAI").ToString()) <> 0 Then
                            AddRow("    Interest Income", Val(taxDtlAOP_AI.Rows(0).Item("InterestIncomeAI").ToString()), "", "", "", "", "", "")
                            strAddition = Val(strAddition) + 1
                        End If
                        If Val(taxDtlAOP_AI.Rows(0).Item("AgricultureIncomeAI").ToString()) <> 0 Then
                            AddRow("    Agriculture Income", Val(taxDtlAOP_AI.Rows(0).Item("AgricultureIncomeAI").ToString()), "", "", "", "", "", "")
                            strAddition = Val(strAddition) + 1
                        End If
                        If Val(taxDtlAOP_AI.Rows(0).Item("TotalofOtherIncomesAI").ToString()) <> 0 Then
                            AddRow("    Any Other Income", Val(taxDtlAOP_AI.Rows(0).Item("TotalofOtherIncomesAI").ToString()), "", "", "", "", "", "")
                            strAddition = Val(strAddition) + 1
                        End If

                        ' This repeats the rule used for the additions total: more than one item
                        ' gets the Line marker, while one item or none has Col1 cleared. The
                        ' lower-case "col1"/"col2" point to the same columns as "Col1"/"Col2" only
                        ' if dtReport matches column names without regard to case.
                        If Val(dtTaxDetailsOther.Rows(0).Item("AmtAccumulated11A").ToString()) <> 0 Then
                            If Val(strAddition) > 1 Then
                                dtReport.Rows(dtReport.Rows.Count - 1).Item("Und1") = Line
                                dtReport.Rows(dtReport.Rows.Count - 1).Item("col2") = Val(dtTaxDetailsOther.Rows(0).Item("AmtAccumulated11A").ToString())
                            Else
                                dtReport.Rows(dtReport.Rows.Count - 1).Item("col1") = DBNull.Value
                                dtReport.Rows(dtReport.Rows.Count - 1).Item("col2") = Val(dtTaxDetailsOther.Rows(0).Item("AmtAccumulated11A").ToString())
                            End If
                        End If
                    End If
                End If
                ' Unlike the checks above, these test "> 0", so negative contribution amounts are
                ' left out. Their amounts go in the third AddRow argument as strings, not in the
                ' second argument used by the detail items.
                If taxDtlAOP_AI.Rows.Count > 0 Then
                    If Val(taxDtlAOP_AI.Rows(0).Item("DonationER").ToString()) > 0 Then
                        AddRow("  Voluntary contributions other than corpus fund", "", Val(taxDtlAOP_AI.Rows(0).Item("DonationER").ToString()).ToString(), "", "", "", "", "")
                    End If
                    If Val(taxDtlAOP_AI.Rows(0).Item("ForegTrvExpER2").ToString()) > 0 Then
                        AddRow("  Voluntary contribution forming part of corpus", "", Val(taxDtlAOP_AI.Rows(0).Item("ForegTrvExpER2").ToString()).ToString(), "", "", "", "", "")
                    End If
                End If


                taxDtlAOP_AI.Dispose()
            End If

            ' strAY is compared as a string. This orders years correctly only while every year
            ' uses the same "YYYY-YY" form, for example "2021-22" >= "2020-21" is True.
            Select Case strAY
                Case Is >= "2020-21"
                    ' From "2020-21" on, section 10 exemptions are listed one row per record from
                    ' AOPIncDtlUS10, using that record's Description and Amt. These rows appear
                    ' before the "Less: Application of Income" heading.
                    If Val(dtTaxDetailsOther.Rows(0).Item("Us10ExemptAmtTotal").ToString()) > 0 Then
                        StrSql = "Select Description,Amt from AOPIncDtlUS10 where AssesseeNo='" & intAssesseeNo.ToString() & "' and AY='" & strAY.ToString() & "'"
                        Dim taxDtlUS10 As DataTable = New DataTable()
                        taxDtlUS10 = GetTable(StrSql)
                        Dim count As Int16
                        For count = 0 To (taxDtlUS10.Rows.Count - 1)
                            AddRow("Income claimed exempt u/s " + taxDtlUS10.Rows(count).Item("Description").ToString(), Val(taxDtlUS10.Rows(count).Item("Amt").ToString()), "", "", "", "", "", "")
                        Next
                        taxDtlUS10.Dispose()
                    End If
                    ' In this layout, IncomeClaimed can open the heading but never gets its own
                    ' row, unlike the earlier-year layout below.
                    If Val(dtTaxDetailsOther.Rows(0).Item("Total").ToString()) <> 0 Or Val(dtTaxDetailsOther.Rows(0).Item("IncomeClaimed").ToString()) <> 0 Then
                        ' Only the first applied amount that is present carries the full
                        ' "Charitable or religious purpose - " prefix. After one row uses it, the
                        ' prefix becomes two spaces, so later rows read as indented continuations.
                        strAddition = "  Charitable or religious purpose - "
                        AddRow("• Less: Application of Income", "", "", "", "", "", "", "")
                        If Val(dtTaxDetailsOther.Rows(0).Item("AmtApplied").ToString()) <> 0 Then
                            AddRow(strAddition & "Revenue Account", Val(dtTaxDetailsOther.Rows(0).Item("AmtApplied").ToString()), "", "", "", "", "", "")
                            strAddition = "  "
                        End If
                        If Val(dtTaxDetailsOther.Rows(0).Item("AmtApplied111A").ToString()) <> 0 Then
                            AddRow(strAddition & "Capital Account", Val(dtTaxDetailsOther.Rows(0).Item("AmtApplied111A").ToString()), "", "", "", "", "", "")
                            strAddition = "  "
                        End If
                        If Val(dtTaxDetailsOther.Rows(0).Item("AmtAppliedRepayment").ToString()) <> 0 Then
                            AddRow(strAddition & "Capital Account(Repayment of Loan)", Val(dtTaxDetailsOther.Rows(0).Item("AmtAppliedRepayment").ToString()), "", "", "", "", "", "")
                            strAddition = "  "
                        End If

                        If Val(dtTaxDetailsOther.Rows(0).Item("AmtDeemedtoBeApplied").ToString()) <> 0 Then
                            AddRow("  Charitable or religious purpose as per clause(2) of the explanation to section 11(1)", Val(dtTaxDetailsOther.Rows(0).Item("AmtDeemedtoBeApplied").ToString()), "", "", "", "", "", "")
                        End If

                        If Val(dtTaxDetailsOther.Rows(0).Item("AmtAccumulatedAmtTotal").ToString()) <> 0 Then
                            AddRow("  Income derived from property held in trust u/s 11(1)(a)/11(1)(b)", Val(dtTaxDetailsOther.Rows(0).Item("AmtAccumulatedAmtTotal").ToString()), "", "", "", "", "", "")
                        End If
                        If Val(dtTaxDetailsOther.Rows(0).Item("AmtAccumulated112").ToString()) <> 0 Then
                            AddRow("  Details of Amount Accumulated/set within the meaning of section 11(2)/11(5)", Val(dtTaxDetailsOther.Rows(0).Item("AmtAccumulated112").ToString()), "", "", "", "", "", "")
                        End If
                        If Val(dtTaxDetailsOther.Rows(0).Item("AmtExemption11C").ToString()) <> 0 Then
                            AddRow("  Amount eligible for exemption under section 11(1)(c) ", Val(dtTaxDetailsOther.Rows(0).Item("AmtExemption11C").ToString()), "", "", "", "", "", "")
                        End If

                        ' The row above gets the Line marker, and a new total row is added in the
                        ' third argument with 1 in the sixth. For example, Total = 50000 and
                        ' Us10ExemptAmtTotal = 10000 give 60000, so section 10 amounts listed
                        ' above are counted in the deduction.
                        If Val(dtTaxDetailsOther.Rows(0).Item("Total").ToString()) <> 0 Or Val(dtTaxDetailsOther.Rows(0).Item("Us10ExemptAmtTotal").ToString()) <> 0 Then
                            dtReport.Rows(dtReport.Rows.Count - 1).Item("Und1") = Line
                            AddRow(" ", "", Val(dtTaxDetailsOther.Rows(0).Item("Total").ToString()) + Val(dtTaxDetailsOther.Rows(0).Item("Us10ExemptAmtTotal").ToString()), "", "", 1, "", "")
                        Else
                            If Val(dtTaxDetailsOther.Rows(0).Item("Total").ToString()) <> 0 Then
                                dtReport.Rows(dtReport.Rows.Count - 1).Item("Und1") = Line
                                AddRow(" ", "", Val(dtTaxDetailsOther.Rows(0).Item("Total").ToString()), "", "", 1, "", "")
                            End If

                        End If

                    End If
                ' Years before "2020-21" show section 10 as one summed line and include the
                ' political party or electoral trust amount. Here the prefix is replaced with ""
                ' rather than two spaces.
                Case Else
                    If Val(dtTaxDetailsOther.Rows(0).Item("Total").ToString()) <> 0 Or Val(dtTaxDetailsOther.Rows(0).Item("Us10ExemptAmtTotal").ToString()) <> 0 Or Val(dtTaxDetailsOther.Rows(0).Item("IncomeClaimed").ToString()) <> 0 Then
                        strAddition = "  Charitable or religious purpose - "
                        AddRow("• Less: Application of Income", "", "", "", "", "", "", "")
                        If Val(dtTaxDetailsOther.Rows(0).Item("AmtApplied").ToString()) <> 0 Then
                            AddRow(strAddition & "Revenue Account", Val(dtTaxDetailsOther.Rows(0).Item("AmtApplied").ToString()), "", "", "", "", "", "")
                            strAddition = ""
                        End If
                        If Val(dtTaxDetailsOther.Rows(0).Item("AmtApplied111A").ToString()) <> 0 Then
                            AddRow(strAddition & "Capital Account", Val(dtTaxDetailsOther.Rows(0).Item("AmtApplied111A").ToString()), "", "", "", "", "", "")
                            strAddition = ""
                        End If
                        If Val(dtTaxDetailsOther.Rows(0).Item("AmtAppliedRepayment").ToString()) <> 0 Then
                            AddRow(strAddition & "Capital Account(Repayment of Loan)", Val(dtTaxDetailsOther.Rows(0).Item("AmtAppliedRepayment").ToString()), "", "", "", "", "", "")
                            strAddition = ""
                        End If
                        If Val(dtTaxDetailsOther.Rows(0).Item("AmtDeemedtoBeApplied").ToString()) <> 0 Then
                            AddRow("  Charitable or religious purpose as per clause(2) of the explanation to section 11(1)", Val(dtTaxDetailsOther.Rows(0).Item("AmtDeemedtoBeApplied").ToString()), "", "", "", "", "", "")
                        End If
                        If Val(dtTaxDetailsOther.Rows(0).Item("AmtAccumulatedAmtTotal").ToString()) <> 0 Then
                            AddRow("  Income derived from property held in trust u/s 11(1)(a)/11(1)(b)", Val(dtTaxDetailsOther.Rows(0).Item("AmtAccumulatedAmtTotal").ToString()), "", "", "", "", "", "")
                        End If
                        If Val(dtTaxDetailsOther.Rows(0).Item("AmtAccumulated112").ToString()) <> 0 Then
                            AddRow("  Details of Amount Accumulated/set within the meaning of section 11(2)/11(5)", Val(dtTaxDetailsOther.Rows(0).Item("AmtAccumulated112").ToString()), "", "", "", "", "", "")
                        End If
                        If Val(dtTaxDetailsOther.Rows(0).Item("AmtExemption11C").ToString()) <> 0 Then
                            AddRow("  Amount eligible for exemption under section 11(1)(c) ", Val(dtTaxDetailsOther.Rows(0).Item("AmtExemption11C").ToString()), "", "", "", "", "", "")
                        End If
                        If Val(dtTaxDetailsOther.Rows(0).Item("AmtExemption11D").ToString()) <> 0 Then
                            AddRow("  Voluntary contribution forming part of corpus as per section 11(1)(d) ", Val(dtTaxDetailsOther.Rows(0).Item("AmtExemption11D").ToString()), "", "", "", "", "", "")
                        End If
                        If Val(dtTaxDetailsOther.Rows(0).Item("Us10ExemptAmtTotal").ToString()) <> 0 Then
                            AddRow("  Income claimed exempt u/s 10 ", Val(dtTaxDetailsOther.Rows(0).Item("Us10ExemptAmtTotal").ToString()), "", "", "", "", "", "")
                        End If
                        If Val(dtTaxDetailsOther.Rows(0).Item("IncomeClaimed").ToString()) <> 0 Then
                            AddRow("  Political Party or Electoral Trust income u/s 13A or 13B", Val(dtTaxDetailsOther.Rows(0).Item("IncomeClaimed").ToString()), "", "", "", "", "", "")
                        End If


                        ' From "2017-18" the deduction total is Total + Us10ExemptAmtTotal +
                        ' IncomeClaimed. For example, 40000 + 0 + 5000 = 45000.
                        If strAY >= "2017-18" And (Val(dtTaxDetailsOther.Rows(0).Item("Total").ToString()) <> 0 Or Val(dtTaxDetailsOther.Rows(0).Item("Us10ExemptAmtTotal").ToString()) <> 0 Or Val(dtTaxDetailsOther.Rows(0).Item("IncomeClaimed").ToString()) <> 0) Then
                            dtReport.Rows(dtReport.Rows.Count - 1).Item("Und1") = Line
                            AddRow(" ", "", Val(dtTaxDetailsOther.Rows(0).Item("Total").ToString()) + Val(dtTaxDetailsOther.Rows(0).Item("Us10ExemptAmtTotal").ToString()) + Val(dtTaxDetailsOther.Rows(0).Item("IncomeClaimed").ToString()), "", "", 1, "", "")

                        Else
                            ' For "2016-17" and earlier only Total is added up. For example, Total
                            ' = 40000 with IncomeClaimed = 5000 still shows 40000, even though a
                            ' 5000 row was listed above.
                            If Val(dtTaxDetailsOther.Rows(0).Item("Total").ToString()) <> 0 Then
                                dtReport.Rows(dtReport.Rows.Count - 1).Item("Und1") = Line
                                AddRow(" ", "", Val(dtTaxDetailsOther.Rows(0).Item("Total").ToString()), "", "", 1, "", "")
                            End If
                        End If
                    End If
            End Select

            ' This line is written for every assessment year whenever its amount is non-zero. The
            ' amount goes in the third argument with 1 in the sixth, the same slots as the
            ' application total.
            If Val(dtTaxDetailsOther.Rows(0).Item("IncomeChargableUs114").ToString()) <> 0 Then
                AddRow("Profit & Gain of Business or Profession chargeable to Tax u/s 11[4]", "", Val(dtTaxDetailsOther.Rows(0).Item("IncomeChargableUs114").ToString()), "", "", 1, "", "")
            End If
            ' From "2017-18" the adjustment is read from the text box on frmTaxDetail and not
            ' worked out here. Val returns 0 for an empty or non-numeric text box.
            If strAY >= "2017-18" Then
                AddRow("Total Adjustment", "", "", Val(frmTaxDetail.txtAOPTrustTotalAdjustment.Text), "", "", 1, "")
            Else
                ' For earlier years the adjustment is TotalAddition - Total +
                ' IncomeChargableUs114. For example, 20000 - 15000 + 3000 = 8000, placed in the
                ' fourth argument with 1 in the seventh.
                AddRow("Total Adjustment", "", "", Val(dtTaxDetailsOther.Rows(0).Item("TotalAddition").ToString()) - Val(dtTaxDetailsOther.Rows(0).Item("Total").ToString()) + Val(dtTaxDetailsOther.Rows(0).Item("IncomeChargableUs114").ToString()), "", "", 1, "")
            End If
            ' The input table is disposed here, after its last read, which is why callers must
            ' treat it as consumed.
            dtTaxDetailsOther.Dispose()
        End If
    End Sub

End Class
