' Builds the trust section of a tax computation report by appending rows to the shared report
' table through AddRow, using one row of trust tax details passed in, one row from the
' AOPTrustScheduleAI table and any rows from AOPIncDtlUS10 for the current assessee and assessment
' year. It relies on shared members StrSql, intAssesseeNo, strAY, dtReport and Line, and reads one
' value from the frmTaxDetail form. The rows are appended in a fixed order: additions to income,
' the income breakdown, voluntary contributions, section 10 exemptions, corpus, application of
' income, then the total adjustment. Several steps write a subtotal into the row that was appended
' most recently, so each of those steps must run straight after the detail rows it sums. Amounts
' go through Val, and zero amounts are mostly left off the report.
Option Strict Off
Option Explicit On

Imports Microsoft.Office.Interop
Imports BriteRex.API21
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports WindowsApplication1.Connect

Partial Public Class clsSTIncome

    ''' <summary>
    ''' Only the first row of dtTaxDetailsOther is read, and if the table has no rows nothing is
    ''' added. Both dtTaxDetailsOther and the schedule table are disposed at the end, so the caller
    ''' must not use the passed table after this call.
    ''' </summary>
    Private Shared Sub AOP_Trust2022(ByVal dtTaxDetailsOther As DataTable)

        ' counter has two jobs. It first counts the detail rows added under a heading, stored as
        ' text because of Val and Option Strict Off. Later it holds the label prefix for the
        ' application of income rows.
        Dim counter As String
        counter = ""

        If dtTaxDetailsOther.Rows.Count > 0 Then
            ' The assessee number is joined into the SQL as it is, while quotes in the assessment
            ' year are doubled. The result can be empty, so each later read of dtAI first checks
            ' its row count.
            StrSql = "select ForegTrvExpER2,DonationER,RecptMainObjAI,RecptsIncidentalObjAI,RentAI,CommissionAI,DividendIncomeAI,InterestIncomeAI,AgricultureIncomeAI,TotalofOtherIncomesAI,TotalAIIncomeAI,ShlrshipER2,CommissionER2 from AOPTrustScheduleAI where AssesseeNo='" & intAssesseeNo.ToString() & "' and AY='" & strAY.ToString().Replace("'", "''") & "'"
            Dim dtAI As DataTable
            dtAI = GetTable(StrSql)

            ' The additions block runs when either the total addition or the amount accumulated
            ' under 11A is non-zero. This lets the income breakdown below appear even when there
            ' is no addition.
            If Val(dtTaxDetailsOther.Rows(0).Item("TotalAddition").ToString) <> 0 Or Val(dtTaxDetailsOther.Rows(0).Item("AmtAccumulated11A").ToString) <> 0 Then
                counter = 0
                If Val(dtTaxDetailsOther.Rows(0).Item("IncomeChargeable11B").ToString) <> 0 Then
                    AddRow("  Income chargeable under section 11(1B)", Val(dtTaxDetailsOther.Rows(0).Item("IncomeChargeable11B").ToString), "", "", "", "", "", "")
                    counter = Val(counter) + 1
                End If

                If Val(dtTaxDetailsOther.Rows(0).Item("IncomeChargeable113").ToString) <> 0 Then
                    AddRow("  Income chargeable under section 11(3)", Val(dtTaxDetailsOther.Rows(0).Item("IncomeChargeable113").ToString), "", "", "", "", "", "")
                    counter = Val(counter) + 1
                End If

                If Val(dtTaxDetailsOther.Rows(0).Item("IncomeExemptionUs11").ToString) <> 0 Then
                    AddRow("  Being anonymous donation to the extent applied for charitable purpose", Val(dtTaxDetailsOther.Rows(0).Item("IncomeExemptionUs11").ToString), "", "", "", "", "", "")
                    counter = Val(counter) + 1
                End If
                ' The heading row is added inside the block whether or not any of the three rows
                ' above were added.
                AddRow("• Addition to Income", "", "", "", "", "", "", "")

                If Val(dtTaxDetailsOther.Rows(0).Item("OtherIncomeExemptionUs11").ToString) <> 0 Then
                    AddRow("  Disallowable u/s 13(1)(c) or 13(1)(d)", Val(dtTaxDetailsOther.Rows(0).Item("OtherIncomeExemptionUs11").ToString), "", "", "", "", "", "")
                    counter = Val(counter) + 1
                End If

                If Val(dtTaxDetailsOther.Rows(0).Item("IncomeChargeableUs12").ToString) <> 0 Then
                    AddRow("  Income chargeable under section 12(2)", Val(dtTaxDetailsOther.Rows(0).Item("IncomeChargeableUs12").ToString), "", "", "", "", "", "")
                    counter = Val(counter) + 1
                End If

                If Val(dtTaxDetailsOther.Rows(0).Item("OtherIncomeExemptionUs11").ToString) <> 0 Then
                    AddRow("  Disallowable u/s 13(1)(c) or 13(1)(d)", Val(dtTaxDetailsOther.Rows(0).Item("OtherIncomeExemptionUs11").ToString), "", "", "", "", "", "")
                    counter = Val(counter) + 1
                End If

                If Val(dtTaxDetailsOther.Rows(0).Item("IncomeChargeableUs12").ToString) <> 0 Then
                    AddRow("  Income chargeable under section 12(2)", Val(dtTaxDetailsOther.Rows(0).Item("IncomeChargeableUs12").ToString), "", "", "", "", "", "")
                    counter = Val(counter) + 1
                End If

                If dtAI.Rows.Count > 0 Then
                    If Val(dtAI.Rows(0).Item("CommissionER2").ToString) <> 0 Then
                        ' These two schedule amounts appear only when the schedule row exists, and
                        ' they add to the same count used for the additions subtotal.
                        AddRow(" Amount disallowable u/s 11(1) r.w.s 40(a)(ia) or 10(23C)", Val(dtAI.Rows(0).Item("CommissionER2").ToString), "", "", "", "", "", "")
                        counter = Val(counter) + 1
                    End If

                    If Val(dtAI.Rows(0).Item("ShlrshipER2").ToString) <> 0 Then
                        AddRow(" Amount disallowable u/s 11(1) r.w.s 40A(3)/(3A) or 10(23C)", Val(dtAI.Rows(0).Item("ShlrshipER2").ToString), "", "", "", "", "", "")
                        counter = Val(counter) + 1
                    End If

                End If

                ' The subtotal is written into the last appended row, not into a new row. With
                ' more than one detail row it underlines that row and puts the total in Col2. For
                ' example, 11(3) of 2000 and 12(2) of 3000 with TotalAddition 5000 give counter 2,
                ' so the 12(2) row gets the underline and 5000. With one row or none, Col1 of the
                ' last row is cleared and the total goes in Col2, so that amount appears only
                ' once.
                If Val(dtTaxDetailsOther.Rows(0).Item("TotalAddition").ToString) <> 0 Then
                    If Val(counter) > 1 Then
                        dtReport.Rows(dtReport.Rows.Count - 1).Item("Und1") = Line
                        dtReport.Rows(dtReport.Rows.Count - 1).Item("Col2") = Val(dtTaxDetailsOther.Rows(0).Item("TotalAddition").ToString)
                    Else
                        dtReport.Rows(dtReport.Rows.Count - 1).Item("Col1") = DBNull.Value
                        dtReport.Rows(dtReport.Rows.Count - 1).Item("Col2") = Val(dtTaxDetailsOther.Rows(0).Item("TotalAddition").ToString)
                    End If
                End If

                If dtAI.Rows.Count > 0 Then
                    ' The count starts again here so that the income breakdown gets its own
                    ' subtotal, separate from the additions.
                    counter = 0
                    If Val(dtTaxDetailsOther.Rows(0).Item("AmtAccumulated11A").ToString) <> 0 Then
                        ' This header row does not add to counter, so a single income line below
                        ' still takes the one-row branch of the subtotal.
                        AddRow("  Income u/s 11 or 12 excluding Voluntary Contribution", "", "", "", "", "", "", "")

                        If Val(dtAI.Rows(0).Item("RecptMainObjAI").ToString) <> 0 Then
                            AddRow("    Receipts from main objects", Val(dtAI.Rows(0).Item("RecptMainObjAI").ToString), "", "", "", "", "", "")
                            counter = Val(counter) + 1
                        End If
                        If Val(dtAI.Rows(0).Item("RecptsIncidentalObjAI").ToString) <> 0 Then
                            AddRow("    Receipts from incidental object", Val(dtAI.Rows(0).Item("RecptsIncidentalObjAI").ToString), "", "", "", "", "", "")
                            counter = Val(counter) + 1
                        End If
                        If Val(dtAI.Rows(0).Item("RentAI").ToString) <> 0 Then
                            AddRow("    Rent Income", Val(dtAI.Rows(0).Item("RentAI").ToString), "", "", "", "", "", "")
                            counter = Val(counter) + 1
                        End If
                        If Val(dtAI.Rows(0).Item("CommissionAI").ToString) <> 0 Then
                            AddRow("    Commission Income", Val(dtAI.Rows(0).Item("CommissionAI").ToString), "", "", "", "", "", "")
                            counter = Val(counter) + 1
                        End If
                        If Val(dtAI.Rows(0).Item("DividendIncomeAI").ToString) <> 0 Then
                            AddRow("    Divident Income", Val(dtAI.Rows(0).Item("DividendIncomeAI").ToString), "", "", "", "", "", "")
                            counter = Val(counter) + 1
                        End If
                        If Val(dtAI.Rows(0).Item("InterestIncomeAI").ToString) <> 0 Then
                            AddRow("    Interest Income", Val(dtAI.Rows(0).Item("InterestIncomeAI").ToString), "", "", "", "", "", "")
                            counter = Val(counter) + 1
                        End If
                        If Val(dtAI.Rows(0).Item("AgricultureIncomeAI").ToString) <> 0 Then
                            AddRow("    Agriculture Income", Val(dtAI.Rows(0).Item("AgricultureIncomeAI").ToString), "", "", "", "", "", "")
                            counter = Val(counter) + 1
                        End If
                        If Val(dtAI.Rows(0).Item("TotalofOtherIncomesAI").ToString) <> 0 Then
                            AddRow("    Any Other Income", Val(dtAI.Rows(0).Item("TotalofOtherIncomesAI").ToString), "", "", "", "", "", "")
                            counter = Val(counter) + 1
                        End If
                        If Val(dtTaxDetailsOther.Rows(0).Item("AmtAccumulated11A").ToString) <> 0 Then
                            If Val(counter) > 1 Then
                                dtReport.Rows(dtReport.Rows.Count - 1).Item("Und1") = Line
                                ' These lowercase column names still find Col1 and Col2, because
                                ' DataTable column lookup falls back to a case-insensitive match.
                                dtReport.Rows(dtReport.Rows.Count - 1).Item("col2") = Val(dtTaxDetailsOther.Rows(0).Item("AmtAccumulated11A").ToString)
                            Else
                                dtReport.Rows(dtReport.Rows.Count - 1).Item("col1") = DBNull.Value
                                dtReport.Rows(dtReport.Rows.Count - 1).Item("col2") = Val(dtTaxDetailsOther.Rows(0).Item("AmtAccumulated11A").ToString)
                            End If
                        End If
                    End If
                End If

                If dtAI.Rows.Count > 0 Then
                    ' Unlike most amounts, these two contributions are shown only when positive,
                    ' so negative values are left out. The amount is passed as text in the third
                    ' argument, not the second.
                    If Val(dtAI.Rows(0).Item("DonationER").ToString) > 0 Then AddRow("  Voluntary contributions other than corpus fund", "", Val(dtAI.Rows(0).Item("DonationER").ToString).ToString, "", "", "", "", "")
                    If Val(dtAI.Rows(0).Item("ForegTrvExpER2").ToString) > 0 Then AddRow("  Voluntary contribution forming part of corpus", "", Val(dtAI.Rows(0).Item("ForegTrvExpER2").ToString).ToString, "", "", "", "", "")
                End If
            End If

            ' The list of exemptions is shown only when their total is positive. Each
            ' AOPIncDtlUS10 row becomes one line, and its description finishes the section label.
            If Val(dtTaxDetailsOther.Rows(0).Item("Us10ExemptAmtTotal").ToString) > 0 Then
                StrSql = "Select Description,Amt from AOPIncDtlUS10 where AssesseeNo='" & intAssesseeNo.ToString() & "' and AY='" & strAY.ToString().Replace("'", "''") & "'"
                Dim dtExmpt As New DataTable
                dtExmpt = GetTable(StrSql)

                For counter1 As Short = 0 To dtExmpt.Rows.Count - 1
                    AddRow("Income claimed exempt u/s " & dtExmpt.Rows(counter1).Item("Description").ToString, Val(dtExmpt.Rows(counter1).Item("Amt").ToString), "", "", "", "", "", "")
                Next
                dtExmpt.Dispose()
            End If
            If Val(dtTaxDetailsOther.Rows(0).Item("CorpusFund").ToString) <> 0 Then
                AddRow("  Corpus representing donations received for the renovation or repair of places notified u/s 80G(2)(b) ", Val(dtTaxDetailsOther.Rows(0).Item("CorpusFund").ToString), "", "", "", "", "", "")
            End If
            If Val(dtTaxDetailsOther.Rows(0).Item("NonCorpusFund").ToString) <> 0 Then
                AddRow("  Corpus other than u/s 80G(2)(b) ", Val(dtTaxDetailsOther.Rows(0).Item("NonCorpusFund").ToString), "", "", "", "", "", "")
            End If

            ' This aggregate line comes after the corpus rows and is separate from the breakdown
            ' subtotal written under the same 11A amount above.
            If Val(dtTaxDetailsOther.Rows(0).Item("AmtAccumulated11A").ToString) <> 0 Then AddRow("  Aggregate of income referred to in sections  11, 12 and sections 10(23C)(iv),10(23C)(v),10(23C)(vi) and 10(23C)(via) as per Schedule I", Val(dtTaxDetailsOther.Rows(0).Item("AmtAccumulated11A").ToString), "", "", "", "", "", "")

            If Val(dtTaxDetailsOther.Rows(0).Item("Total").ToString) <> 0 Or Val(dtTaxDetailsOther.Rows(0).Item("IncomeClaimed").ToString) <> 0 Then
                ' counter now holds the label prefix. The first non-zero line of the four below
                ' gets the full "Charitable or religious purpose - " label, and each later one
                ' gets only the indent. For example, if AmtApplied is 0 and AmtApplied111A is
                ' 4000, the capital line reads "  Charitable or religious purpose - Capital
                ' Account", and a repayment line after it has just two spaces in front.
                counter = "  Charitable or religious purpose - "
                AddRow("• Less: Application of Income", "", "", "", "", "", "", "")
                If Val(dtTaxDetailsOther.Rows(0).Item("AmtApplied").ToString) <> 0 Then
                    AddRow(counter & "Revenue Account", Val(dtTaxDetailsOther.Rows(0).Item("AmtApplied").ToString), "", "", "", "", "", "")
                    counter = "  "
                End If
                If Val(dtTaxDetailsOther.Rows(0).Item("AmtApplied111A").ToString) <> 0 Then
                    AddRow(counter & "Capital Account", Val(dtTaxDetailsOther.Rows(0).Item("AmtApplied111A").ToString), "", "", "", "", "", "")
                    counter = "  "
                End If
                If Val(dtTaxDetailsOther.Rows(0).Item("AmtAppliedRepayment").ToString) <> 0 Then
                    AddRow(counter & "Repayment of loan during the previous year", Val(dtTaxDetailsOther.Rows(0).Item("AmtAppliedRepayment").ToString), "", "", "", "", "", "")
                    counter = "  "
                End If
                If Val(dtTaxDetailsOther.Rows(0).Item("AggegateAnnualRcpt").ToString) <> 0 Then
                    AddRow(counter & "Amount applied during the previous year- invested or deposited back into specified mode of Corpus fund", Val(dtTaxDetailsOther.Rows(0).Item("AggegateAnnualRcpt").ToString), "", "", "", "", "", "")
                    counter = "  "
                End If
                ' These deemed, accumulated and 11(1)(c) lines keep fixed labels and do not use
                ' the prefix in counter.
                If Val(dtTaxDetailsOther.Rows(0).Item("AmtDeemedtoBeApplied").ToString) <> 0 Then AddRow("  Charitable or religious purpose as per clause(2) of the explanation to section 11(1)", Val(dtTaxDetailsOther.Rows(0).Item("AmtDeemedtoBeApplied").ToString), "", "", "", "", "", "")

                If Val(dtTaxDetailsOther.Rows(0).Item("AmtAccumulatedAmtTotal").ToString) <> 0 Then AddRow("  Income derived from property held in trust u/s 11(1)(a)/11(1)(b)", Val(dtTaxDetailsOther.Rows(0).Item("AmtAccumulatedAmtTotal").ToString), "", "", "", "", "", "")

                If Val(dtTaxDetailsOther.Rows(0).Item("AmtAccumulated112").ToString) <> 0 Then AddRow("  Details of Amount Accumulated/set within the meaning of section 11(2)/11(5)", Val(dtTaxDetailsOther.Rows(0).Item("AmtAccumulated112").ToString), "", "", "", "", "", "")

                If Val(dtTaxDetailsOther.Rows(0).Item("AmtExemption11C").ToString) <> 0 Then AddRow("  Amount eligible for exemption under section 11(1)(c) ", Val(dtTaxDetailsOther.Rows(0).Item("AmtExemption11C").ToString), "", "", "", "", "", "")

                ' The last detail row is underlined, and a new row with a blank label carries
                ' Total plus Us10ExemptAmtTotal, so the section 10 exemptions listed above are
                ' counted in this sum. For example, Total 8000 and section 10 exemptions 2000 give
                ' 10000.
                If Val(dtTaxDetailsOther.Rows(0).Item("Total").ToString) <> 0 Or Val(dtTaxDetailsOther.Rows(0).Item("Us10ExemptAmtTotal").ToString) <> 0 Then
                    dtReport.Rows(dtReport.Rows.Count - 1).Item("Und1") = Line
                    AddRow(" ", "", Val(dtTaxDetailsOther.Rows(0).Item("Total").ToString) + Val(dtTaxDetailsOther.Rows(0).Item("Us10ExemptAmtTotal").ToString), "", "", 1, "", "")
                Else
                    If Val(dtTaxDetailsOther.Rows(0).Item("Total").ToString) <> 0 Then
                        dtReport.Rows(dtReport.Rows.Count - 1).Item("Und1") = Line
                        AddRow(" ", "", Val(dtTaxDetailsOther.Rows(0).Item("Total").ToString), "", "", 1, "", "")
                    End If
                End If
            End If

            ' Business profit chargeable under 11(4) is written with the same argument layout as
            ' the application total above.
            If Val(dtTaxDetailsOther.Rows(0).Item("IncomeChargableUs114").ToString) <> 0 Then AddRow("Profit & Gain of Business or Profession chargeable to Tax u/s 11[4]", "", Val(dtTaxDetailsOther.Rows(0).Item("IncomeChargableUs114").ToString), "", "", 1, "", "")
            ' strAY is compared as text. This orders years correctly only while every value keeps
            ' the fixed "YYYY-YY" form, so "2018-19" takes this branch and "2016-17" does not.
            If strAY >= "2017-18" Then
                ' From 2017-18 onward the total adjustment is taken from the form's text box, not
                ' computed here, so the form must already hold that value when this method runs.
                AddRow("Total Adjustment", "", "", Val(frmTaxDetail.txtAOPTrustTotalAdjustment.Text), "", "", 1, "")
            Else
                ' For earlier years the adjustment is TotalAddition minus Total plus the 11(4)
                ' business profit. For example, 10000 - 8000 + 500 gives 2500.
                AddRow("Total Adjustment", "", "", Val(dtTaxDetailsOther.Rows(0).Item("TotalAddition").ToString) - Val(dtTaxDetailsOther.Rows(0).Item("Total").ToString) + Val(dtTaxDetailsOther.Rows(0).Item("IncomeChargableUs114").ToString), "", "", 1, "")
            End If

            ' The passed table is disposed here, inside this method, and the caller does not do
            ' it.
            dtTaxDetailsOther.Dispose()
            dtAI.Dispose()
        End If

    End Sub

End Class
