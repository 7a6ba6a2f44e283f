' Builds the trust/AOP section of a tax computation by appending labelled amount rows to
' ComputationTable. It reads one details row passed in by the caller and runs up to two further
' queries keyed on the shared intAssesseeNo and strAY: one for schedule receipts and
' disallowances, one for section 10 exemption lines. Rows go in a fixed order: additions to
' income, the income breakdown and voluntary contributions, exemption and corpus lines,
' application of income, then one closing "Total Adjustment" row. Nearly every line is printed
' only when its amount is nonzero, so an empty or zero field drops that line from the report.
Option Explicit On
Option Strict Off

Imports Newtonsoft.Json
Imports System.Xml.Serialization
Imports MySql.Data.MySqlClient
Imports FarPoint.Win.Spread

Partial Public Class clsSTIncWord

    ''' <summary>
    ''' Only row 0 of dtTaxDetailsOther is read. Every amount goes through Val, so DBNull, empty or
    ''' non-numeric text gives 0 and hides that line rather than raising an error. The method
    ''' disposes the caller's table at the end, so the caller must not use it after this call
    ''' returns.
    ''' </summary>
    Private Shared Sub AOP_Trust2022(dtTaxDetailsOther As DataTable)
        ' Used first as a running count of printed lines, held as text; Option Strict Off lets
        ' numbers be assigned to it. Later it becomes a label prefix in the application-of-income
        ' block.
        Dim strSlNo As String = ""

        ' With no rows in the details table nothing is written and nothing is disposed.
        If dtTaxDetailsOther.Rows.Count > 0 Then
            'Amendment As Per AY 2020-21
            StrSql = "select ForegTrvExpER2,DonationER,RecptMainObjAI," &
                    "RecptsIncidentalObjAI,RentAI,CommissionAI,DividendIncomeAI," &
                    "InterestIncomeAI,AgricultureIncomeAI,TotalofOtherIncomesAI," &
                    "TotalAIIncomeAI,ShlrshipER2,CommissionER2 from AOPTrustScheduleAI where AssesseeNo='" & intAssesseeNo.ToString & "' " &
                    "and AY='" & strAY.ToString & "'"
            ' This query may return no rows. Every read of dtForeignER below first checks its row
            ' count, so a missing schedule only drops those lines.
            Dim dtForeignER As DataTable = GetTable(StrSql)

            ' The additions block runs when either the total addition or the section 11A
            ' accumulated amount is nonzero. For example, TotalAddition 0 with AmtAccumulated11A
            ' 5000 still enters, and prints the income breakdown further down.
            If Val(dtTaxDetailsOther.Rows(0).Item("TotalAddition").ToString) <> 0 Or Val(dtTaxDetailsOther.Rows(0).Item("AmtAccumulated11A").ToString) <> 0 Then
                ' Assigning 0 stores "0". Each printed line then runs Val(strSlNo) + 1, so after
                ' two lines the text is "2".
                strSlNo = 0

                If Val(dtTaxDetailsOther.Rows(0).Item("IncomeChargeable11B").ToString) <> 0 Then
                    ' Single amounts go in the third argument. Subtotals and totals below use the
                    ' fourth or fifth argument, which keeps detail figures and their totals in
                    ' separate positions of the row.
                    AddRowWithData(ComputationTable, "  Income chargeable under section 11(1B)", Val(dtTaxDetailsOther.Rows(0).Item("IncomeChargeable11B").ToString),
                                   "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                    strSlNo = Val(strSlNo) + 1
                End If

                If Val(dtTaxDetailsOther.Rows(0).Item("IncomeChargeable113").ToString) <> 0 Then
                    AddRowWithData(ComputationTable, "  Income chargeable under section 11(3)", Val(dtTaxDetailsOther.Rows(0).Item("IncomeChargeable113").ToString),
                                   "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                    strSlNo = Val(strSlNo) + 1
                End If

                If Val(dtTaxDetailsOther.Rows(0).Item("IncomeExemptionUs11").ToString) <> 0 Then
                    AddRowWithData(ComputationTable, "  Being anonymous donation to the extent applied for charitable purpose", Val(dtTaxDetailsOther.Rows(0).Item("IncomeExemptionUs11").ToString), "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                    strSlNo = Val(strSlNo) + 1
                End If

                ' This heading comes after the 11(1B), 11(3) and anonymous-donation lines, so
                ' those three appear above it. It is added whether or not any addition line
                ' follows.
                AddRowWithData(ComputationTable, "• Addition to Income", True, "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)

                If Val(dtTaxDetailsOther.Rows(0).Item("OtherIncomeExemptionUs11").ToString) <> 0 Then
                    AddRowWithData(ComputationTable, "  Disallowable u/s 13(1)(c) or 13(1)(d)", Val(dtTaxDetailsOther.Rows(0).Item("OtherIncomeExemptionUs11").ToString), "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                    strSlNo = Val(strSlNo) + 1
                End If

                If Val(dtTaxDetailsOther.Rows(0).Item("IncomeChargeableUs12").ToString) <> 0 Then
                    AddRowWithData(ComputationTable, "  Income chargeable under section 12(2)",
                                   Val(dtTaxDetailsOther.Rows(0).Item("IncomeChargeableUs12").ToString), "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                    strSlNo = Val(strSlNo) + 1
                End If

                If Val(dtTaxDetailsOther.Rows(0).Item("OtherIncomeExemptionUs11").ToString) <> 0 Then
                    AddRowWithData(ComputationTable, "  Disallowable u/s 13(1)(c) or 13(1)(d)",
                               Val(dtTaxDetailsOther.Rows(0).Item("OtherIncomeExemptionUs11").ToString), "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                    strSlNo = Val(strSlNo) + 1
                End If

                If Val(dtTaxDetailsOther.Rows(0).Item("IncomeChargeableUs12").ToString) <> 0 Then
                    AddRowWithData(ComputationTable, "  Income chargeable under section 12(2)",
                               Val(dtTaxDetailsOther.Rows(0).Item("IncomeChargeableUs12").ToString), "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                    strSlNo = Val(strSlNo) + 1
                End If

                ' CommissionER2 and ShlrshipER2 come from the schedule query. They print only when
                ' that query returned a row.
                If dtForeignER.Rows.Count > 0 Then
                    If Val(dtForeignER.Rows(0).Item("CommissionER2").ToString) <> 0 Then
                        AddRowWithData(ComputationTable, " Amount disallowable u/s 11(1) r.w.s 40(a)(ia) or 10(23C)", Val(dtForeignER.Rows(0).Item("CommissionER2").ToString),
                                       "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                        strSlNo = Val(strSlNo) + 1
                    End If

                    If Val(dtForeignER.Rows(0).Item("ShlrshipER2").ToString) <> 0 Then
                        AddRowWithData(ComputationTable, " Amount disallowable u/s 11(1) r.w.s 40A(3)/(3A) or 10(23C)", Val(dtForeignER.Rows(0).Item("ShlrshipER2").ToString),
                                       "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                        strSlNo = Val(strSlNo) + 1
                    End If
                End If

                ' The total addition row is written when TotalAddition itself is nonzero, even if
                ' no detail line above was printed. The count in strSlNo does not change which
                ' figure is shown.
                If Val(dtTaxDetailsOther.Rows(0).Item("TotalAddition").ToString) <> 0 Then
                    If Val(strSlNo) > 1 Then
                        AddRowWithData(ComputationTable, "TotalAddition", "", "", Val(dtTaxDetailsOther.Rows(0).Item("TotalAddition").ToString), True, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                    Else
                        AddRowWithData(ComputationTable, "TotalAddition", "", "", Val(dtTaxDetailsOther.Rows(0).Item("TotalAddition").ToString), True, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                    End If
                End If

                'Amendment As Per AY 2020-21
                If dtForeignER.Rows.Count > 0 Then
                    ' The count restarts for the income breakdown group. It is not used as a
                    ' printed serial number.
                    strSlNo = 0
                    If Val(dtTaxDetailsOther.Rows(0).Item("AmtAccumulated11A").ToString) <> 0 Then
                        ' A heading row with no amounts. The receipt lines under it are indented
                        ' further by their leading spaces.
                        AddRowWithData(ComputationTable, "  Income u/s 11 or 12 excluding Voluntary Contribution", "", "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                        If Val(dtForeignER.Rows(0).Item("RecptMainObjAI").ToString) <> 0 Then
                            AddRowWithData(ComputationTable, "    Receipts from main objects", Val(dtForeignER.Rows(0).Item("RecptMainObjAI").ToString), "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                            strSlNo = Val(strSlNo) + 1
                        End If

                        If Val(dtForeignER.Rows(0).Item("RecptsIncidentalObjAI").ToString) <> 0 Then
                            AddRowWithData(ComputationTable, "    Receipts from incidental object", Val(dtForeignER.Rows(0).Item("RecptsIncidentalObjAI").ToString), "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                            strSlNo = Val(strSlNo) + 1
                        End If

                        If Val(dtForeignER.Rows(0).Item("RentAI").ToString) <> 0 Then
                            AddRowWithData(ComputationTable, "    Rent Income", Val(dtForeignER.Rows(0).Item("RentAI").ToString), "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                            strSlNo = Val(strSlNo) + 1
                        End If

                        If Val(dtForeignER.Rows(0).Item("CommissionAI").ToString) <> 0 Then
                            AddRowWithData(ComputationTable, "    Commission Income", Val(dtForeignER.Rows(0).Item("CommissionAI").ToString), "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                            strSlNo = Val(strSlNo) + 1
                        End If

                        If Val(dtForeignER.Rows(0).Item("DividendIncomeAI").ToString) <> 0 Then
                            AddRowWithData(ComputationTable, "    Divident Income", Val(dtForeignER.Rows(0).Item("DividendIncomeAI").ToString), "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                            strSlNo = Val(strSlNo) + 1
                        End If

                        If Val(dtForeignER.Rows(0).Item("InterestIncomeAI").ToString) <> 0 Then
                            AddRowWithData(ComputationTable, "    Interest Income", Val(dtForeignER.Rows(0).Item("InterestIncomeAI").ToString), "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                            strSlNo = Val(strSlNo) + 1
                        End If

                        If Val(dtForeignER.Rows(0).Item("AgricultureIncomeAI").ToString) <> 0 Then
                            AddRowWithData(ComputationTable, "    Agriculture Income", Val(dtForeignER.Rows(0).Item("AgricultureIncomeAI").ToString), "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                            strSlNo = Val(strSlNo) + 1
                        End If

                        If Val(dtForeignER.Rows(0).Item("TotalofOtherIncomesAI").ToString) <> 0 Then
                            AddRowWithData(ComputationTable, "    Any Other Income", Val(dtForeignER.Rows(0).Item("TotalofOtherIncomesAI").ToString), "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                            strSlNo = Val(strSlNo) + 1
                        End If

                        ' The accumulated 11A figure goes in the fourth argument, one position
                        ' right of the item amounts. For example, receipts of 40000 and rent of
                        ' 10000 are listed as items, followed by the 11A amount from the details
                        ' row as the subtotal. That subtotal is not the sum of the items shown.
                        If Val(dtTaxDetailsOther.Rows(0).Item("AmtAccumulated11A").ToString) <> 0 Then
                            If Val(strSlNo) > 1 Then
                                AddRowWithData(ComputationTable, "", "", Val(dtTaxDetailsOther.Rows(0).Item("AmtAccumulated11A").ToString), "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                            Else
                                AddRowWithData(ComputationTable, "", "", Val(dtTaxDetailsOther.Rows(0).Item("AmtAccumulated11A").ToString), "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                            End If
                        End If
                    End If
                End If

                ' The two voluntary contribution lines test > 0 rather than <> 0, so a negative
                ' stored value is not printed. The amount is turned back into text before being
                ' passed in the fourth argument.
                If dtForeignER.Rows.Count > 0 Then
                    If Val(dtForeignER.Rows(0).Item("DonationER").ToString) > 0 Then
                        AddRowWithData(ComputationTable, "  Voluntary contributions other than corpus fund", "", Val(dtForeignER.Rows(0).Item("DonationER").ToString).ToString, "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                    End If

                    If Val(dtForeignER.Rows(0).Item("ForegTrvExpER2").ToString) > 0 Then
                        AddRowWithData(ComputationTable, "  Voluntary contribution forming part of corpus", "", Val(dtForeignER.Rows(0).Item("ForegTrvExpER2").ToString).ToString, "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                    End If
                End If
            End If

            ' Section 10 exemption detail lines are fetched only when the stored section 10 total
            ' is positive. One row is printed per description and amount in AOPIncDtlUS10.
            If Val(dtTaxDetailsOther.Rows(0).Item("Us10ExemptAmtTotal").ToString) > 0 Then
                StrSql = "Select Description,Amt from AOPIncDtlUS10 where " &
                        "AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY.ToString & "'"

                dtForeignER = New DataTable
                dtForeignER = GetTable(StrSql)

                ' The loop counter is Int16, so it runs over row indexes 0 to Rows.Count - 1
                ' within that type's range. An empty result prints no lines.
                For i As Int16 = 0 To dtForeignER.Rows.Count - 1
                    AddRowWithData(ComputationTable, "Income claimed exempt u/s " & dtForeignER.Rows(i).Item("Description").ToString, Val(dtForeignER.Rows(i).Item("Amt").ToString), "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                Next

                ' The detail table is disposed here. dtForeignER now refers to it, and not to the
                ' schedule table from the first query.
                dtForeignER.Dispose()
            End If

            If Val(dtTaxDetailsOther.Rows(0).Item("CorpusFund").ToString) <> 0 Then
                AddRowWithData(ComputationTable, "  Corpus representing donations received for the renovation or repair of places notified u/s 80G(2)(b) ", Val(dtTaxDetailsOther.Rows(0).Item("CorpusFund").ToString), "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
            End If

            If Val(dtTaxDetailsOther.Rows(0).Item("NonCorpusFund").ToString) <> 0 Then
                AddRowWithData(ComputationTable, "  Corpus other than u/s 80G(2)(b) ", Val(dtTaxDetailsOther.Rows(0).Item("NonCorpusFund").ToString), "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
            End If

            ' The same AmtAccumulated11A figure used as the subtotal above is printed again here
            ' as the aggregate line, in the item position.
            If Val(dtTaxDetailsOther.Rows(0).Item("AmtAccumulated11A").ToString) <> 0 Then
                AddRowWithData(ComputationTable, "  Aggregate of income referred to in sections  11, 12 and sections 10(23C)(iv),10(23C)(v),10(23C)(vi) and 10(23C)(via) as per Schedule I", Val(dtTaxDetailsOther.Rows(0).Item("AmtAccumulated11A").ToString), "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
            End If

            ' The application block is entered when either Total or IncomeClaimed is nonzero. Its
            ' closing figure below, however, depends on Total and the section 10 total.
            If Val(dtTaxDetailsOther.Rows(0).Item("Total").ToString) <> 0 Or Val(dtTaxDetailsOther.Rows(0).Item("IncomeClaimed").ToString) <> 0 Then
                ' Now a prefix, not a count. The first application line printed gets the full
                ' "Charitable or religious purpose - " prefix, and each later one gets only two
                ' spaces. If AmtApplied is zero but AmtApplied111A is nonzero, the prefix goes on
                ' the Capital Account line instead.
                strSlNo = "  Charitable or religious purpose - "

                AddRowWithData(ComputationTable, "• Less: Application of Income", "", "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)

                If Val(dtTaxDetailsOther.Rows(0).Item("AmtApplied").ToString) <> 0 Then
                    AddRowWithData(ComputationTable, strSlNo & "Revenue Account", Val(dtTaxDetailsOther.Rows(0).Item("AmtApplied").ToString), "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                    strSlNo = "  "
                End If

                If Val(dtTaxDetailsOther.Rows(0).Item("AmtApplied111A").ToString) <> 0 Then
                    AddRowWithData(ComputationTable, strSlNo & "Capital Account", Val(dtTaxDetailsOther.Rows(0).Item("AmtApplied111A").ToString), "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                    strSlNo = "  "
                End If

                If Val(dtTaxDetailsOther.Rows(0).Item("AmtAppliedRepayment").ToString) <> 0 Then
                    AddRowWithData(ComputationTable, strSlNo & "Repayment of loan during the previous year",
                                   Val(dtTaxDetailsOther.Rows(0).Item("AmtAppliedRepayment").ToString), "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                    strSlNo = "  "
                End If

                If Val(dtTaxDetailsOther.Rows(0).Item("AggegateAnnualRcpt").ToString) <> 0 Then
                    AddRowWithData(ComputationTable, strSlNo & "Amount applied during the previous year- invested or deposited back into specified mode of Corpus fund",
                                   Val(dtTaxDetailsOther.Rows(0).Item("AggegateAnnualRcpt").ToString), "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                    strSlNo = "  "
                End If

                If Val(dtTaxDetailsOther.Rows(0).Item("AmtDeemedtoBeApplied").ToString) <> 0 Then
                    ' This line and the ones after it carry their own fixed labels, so the prefix
                    ' in strSlNo does not apply to them.
                    AddRowWithData(ComputationTable, "  Charitable or religious purpose as per clause(2) of the explanation to section 11(1)",
                                   Val(dtTaxDetailsOther.Rows(0).Item("AmtDeemedtoBeApplied").ToString), "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                End If

                If Val(dtTaxDetailsOther.Rows(0).Item("AmtAccumulatedAmtTotal").ToString) <> 0 Then
                    AddRowWithData(ComputationTable, "  Income derived from property held in trust u/s 11(1)(a)/11(1)(b)", Val(dtTaxDetailsOther.Rows(0).Item("AmtAccumulatedAmtTotal").ToString), "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                End If

                If Val(dtTaxDetailsOther.Rows(0).Item("AmtAccumulated112").ToString) <> 0 Then
                    AddRowWithData(ComputationTable, "  Details of Amount Accumulated/set within the meaning of section 11(2)/11(5)", Val(dtTaxDetailsOther.Rows(0).Item("AmtAccumulated112").ToString), "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                End If

                If Val(dtTaxDetailsOther.Rows(0).Item("AmtExemption11C").ToString) <> 0 Then
                    AddRowWithData(ComputationTable, "  Amount eligible for exemption under section 11(1)(c) ", Val(dtTaxDetailsOther.Rows(0).Item("AmtExemption11C").ToString), "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                End If

                ' The closing figure is Total plus the section 10 exempt total. For example,
                ' 200000 + 15000 gives 215000, in the fourth argument as a subtotal.
                If Val(dtTaxDetailsOther.Rows(0).Item("Total").ToString) <> 0 Or Val(dtTaxDetailsOther.Rows(0).Item("Us10ExemptAmtTotal").ToString) <> 0 Then
                    AddRowWithData(ComputationTable, "", "", Val(dtTaxDetailsOther.Rows(0).Item("Total").ToString) + Val(dtTaxDetailsOther.Rows(0).Item("Us10ExemptAmtTotal").ToString), "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                Else
                    If Val(dtTaxDetailsOther.Rows(0).Item("Total").ToString) <> 0 Then
                        dtReport.Rows(dtReport.Rows.Count - 1).Item("Und1") = Line
                        AddRowWithData(ComputationTable, "", "", Val(dtTaxDetailsOther.Rows(0).Item("Total").ToString), "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                    End If
                End If
            End If

            ' Business profit chargeable under 11(4) is printed in the subtotal position, apart
            ' from the application lines.
            If Val(dtTaxDetailsOther.Rows(0).Item("IncomeChargableUs114").ToString) <> 0 Then
                AddRowWithData(ComputationTable, "Profit & Gain of Business or Profession chargeable to Tax u/s 11[4]", "", Val(dtTaxDetailsOther.Rows(0).Item("IncomeChargableUs114").ToString), "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
            End If

            ' This is a string comparison of assessment-year text. With the "YYYY-YY" form it
            ' orders by year: "2020-21" compares above "2017-18" because '2' beats '1' at the
            ' fourth character. From that year the adjustment comes from the form's text box.
            ' Before it, the adjustment is computed here.
            If strAY >= "2017-18" Then
                ' The value comes from frmTaxDetail.txtAOPTrustTotalAdjustment through Val. That
                ' form's text box must already hold the figure when this runs, and empty text
                ' prints 0.
                AddRowWithData(ComputationTable, "Total Adjustment", "", "", Val(frmTaxDetail.txtAOPTrustTotalAdjustment.Text), True, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
            Else
                ' Total Adjustment is TotalAddition minus Total plus the 11(4) amount. For
                ' example, 50000 - 30000 + 10000 gives 30000, written in the fifth argument with
                ' the flag set as on the total addition row.
                AddRowWithData(ComputationTable, "Total Adjustment", "", "", Val(dtTaxDetailsOther.Rows(0).Item("TotalAddition").ToString) - Val(dtTaxDetailsOther.Rows(0).Item("Total").ToString) + Val(dtTaxDetailsOther.Rows(0).Item("IncomeChargableUs114").ToString), True, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
            End If

            ' The caller's table is released here, which is why it must not be used after this
            ' method returns.
            dtTaxDetailsOther.Dispose()
            ' This disposes whichever table dtForeignER last held. That is the section 10 detail
            ' table if that query ran, and otherwise the schedule table from the first query.
            dtForeignER.Dispose()
        End If

    End Sub

End Class
