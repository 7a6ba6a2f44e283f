' Rebuilds section 7 of a per-assessee report, the deductions, for one assessment year. It first
' deletes the stored section 7 rows and reloads the now empty set into the shared dtReport. It
' then walks the Deduction rows and appends lines through AddRow, with a separate layout for 80C
' investments, 80G donations, 80GG, 80CCD(2) and all other sections. It finishes with an optional
' 10A/10AA line and a total row, and UpdateDataSet saves dtReport back with the same SELECT that
' loaded it.
Imports System.Windows.Forms
Partial Public Class clsSTIncome

#Region "Deduction"

    ''' <summary>
    ''' Takes no parameters and reads shared state that must already be set: intAssesseeNo, strAY,
    ''' strReportTable, dtTaxDetails, whose row 0 is read unconditionally, and the allowable
    ''' deduction text box on frmTaxDetail.
    ''' </summary>
    Private Shared Sub STDeductionNewRegime()

        Dim dtDeduction As New DataTable

        Dim intRows As Integer
        ' Amount adds up InvestmentAmt over the 80C rows, using Val so that text which is not
        ' numeric counts as 0. For example, 50000 and 100000 give a subtotal of 150000.
        Dim Amount As Double
        Dim Donation As Double

        ' Sec is set to 7, the same section number hard-coded in the delete and select filters
        ' below.
        Sec = 7

        ' The delete runs before the SELECT, so dtReport starts with no section 7 rows and running
        ' this again does not duplicate lines.
        StrSql = "DELETE FROM " + strReportTable + " WHERE Sec = 7 AND AssesseeNo = " + intAssesseeNo.ToString + " AND AY = '" + strAY + "';"
        RunSql(StrSql)

        Dim strReportTableSql As String = "SELECT * FROM " + strReportTable + " WHERE Sec = 7 AND AssesseeNo = " + intAssesseeNo.ToString + " AND AY = '" + strAY + "';"
        dtReport.Clear()
        ' dtReport is replaced by the result of this query, which gives it the report table's
        ' schema so the rows added later can be written back by the closing UpdateDataSet.
        dtReport = GetTable(strReportTableSql)

        ' The ordering by Deduction text sets the print order and decides which row is last, and
        ' the last row is the one that gets the Line argument.
        StrSql = "SELECT * FROM Deduction WHERE AssesseeNo='" & intAssesseeNo.ToString & "' AND AY='" & strAY.ToString & "' order by Deduction"
        dtDeduction = GetTable(StrSql)

        Dim TotalGrossDedAmt As Double = 0
        For intRows = 0 To dtDeduction.Rows.Count - 1
            Select Case dtDeduction.Rows(intRows)("Deduction").ToString
                Case "80CCE - Investments and Deposits", "80CCE"
                    AddRow("• Investments and Deposits u/s 80C", "", "", "", "", "", "", "")

                    StrSql = "SELECT * FROM Investment80CCE WHERE AssesseeNo='" & intAssesseeNo.ToString & "'  AND AY='" & strAY.ToString & "'"
                    Dim da80CCE As DataTable = GetTable(StrSql)
                    Dim p As Integer
                    For p = 0 To da80CCE.Rows.Count - 1
                        ' The fifth argument is Line only for the last of several investments, and
                        ' a subtotal row follows that one. With 3 rows, p = 0 and 1 print plainly
                        ' and p = 2 carries Line. A single investment prints alone, with no
                        ' subtotal.
                        If da80CCE.Rows.Count > 1 And p = (da80CCE.Rows.Count - 1) Then
                            AddRow("    " + Trim(da80CCE.Rows(p)("InvestmentDesc") + " " + da80CCE.Rows(p)("InvestmentOthInfo").ToString), da80CCE.Rows(p)("InvestmentAmt"), "", "", Line, "", "", "")
                        ElseIf da80CCE.Rows.Count > 1 Then
                            AddRow("    " + Trim(da80CCE.Rows(p)("InvestmentDesc") + " " + da80CCE.Rows(p)("InvestmentOthInfo").ToString), da80CCE.Rows(p)("InvestmentAmt"), "", "", "", "", "", "")
                        Else
                            AddRow("    " + Trim(da80CCE.Rows(p)("InvestmentDesc") + " " + da80CCE.Rows(p)("InvestmentOthInfo").ToString), da80CCE.Rows(p)("InvestmentAmt"), "", "", "", "", "", "")
                        End If
                        Amount = Amount + Val(da80CCE.Rows(p)("InvestmentAmt").ToString)
                    Next
                    If da80CCE.Rows.Count > 1 Then
                        AddRow("", Amount, "", "", "", "", "", "")
                    End If

                    ' If 80C is the only deduction, its aggregate row shows the form's allowable
                    ' deduction in the fourth slot instead of dedGrossAmt, because the closing
                    ' total row is skipped in that case.
                    If dtDeduction.Rows.Count = 1 Then
                        AddRow("• u/s 80CCE - Aggregate amount of deduction", "", "", Val(frmTaxDetail.txtAllowableDeduction.Text), "", "", Line, "")
                    Else
                        If intRows = dtDeduction.Rows.Count - 1 Then
                            AddRow("• u/s 80CCE - Aggregate amount of deduction", "", dtDeduction.Rows(intRows)("dedGrossAmt").ToString, "", "", Line, "", "")
                        Else
                            AddRow("• u/s 80CCE - Aggregate amount of deduction", "", dtDeduction.Rows(intRows)("dedGrossAmt"), "", "", "", "", "")
                        End If
                    End If

                Case "80G - Donations to Certain Funds, Charitable Institutions", "80G"
                    Dim dsDonation As New DataTable
                    StrSql = "SELECT * FROM Donation where AssesseeNo='" & intAssesseeNo.ToString & "'  and AY='" & strAY.ToString & "'"
                    dsDonation = GetTable(StrSql)
                    Dim strDonation As String = ""
                    For j = 0 To dsDonation.Rows.Count - 1
                        strDonation = dsDonation.Rows(j)("strDonation").ToString
                        ' For the 100% and 50% qualifying categories, the label shows DonationFor
                        ' instead of the category text.
                        If strDonation = "Donations deductible 100% of Qualifying amount" Or strDonation = "Donations deductible 50% of Qualifying amount" Then
                            strDonation = dsDonation.Rows(j)("DonationFor").ToString
                        End If
                        ' A single donation puts its deductible amount in the third slot. With
                        ' several donations, each amount goes in the second slot, and a following
                        ' row puts dedGrossAmt in the third slot.
                        If dsDonation.Rows.Count = 1 Then
                            If intRows = dtDeduction.Rows.Count - 1 Then
                                AddRow("• u/s 80G - " + strDonation + "(Donation Rs." + dsDonation.Rows(j)("DonationAmt").ToString + ")", "", dsDonation.Rows(j)("DonationDeductibleAmt"), "", "", 1, "", "")
                            Else
                                AddRow("• u/s 80G - " + strDonation + "(Donation Rs." + dsDonation.Rows(j)("DonationAmt").ToString + ")", "", dsDonation.Rows(j)("DonationDeductibleAmt"), "", "", "", "", "")
                            End If
                        Else
                            If dsDonation.Rows.Count > 1 And j = dsDonation.Rows.Count - 1 Then
                                AddRow("• u/s 80G - " + strDonation + "(Donation Rs." + dsDonation.Rows(j)("DonationAmt").ToString + ")", dsDonation.Rows(j)("DonationDeductibleAmt"), "", "", Line, "", "", "")
                            Else
                                AddRow("• u/s 80G - " + strDonation + "(Donation Rs." + dsDonation.Rows(j)("DonationAmt").ToString + ")", dsDonation.Rows(j)("DonationDeductibleAmt"), "", "", "", "", "", "")
                            End If
                        End If
                        Donation = Donation + Val(dsDonation.Rows(j)("DonationDeductibleAmt").ToString)
                    Next

                    If dsDonation.Rows.Count > 1 Then
                        AddRow("", "", dtDeduction.Rows(intRows)("dedGrossAmt").ToString, "", "", Line, "", "")
                    End If

                Case "80GG - Rent Paid for Residential Accomodtion"
                    ' Split("-")(0).Trim keeps the section code before the first hyphen, so "80GG
                    ' - Rent Paid..." becomes "80GG". This row always passes Line, whatever its
                    ' position in the list.
                    AddRow("• u/s " + dtDeduction.Rows(intRows)("Deduction").ToString.Split("-")(0).Trim + " - " + dtDeduction.Rows(intRows)("strDeduction").ToString, "", dtDeduction.Rows(intRows)("dedGrossAmt"), "", "", Line, "", "")
                    ' The extra information line is printed only when DedOtherInfo is not blank
                    ' after trimming.
                    If Trim(dtDeduction.Rows(intRows)("DedOtherInfo").ToString) <> "" Then
                        AddRow(dtDeduction.Rows(intRows)("DedOtherInfo").ToString, "", "", "", "", "", "", "")
                    End If

                Case "80CCD(2) - Employer Contribution to New Pension Scheme"
                    ' Here the amount goes in the fourth slot and is read from DeductibleAmt, not
                    ' dedGrossAmt.
                    AddRow("• u/s " + dtDeduction.Rows(intRows)("Deduction").ToString.Split("-")(0).Trim + " - " + dtDeduction.Rows(intRows)("strDeduction").ToString, "", "", dtDeduction.Rows(intRows)("DeductibleAmt"), "", "", "", "")

                Case Else
                    ' The condition is true only when there is exactly one deduction row.
                    If Val(dtDeduction.Rows.Count - 1) = 0 Then
                        AddRow("• u/s " + dtDeduction.Rows(intRows)("Deduction").ToString.Split("-")(0).Trim + " - " + dtDeduction.Rows(intRows)("strDeduction").ToString, "", dtDeduction.Rows(intRows)("dedGrossAmt"), "", "", Line, "", "")
                    Else
                        If intRows = dtDeduction.Rows.Count - 1 Then
                            AddRow("• u/s " + dtDeduction.Rows(intRows)("Deduction").ToString.Split("-")(0).Trim + " - " + dtDeduction.Rows(intRows)("strDeduction").ToString, "", dtDeduction.Rows(intRows)("dedGrossAmt"), "", "", Line, "", "")
                        Else
                            AddRow("• u/s " + dtDeduction.Rows(intRows)("Deduction").ToString.Split("-")(0).Trim + " - " + dtDeduction.Rows(intRows)("strDeduction").ToString, "", dtDeduction.Rows(intRows)("dedGrossAmt"), "", "", "", "", "")
                        End If
                    End If
            End Select
            ' Every deduction row adds its dedGrossAmt to the total, whichever case printed it.
            ' For example, 150000 and 25000 give 175000.
            TotalGrossDedAmt = TotalGrossDedAmt + Val(dtDeduction.Rows(intRows)("dedGrossAmt").ToString)
        Next

        ' The 10A/10AA figure is read from the first tax detail row and printed only when it is
        ' positive.
        If Val(dtTaxDetails.Rows(0)("Deduction10A").ToString) > 0 Then
            AddRow("• Deduction u/s 10A/10AA ", "", "", Val(dtTaxDetails.Rows(0)("Deduction10A").ToString), "", "", "", "")
        End If

        ' With exactly one deduction, no total row is printed because that row already shows the
        ' figure. With none, nothing is printed. With more, the row shows the gross sum in the
        ' third slot and the allowable deduction in the fourth.
        If dtDeduction.Rows.Count = 1 Then
        ElseIf dtDeduction.Rows.Count > 0 Then
            AddRow("", "", TotalGrossDedAmt, Val(frmTaxDetail.txtAllowableDeduction.Text), "", "", "", "")
        End If

        ' This writes the added rows to the report table using the same SELECT that loaded
        ' dtReport.
        Call UpdateDataSet(strReportTableSql, dtReport)

    End Sub

#End Region


End Class
