' Writes the Chapter VI A deductions section into a Syncfusion DocIO Word table for the assessee
' and assessment year held in intAssesseeNo and strAY. It reads the Deduction rows for that pair
' and writes rows for each one through AddRowWithData. For 80CCE, 80G and 80D it also queries the
' matching detail table and prints the individual items. It then adds a 10A/10AA row from
' dtTaxDetails and a closing total, taken partly from the tax detail form's allowable-deduction
' text box. It uses the shared StrSql buffer and the Connect helper, so it assumes those,
' dtTaxDetails and frmTaxDetail are ready before it is called.
Imports System.Data.OleDb
Imports System.Resources
Imports Syncfusion.DocIO.DLS
Imports Syncfusion.DocIO

Partial Public Class clsSTIncWord

    ''' <summary>
    ''' Appends rows to the passed table in place. Any runtime error jumps to the L5 handler, so the
    ''' section may end part-written.
    ''' </summary>
    Private Shared Sub STIncomeDeduction(ByRef ComputationTable As IWTable)
        On Error GoTo L5
        Dim dtDeduction As New DataTable, dtDedParticular As DataTable, dtDonationsParticular As DataTable
        Dim dblTotDeductions As Double, DblTot_InvestmentAmt As Double, dblTotDonation As Double
        Dim i As Integer, j As Integer, k As Integer, m As Short

        ' Sorting by the Deduction text fixes the order of the sections in the document. The order
        ' is by string, not by number.
        StrSql = "SELECT * FROM Deduction WHERE AssesseeNo='" & intAssesseeNo.ToString & "' AND AY='" & strAY.ToString & "' " & _
                "order by Deduction"
        dtDeduction = Connect.GetTable(StrSql)
        dblTotDeductions = 0

        If dtDeduction.Rows.Count > 0 Then
            ' Adds a blank spacer row above the section heading. This and the heading appear only
            ' when the assessee has at least one deduction.
            ComputationTable.AddRow(True, True)
            Call AddRowWithData(ComputationTable, "■   Deductions under CHAPTER VI A", "", "", "", True, False)
            For i = 0 To dtDeduction.Rows.Count - 1

                ' Matches on the full stored Deduction text. 80CCE and 80G accept either the long
                ' label or the bare code. 80GG and 80D need the exact long label. Any other value,
                ' including a short 80D code, falls to Case Else and gets only the one-line
                ' summary.
                Select Case dtDeduction.Rows(i).Item("Deduction").ToString
                    Case "80CCE - Investments and Deposits", "80CCE"
                        Call AddRowWithData(ComputationTable, "• Investments and Deposits u/s 80C", "", "", "", False, True)

                        StrSql = "SELECT * FROM Investment80CCE WHERE AssesseeNo='" & intAssesseeNo.ToString & "' " & _
                            " AND AY='" & strAY.ToString & "'"
                        dtDedParticular = Connect.GetTable(StrSql)

                        ' Lists every 80C investment with its description and extra info joined by
                        ' a space and trimmed, and its amount in the first value slot. Both
                        ' branches below build the same row.
                        For k = 0 To dtDedParticular.Rows.Count - 1

                            If dtDedParticular.Rows.Count > 1 And k = dtDedParticular.Rows.Count - 1 Then
                                Call AddRowWithData(ComputationTable, Trim(dtDedParticular.Rows(k).Item("InvestmentDesc") + " " + dtDedParticular.Rows(k).Item("InvestmentOthInfo").ToString), dtDedParticular.Rows(k).Item("InvestmentAmt").ToString, "", "", False, False)
                            Else
                                Call AddRowWithData(ComputationTable, Trim(dtDedParticular.Rows(k).Item("InvestmentDesc") + " " + dtDedParticular.Rows(k).Item("InvestmentOthInfo").ToString), dtDedParticular.Rows(k).Item("InvestmentAmt").ToString, "", "", False, False)
                            End If

                            ' Val reads the leading number and gives 0 for blank or non-numeric
                            ' text, so bad amounts add nothing rather than raising an error. For
                            ' example, 50000 and 100000 give a subtotal of 150000.
                            DblTot_InvestmentAmt = DblTot_InvestmentAmt + Val(dtDedParticular.Rows(k).Item("InvestmentAmt").ToString)
                        Next
                        ' The investment subtotal row is added only when there is more than one
                        ' investment. With a single item, its own row already shows the amount.
                        If dtDedParticular.Rows.Count > 1 Then
                            Call AddRowWithData(ComputationTable, "", DblTot_InvestmentAmt)
                        End If

                        ' When 80CCE is the only deduction, the aggregate takes the form's
                        ' allowable amount in the last value slot. Otherwise the row's
                        ' DeductibleAmt goes in the middle slot, next to the other deductions that
                        ' are summed at the end.
                        If dtDeduction.Rows.Count = 1 Then
                            Call AddRowWithData(ComputationTable, "• u/s 80CCE - Aggregate amount of deduction", "", "", Val(frmTaxDetail.txtAllowableDeduction.Text).ToString, True)
                        Else
                            If i = dtDeduction.Rows.Count - 1 Then
                                Call AddRowWithData(ComputationTable, "• u/s 80CCE - Aggregate amount of deduction", "", dtDeduction.Rows(i).Item("DeductibleAmt").ToString, "", True)
                            Else
                                Call AddRowWithData(ComputationTable, "• u/s 80CCE - Aggregate amount of deduction", "", dtDeduction.Rows(i).Item("DeductibleAmt").ToString, "", True)
                            End If
                        End If

                    Case "80G - Donations to Certain Funds, Charitable Institutions", "80G"
                        dtDonationsParticular = New DataTable
                        StrSql = "SELECT * FROM Donation where AssesseeNo='" & intAssesseeNo.ToString & "' " & _
                            " and AY='" & strAY.ToString & "'"
                        dtDonationsParticular = Connect.GetTable(StrSql)
                        ' DonationFor holds the label shown for each donation. It defaults to the
                        ' stored category text.
                        Dim DonationFor As String = ""

                        For j = 0 To dtDonationsParticular.Rows.Count - 1
                            DonationFor = dtDonationsParticular.Rows(j).Item("strDonation").ToString
                            ' For the two percentage categories the generic category text is
                            ' replaced by the row's DonationFor field, so the label names the
                            ' recipient rather than the rate.
                            If DonationFor = "Donations deductible 100% of Qualifying amount" Or
                                DonationFor = "Donations deductible 50% of Qualifying amount" Then
                                DonationFor = dtDonationsParticular.Rows(j).Item("DonationFor").ToString
                            End If
                            ' Each donation row shows the donated amount inside the label and the
                            ' deductible amount in the middle slot. Every branch here produces the
                            ' same row.
                            If dtDonationsParticular.Rows.Count = 1 Then
                                If i = dtDeduction.Rows.Count - 1 Then
                                    Call AddRowWithData(ComputationTable, "• u/s 80G - " & DonationFor & "(Donation Rs." & dtDonationsParticular.Rows(j).Item("DonationAmt").ToString & ")", "", dtDonationsParticular.Rows(j).Item("DonationDeductibleAmt").ToString, "", True)
                                Else
                                    Call AddRowWithData(ComputationTable, "• u/s 80G - " & DonationFor & "(Donation Rs." & dtDonationsParticular.Rows(j).Item("DonationAmt").ToString & ")", "", dtDonationsParticular.Rows(j).Item("DonationDeductibleAmt").ToString, "", True)
                                End If
                            Else
                                If (dtDonationsParticular.Rows.Count > 1) And (j = dtDonationsParticular.Rows.Count - 1) Then
                                    Call AddRowWithData(ComputationTable, "• u/s 80G - " & DonationFor & "(Donation Rs." & dtDonationsParticular.Rows(j).Item("DonationAmt").ToString & ")", "", dtDonationsParticular.Rows(j).Item("DonationDeductibleAmt").ToString, "", True)
                                Else
                                    Call AddRowWithData(ComputationTable, "• u/s 80G - " & DonationFor & "(Donation Rs." & dtDonationsParticular.Rows(j).Item("DonationAmt").ToString & ")", "", dtDonationsParticular.Rows(j).Item("DonationDeductibleAmt").ToString, "", True)

                                End If
                            End If
                            ' dblTotDonation gathers the deductible amounts. It is not used by the
                            ' rows written in this method.
                            dblTotDonation = dblTotDonation + Val(dtDonationsParticular.Rows(j).Item("DonationDeductibleAmt").ToString)

                        Next

                        ' With several donations, one summary row shows the 80G DeductibleAmt from
                        ' the Deduction row in the last slot, not the sum of the donation rows.
                        If dtDonationsParticular.Rows.Count > 1 Then
                            Call AddRowWithData(ComputationTable, "Deduction u/s 80G", "", "", dtDeduction.Rows(i).Item("DeductibleAmt").ToString)
                        End If

                    Case "80GG - Rent Paid for Residential Accomodtion"
                        ' Split on "-" keeps the code before the first hyphen. For example, "80GG
                        ' - Rent Paid for Residential Accomodtion" gives "80GG", which is then
                        ' followed by the strDeduction text.
                        Call AddRowWithData(ComputationTable, "• u/s " & dtDeduction.Rows(i).Item("Deduction").ToString.Split("-"c)(0).Trim & " - " & dtDeduction.Rows(i).Item("strDeduction").ToString, "", dtDeduction.Rows(i).Item("DeductibleAmt").ToString, "", True)

                        ' The extra-info line is printed only when DedOtherInfo is non-blank after
                        ' trimming.
                        If Trim(dtDeduction.Rows(i).Item("DedOtherInfo").ToString) <> "" Then
                            Call AddRowWithData(ComputationTable, dtDeduction.Rows(i).Item("DedOtherInfo").ToString, "", "", "")
                        End If


                    Case "80D - Mediclaim Insurance Premium"

                        Dim dtDeduction80D As DataTable

                        StrSql = "select * from Deduction80D where AssesseeNo='" & intAssesseeNo.ToString & "' " & _
                            " and AY='" & strAY.ToString & "'"
                        dtDeduction80D = Connect.GetTable(StrSql)

                        ' The 80D block runs only if the assessee has 80D rows. Without them, even
                        ' the 80D summary row below is skipped, although its DeductibleAmt is
                        ' still added to the total.
                        If dtDeduction80D.Rows.Count > 0 Then
                            ' The Show80DinSOI flag is read from the first 80D row only, and it
                            ' decides whether any detail lines are printed.
                            If dtDeduction80D.Rows(0).Item("Show80DinSOI").ToString = "True" Then
                                Call AddRowWithData(ComputationTable, "• Mediclaim Insurance Premium u/s 80D Details", "", "", "", False, True)

                                For m = 0 To dtDeduction80D.Rows.Count - 1
                                    ' Desc80D codes that match no Case print nothing.
                                    Select Case dtDeduction80D.Rows(m).Item("Desc80D")

                                        Case "SelfAndFamily"
                                            ' The senior-citizen question "NO" and the premium
                                            ' line are written only for a positive premium. The
                                            ' health-insurance and checkup sub-lines that follow
                                            ' are written whatever their amount.
                                            If Val(dtDeduction80D.Rows(m).Item("PremiumAmt").ToString) > 0 Then
                                                Call AddRowWithData(ComputationTable, " 1) If you are individual/HUF, whether you or any of your family member(excluding parents) is a senior citizen?", "NO", "", "", False, False, True)
                                                Call AddRowWithData(ComputationTable, "a) Self & Family Rs." + Trim(dtDeduction80D.Rows(m).Item("PremiumAmt").ToString), "", "", "", False)
                                            End If

                                        Case "SelfFamilyHI"
                                            Call AddRowWithData(ComputationTable, "ai) Self & Family-Health Insurance Rs." + Trim(dtDeduction80D.Rows(m).Item("PremiumAmt").ToString), "", "", "", False)

                                        Case "SelfFamilyPHC"
                                            Call AddRowWithData(ComputationTable, "aii) Self & Family-Preventive Health Checkup Rs." + Trim(dtDeduction80D.Rows(m).Item("PremiumAmt").ToString), "", "", "", False)

                                        ' Unlike the non-senior case, this question and premium
                                        ' pair is written even when the premium is zero.
                                        Case "SelfFamilySen"
                                            Call AddRowWithData(ComputationTable, " 1) If you are individual/HUF, whether you or any of your family member(excluding parents) is a senior citizen?", "YES", "", "", False, False, True)
                                            Call AddRowWithData(ComputationTable, " b) Self & Family Including Senior Citizen Rs." + Trim(dtDeduction80D.Rows(m).Item("PremiumAmt").ToString), "", "", "", False)

                                        Case "SelfFamilySenHI"
                                            Call AddRowWithData(ComputationTable, "bi) Self & Family Including Senior Citizen-Health Insurance Rs. " + Trim(dtDeduction80D.Rows(m).Item("PremiumAmt").ToString), "", "", "", False)

                                        Case "ii) SelfFamilySenPHC"
                                            Call AddRowWithData(ComputationTable, "bii) Self & Family Including Senior Citizen-Preventive Health Checkup Rs. " + Trim(dtDeduction80D.Rows(m).Item("PremiumAmt").ToString), "", "", "", False)

                                        Case "SelfFamilySenME"
                                            Call AddRowWithData(ComputationTable, "biii) Self & Family Including Senior Citizen-Medical Expenditure Rs." + Trim(dtDeduction80D.Rows(m).Item("PremiumAmt").ToString), "", "", "", False)


                                        Case "Perent"
                                            If Val(dtDeduction80D.Rows(m).Item("PremiumAmt").ToString) > 0 Then
                                                Call AddRowWithData(ComputationTable, "2) Whether any one of your parents is a senior citizen ?", "NO", "", "", False, False, True)
                                                Call AddRowWithData(ComputationTable, "a) Parents Rs." + Trim(dtDeduction80D.Rows(m).Item("PremiumAmt").ToString), "", "", "", False)
                                            End If

                                        Case "PerentHI"
                                            Call AddRowWithData(ComputationTable, "ai) Parents-Health Insurance Rs." + Trim(dtDeduction80D.Rows(m).Item("PremiumAmt").ToString), "", "", "", False)

                                        Case "PerentPHC"
                                            Call AddRowWithData(ComputationTable, "aii) Parents-Preventive Health Checkup Rs. " + Trim(dtDeduction80D.Rows(m).Item("PremiumAmt").ToString), "", "", "", False)


                                        Case "PerentSen"
                                            If Val(dtDeduction80D.Rows(m).Item("PremiumAmt").ToString) > 0 Then
                                                Call AddRowWithData(ComputationTable, "2) Whether any one of your parents is a senior citizen ?", "YES", "", "", False, False, True)
                                                Call AddRowWithData(ComputationTable, "b) Parents Including Senior Citizen Rs." + Trim(dtDeduction80D.Rows(m).Item("PremiumAmt").ToString), "", "", "", False)
                                            End If

                                        Case "PerentSenHI"
                                            Call AddRowWithData(ComputationTable, "bi) Parents Including Senior Citizen-Health Insurance Rs." + Trim(dtDeduction80D.Rows(m).Item("PremiumAmt").ToString), "", "", "", False)

                                        Case "PerentSenPHC"
                                            Call AddRowWithData(ComputationTable, "bii) Parents Including Senior Citizen-Preventive Health Checkup Rs. " + Trim(dtDeduction80D.Rows(m).Item("PremiumAmt").ToString), "", "", "", False)

                                        Case "PerentSenME"
                                            Call AddRowWithData(ComputationTable, "biii) Parents Including Senior Citizen-Medical Expenditure Rs." + Trim(dtDeduction80D.Rows(m).Item("PremiumAmt").ToString), "", "", "", False)

                                        ' These three generic categories use the row's own
                                        ' PremiumDesc as the label, and put the amount in the
                                        ' middle slot instead of inside the label.
                                        Case "Mediclaim Insurance Premium"
                                            Call AddRowWithData(ComputationTable, Trim(dtDeduction80D.Rows(m).Item("PremiumDesc").ToString), "", dtDeduction80D.Rows(m).Item("PremiumAmt").ToString, "", False)

                                        Case "Medical Expenditure"
                                            Call AddRowWithData(ComputationTable, Trim(dtDeduction80D.Rows(m).Item("PremiumDesc").ToString), "", dtDeduction80D.Rows(m).Item("PremiumAmt").ToString, "", False)

                                        Case "Preventive Health CheckUp"
                                            Call AddRowWithData(ComputationTable, Trim(dtDeduction80D.Rows(m).Item("PremiumDesc").ToString), "", dtDeduction80D.Rows(m).Item("PremiumAmt").ToString, "", False)
                                    End Select
                                Next
                            End If

                            ' Val(Rows.Count - 1) = 0 means 80D is the only deduction row. In
                            ' every branch the summary row carries the code, its text and
                            ' DeductibleAmt.
                            If Val(dtDeduction.Rows.Count - 1) = 0 Then
                                Call AddRowWithData(ComputationTable, "• u/s " & dtDeduction.Rows(i).Item("Deduction").ToString.Split("-"c)(0).Trim & " - " & dtDeduction.Rows(i).Item("strDeduction").ToString, "", dtDeduction.Rows(i).Item("DeductibleAmt").ToString, "", True)
                            Else
                                If i = dtDeduction.Rows.Count - 1 Then
                                    Call AddRowWithData(ComputationTable, "• u/s " & dtDeduction.Rows(i).Item("Deduction").ToString.Split("-"c)(0).Trim & " - " & dtDeduction.Rows(i).Item("strDeduction").ToString, "", dtDeduction.Rows(i).Item("DeductibleAmt").ToString, "", True)
                                Else
                                    Call AddRowWithData(ComputationTable, "• u/s " & dtDeduction.Rows(i).Item("Deduction").ToString.Split("-"c)(0).Trim & " - " & dtDeduction.Rows(i).Item("strDeduction").ToString, "", dtDeduction.Rows(i).Item("DeductibleAmt").ToString, "", True)
                                End If
                            End If
                        End If

                    Case Else
                        ' Any deduction without its own detail table gets a single line: the code
                        ' before the hyphen, strDeduction, and DeductibleAmt in the middle slot.
                        If Val(dtDeduction.Rows.Count - 1) = 0 Then
                            Call AddRowWithData(ComputationTable, "• u/s " & dtDeduction.Rows(i).Item("Deduction").ToString.Split("-"c)(0).Trim & " - " & dtDeduction.Rows(i).Item("strDeduction").ToString, "", dtDeduction.Rows(i).Item("DeductibleAmt").ToString, "", True)
                        Else
                            If i = dtDeduction.Rows.Count - 1 Then
                                Call AddRowWithData(ComputationTable, "• u/s " & dtDeduction.Rows(i).Item("Deduction").ToString.Split("-"c)(0).Trim & " - " & dtDeduction.Rows(i).Item("strDeduction").ToString, "", dtDeduction.Rows(i).Item("DeductibleAmt").ToString, "", True)
                            Else
                                Call AddRowWithData(ComputationTable, "• u/s " & dtDeduction.Rows(i).Item("Deduction").ToString.Split("-"c)(0).Trim & " - " & dtDeduction.Rows(i).Item("strDeduction").ToString, "", dtDeduction.Rows(i).Item("DeductibleAmt").ToString, "", True)
                            End If
                        End If
                End Select
                ' The running total takes DeductibleAmt from every Deduction row, including 80CCE,
                ' 80G and 80D, with blank or non-numeric values counted as 0. For example, 80C at
                ' 150000 plus 80D at 25000 gives 175000.
                dblTotDeductions = dblTotDeductions + Val(dtDeduction.Rows(i).Item("DeductibleAmt").ToString)
            Next
        End If

        ' Row 0 of dtTaxDetails must exist. The 10A/10AA amount is printed even when there are no
        ' Chapter VI A rows, and it is not added to dblTotDeductions.
        If Val(dtTaxDetails.Rows(0).Item("Deduction10A").ToString) > 0 Then
            Call AddRowWithData(ComputationTable, "• Deduction u/s 10A/10AA ", "", Val(dtTaxDetails.Rows(0).Item("Deduction10A").ToString), "", True)
        End If

        ' With exactly one deduction, the closing line shows only the form's allowable amount.
        ' With several, it shows the computed sum beside the form value. With none, no closing
        ' line is written. Val(...).ToString turns a blank text box into "0".
        If dtDeduction.Rows.Count = 1 Then
            Call AddRowWithData(ComputationTable, "Deduction claimed", "", "", Val(frmTaxDetail.txtAllowableDeduction.Text).ToString, True, Nothing, Nothing, Nothing, Nothing, Nothing, True, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, True)
        Else
            If dtDeduction.Rows.Count > 0 Then
                Call AddRowWithData(ComputationTable, "Total Deduction claimed", "", dblTotDeductions.ToString, Val(frmTaxDetail.txtAllowableDeduction.Text).ToString, True, Nothing, Nothing, Nothing, Nothing, Nothing, True, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, True)
            End If
        End If

' Normal exit point. The error handler also returns here after reporting.
L4:
        Exit Sub

' Logs the error under a fixed label, reports it, then resumes at L4 to leave the method. Rows
' added before the failure stay in the table, and the rest of the section is skipped.
L5:
        ClsError.LogError("clsSTIncome - STIncomeDeduction()")
        ClsError.ReportErrors()
        Resume L4

    End Sub
End Class
