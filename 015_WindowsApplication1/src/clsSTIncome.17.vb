' Builds the AOP or trust annexure section of a tax computation report by appending description
' and amount rows through AddRow. The figures come from the first row of the passed tax-detail
' table and from two tables queried by the shared intAssesseeNo and strAY. The section is written
' in a fixed order: additions to income, accumulated receipts, voluntary contributions, section 10
' exemptions, corpus, application of income, and then the total adjustment. Subtotals are written
' by editing dtReport's last row right after a group is added, so the code relies on AddRow
' leaving its new row last in dtReport.
Imports System.Data
Imports System.Data.OleDb
Imports System.Drawing.Text
Imports FarPoint.Win.Spread
Imports FarPoint.Win
Imports FarPoint.Win.Spread.CellType
Imports BKOBook
Imports System.Net.Mail
Imports Newtonsoft.Json
Imports RestSharp
Imports DocManager.Data
Partial Public Class clsSTIncome

#Region "AOP Trust Annexure 2022"

    ''' <summary>
    ''' Reads only Rows(0) of dtTaxDetailsOther. Every figure passes through Val(...ToString()), so
    ''' a DBNull or blank cell becomes an empty string and then 0, and its line is skipped. The
    ''' method disposes the table it is given, so the caller must not use it afterwards.
    ''' </summary>
    Private Shared Sub AOP_Trust2022(ByVal dtTaxDetailsOther As DataTable)
        ' Holds two things in turn: first a count of detail rows, kept as a string and read back
        ' with Val, and later the label prefix for the application-of-income rows.
        Dim intUndr As String = ""
        If dtTaxDetailsOther.Rows.Count > 0 Then
            ' Single quotes in the key values are doubled before they are placed inside the quoted
            ' SQL literals. The shared StrSql is overwritten here.
            StrSql = "select ForegTrvExpER2,DonationER,RecptMainObjAI,RecptsIncidentalObjAI,RentAI,CommissionAI,DividendIncomeAI,InterestIncomeAI,AgricultureIncomeAI,TotalofOtherIncomesAI,TotalAIIncomeAI,ShlrshipER2,CommissionER2 from AOPTrustScheduleAI where AssesseeNo='" & intAssesseeNo.ToString().Replace("'", "''") & "' and AY='" & strAY.ToString().Replace("'", "''") & "'"
            Dim dtAOPTrustannexure As DataTable = GetTable(StrSql)
            ' The whole additions block is skipped unless TotalAddition or AmtAccumulated11A is
            ' non-zero. When it is skipped, the annexure query result is not used until it is
            ' disposed at the end.
            If Val(dtTaxDetailsOther.Rows(0).Item("TotalAddition").ToString()) <> 0 Or Val(dtTaxDetailsOther.Rows(0).Item("AmtAccumulated11A").ToString()) <> 0 Then
                ' The counter starts at zero. Each non-zero detail line adds one, and the subtotal
                ' logic after the group reads that count.
                intUndr = 0
                If Val(dtTaxDetailsOther.Rows(0).Item("IncomeChargeable11B").ToString()) <> 0 Then
                    Call AddRow("  Income chargeable under section 11(1B)", Val(dtTaxDetailsOther.Rows(0).Item("IncomeChargeable11B").ToString()), "", "", "", "", "", "")
                    intUndr = Val(intUndr) + 1
                End If
                If Val(dtTaxDetailsOther.Rows(0).Item("IncomeChargeable113").ToString()) <> 0 Then
                    Call AddRow("  Income chargeable under section 11(3)", Val(dtTaxDetailsOther.Rows(0).Item("IncomeChargeable113").ToString()), "", "", "", "", "", "")
                    intUndr = Val(intUndr) + 1
                End If
                If Val(dtTaxDetailsOther.Rows(0).Item("IncomeExemptionUs11").ToString()) <> 0 Then
                    Call AddRow("  Being anonymous donation to the extent applied for charitable purpose", Val(dtTaxDetailsOther.Rows(0).Item("IncomeExemptionUs11").ToString()), "", "", "", "", "", "")
                    intUndr = Val(intUndr) + 1
                End If
                ' This heading is appended after the 11(1B), 11(3) and anonymous-donation lines,
                ' so those lines appear above it in the report.
                Call AddRow("• Addition to Income", "", "", "", "", "", "", "")

                If Val(dtTaxDetailsOther.Rows(0).Item("OtherIncomeExemptionUs11").ToString()) <> 0 Then
                    Call AddRow("  Disallowable u/s 13(1)(c) or 13(1)(d)", Val(dtTaxDetailsOther.Rows(0).Item("OtherIncomeExemptionUs11").ToString()), "", "", "", "", "", "")
                    intUndr = Val(intUndr) + 1
                End If
                If Val(dtTaxDetailsOther.Rows(0).Item("IncomeChargeableUs12").ToString()) <> 0 Then
                    Call AddRow("  Income chargeable under section 12(2)", Val(dtTaxDetailsOther.Rows(0).Item("IncomeChargeableUs12").ToString()), "", "", "", "", "", "")
                    intUndr = Val(intUndr) + 1
                End If
                If Val(dtTaxDetailsOther.Rows(0).Item("OtherIncomeExemptionUs11").ToString()) <> 0 Then
                    Call AddRow("  Disallowable u/s 13(1)(c) or 13(1)(d)", Val(dtTaxDetailsOther.Rows(0).Item("OtherIncomeExemptionUs11").ToString()), "", "", "", "", "", "")
                    intUndr = Val(intUndr) + 1
                End If

                If Val(dtTaxDetailsOther.Rows(0).Item("IncomeChargeableUs12").ToString()) <> 0 Then
                    Call AddRow("  Income chargeable under section 12(2)", Val(dtTaxDetailsOther.Rows(0).Item("IncomeChargeableUs12").ToString()), "", "", "", "", "", "")
                    intUndr = Val(intUndr) + 1
                End If
                ' The two disallowance lines come from the schedule table. When the query returns
                ' no row, they are left out.
                If dtAOPTrustannexure.Rows.Count > 0 Then
                    If Val(dtAOPTrustannexure.Rows(0).Item("CommissionER2").ToString()) <> 0 Then
                        Call AddRow(" Amount disallowable u/s 11(1) r.w.s 40(a)(ia) or 10(23C)", Val(dtAOPTrustannexure.Rows(0).Item("CommissionER2").ToString()), "", "", "", "", "", "")
                        intUndr = Val(intUndr) + 1
                    End If
                    If Val(dtAOPTrustannexure.Rows(0).Item("ShlrshipER2").ToString()) <> 0 Then
                        Call AddRow(" Amount disallowable u/s 11(1) r.w.s 40A(3)/(3A) or 10(23C)", Val(dtAOPTrustannexure.Rows(0).Item("ShlrshipER2").ToString()), "", "", "", "", "", "")
                        intUndr = Val(intUndr) + 1
                    End If
                End If
                ' Places TotalAddition on the last row written. With two or more detail lines,
                ' that row gets the underline marker and the total. With one line, its own amount
                ' in Col1 is cleared and the total is put in Col2, so a single item shows as the
                ' total only. For example, one line of 5000 with TotalAddition 5000 ends as Col1
                ' empty and Col2 5000. If no line was counted, the last row is the heading, and
                ' the total lands beside it.
                If Val(dtTaxDetailsOther.Rows(0).Item("TotalAddition").ToString()) <> 0 Then
                    If Val(intUndr) > 1 Then
                        dtReport.Rows(dtReport.Rows.Count - 1).Item("Und1") = Line
                        dtReport.Rows(dtReport.Rows.Count - 1).Item("Col2") = Val(dtTaxDetailsOther.Rows(0).Item("TotalAddition").ToString())
                    Else
                        dtReport.Rows(dtReport.Rows.Count - 1).Item("Col1") = DBNull.Value
                        dtReport.Rows(dtReport.Rows.Count - 1).Item("Col2") = Val(dtTaxDetailsOther.Rows(0).Item("TotalAddition").ToString())
                    End If
                End If
                ' The counter restarts here so that the receipts group is counted on its own.
                If dtAOPTrustannexure.Rows.Count > 0 Then
                    intUndr = 0
                    If Val(dtTaxDetailsOther.Rows(0).Item("AmtAccumulated11A").ToString()) <> 0 Then
                        Call AddRow("  Income u/s 11 or 12 excluding Voluntary Contribution", "", "", "", "", "", "", "")

                        If Val(dtAOPTrustannexure.Rows(0).Item("RecptMainObjAI").ToString()) <> 0 Then
                            Call AddRow("    Receipts from main objects", Val(dtAOPTrustannexure.Rows(0).Item("RecptMainObjAI").ToString()), "", "", "", "", "", "")
                            intUndr = Val(intUndr) + 1
                        End If
                        If Val(dtAOPTrustannexure.Rows(0).Item("RecptsIncidentalObjAI").ToString()) <> 0 Then
                            Call AddRow("    Receipts from incidental object", Val(dtAOPTrustannexure.Rows(0).Item("RecptsIncidentalObjAI").ToString()), "", "", "", "", "", "")
                            intUndr = Val(intUndr) + 1
                        End If
                        If Val(dtAOPTrustannexure.Rows(0).Item("RentAI").ToString()) <> 0 Then
                            Call AddRow("    Rent Income", Val(dtAOPTrustannexure.Rows(0).Item("RentAI").ToString()), "", "", "", "", "", "")
                            intUndr = Val(intUndr) + 1
                        End If
                        If Val(dtAOPTrustannexure.Rows(0).Item("CommissionAI").ToString()) <> 0 Then
                            Call AddRow("    Commission Income", Val(dtAOPTrustannexure.Rows(0).Item("CommissionAI").ToString()), "", "", "", "", "", "")
                            intUndr = Val(intUndr) + 1
                        End If
                        If Val(dtAOPTrustannexure.Rows(0).Item("DividendIncomeAI").ToString()) <> 0 Then
                            Call AddRow("    Divident Income", Val(dtAOPTrustannexure.Rows(0).Item("DividendIncomeAI").ToString()), "", "", "", "", "", "")
                            intUndr = Val(intUndr) + 1
                        End If
                        If Val(dtAOPTrustannexure.Rows(0).Item("InterestIncomeAI").ToString()) <> 0 Then
                            Call AddRow("    Interest Income", Val(dtAOPTrustannexure.Rows(0).Item("InterestIncomeAI").ToString()), "", "", "", "", "", "")
                            intUndr = Val(intUndr) + 1
                        End If
                        If Val(dtAOPTrustannexure.Rows(0).Item("AgricultureIncomeAI").ToString()) <> 0 Then
                            Call AddRow("    Agriculture Income", Val(dtAOPTrustannexure.Rows(0).Item("AgricultureIncomeAI").ToString()), "", "", "", "", "", "")
                            intUndr = Val(intUndr) + 1
                        End If
                        If Val(dtAOPTrustannexure.Rows(0).Item("TotalofOtherIncomesAI").ToString()) <> 0 Then
                            Call AddRow("    Any Other Income", Val(dtAOPTrustannexure.Rows(0).Item("TotalofOtherIncomesAI").ToString()), "", "", "", "", "", "")
                            intUndr = Val(intUndr) + 1
                        End If
                        ' Applies the same subtotal rule as the additions group, this time using
                        ' AmtAccumulated11A. The lowercase "col1" and "col2" still resolve,
                        ' because DataTable column lookup falls back to a case-insensitive match.
                        If Val(dtTaxDetailsOther.Rows(0).Item("AmtAccumulated11A").ToString()) <> 0 Then
                            If Val(intUndr) > 1 Then
                                dtReport.Rows(dtReport.Rows.Count - 1).Item("Und1") = Line
                                dtReport.Rows(dtReport.Rows.Count - 1).Item("col2") = Val(dtTaxDetailsOther.Rows(0).Item("AmtAccumulated11A").ToString())
                            Else
                                dtReport.Rows(dtReport.Rows.Count - 1).Item("col1") = DBNull.Value
                                dtReport.Rows(dtReport.Rows.Count - 1).Item("col2") = Val(dtTaxDetailsOther.Rows(0).Item("AmtAccumulated11A").ToString())
                            End If
                        End If
                    End If
                End If
                If dtAOPTrustannexure.Rows.Count > 0 Then
                    ' These two lines need a value greater than zero, unlike the <> 0 tests
                    ' elsewhere. They pass their amount in the second amount argument, so they sit
                    ' one column to the right of the detail lines.
                    If Val(dtAOPTrustannexure.Rows(0).Item("DonationER").ToString()) > 0 Then
                        Call AddRow("  Voluntary contributions other than corpus fund", "", Val(dtAOPTrustannexure.Rows(0).Item("DonationER").ToString()).ToString(), "", "", "", "", "")
                    End If
                    If Val(dtAOPTrustannexure.Rows(0).Item("ForegTrvExpER2").ToString()) > 0 Then
                        Call AddRow("  Voluntary contribution forming part of corpus", "", Val(dtAOPTrustannexure.Rows(0).Item("ForegTrvExpER2").ToString()).ToString(), "", "", "", "", "")
                    End If
                End If
            End If

            ' Adds one row for each stored section 10 exemption, with its description appended to
            ' the label. The local table is reused for this query, which replaces the schedule
            ' result.
            If Val(dtTaxDetailsOther.Rows(0).Item("Us10ExemptAmtTotal").ToString()) > 0 Then
                StrSql = "Select Description,Amt from AOPIncDtlUS10 where AssesseeNo='" & intAssesseeNo.ToString().Replace("'", "''") & "' and AY='" & strAY.ToString().Replace("'", "''") & "'"
                dtAOPTrustannexure = New DataTable
                dtAOPTrustannexure = GetTable(StrSql)
                Dim Y As Int16
                For Y = 0 To dtAOPTrustannexure.Rows.Count - 1
                    Call AddRow("Income claimed exempt u/s " & dtAOPTrustannexure.Rows(Y).Item("Description").ToString(), Val(dtAOPTrustannexure.Rows(Y).Item("Amt").ToString()), "", "", "", "", "", "")
                Next
                dtAOPTrustannexure.Dispose()
            End If

            ' The two corpus lines are independent. Either, both or neither may appear.
            If Val(dtTaxDetailsOther.Rows(0).Item("CorpusFund").ToString()) <> 0 Then
                Call AddRow("  Corpus representing donations received for the renovation or repair of places notified u/s 80G(2)(b) ", Val(dtTaxDetailsOther.Rows(0).Item("CorpusFund").ToString()), "", "", "", "", "", "")
            End If
            If Val(dtTaxDetailsOther.Rows(0).Item("NonCorpusFund").ToString()) <> 0 Then
                Call AddRow("  Corpus other than u/s 80G(2)(b) ", Val(dtTaxDetailsOther.Rows(0).Item("NonCorpusFund").ToString()), "", "", "", "", "", "")
            End If

            If Val(dtTaxDetailsOther.Rows(0).Item("AmtAccumulated11A").ToString()) <> 0 Then
                Call AddRow("  Aggregate of income referred to in sections  11, 12 and sections 10(23C)(iv),10(23C)(v),10(23C)(vi) and 10(23C)(via) as per Schedule I", Val(dtTaxDetailsOther.Rows(0).Item("AmtAccumulated11A").ToString()), "", "", "", "", "", "")
            End If

            ' Within this group the intUndr variable becomes a label prefix. Only the first
            ' non-zero line among revenue, capital, repayment and reinvested corpus gets the
            ' "Charitable or religious purpose - " text. Each later line, and the variable from
            ' then on, is indented with two spaces only. For example, with AmtApplied at 0 and
            ' capital at 10000, the first line reads "  Charitable or religious purpose - Capital
            ' Account".
            If Val(dtTaxDetailsOther.Rows(0).Item("Total").ToString()) <> 0 Or Val(dtTaxDetailsOther.Rows(0).Item("IncomeClaimed").ToString()) <> 0 Then
                intUndr = "  Charitable or religious purpose - "
                Call AddRow("• Less: Application of Income", "", "", "", "", "", "", "")

                If Val(dtTaxDetailsOther.Rows(0).Item("AmtApplied").ToString()) <> 0 Then
                    Call AddRow(intUndr & "Revenue Account", Val(dtTaxDetailsOther.Rows(0).Item("AmtApplied").ToString()), "", "", "", "", "", "")
                    intUndr = "  "
                End If

                If Val(dtTaxDetailsOther.Rows(0).Item("AmtApplied111A").ToString()) <> 0 Then
                    Call AddRow(intUndr & "Capital Account", Val(dtTaxDetailsOther.Rows(0).Item("AmtApplied111A").ToString()), "", "", "", "", "", "")
                    intUndr = "  "
                End If

                If Val(dtTaxDetailsOther.Rows(0).Item("AmtAppliedRepayment").ToString()) <> 0 Then
                    Call AddRow(intUndr & "Repayment of loan during the previous year", Val(dtTaxDetailsOther.Rows(0).Item("AmtAppliedRepayment").ToString()), "", "", "", "", "", "")
                    intUndr = "  "
                End If

                If Val(dtTaxDetailsOther.Rows(0).Item("AggegateAnnualRcpt").ToString()) <> 0 Then
                    Call AddRow(intUndr & "Amount applied during the previous year- invested or deposited back into specified mode of Corpus fund", Val(dtTaxDetailsOther.Rows(0).Item("AggegateAnnualRcpt").ToString()), "", "", "", "", "", "")
                    intUndr = "  "
                End If

                ' The next four lines have fixed labels and do not use the prefix.
                If Val(dtTaxDetailsOther.Rows(0).Item("AmtDeemedtoBeApplied").ToString()) <> 0 Then
                    Call AddRow("  Charitable or religious purpose as per clause(2) of the explanation to section 11(1)", Val(dtTaxDetailsOther.Rows(0).Item("AmtDeemedtoBeApplied").ToString()), "", "", "", "", "", "")
                End If
                If Val(dtTaxDetailsOther.Rows(0).Item("AmtAccumulatedAmtTotal").ToString()) <> 0 Then
                    Call AddRow("  Income derived from property held in trust u/s 11(1)(a)/11(1)(b)", Val(dtTaxDetailsOther.Rows(0).Item("AmtAccumulatedAmtTotal").ToString()), "", "", "", "", "", "")
                End If

                If Val(dtTaxDetailsOther.Rows(0).Item("AmtAccumulated112").ToString()) <> 0 Then
                    Call AddRow("  Details of Amount Accumulated/set within the meaning of section 11(2)/11(5)", Val(dtTaxDetailsOther.Rows(0).Item("AmtAccumulated112").ToString()), "", "", "", "", "", "")
                End If

                If Val(dtTaxDetailsOther.Rows(0).Item("AmtExemption11C").ToString()) <> 0 Then
                    Call AddRow("  Amount eligible for exemption under section 11(1)(c) ", Val(dtTaxDetailsOther.Rows(0).Item("AmtExemption11C").ToString()), "", "", "", "", "", "")
                End If
                ' Underlines the last application line, then adds an unlabelled row carrying Total
                ' plus Us10ExemptAmtTotal in the second amount argument, with 1 in the sixth
                ' argument. For example, 30000 and 5000 give 35000. The section 10 amount is
                ' included here because those rows were listed separately above.
                If Val(dtTaxDetailsOther.Rows(0).Item("Total").ToString()) <> 0 Or Val(dtTaxDetailsOther.Rows(0).Item("Us10ExemptAmtTotal").ToString()) <> 0 Then
                    dtReport.Rows(dtReport.Rows.Count - 1).Item("Und1") = Line
                    Call AddRow(" ", "", Val(dtTaxDetailsOther.Rows(0).Item("Total").ToString()) + Val(dtTaxDetailsOther.Rows(0).Item("Us10ExemptAmtTotal").ToString()), "", "", 1, "", "")
                Else
                    If Val(dtTaxDetailsOther.Rows(0).Item("Total").ToString()) <> 0 Then
                        dtReport.Rows(dtReport.Rows.Count - 1).Item("Und1") = Line
                        Call AddRow(" ", "", Val(dtTaxDetailsOther.Rows(0).Item("Total").ToString()), "", "", 1, "", "")
                    End If
                End If

            End If
            ' The business income chargeable under 11(4) goes in the same column as the
            ' application subtotal.
            If Val(dtTaxDetailsOther.Rows(0).Item("IncomeChargableUs114").ToString()) <> 0 Then
                Call AddRow("Profit & Gain of Business or Profession chargeable to Tax u/s 11[4]", "", Val(dtTaxDetailsOther.Rows(0).Item("IncomeChargableUs114").ToString()), "", "", 1, "", "")
            End If

            ' Compares assessment-year strings as text. This orders correctly only while every
            ' year has the same "YYYY-YY" format: "2016-17" sorts before "2017-18", and "2018-19"
            ' does not.
            If strAY < "2017-18" Then
                ' For earlier years the adjustment is computed as TotalAddition − Total +
                ' IncomeChargableUs114. For example, 50000 − 30000 + 5000 gives 25000, which is
                ' placed in the third amount argument.
                Call AddRow("Total Adjustment", "", "", Val(dtTaxDetailsOther.Rows(0).Item("TotalAddition").ToString()) - Val(dtTaxDetailsOther.Rows(0).Item("Total").ToString()) + Val(dtTaxDetailsOther.Rows(0).Item("IncomeChargableUs114").ToString()), "", "", 1, "")
            Else
                ' For 2017-18 onward, the figure is read from the text box on the tax-detail form,
                ' so that form must be filled in before this runs. Text that Val cannot parse
                ' gives 0.
                Call AddRow("Total Adjustment", "", "", Val(frmTaxDetail.txtAOPTrustTotalAdjustment.Text), "", "", 1, "")
            End If

            ' Both tables are released once the section is written. The local one may already have
            ' been disposed after the section 10 query.
            dtTaxDetailsOther.Dispose()
            dtAOPTrustannexure.Dispose()
        End If
    End Sub
#End Region
End Class
