' Writes the deductions part of a tax computation into a Word table built with Syncfusion DocIO.
' It reads the assessee's deduction rows for the assessment year and, for each row, adds a display
' row. For 80CCE and 80G it also queries the investment or donation tables and adds one row per
' entry. It adds up the gross amounts as it goes and ends with a claimed-deduction line. It uses
' values not declared here: intAssesseeNo, strAY, StrSql, dtTaxDetails and the frmTaxDetail form,
' so these must be set before the call.
Imports Syncfusion.DocIO.DLS
Partial Public Class clsSTIncWord

    ''' <summary>
    ''' Rows are only appended to ComputationTable, so the caller must call this at the point where
    ''' the deduction block belongs in the table.
    ''' </summary>
    Private Shared Sub STDeductionNewRegime(ByRef ComputationTable As IWTable)

        ' Any runtime error jumps to ErrPart, for example a missing column or an empty
        ' dtTaxDetails. Rows already appended stay in the table.
        On Error GoTo ErrPart
        ' Both totals are declared once for the whole routine. They start at 0 and keep growing
        ' across every matching deduction row, not per row.
        Dim dblTotalInvAmt, dblTotalDonationAmt As Double

#Region "Deduction Details"

        ' GetTable replaces this empty table. The query sorts by Deduction, so rows appear in
        ' alphabetical order of the deduction name.
        Dim dtaDeduction As New DataTable
        'Get current financial year deduction  
        StrSql = "SELECT * FROM Deduction" &
            " WHERE AssesseeNo='" & intAssesseeNo.ToString & "' AND AY='" & strAY.ToString & "'" &
            " order by Deduction"

        dtaDeduction = GetTable(StrSql)
        ' Running sum of dedGrossAmt over every deduction row, whatever its type. It is shown only
        ' in the multi-row total line at the end.
        Dim dblAllowAbleDeduction As Double = 0

        ' With no deduction rows, neither the heading nor any detail row is written.
        If dtaDeduction.Rows.Count > 0 Then

            ComputationTable.AddRow(True, True)
            AddRowWithData(ComputationTable, "Deductions under CHARTER VI A", "", "", "", False, False, False, False, False, False, False, False, False, False, False, False, True, False, False, False, False)

            For intR As Integer = 0 To dtaDeduction.Rows.Count - 1

                ' Rows are matched on the full Deduction text. For 80CCE and 80G, the bare section
                ' code is accepted as well.
                Select Case dtaDeduction.Rows(intR).Item("Deduction").ToString

                    Case "80CCE - Investments and Deposits", "80CCE"

                        AddRowWithData(ComputationTable, "• Investments and Deposits u/s 80C", "", "", "", False, True, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)

                        Dim dtaInvestment80CCE As New DataTable
                        'NewRegime
                        StrSql = "SELECT * FROM Investment80CCE" &
                            " WHERE AssesseeNo='" & intAssesseeNo.ToString & "' " &
                             " AND AY='" & strAY.ToString & "'"

                        dtaInvestment80CCE = GetTable(StrSql)

                        ' Each investment line shows its description, followed by its other info
                        ' when present, and its amount in the third column. Trim removes the
                        ' trailing space when InvestmentOthInfo is blank.
                        For intInv As Integer = 0 To dtaInvestment80CCE.Rows.Count - 1
                            If dtaInvestment80CCE.Rows.Count > 1 And intInv = dtaInvestment80CCE.Rows.Count - 1 Then
                                AddRowWithData(ComputationTable, Trim(dtaInvestment80CCE.Rows(intInv).Item("InvestmentDesc") + " " + dtaInvestment80CCE.Rows(intInv).Item("InvestmentOthInfo").ToString), "", dtaInvestment80CCE.Rows(intInv).Item("InvestmentAmt").ToString, "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                            Else
                                AddRowWithData(ComputationTable, Trim(dtaInvestment80CCE.Rows(intInv).Item("InvestmentDesc") + " " + dtaInvestment80CCE.Rows(intInv).Item("InvestmentOthInfo").ToString), "", dtaInvestment80CCE.Rows(intInv).Item("InvestmentAmt").ToString, "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                            End If
                            ' Val turns blank or non-numeric text into 0. For example, "1500.50"
                            ' adds 1500.5.
                            dblTotalInvAmt = dblTotalInvAmt + Val(dtaInvestment80CCE.Rows(intInv).Item("InvestmentAmt").ToString)

                        Next

                        ' A subtotal row appears only for two or more investments. For example,
                        ' 50000 and 100000 give a row showing 150000.
                        If dtaInvestment80CCE.Rows.Count > 1 Then
                            AddRowWithData(ComputationTable, "", "", dblTotalInvAmt, "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                        End If

                        ' When 80CCE is the only deduction, the aggregate shown comes from the
                        ' form's allowable-deduction box instead of the row's dedGrossAmt.
                        If dtaDeduction.Rows.Count = 1 Then
                            AddRowWithData(ComputationTable, "• u/s 80CCE - Aggregate amount of deduction", "", Val(frmTaxDetail.txtAllowableDeduction.Text).ToString, "", True, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                        Else
                            If intR = dtaDeduction.Rows.Count - 1 Then
                                AddRowWithData(ComputationTable, "• u/s 80CCE - Aggregate amount of deduction", "", dtaDeduction.Rows(intR).Item("dedGrossAmt").ToString, "", True, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                            Else
                                AddRowWithData(ComputationTable, "• u/s 80CCE - Aggregate amount of deduction", "", dtaDeduction.Rows(intR).Item("dedGrossAmt").ToString, "", True, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                            End If

                        End If

                    Case "80G - Donations to Certain Funds, Charitable Institutions", "80G"

                        Dim dtaDonation As New DataTable

                        StrSql = "SELECT * FROM Donation where AssesseeNo='" & intAssesseeNo.ToString & "' " &
                           " and AY='" & strAY.ToString & "'"

                        dtaDonation = GetTable(StrSql)
                        Dim strOrgDonationSub As String = ""

                        For intD As Integer = 0 To dtaDonation.Rows.Count - 1

                            ' The donation category text is used as the label.
                            strOrgDonationSub = dtaDonation.Rows(intD).Item("strDonation").ToString

                            ' For the two qualifying-amount categories, the label shows
                            ' DonationFor instead of the category.
                            If strOrgDonationSub = "Donations deductible 100% of Qualifying amount" Or strOrgDonationSub = "Donations deductible 50% of Qualifying amount" Then
                                strOrgDonationSub = dtaDonation.Rows(intD).Item("DonationFor").ToString
                            End If

                            If dtaDonation.Rows.Count = 1 Then
                                If intR = dtaDeduction.Rows.Count - 1 Then
                                    AddRowWithData(ComputationTable, "• u/s 80G - " & strOrgDonationSub & "(Donation Rs." & dtaDonation.Rows(intD).Item("DonationAmt").ToString & ")", "", dtaDonation.Rows(intD).Item("DonationDeductibleAmt").ToString, "", True, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                                Else
                                    AddRowWithData(ComputationTable, "• u/s 80G - " & strOrgDonationSub & "(Donation Rs." & dtaDonation.Rows(intD).Item("DonationAmt").ToString & ")", "", dtaDonation.Rows(intD).Item("DonationDeductibleAmt").ToString, "", True, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                                End If
                            Else

                                If dtaDonation.Rows.Count > 1 And intD = dtaDonation.Rows.Count - 1 Then
                                    AddRowWithData(ComputationTable, "• u/s 80G - " & strOrgDonationSub & "(Donation Rs." & dtaDonation.Rows(intD).Item("DonationAmt").ToString & ")", "", dtaDonation.Rows(intD).Item("DonationDeductibleAmt").ToString, "", True, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                                Else
                                    AddRowWithData(ComputationTable, "• u/s 80G - " & strOrgDonationSub & "(Donation Rs." & dtaDonation.Rows(intD).Item("DonationAmt").ToString & ")", "", dtaDonation.Rows(intD).Item("DonationDeductibleAmt").ToString, "", True, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                                End If

                            End If


                            dblTotalDonationAmt = dblTotalDonationAmt + Val(dtaDonation.Rows(intD).Item("DonationDeductibleAmt").ToString)
                        Next

                        ' With several donations, the summary row shows the deduction row's
                        ' dedGrossAmt, not the per-donation amounts summed in dblTotalDonationAmt.
                        If dtaDonation.Rows.Count > 1 Then
                            AddRowWithData(ComputationTable, "Deduction u/s 80G", "", dtaDeduction.Rows(intR).Item("dedGrossAmt").ToString, "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                        End If

                    ' Only this exact full text matches, so a bare "80GG" falls through to Case
                    ' Else.
                    Case "80GG - Rent Paid for Residential Accomodtion"
                        ' The section code is the text before the first hyphen. "80GG - Rent
                        ' Paid..." gives "80GG", which is followed by the strDeduction
                        ' description.
                        AddRowWithData(ComputationTable, "• u/s " & dtaDeduction.Rows(intR).Item("Deduction").ToString.Split("-")(0).Trim & " - " & dtaDeduction.Rows(intR).Item("strDeduction").ToString, "", dtaDeduction.Rows(intR).Item("dedGrossAmt").ToString, "", True, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                        ' The extra information line is added only when DedOtherInfo is not blank
                        ' after trimming.
                        If Not Trim(dtaDeduction.Rows(intR).Item("DedOtherInfo").ToString) = "" Then
                            AddRowWithData(ComputationTable, dtaDeduction.Rows(intR).Item("DedOtherInfo").ToString, "", "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                        End If

                    Case "80CCD(2) - Employer Contribution to New Pension Scheme"
                        ' The displayed amount is DeductibleAmt, but the running total below still
                        ' adds dedGrossAmt.
                        AddRowWithData(ComputationTable, "• u/s " & dtaDeduction.Rows(intR).Item("Deduction").ToString.Split("-")(0).Trim & " - " & dtaDeduction.Rows(intR).Item("strDeduction").ToString, "", dtaDeduction.Rows(intR).Item("DeductibleAmt").ToString, "", True, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)

                    Case Else

                        ' Val(Count - 1) = 0 holds only when there is exactly one deduction row.
                        If Val(dtaDeduction.Rows.Count - 1) = 0 Then
                            AddRowWithData(ComputationTable, "• u/s " & dtaDeduction.Rows(intR).Item("Deduction").ToString.Split("-")(0).Trim & " - " & dtaDeduction.Rows(intR).Item("strDeduction").ToString, "", dtaDeduction.Rows(intR).Item("dedGrossAmt").ToString, "", True, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                        Else
                            If intR = dtaDeduction.Rows.Count - 1 Then
                                AddRowWithData(ComputationTable, "• u/s " & dtaDeduction.Rows(intR).Item("Deduction").ToString.Split("-")(0).Trim & " - " & dtaDeduction.Rows(intR).Item("strDeduction").ToString, "", dtaDeduction.Rows(intR).Item("dedGrossAmt").ToString, "", True, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                            Else
                                AddRowWithData(ComputationTable, "• u/s " & dtaDeduction.Rows(intR).Item("Deduction").ToString.Split("-")(0).Trim & " - " & dtaDeduction.Rows(intR).Item("strDeduction").ToString, "", dtaDeduction.Rows(intR).Item("dedGrossAmt").ToString, "", True, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                            End If
                        End If


                End Select

                ' Every row adds its dedGrossAmt here, whichever Case above ran. Blank values
                ' count as 0.
                dblAllowAbleDeduction = dblAllowAbleDeduction + Val(dtaDeduction.Rows(intR).Item("dedGrossAmt").ToString)

            Next
        End If

#End Region
        ' The 10A/10AA amount is read from the first tax-details row and is shown only when it is
        ' positive. It is not added to dblAllowAbleDeduction, and it is written even when there
        ' are no deduction rows.
        If Val(dtTaxDetails.Rows(0).Item("Deduction10A").ToString) > 0 Then
            AddRowWithData(ComputationTable, "• Deduction u/s 10A/10AA ", "", Val(dtTaxDetails.Rows(0).Item("Deduction10A").ToString), "", True, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
        End If
        ' With one deduction row, only the form value is shown, in the fourth column. With several
        ' rows, the summed gross goes in the third column and the form value in the fourth; for
        ' example, 150000 and 25000 show 175000. With no rows, no total line is written.
        If dtaDeduction.Rows.Count = 1 Then
            AddRowWithData(ComputationTable, "Deduction claimed", "", "", Val(frmTaxDetail.txtAllowableDeduction.Text).ToString, True, False, False, False, False, False, True, False, False, False, False, False, False, False, False, False, True)
        Else
            If dtaDeduction.Rows.Count > 0 Then
                AddRowWithData(ComputationTable, "Total Deduction Claimed", "", dblAllowAbleDeduction.ToString, Val(frmTaxDetail.txtAllowableDeduction.Text).ToString, True, False, False, False, False, False, True, False, False, False, False, False, False, False, False, False, True)
            End If
        End If
' Normal exit point, reached either by falling through or by Resume after an error.
ReturnFun:
        Exit Sub
ErrPart:
        ' Logs a fixed context string and then reports the errors. Resume ReturnFun clears the
        ' error state and leaves the sub without rethrowing.
        ClsError.LogError("clsSTIncWord - STIncomeDeduction()")
        ClsError.ReportErrors()
        Resume ReturnFun
    End Sub

End Class
