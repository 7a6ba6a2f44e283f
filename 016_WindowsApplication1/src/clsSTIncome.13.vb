' Builds the trust (AOP) part of a tax computation report by appending rows to the shared dtReport
' table through AddRow. Amounts come from the first row of the passed table plus rows read through
' Connect.GetTable for the current assessee and assessment year. Three sections are written in
' order: additions to income, less application of income, and a total adjustment. Each section
' lists its nonzero items and then writes a subtotal, so rows must be added in this order because
' later steps edit the last row added.
Imports System.Data.SqlClient


Imports Syncfusion.DocToPDFConverter
Imports Syncfusion.Pdf
Imports Syncfusion.DocIO.DLS
Imports Syncfusion.DocIO
Partial Public Class clsSTIncome
    ''' <summary>
    ''' Reads only row 0 of dtTaxDetailsOther and does nothing if it has no rows. Every amount goes
    ''' through Val(...ToString), so a DBNull or empty cell counts as 0 and that item is skipped.
    ''' </summary>
    Private Shared Sub AOP_Trust(dtTaxDetailsOther As DataTable)
        Dim strPrevYear As String
        Dim strChargableInc As String
        If dtTaxDetailsOther.Rows.Count > 0 Then
            ' The statement is built in the shared StrSql field and then read back by the next
            ' line, so nothing may change StrSql between them. Single quotes in intAssesseeNo and
            ' strAY are doubled so that each value fits inside its SQL literal.
            BriteRexMain.StrSql = "select ForegTrvExpER2,DonationER,RecptMainObjAI,RecptsIncidentalObjAI,RentAI,CommissionAI,DividendIncomeAI,InterestIncomeAI,AgricultureIncomeAI,TotalofOtherIncomesAI,TotalAIIncomeAI,ShlrshipER2,CommissionER2 from AOPTrustScheduleAI where AssesseeNo='" & intAssesseeNo.ToString.Replace("'", "''") & "' and AY='" & strAY.ToString.Replace("'", "''") & "'"
            Dim dtAIER2 As DataTable = Connect.GetTable(StrSql)
            ' The additions block runs when either the total addition or the amount accumulated
            ' under 11A is nonzero. dtAIER2 is disposed only at the end of this block.
            If Val(dtTaxDetailsOther.Rows(0)("TotalAddition").ToString) <> 0 Or Val(dtTaxDetailsOther.Rows(0)("AmtAccumulated11A").ToString) <> 0 Then
                ' strPrevYear is used here as a counter of detail rows written under the current
                ' heading, stored as a string and bumped through Val. The subtotal step later
                ' reads it to choose its layout.
                strPrevYear = 0
                AddRow("• Addition to Income", "", "", "", "", "", "", "")
                If Val(dtTaxDetailsOther.Rows(0)("IncomeChargeable11B").ToString) <> 0 Then
                    AddRow("  Income chargeable under section 11(1B)", Val(dtTaxDetailsOther.Rows(0)("IncomeChargeable11B").ToString), "", "", "", "", "", "")
                    strPrevYear = Val(strPrevYear) + 1
                End If
                If Val(dtTaxDetailsOther.Rows(0)("IncomeChargeable113").ToString) <> 0 Then
                    AddRow("  Income chargeable under section 11(3)", Val(dtTaxDetailsOther.Rows(0)("IncomeChargeable113").ToString), "", "", "", "", "", "")
                    strPrevYear = Val(strPrevYear) + 1
                End If
                If Val(dtTaxDetailsOther.Rows(0)("IncomeExemptionUs11").ToString) <> 0 Then
                    AddRow("  Being anonymous donation to the extent applied for charitable purpose", Val(dtTaxDetailsOther.Rows(0)("IncomeExemptionUs11").ToString), "", "", "", "", "", "")
                    strPrevYear = Val(strPrevYear) + 1
                End If
                If Val(dtTaxDetailsOther.Rows(0)("OtherIncomeExemptionUs11").ToString) <> 0 Then
                    AddRow("  Disallowable u/s 13(1)(c) or 13(1)(d)", Val(dtTaxDetailsOther.Rows(0)("OtherIncomeExemptionUs11").ToString), "", "", "", "", "", "")
                    strPrevYear = Val(strPrevYear) + 1
                End If
                If Val(dtTaxDetailsOther.Rows(0)("IncomeChargeableUs12").ToString) <> 0 Then
                    AddRow("  Income chargeable under section 12(2)", Val(dtTaxDetailsOther.Rows(0)("IncomeChargeableUs12").ToString), "", "", "", "", "", "")
                    strPrevYear = Val(strPrevYear) + 1
                End If
                ' The two disallowance lines come from the schedule table rather than from
                ' dtTaxDetailsOther, so they appear only when that query returned a row.
                If dtAIER2.Rows.Count > 0 Then
                    If Val(dtAIER2.Rows(0)("CommissionER2").ToString) <> 0 Then
                        AddRow(" Amount disallowable u/s 11(1) r.w.s 40(a)(ia) or 10(23C)", Val(dtAIER2.Rows(0)("CommissionER2").ToString), "", "", "", "", "", "")
                        strPrevYear = Val(strPrevYear) + 1
                    End If
                    If Val(dtAIER2.Rows(0)("ShlrshipER2").ToString) <> 0 Then
                        AddRow(" Amount disallowable u/s 11(1) r.w.s 40A(3)/(3A) or 10(23C)", Val(dtAIER2.Rows(0)("ShlrshipER2").ToString), "", "", "", "", "", "")
                        strPrevYear = Val(strPrevYear) + 1
                    End If
                End If
                ' Places the addition total on the last row written. With two or more detail rows,
                ' that row is marked with Line in Und1 and the total goes in Col2. With one detail
                ' row, that row's Col1 is cleared and the total is put in Col2, so the single
                ' amount is shown once. For example, one 11(3) line of 5000 with a total of 5000
                ' ends as a single row showing 5000 in Col2. With no detail rows, the heading row
                ' itself receives the total.
                If Val(dtTaxDetailsOther.Rows(0)("TotalAddition").ToString) <> 0 Then
                    If Val(strPrevYear) > 1 Then
                        dtReport.Rows(dtReport.Rows.Count - 1)("Und1") = Line
                        dtReport.Rows(dtReport.Rows.Count - 1)("Col2") = Val(dtTaxDetailsOther.Rows(0)("TotalAddition").ToString)
                    Else
                        dtReport.Rows(dtReport.Rows.Count - 1)("Col1") = DBNull.Value
                        dtReport.Rows(dtReport.Rows.Count - 1)("Col2") = Val(dtTaxDetailsOther.Rows(0)("TotalAddition").ToString)
                    End If
                End If
                ' The counter is reset so that only the income components below are counted toward
                ' this second subtotal.
                If dtAIER2.Rows.Count > 0 Then
                    strPrevYear = 0
                    If Val(dtTaxDetailsOther.Rows(0)("AmtAccumulated11A").ToString) <> 0 Then
                        ' This sub-heading is added before any component, so if no component is
                        ' nonzero, the clear-and-move branch below acts on the sub-heading row.
                        AddRow("  Income u/s 11 or 12 excluding Voluntary Contribution", "", "", "", "", "", "", "")
                        If Val(dtAIER2.Rows(0)("RecptMainObjAI").ToString) <> 0 Then
                            AddRow("    Receipts from main objects", Val(dtAIER2.Rows(0)("RecptMainObjAI").ToString), "", "", "", "", "", "")
                            strPrevYear = Val(strPrevYear) + 1
                        End If
                        If Val(dtAIER2.Rows(0)("RecptsIncidentalObjAI").ToString) <> 0 Then
                            AddRow("    Receipts from incidental object", Val(dtAIER2.Rows(0)("RecptsIncidentalObjAI").ToString), "", "", "", "", "", "")
                            strPrevYear = Val(strPrevYear) + 1
                        End If
                        If Val(dtAIER2.Rows(0)("RentAI").ToString) <> 0 Then
                            AddRow("    Rent Income", Val(dtAIER2.Rows(0)("RentAI").ToString), "", "", "", "", "", "")
                            strPrevYear = Val(strPrevYear) + 1
                        End If
                        If Val(dtAIER2.Rows(0)("CommissionAI").ToString) <> 0 Then
                            AddRow("    Commission Income", Val(dtAIER2.Rows(0)("CommissionAI").ToString), "", "", "", "", "", "")
                            strPrevYear = Val(strPrevYear) + 1
                        End If
                        If Val(dtAIER2.Rows(0)("DividendIncomeAI").ToString) <> 0 Then
                            AddRow("    Divident Income", Val(dtAIER2.Rows(0)("DividendIncomeAI").ToString), "", "", "", "", "", "")
                            strPrevYear = Val(strPrevYear) + 1
                        End If
                        If Val(dtAIER2.Rows(0)("InterestIncomeAI").ToString) <> 0 Then
                            AddRow("    Interest Income", Val(dtAIER2.Rows(0)("InterestIncomeAI").ToString), "", "", "", "", "", "")
                            strPrevYear = Val(strPrevYear) + 1
                        End If
                        If Val(dtAIER2.Rows(0)("AgricultureIncomeAI").ToString) <> 0 Then
                            AddRow("    Agriculture Income", Val(dtAIER2.Rows(0)("AgricultureIncomeAI").ToString), "", "", "", "", "", "")
                            strPrevYear = Val(strPrevYear) + 1
                        End If
                        If Val(dtAIER2.Rows(0)("TotalofOtherIncomesAI").ToString) <> 0 Then
                            AddRow("    Any Other Income", Val(dtAIER2.Rows(0)("TotalofOtherIncomesAI").ToString), "", "", "", "", "", "")
                            strPrevYear = Val(strPrevYear) + 1
                        End If
                        If Val(dtTaxDetailsOther.Rows(0)("AmtAccumulated11A").ToString) <> 0 Then
                            ' The same layout rule as the additions total applies. For example,
                            ' rent of 300 and interest of 200 give a count of 2, so the last row
                            ' gets the underline and AmtAccumulated11A in col2.
                            If Val(strPrevYear) > 1 Then
                                dtReport.Rows(dtReport.Rows.Count - 1)("Und1") = Line
                                dtReport.Rows(dtReport.Rows.Count - 1)("col2") = Val(dtTaxDetailsOther.Rows(0)("AmtAccumulated11A").ToString) 'if more than 1
                            Else
                                dtReport.Rows(dtReport.Rows.Count - 1)("col1") = DBNull.Value
                                dtReport.Rows(dtReport.Rows.Count - 1)("col2") = Val(dtTaxDetailsOther.Rows(0)("AmtAccumulated11A").ToString)
                            End If
                        End If
                    End If
                End If
                If dtAIER2.Rows.Count > 0 Then
                    ' Only positive contributions are listed; a zero or negative amount is
                    ' skipped. These amounts are passed in the third position as text, not in the
                    ' second like the detail items above.
                    If Val(dtAIER2.Rows(0)("DonationER").ToString) > 0 Then
                        AddRow("  Voluntary contributions other than corpus fund", "", Val(dtAIER2.Rows(0)("DonationER").ToString).ToString, "", "", "", "", "")
                    End If
                    If Val(dtAIER2.Rows(0)("ForegTrvExpER2").ToString) > 0 Then
                        AddRow("  Voluntary contribution forming part of corpus", "", Val(dtAIER2.Rows(0)("ForegTrvExpER2").ToString).ToString, "", "", "", "", "")
                    End If
                End If
                dtAIER2.Dispose()
            End If
            ' The assessment year is compared as a string. For equal-length values of the form
            ' "2019-20", text order matches year order, because the first differing digit decides,
            ' as in "2019-20" < "2020-21". The same holds for the "2017-18" checks further down.
            Select Case strAY
                Case Is >= "2020-21"
                    ' From 2020-21 on, each exempt u/s 10 entry is listed separately from its own
                    ' table before the application heading. In earlier years a single combined u/s
                    ' 10 line appears inside the application section instead.
                    If Val(dtTaxDetailsOther.Rows(0)("Us10ExemptAmtTotal").ToString) > 0 Then
                        StrSql = "Select Description,Amt from AOPIncDtlUS10 where AssesseeNo='" & intAssesseeNo.ToString.Replace("'", "''") & "' and AY='" & strAY.ToString.Replace("'", "''") & "'"
                        Dim dtUs10 As New DataTable
                        dtUs10 = Connect.GetTable(StrSql)
                        For h As Int16 = 0 To dtUs10.Rows.Count - 1
                            AddRow("Income claimed exempt u/s " & dtUs10.Rows(h)("Description").ToString, Val(dtUs10.Rows(h)("Amt").ToString), "", "", "", "", "", "")
                        Next
                        dtUs10.Dispose()
                    End If
                    ' The application heading is written when either Total or IncomeClaimed is
                    ' nonzero.
                    If Val(dtTaxDetailsOther.Rows(0)("Total").ToString) <> 0 Or Val(dtTaxDetailsOther.Rows(0)("IncomeClaimed").ToString) <> 0 Then
                        ' Only the first applied-amount line printed carries the charitable
                        ' purpose prefix. Each line that prints replaces the prefix with two
                        ' spaces, so, for example, if Revenue Account is zero, Capital Account
                        ' receives the prefix.
                        strChargableInc = "  Charitable or religious purpose - "
                        AddRow("• Less: Application of Income", "", "", "", "", "", "", "")
                        If Val(dtTaxDetailsOther.Rows(0)("AmtApplied").ToString) <> 0 Then
                            AddRow(strChargableInc & "Revenue Account", Val(dtTaxDetailsOther.Rows(0)("AmtApplied").ToString), "", "", "", "", "", "")
                            strChargableInc = "  "
                        End If
                        If Val(dtTaxDetailsOther.Rows(0)("AmtApplied111A").ToString) <> 0 Then
                            AddRow(strChargableInc & "Capital Account", Val(dtTaxDetailsOther.Rows(0)("AmtApplied111A").ToString), "", "", "", "", "", "")
                            strChargableInc = "  "
                        End If
                        If Val(dtTaxDetailsOther.Rows(0)("AmtAppliedRepayment").ToString) <> 0 Then
                            AddRow(strChargableInc & "Capital Account(Repayment of Loan)", Val(dtTaxDetailsOther.Rows(0)("AmtAppliedRepayment").ToString), "", "", "", "", "", "")
                            strChargableInc = "  "
                        End If
                        If Val(dtTaxDetailsOther.Rows(0)("AmtDeemedtoBeApplied").ToString) <> 0 Then
                            AddRow("  Charitable or religious purpose as per clause(2) of the explanation to section 11(1)", Val(dtTaxDetailsOther.Rows(0)("AmtDeemedtoBeApplied").ToString), "", "", "", "", "", "")
                        End If

                        If Val(dtTaxDetailsOther.Rows(0)("AmtAccumulatedAmtTotal").ToString) <> 0 Then
                            AddRow("  Income derived from property held in trust u/s 11(1)(a)/11(1)(b)", Val(dtTaxDetailsOther.Rows(0)("AmtAccumulatedAmtTotal").ToString), "", "", "", "", "", "")
                        End If
                        If Val(dtTaxDetailsOther.Rows(0)("AmtAccumulated112").ToString) <> 0 Then
                            AddRow("  Details of Amount Accumulated/set within the meaning of section 11(2)/11(5)", Val(dtTaxDetailsOther.Rows(0)("AmtAccumulated112").ToString), "", "", "", "", "", "")
                        End If
                        If Val(dtTaxDetailsOther.Rows(0)("AmtExemption11C").ToString) <> 0 Then
                            AddRow("  Amount eligible for exemption under section 11(1)(c) ", Val(dtTaxDetailsOther.Rows(0)("AmtExemption11C").ToString), "", "", "", "", "", "")
                        End If
                        ' The row above is marked with Line before the total row is added. The
                        ' total includes Us10ExemptAmtTotal because those u/s 10 entries were
                        ' listed earlier in this branch. For example, a Total of 800 and u/s 10 of
                        ' 200 give a total row of 1000.
                        If Val(dtTaxDetailsOther.Rows(0)("Total").ToString) <> 0 Or Val(dtTaxDetailsOther.Rows(0)("Us10ExemptAmtTotal").ToString) <> 0 Then
                            dtReport.Rows(dtReport.Rows.Count - 1)("Und1") = Line
                            AddRow(" ", "", Val(dtTaxDetailsOther.Rows(0)("Total").ToString) + Val(dtTaxDetailsOther.Rows(0)("Us10ExemptAmtTotal").ToString), "", "", 1, "", "")
                        Else
                            If Val(dtTaxDetailsOther.Rows(0)("Total").ToString) <> 0 Then
                                'total of above objects only
                                dtReport.Rows(dtReport.Rows.Count - 1)("Und1") = Line
                                AddRow(" ", "", Val(dtTaxDetailsOther.Rows(0)("Total").ToString), "", "", 1, "", "")
                            End If
                        End If
                    End If
                ' This branch covers years before 2020-21. Here the u/s 10 amount and the 13A/13B
                ' income are each listed as a single line inside the application section.
                Case Else
                    If Val(dtTaxDetailsOther.Rows(0)("Total").ToString) <> 0 Or Val(dtTaxDetailsOther.Rows(0)("Us10ExemptAmtTotal").ToString) <> 0 Or Val(dtTaxDetailsOther.Rows(0)("IncomeClaimed").ToString) <> 0 Then
                        strChargableInc = "  Charitable or religious purpose - "
                        AddRow("• Less: Application of Income", "", "", "", "", "", "", "")
                        If Val(dtTaxDetailsOther.Rows(0)("AmtApplied").ToString) <> 0 Then
                            AddRow(strChargableInc & "Revenue Account", Val(dtTaxDetailsOther.Rows(0)("AmtApplied").ToString), "", "", "", "", "", "")
                            ' Unlike the later-years branch, the prefix is cleared to an empty
                            ' string, so the following applied lines print without the two-space
                            ' indent.
                            strChargableInc = ""
                        End If
                        If Val(dtTaxDetailsOther.Rows(0)("AmtApplied111A").ToString) <> 0 Then
                            AddRow(strChargableInc & "Capital Account", Val(dtTaxDetailsOther.Rows(0)("AmtApplied111A").ToString), "", "", "", "", "", "")
                            strChargableInc = ""
                        End If
                        If Val(dtTaxDetailsOther.Rows(0)("AmtAppliedRepayment").ToString) <> 0 Then
                            AddRow(strChargableInc & "Capital Account(Repayment of Loan)", Val(dtTaxDetailsOther.Rows(0)("AmtAppliedRepayment").ToString), "", "", "", "", "", "")
                            strChargableInc = ""
                        End If
                        If Val(dtTaxDetailsOther.Rows(0)("AmtDeemedtoBeApplied").ToString) <> 0 Then
                            AddRow("  Charitable or religious purpose as per clause(2) of the explanation to section 11(1)", Val(dtTaxDetailsOther.Rows(0)("AmtDeemedtoBeApplied").ToString), "", "", "", "", "", "")
                        End If
                        If Val(dtTaxDetailsOther.Rows(0)("AmtAccumulatedAmtTotal").ToString) <> 0 Then
                            AddRow("  Income derived from property held in trust u/s 11(1)(a)/11(1)(b)", Val(dtTaxDetailsOther.Rows(0)("AmtAccumulatedAmtTotal").ToString), "", "", "", "", "", "")
                        End If
                        If Val(dtTaxDetailsOther.Rows(0)("AmtAccumulated112").ToString) <> 0 Then
                            AddRow("  Details of Amount Accumulated/set within the meaning of section 11(2)/11(5)", Val(dtTaxDetailsOther.Rows(0)("AmtAccumulated112").ToString), "", "", "", "", "", "")
                        End If
                        If Val(dtTaxDetailsOther.Rows(0)("AmtExemption11C").ToString) <> 0 Then
                            AddRow("  Amount eligible for exemption under section 11(1)(c) ", Val(dtTaxDetailsOther.Rows(0)("AmtExemption11C").ToString), "", "", "", "", "", "")
                        End If
                        If Val(dtTaxDetailsOther.Rows(0)("AmtExemption11D").ToString) <> 0 Then
                            AddRow("  Voluntary contribution forming part of corpus as per section 11(1)(d) ", Val(dtTaxDetailsOther.Rows(0)("AmtExemption11D").ToString), "", "", "", "", "", "")
                        End If
                        If Val(dtTaxDetailsOther.Rows(0)("Us10ExemptAmtTotal").ToString) <> 0 Then
                            AddRow("  Income claimed exempt u/s 10 ", Val(dtTaxDetailsOther.Rows(0)("Us10ExemptAmtTotal").ToString), "", "", "", "", "", "")
                        End If
                        If Val(dtTaxDetailsOther.Rows(0)("IncomeClaimed").ToString) <> 0 Then
                            AddRow("  Political Party or Electoral Trust income u/s 13A or 13B", Val(dtTaxDetailsOther.Rows(0)("IncomeClaimed").ToString), "", "", "", "", "", "")
                        End If
                        ' Years 2017-18 to 2019-20 add the u/s 10 and 13A/13B amounts into the
                        ' total row. Earlier years show only Total. For example, with Total 500,
                        ' u/s 10 200 and IncomeClaimed 100, the total row is 800 for 2018-19 and
                        ' 500 for 2016-17.
                        If strAY >= "2017-18" And (Val(dtTaxDetailsOther.Rows(0)("Total").ToString) <> 0 Or Val(dtTaxDetailsOther.Rows(0)("Us10ExemptAmtTotal").ToString) <> 0 Or Val(dtTaxDetailsOther.Rows(0)("IncomeClaimed").ToString) <> 0) Then
                            dtReport.Rows(dtReport.Rows.Count - 1)("Und1") = Line
                            AddRow(" ", "", Val(dtTaxDetailsOther.Rows(0)("Total").ToString) + Val(dtTaxDetailsOther.Rows(0)("Us10ExemptAmtTotal").ToString) + Val(dtTaxDetailsOther.Rows(0)("IncomeClaimed").ToString), "", "", 1, "", "")
                        Else
                            If Val(dtTaxDetailsOther.Rows(0)("Total").ToString) <> 0 Then
                                'total of above objects only
                                dtReport.Rows(dtReport.Rows.Count - 1)("Und1") = Line
                                AddRow(" ", "", Val(dtTaxDetailsOther.Rows(0)("Total").ToString), "", "", 1, "", "")
                            End If
                        End If
                    End If
            End Select
            ' Business income chargeable under section 11(4) gets its own row, written after the
            ' application section and outside it.
            If Val(dtTaxDetailsOther.Rows(0)("IncomeChargableUs114").ToString) <> 0 Then
                AddRow("Profit & Gain of Business or Profession chargeable to Tax u/s 11[4]", "", Val(dtTaxDetailsOther.Rows(0)("IncomeChargableUs114").ToString), "", "", 1, "", "")
            End If

            ' From 2017-18 on, the adjustment is taken from the form's AOP trust total adjustment
            ' text box, so that form must already hold the value. Non-numeric text yields 0
            ' through Val. Earlier years compute TotalAddition minus Total plus the 11(4) amount;
            ' for example, 1000 - 700 + 50 = 350.
            If strAY >= "2017-18" Then
                AddRow("Total Adjustment", "", "", Val(frmTaxDetail.txtAOPTrustTotalAdjustment.Text), "", "", 1, "")
            Else
                AddRow("Total Adjustment", "", "", Val(dtTaxDetailsOther.Rows(0)("TotalAddition").ToString) - Val(dtTaxDetailsOther.Rows(0)("Total").ToString) + Val(dtTaxDetailsOther.Rows(0)("IncomeChargableUs114").ToString), "", "", 1, "")
            End If
            ' The table passed in by the caller is disposed here, so the caller should not use it
            ' after this call.
            dtTaxDetailsOther.Dispose()
        End If
    End Sub
End Class
