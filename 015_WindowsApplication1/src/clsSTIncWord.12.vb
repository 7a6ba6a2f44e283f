' Builds the AOP/trust part of a tax computation by appending labelled rows to ComputationTable
' through AddRowWithData. It reads only the first row of the passed tax-details table and the
' first row of the AOPTrustScheduleAI schedule for the current assessee and assessment year. Rows
' come in a fixed order: additions to income, income u/s 11 or 12 with its receipt breakdown,
' voluntary contributions, application of income with a layout chosen by assessment year, income
' chargeable u/s 11(4), and a closing Total Adjustment. Every amount goes through Val, so a blank
' or non-numeric field counts as zero and its row is skipped. From 2017-18 the closing figure is
' read from a text box on frmTaxDetail, so that form must already hold it when this runs.
Imports Syncfusion.DocIO.DLS

Partial Public Class clsSTIncWord

#Region "MULTIPLE OBJ. FUNCTION Added 31-1-2020"

#Region "AOP TRUST"
    ''' <summary>
    ''' Appends the AOP/trust rows for the current assessee to ComputationTable. dtTaxDetailsOther
    ''' is expected to carry the columns read below, and only its first row is used. When it has
    ''' rows, the caller's table is disposed at the end, so the caller must not read it afterwards.
    ''' </summary>
    Private Shared Sub AOP_Trust(ByVal dtTaxDetailsOther As DataTable)
        ' This variable does two jobs. First it is a text counter of printed detail lines ("0",
        ' "1", ... through Val), and later it is the label prefix for the first
        ' application-of-income line.
        Dim strheading As String = ""

        ' With no tax-detail row nothing is appended at all, not even the Total Adjustment row,
        ' and the table is not disposed.
        If dtTaxDetailsOther.Rows.Count > 0 Then

            ' Fetches the trust schedule figures for the assessee and assessment year held in
            ' BriteRexMain. The SQL text is left in the shared StrSql field, which the u/s 10
            ' query further down overwrites.
            BriteRexMain.StrSql = "select ForegTrvExpER2,DonationER,RecptMainObjAI,RecptsIncidentalObjAI,RentAI,CommissionAI,DividendIncomeAI," &
              "InterestIncomeAI,AgricultureIncomeAI,TotalofOtherIncomesAI,TotalAIIncomeAI,ShlrshipER2,CommissionER2 from AOPTrustScheduleAI where AssesseeNo='" & BriteRexMain.intAssesseeNo.ToString &
             "' and AY='" & BriteRexMain.strAY.ToString & "'"
            ' Only row 0 of this result is read, and each use below first checks Rows.Count, so a
            ' missing schedule row just drops the schedule-based lines.
            Dim dtAOPTrust As DataTable = Connect.GetTable(BriteRexMain.StrSql)

            ' The addition block is entered if either figure is nonzero, so the heading can print
            ' even when TotalAddition is zero and only the accumulated-income part follows. Val
            ' returns 0 for the empty text a DBNull field gives through ToString, so null columns
            ' behave like zero.
            If Val(dtTaxDetailsOther.Rows(0)("TotalAddition").ToString) <> 0 Or Val(dtTaxDetailsOther.Rows(0)("AmtAccumulated11A").ToString) <> 0 Then
                ' Assigning the Integer 0 to this String stores "0". Each printed line then sets
                ' it to Val(text) + 1, so after three printed lines it holds "3".
                strheading = 0
                ' This heading row carries no amounts. The detail lines under it indent their
                ' labels with leading spaces and pass their amount as the first amount argument.
                AddRowWithData(ComputationTable, "• Addition to Income", "", "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)

                ' Each line prints only when its figure is nonzero, so negative values still show.
                ' The order of these checks fixes the order of the rows.
                If Val(dtTaxDetailsOther.Rows(0)("IncomeChargeable11B").ToString) <> 0 Then
                    AddRowWithData(ComputationTable, "  " & "Income chargeable under section 11(1B)", Val(dtTaxDetailsOther.Rows(0)("IncomeChargeable11B").ToString), "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                    strheading = Val(strheading) + 1
                End If
                If Val(dtTaxDetailsOther.Rows(0)("IncomeChargeable113").ToString) <> 0 Then
                    AddRowWithData(ComputationTable, "  " & "Income chargeable under section 11(3)", Val(dtTaxDetailsOther.Rows(0)("IncomeChargeable113").ToString), "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                    strheading = Val(strheading) + 1
                End If
                If Val(dtTaxDetailsOther.Rows(0)("IncomeExemptionUs11").ToString) <> 0 Then
                    AddRowWithData(ComputationTable, "  " & "Being anonymous donation to the extent applied for charitable purpose", Val(dtTaxDetailsOther.Rows(0)("IncomeExemptionUs11").ToString), "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                    strheading = Val(strheading) + 1
                End If
                If Val(dtTaxDetailsOther.Rows(0)("OtherIncomeExemptionUs11").ToString) <> 0 Then
                    AddRowWithData(ComputationTable, "  " & "Disallowable u/s 13(1)(c) or 13(1)(d)", Val(dtTaxDetailsOther.Rows(0)("OtherIncomeExemptionUs11").ToString), "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                    strheading = Val(strheading) + 1
                End If
                If Val(dtTaxDetailsOther.Rows(0)("IncomeChargeableUs12").ToString) <> 0 Then
                    AddRowWithData(ComputationTable, "  " & "Income chargeable under section 12(2)", Val(dtTaxDetailsOther.Rows(0)("IncomeChargeableUs12").ToString), "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                    strheading = Val(strheading) + 1
                End If

                ' The two disallowance lines come from the schedule rather than from
                ' dtTaxDetailsOther, so they appear only when the schedule row exists.
                If dtAOPTrust.Rows.Count > 0 Then
                    If Val(dtAOPTrust.Rows(0)("CommissionER2").ToString) <> 0 Then
                        AddRowWithData(ComputationTable, " Amount disallowable u/s 11(1) r.w.s 40(a)(ia) or 10(23C)", Val(dtAOPTrust.Rows(0)("CommissionER2").ToString), "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                        strheading = Val(strheading) + 1
                    End If
                    If Val(dtAOPTrust.Rows(0)("ShlrshipER2").ToString) <> 0 Then
                        AddRowWithData(ComputationTable, " Amount disallowable u/s 11(1) r.w.s 40A(3)/(3A) or 10(23C)", Val(dtAOPTrust.Rows(0)("ShlrshipER2").ToString), "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                        strheading = Val(strheading) + 1
                    End If
                End If

                ' The printed TotalAddition is the stored figure, not a sum of the lines above. It
                ' goes in the last amount argument with the first flag set, unlike the detail
                ' rows.
                If Val(dtTaxDetailsOther.Rows(0)("TotalAddition").ToString) <> 0 Then
                    If Val(strheading) > 1 Then
                        AddRowWithData(ComputationTable, "TotalAddition", "", "", Val(dtTaxDetailsOther.Rows(0)("TotalAddition")).ToString, True, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                    Else
                        AddRowWithData(ComputationTable, "TotalAddition", "", "", Val(dtTaxDetailsOther.Rows(0)("TotalAddition")).ToString, True, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                    End If
                End If

                '03/10/2020
                If dtAOPTrust.Rows.Count > 0 Then
                    ' The counter restarts so that the receipt breakdown is counted apart from the
                    ' addition lines.
                    strheading = 0
                    ' The accumulated-income section needs both the schedule row and a nonzero
                    ' AmtAccumulated11A. If the schedule is present but this figure is zero, none
                    ' of the receipt lines print.
                    If Val(dtTaxDetailsOther.Rows(0)("AmtAccumulated11A").ToString) <> 0 Then
                        AddRowWithData(ComputationTable, "  " & "Income u/s 11 or 12 excluding Voluntary Contribution", "", "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                        ' Receipt lines use a four-space indent so they sit under the section
                        ' label above.
                        If Val(dtAOPTrust.Rows(0)("RecptMainObjAI").ToString) <> 0 Then
                            AddRowWithData(ComputationTable, "    " & "Receipts from main objects", Val(dtAOPTrust.Rows(0)("RecptMainObjAI").ToString), "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                            strheading = Val(strheading) + 1
                        End If
                        If Val(dtAOPTrust.Rows(0)("RecptsIncidentalObjAI").ToString) <> 0 Then
                            AddRowWithData(ComputationTable, "    " & "Receipts from incidental object", Val(dtAOPTrust.Rows(0)("RecptsIncidentalObjAI").ToString), "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                            strheading = Val(strheading) + 1
                        End If
                        If Val(dtAOPTrust.Rows(0)("RentAI").ToString) <> 0 Then
                            AddRowWithData(ComputationTable, "    " & "Rent Income", Val(dtAOPTrust.Rows(0)("RentAI").ToString), "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                            strheading = Val(strheading) + 1
                        End If
                        If Val(dtAOPTrust.Rows(0)("CommissionAI").ToString) <> 0 Then
                            AddRowWithData(ComputationTable, "    " & "Commission Income", Val(dtAOPTrust.Rows(0)("CommissionAI").ToString), "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                            strheading = Val(strheading) + 1
                        End If
                        If Val(dtAOPTrust.Rows(0)("DividendIncomeAI").ToString) <> 0 Then
                            AddRowWithData(ComputationTable, "    " & "Divident Income", Val(dtAOPTrust.Rows(0)("DividendIncomeAI").ToString), "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                            strheading = Val(strheading) + 1
                        End If
                        If Val(dtAOPTrust.Rows(0)("InterestIncomeAI").ToString) <> 0 Then
                            AddRowWithData(ComputationTable, "    " & "Interest Income", Val(dtAOPTrust.Rows(0)("InterestIncomeAI").ToString), "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                            strheading = Val(strheading) + 1
                        End If
                        If Val(dtAOPTrust.Rows(0)("AgricultureIncomeAI").ToString) <> 0 Then
                            AddRowWithData(ComputationTable, "    " & "Agriculture Income", Val(dtAOPTrust.Rows(0)("AgricultureIncomeAI").ToString), "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                            strheading = Val(strheading) + 1
                        End If
                        If Val(dtAOPTrust.Rows(0)("TotalofOtherIncomesAI").ToString) <> 0 Then
                            AddRowWithData(ComputationTable, "    " & "Any Other Income", Val(dtAOPTrust.Rows(0)("TotalofOtherIncomesAI").ToString), "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                            strheading = Val(strheading) + 1
                        End If

                        ' The enclosing check already guarantees this condition. The subtotal is
                        ' the stored AmtAccumulated11A in the middle amount argument, not the sum
                        ' of the printed receipts. For example, receipts of 700 and 200 with a
                        ' stored 1000 still show 1000.
                        If Val(dtTaxDetailsOther.Rows(0)("AmtAccumulated11A").ToString) <> 0 Then
                            If Val(strheading) > 1 Then
                                AddRowWithData(ComputationTable, "", "", Val(dtTaxDetailsOther.Rows(0)("AmtAccumulated11A").ToString), "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                            Else
                                AddRowWithData(ComputationTable, "", "", Val(dtTaxDetailsOther.Rows(0)("AmtAccumulated11A").ToString), "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                            End If
                        End If
                    End If
                End If

                ' These lines are still inside the addition block, so they print only when
                ' TotalAddition or AmtAccumulated11A is nonzero and the schedule row exists. They
                ' test > 0, so zero or negative contributions are left out.
                If dtAOPTrust.Rows.Count > 0 Then
                    '14/10/2021
                    'As per complaints, earlier it was voluntary contribution other than corpus fund
                    If Val(dtAOPTrust.Rows(0)("DonationER").ToString) > 0 Then
                        ' Val(...).ToString turns the amount into plain text, so a stored
                        ' "2500.00" prints as "2500".
                        AddRowWithData(ComputationTable, "  " & "Voluntary contributions other than corpus fund", "", Val(dtAOPTrust.Rows(0)("DonationER").ToString).ToString, "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                    End If

                    '03/10/2020
                    'As per complaints, originally it displayed Voluntary contribution forming part of corpus
                    If Val(dtAOPTrust.Rows(0)("ForegTrvExpER2").ToString) > 0 Then
                        AddRowWithData(ComputationTable, "  " & "Voluntary contribution forming part of corpus", "", Val(dtAOPTrust.Rows(0)("ForegTrvExpER2").ToString).ToString, "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                    End If
                End If
                ' The schedule table is released here, inside the addition block, and nothing
                ' after this point reads it.
                dtAOPTrust.Dispose()

            End If

            ' The layout depends on the assessment year, compared as text. For same-format strings
            ' the character-by-character comparison follows year order, so "2021-22" >= "2020-21"
            ' is true and "2019-20" >= "2020-21" is false.
            Select Case BriteRexMain.strAY
                Case Is >= "2020-21"
                    ' From 2020-21 the u/s 10 exemptions are itemised from AOPIncDtlUS10, one row
                    ' per stored description, ahead of the application heading. If only this
                    ' figure is nonzero, these rows print without the heading and subtotal that
                    ' follow.
                    If Val(dtTaxDetailsOther.Rows(0)("Us10ExemptAmtTotal").ToString) > 0 Then
                        BriteRexMain.StrSql = "Select Description,Amt from AOPIncDtlUS10 where AssesseeNo='" & BriteRexMain.intAssesseeNo.ToString & "' and AY='" & BriteRexMain.strAY.ToString & "'"
                        Dim dtIncUs10Aop As New DataTable
                        dtIncUs10Aop = Connect.GetTable(BriteRexMain.StrSql)

                        ' The Int16 index limits the loop to fewer than 32,768 detail rows. An
                        ' empty result prints nothing.
                        For m As Int16 = 0 To dtIncUs10Aop.Rows.Count - 1
                            ' The label is the fixed prefix followed by the stored description
                            ' text, and Amt goes in the first amount argument.
                            AddRowWithData(ComputationTable, "Income claimed exempt u/s " & dtIncUs10Aop.Rows(m)("Description").ToString, Val(dtIncUs10Aop.Rows(m)("Amt").ToString), "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                        Next
                        dtIncUs10Aop.Dispose()
                    End If
                    ' Unlike the pre-2020-21 layout, this heading does not open for
                    ' Us10ExemptAmtTotal alone, because those amounts were itemised above.
                    If Val(dtTaxDetailsOther.Rows(0)("Total").ToString) <> 0 Or Val(dtTaxDetailsOther.Rows(0)("IncomeClaimed").ToString) <> 0 Then
                        ' The long prefix goes only to whichever of Revenue, Capital or Repayment
                        ' prints first, and after that it becomes plain indentation. For example,
                        ' AmtApplied 0, AmtApplied111A 500 and AmtAppliedRepayment 200 give
                        ' "Charitable or religious purpose - Capital Account" and then "  Capital
                        ' Account(Repayment of Loan)".
                        strheading = "  " & "Charitable or religious purpose - "
                        AddRowWithData(ComputationTable, "• Less: Application of Income", True, "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)

                        If Val(dtTaxDetailsOther.Rows(0)("AmtApplied").ToString) <> 0 Then
                            AddRowWithData(ComputationTable, strheading & "Revenue Account", Val(dtTaxDetailsOther.Rows(0)("AmtApplied").ToString), "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                            strheading = "  "
                        End If
                        If Val(dtTaxDetailsOther.Rows(0)("AmtApplied111A").ToString) <> 0 Then
                            AddRowWithData(ComputationTable, strheading & "Capital Account", Val(dtTaxDetailsOther.Rows(0)("AmtApplied111A").ToString), "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                            strheading = "  "
                        End If
                        If Val(dtTaxDetailsOther.Rows(0)("AmtAppliedRepayment").ToString) <> 0 Then
                            AddRowWithData(ComputationTable, strheading & "Capital Account(Repayment of Loan)", Val(dtTaxDetailsOther.Rows(0)("AmtAppliedRepayment").ToString), "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                            strheading = "  "
                        End If
                        If Val(dtTaxDetailsOther.Rows(0)("AmtDeemedtoBeApplied").ToString) <> 0 Then
                            ' The remaining application lines carry their own fixed labels and
                            ' never take the prefix.
                            AddRowWithData(ComputationTable, "  " & "Charitable or religious purpose as per clause(2) of the explanation to section 11(1)", Val(dtTaxDetailsOther.Rows(0)("AmtDeemedtoBeApplied").ToString), "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                        End If
                        If Val(dtTaxDetailsOther.Rows(0)("AmtAccumulatedAmtTotal").ToString) <> 0 Then
                            AddRowWithData(ComputationTable, "  " & "Income derived from property held in trust u/s 11(1)(a)/11(1)(b)", Val(dtTaxDetailsOther.Rows(0)("AmtAccumulatedAmtTotal").ToString), "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                        End If
                        If Val(dtTaxDetailsOther.Rows(0)("AmtAccumulated112").ToString) <> 0 Then
                            AddRowWithData(ComputationTable, "  " & "Details of Amount Accumulated/set within the meaning of section 11(2)/11(5)", Val(dtTaxDetailsOther.Rows(0)("AmtAccumulated112").ToString), "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                        End If
                        If Val(dtTaxDetailsOther.Rows(0)("AmtExemption11C").ToString) <> 0 Then
                            AddRowWithData(ComputationTable, "  " & "Amount eligible for exemption under section 11(1)(c) ", Val(dtTaxDetailsOther.Rows(0)("AmtExemption11C").ToString), "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                        End If
                        ' The subtotal adds Total and Us10ExemptAmtTotal and sets the second flag;
                        ' for example, 1000 + 200 gives 1200. IncomeClaimed is neither added here
                        ' nor given a line of its own in this layout.
                        If Val(dtTaxDetailsOther.Rows(0)("Total").ToString) <> 0 Or Val(dtTaxDetailsOther.Rows(0)("Us10ExemptAmtTotal").ToString) <> 0 Then
                            AddRowWithData(ComputationTable, "", "", Val(dtTaxDetailsOther.Rows(0)("Total").ToString) + Val(dtTaxDetailsOther.Rows(0)("Us10ExemptAmtTotal").ToString), "", False, True, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                        Else
                            If Val(dtTaxDetailsOther.Rows(0)("Total").ToString) <> 0 Then
                                AddRowWithData(ComputationTable, "", "", Val(dtTaxDetailsOther.Rows(0)("Total").ToString), "", False, True, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                            End If
                        End If

                    End If

                ' Years before 2020-21 show u/s 10 as a single total line. This layout also lists
                ' 11(1)(d) corpus and 13A/13B income inside the application block.
                Case Else
                    ' Here the heading also opens when only Us10ExemptAmtTotal or IncomeClaimed is
                    ' nonzero.
                    If Val(dtTaxDetailsOther.Rows(0)("Total").ToString) <> 0 Or Val(dtTaxDetailsOther.Rows(0)("Us10ExemptAmtTotal").ToString) <> 0 Or Val(dtTaxDetailsOther.Rows(0)("IncomeClaimed").ToString) <> 0 Then
                        strheading = "  " & "Charitable or religious purpose - "
                        AddRowWithData(ComputationTable, "• Less: Application of Income", True, "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)

                        If Val(dtTaxDetailsOther.Rows(0)("AmtApplied").ToString) <> 0 Then
                            AddRowWithData(ComputationTable, strheading & "Revenue Account", Val(dtTaxDetailsOther.Rows(0)("AmtApplied").ToString), "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                            ' After the first prefixed line, the later account lines get an empty
                            ' prefix, so they print with no indent, unlike the two-space indent
                            ' used from 2020-21.
                            strheading = ""
                        End If
                        If Val(dtTaxDetailsOther.Rows(0)("AmtApplied111A").ToString) <> 0 Then
                            AddRowWithData(ComputationTable, strheading & "Capital Account", Val(dtTaxDetailsOther.Rows(0)("AmtApplied111A").ToString), "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                            strheading = ""
                        End If
                        If Val(dtTaxDetailsOther.Rows(0)("AmtAppliedRepayment").ToString) <> 0 Then
                            AddRowWithData(ComputationTable, strheading & "Capital Account(Repayment of Loan)", Val(dtTaxDetailsOther.Rows(0)("AmtAppliedRepayment").ToString), "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                            strheading = ""
                        End If
                        If Val(dtTaxDetailsOther.Rows(0)("AmtDeemedtoBeApplied").ToString) <> 0 Then
                            AddRowWithData(ComputationTable, "  " & "Charitable or religious purpose as per clause(2) of the explanation to section 11(1)", Val(dtTaxDetailsOther.Rows(0)("AmtDeemedtoBeApplied").ToString), "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                        End If
                        If Val(dtTaxDetailsOther.Rows(0)("AmtAccumulatedAmtTotal").ToString) <> 0 Then
                            AddRowWithData(ComputationTable, "  " & "Income derived from property held in trust u/s 11(1)(a)/11(1)(b)", Val(dtTaxDetailsOther.Rows(0)("AmtAccumulatedAmtTotal").ToString), "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                        End If
                        If Val(dtTaxDetailsOther.Rows(0)("AmtAccumulated112").ToString) <> 0 Then
                            AddRowWithData(ComputationTable, "  " & "Details of Amount Accumulated/set within the meaning of section 11(2)/11(5)", Val(dtTaxDetailsOther.Rows(0)("AmtAccumulated112").ToString), "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                        End If
                        If Val(dtTaxDetailsOther.Rows(0)("AmtExemption11C").ToString) <> 0 Then
                            AddRowWithData(ComputationTable, "  " & "Amount eligible for exemption under section 11(1)(c) ", Val(dtTaxDetailsOther.Rows(0)("AmtExemption11C").ToString), "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                        End If
                        ' The 11(1)(d), u/s 10 total and 13A/13B lines appear only in this
                        ' pre-2020-21 layout, each when its own figure is nonzero.
                        If Val(dtTaxDetailsOther.Rows(0)("AmtExemption11D").ToString) <> 0 Then
                            AddRowWithData(ComputationTable, "  " & "Voluntary contribution forming part of corpus as per section 11(1)(d) ", Val(dtTaxDetailsOther.Rows(0)("AmtExemption11D").ToString), "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                        End If
                        If Val(dtTaxDetailsOther.Rows(0)("Us10ExemptAmtTotal").ToString) <> 0 Then
                            AddRowWithData(ComputationTable, "  " & "Income claimed exempt u/s 10 ", Val(dtTaxDetailsOther.Rows(0)("Us10ExemptAmtTotal").ToString), "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                        End If
                        If Val(dtTaxDetailsOther.Rows(0)("IncomeClaimed").ToString) <> 0 Then
                            AddRowWithData(ComputationTable, "  " & "Political Party or Electoral Trust income u/s 13A or 13B", Val(dtTaxDetailsOther.Rows(0)("IncomeClaimed").ToString), "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                        End If

                        ' From 2017-18 the subtotal is Total + Us10ExemptAmtTotal + IncomeClaimed;
                        ' for example, 1000 + 200 + 300 gives 1500. The amount test repeats the
                        ' enclosing condition, so in effect only the year decides. Before 2017-18
                        ' only Total is shown, and nothing at all when Total is zero, so
                        ' IncomeClaimed 300 alone gives the heading and the 13A line with no
                        ' subtotal.
                        If BriteRexMain.strAY >= "2017-18" And (Val(dtTaxDetailsOther.Rows(0)("Total").ToString) <> 0 Or Val(dtTaxDetailsOther.Rows(0)("Us10ExemptAmtTotal").ToString) <> 0 Or Val(dtTaxDetailsOther.Rows(0)("IncomeClaimed").ToString) <> 0) Then
                            AddRowWithData(ComputationTable, "", "", Val(dtTaxDetailsOther.Rows(0)("Total").ToString) + Val(dtTaxDetailsOther.Rows(0)("Us10ExemptAmtTotal").ToString) + Val(dtTaxDetailsOther.Rows(0)("IncomeClaimed").ToString), "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                        Else
                            If Val(dtTaxDetailsOther.Rows(0)("Total").ToString) <> 0 Then
                                AddRowWithData(ComputationTable, "", "", Val(dtTaxDetailsOther.Rows(0)("Total").ToString), "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                            End If
                        End If
                    End If

            End Select

            ' This line sits outside the addition and application blocks. It prints for either
            ' year layout whenever the figure is nonzero, in the middle amount argument.
            If Val(dtTaxDetailsOther.Rows(0)("IncomeChargableUs114").ToString) <> 0 Then
                AddRowWithData(ComputationTable, "Profit & Gain of Business or Profession chargeable to Tax u/s 11[4]", "", Val(dtTaxDetailsOther.Rows(0)("IncomeChargableUs114").ToString), "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
            End If

            ' The Total Adjustment row is always appended once a tax-detail row exists, even when
            ' its value is zero.
            If BriteRexMain.strAY >= "2017-18" Then
                ' From 2017-18 the figure comes from the text box on frmTaxDetail through Val, so
                ' the form must already show the adjustment. An empty box prints 0.
                AddRowWithData(ComputationTable, "Total Adjustment", "", "", Val(frmTaxDetail.txtAOPTrustTotalAdjustment.Text), True, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
            Else
                ' Earlier years derive the figure as TotalAddition - Total + IncomeChargableUs114;
                ' for example, 5000 - 3000 + 800 gives 2800. Us10ExemptAmtTotal and IncomeClaimed
                ' play no part in it.
                AddRowWithData(ComputationTable, "Total Adjustment", "", "", Val(dtTaxDetailsOther.Rows(0)("TotalAddition").ToString) - Val(dtTaxDetailsOther.Rows(0)("Total").ToString) + Val(dtTaxDetailsOther.Rows(0)("IncomeChargableUs114").ToString), True, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
            End If

            ' Disposes the table the caller passed in. This happens only on the path where it had
            ' rows.
            dtTaxDetailsOther.Dispose()
        End If

    End Sub
#End Region

#End Region
End Class
