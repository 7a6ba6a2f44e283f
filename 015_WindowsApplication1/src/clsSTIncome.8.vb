' Builds the deduction section and the AOP/BOI income lines of a statement-of-income report by
' reading assessee data tables and emitting display rows through AddRow. STIncomeDeduction deletes
' the report table's section 7 rows for the current intAssesseeNo and strAY and loads that empty
' section into dtReport. It then adds rows for each Deduction record, with extra detail for the
' 80C investment, 80G donation and 80D insurance types, and finally writes dtReport back with
' UpdateDataSet. ReportAddIncomeFromAOPBOI sets Sec to 3 and adds rows from one BookAccountDetails
' record, but it neither clears nor saves the report table itself. Both methods rely on shared
' fields (Sec, StrSql, strReportTable, dtReport, intAssesseeNo, strAY) that must be set before
' they are called.
Imports System.Data.OleDb
Imports System.Drawing.Text
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports System.Drawing.Imaging

Partial Public Class clsSTIncome
    ''' <summary>
    ''' Rows are produced in a fixed order: delete, reload, one block per deduction, the 10A/10AA
    ''' line, the grand total, then the save. Reordering these steps would change both the layout
    ''' and what gets stored.
    ''' </summary>
    Private Shared Sub STIncomeDeduction()
        Dim dt As New DataTable
        Dim dtDeduction80D As DataTable
        ' Sec is set to 7 before any AddRow call. The delete and select below filter on the same
        ' section number.
        Sec = 7
        ' Deleting first makes the method repeatable. A second run for the same assessee and AY
        ' replaces section 7 instead of adding a second copy of its rows.
        StrSql = "DELETE FROM " & strReportTable & " WHERE Sec = 7 AND AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "';"
        RunSql(StrSql)

        ' This select returns the now empty section. It gives dtReport the table's columns so the
        ' rows added below can be saved through the same query at the end.
        Dim ReportSql As String = "SELECT * FROM " & strReportTable & " WHERE Sec = 7 AND AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "';"
        dtReport.Clear()
        dtReport = GetTable(ReportSql)

        ' The rows are sorted by the Deduction text, so the "cnt = dt.Rows.Count - 1" tests below
        ' pick the alphabetically last deduction.
        StrSql = "SELECT * FROM Deduction WHERE AssesseeNo='" & intAssesseeNo.ToString & "' AND AY='" & strAY.ToString & "' order by Deduction"
        dt = GetTable(StrSql)
        Dim SumOfDeduction As Double = 0
        For cnt As Integer = 0 To dt.Rows.Count - 1
            Select Case dt.Rows(cnt)("Deduction").ToString
                ' Both the long label and the bare code select this branch.
                Case "80CCE - Investments and Deposits", "80CCE"
                    AddRow("• Investments and Deposits u/s 80C", , , , , , , )
                    StrSql = "SELECT * FROM Investment80CCE WHERE AssesseeNo='" & intAssesseeNo.ToString & "'  AND AY='" & strAY.ToString & "'"
                    Dim dtInvest As DataTable = GetTable(StrSql)
                    Dim SummOfInvest As Double
                    For Cnt2 As Integer = 0 To dtInvest.Rows.Count - 1
                        ' When there are several investments, only the last one gets Line, and
                        ' their subtotal follows in the same column. For example, 50000, 30000 and
                        ' 20000 give three rows, the third with Line, then a 100000 subtotal row.
                        ' A single investment gets neither Line nor a subtotal.
                        If dtInvest.Rows.Count > 1 And Cnt2 = dtInvest.Rows.Count - 1 Then
                            AddRow("    " & Trim(dtInvest.Rows(Cnt2)("InvestmentDesc") + " " + dtInvest.Rows(Cnt2)("InvestmentOthInfo").ToString), dtInvest.Rows(Cnt2)("InvestmentAmt"), , , Line, , , )
                        Else
                            AddRow("    " & Trim(dtInvest.Rows(Cnt2)("InvestmentDesc") + " " + dtInvest.Rows(Cnt2)("InvestmentOthInfo").ToString), dtInvest.Rows(Cnt2)("InvestmentAmt"), , , , , , )
                        End If
                        ' Val on the ToString of the amount turns a DBNull or blank value into 0
                        ' instead of failing.
                        SummOfInvest = SummOfInvest + Val(dtInvest.Rows(Cnt2)("InvestmentAmt").ToString)
                    Next
                    If dtInvest.Rows.Count > 1 Then
                        AddRow(, SummOfInvest, , , , , , )
                    End If
                    ' With only one Deduction row, the aggregate goes in the fourth argument and
                    ' is read from the txtAllowableDeduction text box rather than the table.
                    ' Otherwise DeductibleAmt goes in the third argument, with Line added only for
                    ' the last deduction.
                    If dt.Rows.Count = 1 Then
                        AddRow("• u/s 80CCE - Aggregate amount of deduction", , , Val(frmTaxDetail.txtAllowableDeduction.Text), , , Line, )
                    Else
                        If cnt = dt.Rows.Count - 1 Then
                            AddRow("• u/s 80CCE - Aggregate amount of deduction", , dt.Rows(cnt)("DeductibleAmt").ToString, , , Line, , )
                        Else
                            AddRow("• u/s 80CCE - Aggregate amount of deduction", , dt.Rows(cnt)("DeductibleAmt"), , , , , )
                        End If
                    End If
                Case "80G - Donations to Certain Funds, Charitable Institutions", "80G"
                    Dim dtDonation As New DataTable
                    StrSql = "SELECT * FROM Donation where AssesseeNo='" & intAssesseeNo.ToString & "'  and AY='" & strAY.ToString & "'"
                    dtDonation = GetTable(StrSql)
                    Dim Donator As String = ""
                    Dim SumOfDonation As Double
                    For CntDonation As Integer = 0 To dtDonation.Rows.Count - 1
                        Donator = dtDonation.Rows(CntDonation)("strDonation").ToString
                        ' For the two percentage categories, the printed label is the DonationFor
                        ' text instead of the category name.
                        If Donator = "Donations deductible 100% of Qualifying amount" Or Donator = "Donations deductible 50% of Qualifying amount" Then
                            Donator = dtDonation.Rows(CntDonation)("DonationFor").ToString
                        End If
                        If dtDonation.Rows.Count = 1 Then
                            If cnt = dt.Rows.Count - 1 Then
                                AddRow("• u/s 80G - " & Donator & "(Donation Rs." & dtDonation.Rows(CntDonation)("DonationAmt").ToString & ")", , dtDonation.Rows(CntDonation)("DonationDeductibleAmt"), , , 1, , )
                            Else
                                AddRow("• u/s 80G - " & Donator & "(Donation Rs." & dtDonation.Rows(CntDonation)("DonationAmt").ToString & ")", , dtDonation.Rows(CntDonation)("DonationDeductibleAmt"), , , , , )
                            End If
                        Else
                            ' The row count is already known to be above one in this branch, so
                            ' this condition only marks the last donation for Line.
                            If dtDonation.Rows.Count > 1 And CntDonation = dtDonation.Rows.Count - 1 Then
                                AddRow("• u/s 80G - " & Donator & "(Donation Rs." & dtDonation.Rows(CntDonation)("DonationAmt").ToString & ")", dtDonation.Rows(CntDonation)("DonationDeductibleAmt"), , , Line, , , )
                            Else
                                AddRow("• u/s 80G - " & Donator & "(Donation Rs." & dtDonation.Rows(CntDonation)("DonationAmt").ToString & ")", dtDonation.Rows(CntDonation)("DonationDeductibleAmt"), , , , , , )
                            End If
                        End If
                        SumOfDonation = SumOfDonation + Val(dtDonation.Rows(CntDonation)("DonationDeductibleAmt").ToString)
                    Next
                    If dtDonation.Rows.Count > 1 Then
                        ' The total printed here is the Deduction record's DeductibleAmt, not the
                        ' sum of the donation rows above it.
                        AddRow(, , dt.Rows(cnt)("DeductibleAmt").ToString, , , Line, , )
                    End If
                Case "80GG - Rent Paid for Residential Accomodtion"
                    ' Split("-")(0).Trim keeps the section code, so "80GG - Rent Paid for
                    ' Residential Accomodtion" prints as "• u/s 80GG - " followed by strDeduction.
                    ' This row always carries Line, whatever its position in the list.
                    AddRow("• u/s " & dt.Rows(cnt)("Deduction").ToString.Split("-")(0).Trim & " - " & dt.Rows(cnt)("strDeduction").ToString, , dt.Rows(cnt)("DeductibleAmt"), , , Line, , )
                    ' The free-text note is printed on its own row only when it is non-blank after
                    ' trimming.
                    If Trim(dt.Rows(cnt)("DedOtherInfo").ToString) <> "" Then
                        AddRow(dt.Rows(cnt)("DedOtherInfo").ToString, , , , , , , )
                    End If
                Case "80D - Mediclaim Insurance Premium"
                    StrSql = "select * from Deduction80D where AssesseeNo='" & intAssesseeNo.ToString & "'  and AY='" & strAY.ToString & "'"
                    dtDeduction80D = GetTable(StrSql)
                    If dtDeduction80D.Rows.Count > 0 Then
                        ' Only the first 80D row's Show80DinSOI value, compared as the text
                        ' "True", decides whether the detail lines appear. The summary row below
                        ' is printed either way.
                        If dtDeduction80D.Rows(0)("Show80DinSOI").ToString = "True" Then
                            AddRow("• Mediclaim Insurance Premium u/s 80D Details", , , , , , , )
                            For Cnt80D As Int16 = 0 To dtDeduction80D.Rows.Count - 1 Step 1
                                ' The base rows (SelfAndFamily, Perent, PerentSen) print their
                                ' senior-citizen question and amount only for a positive premium,
                                ' and SelfFamilySen prints them unconditionally. The sub-item rows
                                ' always print. Any Desc80D value not listed produces no row.
                                Select Case dtDeduction80D.Rows(Cnt80D)("Desc80D")
                                    Case "SelfAndFamily"
                                        If Val(dtDeduction80D.Rows(Cnt80D)("PremiumAmt").ToString) > 0 Then
                                            AddRow(" 1) If you are individual/HUF, whether you or any of your family member(excluding parents) is a senior citizen?- " & "No  " & "", , , , , , , )
                                            AddRow("a) Self & Family Rs." & Trim(dtDeduction80D.Rows(Cnt80D)("PremiumAmt").ToString) & "", , , , , , , )
                                        End If
                                    Case "SelfFamilyHI"
                                        AddRow("ai) Self & Family-Health Insurance Rs." & Trim(dtDeduction80D.Rows(Cnt80D)("PremiumAmt").ToString) & "", , , , , , , )
                                    Case "SelfFamilyPHC"
                                        AddRow("aii) Self & Family-Preventive Health Checkup Rs." & Trim(dtDeduction80D.Rows(Cnt80D)("PremiumAmt").ToString), , , , , , , )
                                    Case "SelfFamilySen"
                                        AddRow(" 1) If you are individual/HUF, whether you or any of your family member(excluding parents) is a senior citizen?- " & "Yes  " & "", , , , , , , )
                                        AddRow(" b) Self & Family Including Senior Citizen Rs." & Trim(dtDeduction80D.Rows(Cnt80D)("PremiumAmt").ToString) & "", , , , , , , )
                                    Case "SelfFamilySenHI"
                                        AddRow("bi) Self & Family Including Senior Citizen-Health Insurance Rs. " & Trim(dtDeduction80D.Rows(Cnt80D)("PremiumAmt").ToString), , , , , , , )
                                    Case "ii) SelfFamilySenPHC"
                                        AddRow("bii) Self & Family Including Senior Citizen-Preventive Health Checkup Rs. " & Trim(dtDeduction80D.Rows(Cnt80D)("PremiumAmt").ToString), , , , , , , )
                                    Case "SelfFamilySenME"
                                        AddRow("biii) Self & Family Including Senior Citizen-Medical Expenditure Rs." & Trim(dtDeduction80D.Rows(Cnt80D)("PremiumAmt").ToString) & "", , , , , , , )
                                    Case "Perent"
                                        If Val(dtDeduction80D.Rows(Cnt80D)("PremiumAmt").ToString) > 0 Then
                                            AddRow("2) Whether any one of your parents is a senior citizen- " & "No  " & "", , , , , , , )
                                            AddRow("a) Parents Rs." & Trim(dtDeduction80D.Rows(Cnt80D)("PremiumAmt").ToString) & "", , , , , , , )
                                        End If
                                    Case "PerentHI"
                                        AddRow("ai) Parents-Health Insurance Rs." & Trim(dtDeduction80D.Rows(Cnt80D)("PremiumAmt").ToString), , , , , , , )
                                    Case "PerentPHC"
                                        AddRow("aii) Parents-Preventive Health Checkup Rs. " & Trim(dtDeduction80D.Rows(Cnt80D)("PremiumAmt").ToString), , , , , , , )
                                    Case "PerentSen"
                                        If Val(dtDeduction80D.Rows(Cnt80D)("PremiumAmt").ToString) > 0 Then
                                            AddRow("2) Whether any one of your parents is a senior citizen- " & "Yes  " & "", , , , , , , )
                                            AddRow("b) Parents Including Senior Citizen Rs." & Trim(dtDeduction80D.Rows(Cnt80D)("PremiumAmt").ToString) & "", , , , , , , )
                                        End If
                                    Case "PerentSenHI"
                                        AddRow("bi) Parents Including Senior Citizen-Health Insurance Rs." & Trim(dtDeduction80D.Rows(Cnt80D)("PremiumAmt").ToString) & "", , , , , , , )
                                    Case "PerentSenPHC"
                                        AddRow("bii) Parents Including Senior Citizen-Preventive Health Checkup Rs. " & Trim(dtDeduction80D.Rows(Cnt80D)("PremiumAmt").ToString), , , , , , , )
                                    Case "PerentSenME"
                                        AddRow("biii) Parents Including Senior Citizen-Medical Expenditure Rs." & Trim(dtDeduction80D.Rows(Cnt80D)("PremiumAmt").ToString) & "", , , , , , , )
                                    Case "Mediclaim Insurance Premium"
                                        AddRow("  " & Trim(dtDeduction80D.Rows(Cnt80D)("PremiumDesc").ToString + " " + dtDeduction80D.Rows(Cnt80D)("PremiumAmt").ToString), , , , , , , )
                                    Case "Medical Expenditure"
                                        AddRow("  " & Trim(dtDeduction80D.Rows(Cnt80D)("PremiumDesc").ToString + " " + dtDeduction80D.Rows(Cnt80D)("PremiumAmt").ToString), , , , , , , )
                                    Case "Preventive Health CheckUp"
                                        AddRow("  " & Trim(dtDeduction80D.Rows(Cnt80D)("PremiumDesc").ToString + " " + dtDeduction80D.Rows(Cnt80D)("PremiumAmt").ToString), , , , , , , )
                                End Select
                            Next
                        End If

                        ' Val(dt.Rows.Count - 1) = 0 holds only when exactly one Deduction row
                        ' exists. The three-way layout then matches the Case Else branch.
                        If Val(dt.Rows.Count - 1) = 0 Then
                            AddRow("• u/s " & dt.Rows(cnt)("Deduction").ToString.Split("-")(0).Trim & " - " & dt.Rows(cnt)("strDeduction").ToString, , , dt.Rows(cnt)("DeductibleAmt"), , , Line, )
                        Else
                            If cnt = dt.Rows.Count - 1 Then
                                AddRow("• u/s " & dt.Rows(cnt)("Deduction").ToString.Split("-")(0).Trim & " - " & dt.Rows(cnt)("strDeduction").ToString, , dt.Rows(cnt)("DeductibleAmt"), , , Line, , )
                            Else
                                AddRow("• u/s " & dt.Rows(cnt)("Deduction").ToString.Split("-")(0).Trim & " - " & dt.Rows(cnt)("strDeduction").ToString, , dt.Rows(cnt)("DeductibleAmt"), , , , , )
                            End If
                        End If
                    End If

                ' Layout rule: a lone deduction puts its amount in the fourth argument with Line
                ' in the seventh. The last of several uses the third argument with Line in the
                ' sixth, and the others use the third argument without Line. For example, with
                ' 80C, 80D and 80E rows, only 80E gets the sixth-argument Line.
                Case Else
                    If Val(dt.Rows.Count - 1) = 0 Then
                        AddRow("• u/s " & dt.Rows(cnt)("Deduction").ToString.Split("-")(0).Trim & " - " & dt.Rows(cnt)("strDeduction").ToString, , , dt.Rows(cnt)("DeductibleAmt"), , , Line, )
                    Else
                        If cnt = dt.Rows.Count - 1 Then
                            AddRow("• u/s " & dt.Rows(cnt)("Deduction").ToString.Split("-")(0).Trim & " - " & dt.Rows(cnt)("strDeduction").ToString, , dt.Rows(cnt)("DeductibleAmt"), , , Line, , )
                        Else
                            AddRow("• u/s " & dt.Rows(cnt)("Deduction").ToString.Split("-")(0).Trim & " - " & dt.Rows(cnt)("strDeduction").ToString, , dt.Rows(cnt)("DeductibleAmt"), , , , , )
                        End If
                    End If
            End Select
            ' The running total counts every Deduction row, including any case that printed
            ' nothing. Val makes blank amounts count as 0.
            SumOfDeduction = SumOfDeduction + Val(dt.Rows(cnt)("DeductibleAmt").ToString)
        Next
        ' The 10A/10AA line is read from the first row of dtTaxDetails, so that table must already
        ' hold at least one row. It is printed in the fourth argument only when the amount is
        ' positive.
        If Val(dtTaxDetails.Rows(0)("Deduction10A").ToString) > 0 Then
            AddRow("• Deduction u/s 10A/10AA ", , , Val(dtTaxDetails.Rows(0)("Deduction10A").ToString), , , , )
        End If
        ' With one deduction, its amount was already placed in the total column, so no total row
        ' is added. With several, the summed DeductibleAmt goes in the third argument and the
        ' form's allowable deduction in the fourth. With none, nothing is added.
        If dt.Rows.Count = 1 Then

        ElseIf dt.Rows.Count > 0 Then
            AddRow(, , SumOfDeduction, Val(frmTaxDetail.txtAllowableDeduction.Text), , , , )
        End If

        ' Saving through ReportSql writes the rows added to dtReport back into the report table's
        ' section 7.
        UpdateDataSet(ReportSql, dtReport)
    End Sub
    ''' <summary>
    ''' Adds the remuneration, interest, commission, profit-share and total lines for one business.
    ''' BussSrNo is placed in the SQL without quotes, so it must hold numeric text.
    ''' </summary>
    Private Shared Sub ReportAddIncomeFromAOPBOI(ByVal BussSrNo As String)
        Sec = 3
        StrSql = "SELECT * FROM BookAccountDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND BussSrNo = " & BussSrNo.ToString
        Dim RowDetailsAOP As DataTable = GetTable(StrSql)
        ' Only the first matching BookAccountDetails row is used. No rows means no output.
        If RowDetailsAOP.Rows.Count > 0 Then
            With RowDetailsAOP.Rows(0)
                ' Each component row is printed only when its amount is non-zero. The
                ' IIf(IsDBNull(...)) checks treat a missing amount as 0 and a missing flag as
                ' False.
                If .Item("AOPSalary") <> 0 Then
                    If IIf(IsDBNull(.Item("AOPSalary")), 0, .Item("AOPSalary")) = 0 And IIf(IsDBNull(.Item("AOPCommission")), 0, .Item("AOPCommission")) = 0 And IIf(IsDBNull(.Item("AOPProfitSharFlag")), False, .Item("AOPProfitSharFlag")) = False Then
                        AddRow("   Remuneration", , .Item("AOPSalary"), , , Line, "", "")
                    Else
                        AddRow("   Remuneration", , .Item("AOPSalary"), , , Line, "", "")
                    End If
                End If
                If .Item("AOPInterest") <> 0 Then
                    ' Interest carries Line only when no commission row and no profit-share row
                    ' follow it, so the Line lands under the last component before the total.
                    If IIf(IsDBNull(.Item("AOPCommission")), 0, .Item("AOPCommission")) = 0 And IIf(IsDBNull(.Item("AOPProfitSharFlag")), False, .Item("AOPProfitSharFlag")) = False Then
                        AddRow("   Interest", , .Item("AOPInterest"), , , Line, "", "")
                    Else
                        AddRow("   Interest", , .Item("AOPInterest"), , , , "", "")
                    End If
                End If
                If .Item("AOPCommission") <> 0 Then
                    ' Commission carries Line unless the profit-share row follows it.
                    If IIf(IsDBNull(.Item("AOPProfitSharFlag")), False, .Item("AOPProfitSharFlag")) = False Then
                        AddRow("   Commission", , .Item("AOPCommission"), , , Line, "", "")
                    Else
                        AddRow("   Commission", , .Item("AOPCommission"), , , , "", "")
                    End If
                End If
                ' When the profit-share flag is set, the share is listed with Line and the total
                ' goes in the third argument. Otherwise the total moves to the fourth argument,
                ' and a note states the profit-share amount as exempt. For example, an
                ' AOPProfitShare of 12000 with the flag off prints "**Profit Share from AOP/BOI
                ' Rs.12000 exempt".
                If IIf(IsDBNull(.Item("AOPProfitSharFlag")), False, .Item("AOPProfitSharFlag")) Then
                    AddRow("   Profit Share", , .Item("AOPProfitShare"), , , Line, "", "")
                    AddRow("   Income from AOP / BOI", , .Item("AOPTotalIncome"), , , , "", "")
                Else
                    AddRow("   Income from AOP / BOI", , , .Item("AOPTotalIncome"), , , "", "")
                    AddRow("   **Profit Share from AOP/BOI Rs." & .Item("AOPProfitShare").ToString & " exempt", , , , , , , )
                End If
            End With
        End If
    End Sub
End Class
