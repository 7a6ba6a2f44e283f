' Writes report rows for one assessee and assessment year: a deductions section (Sec 7), built by
' two near-identical routines, and an AOP/BOI income block (Sec 3). Each deduction routine deletes
' the existing Sec 7 rows and reloads dtReport through the same query it later hands to
' UpdateDataSet. It then walks the Deduction table in Deduction order, emitting rows via AddRow,
' and ends with an optional 10A/10AA row and a total row. The routines share module-level state
' (Sec, StrSql, intAssesseeNo, strAY, dtReport, dtTaxDetails, frmTaxDetail), and any runtime error
' is logged before the routine exits.
Imports System.Data.OleDb

Partial Public Class clsSTIncome

    ''' <summary>
    ''' Differs from STIncomeDeduction in reading dedGrossAmt instead of DeductibleAmt for both the
    ''' running total and the printed amounts, and in giving 80CCD(2) its own case.
    ''' </summary>
    Private Shared Sub STDeductionNewRegime()
        'This Sub used only for ST part of ITR 1 and ITR 4
        On Error GoTo Err_Handler
        Dim STDt As New DataTable
        ' Sum of dedGrossAmt over every Deduction row; printed in the closing total row only when
        ' there are two or more rows.
        Dim DedTotal As Double
        Dim DonTotal As Double

        ' Matches the Sec = 7 filter used by the DELETE and SELECT below, so the section number
        ' and the cleared rows stay in step.
        Sec = 7

        'delete from report table
        StrSql = "DELETE FROM " & strReportTable & " WHERE Sec = 7 AND AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & Replace(strAY, "'", "''") & "';"
        ' Removing old rows first lets the section be regenerated without duplicates; because this
        ' runs before the reload, an error later on leaves the section empty, since UpdateDataSet
        ' is then skipped.
        RunSql(StrSql)
        'get report table
        Dim strSQLRep As String = "SELECT * FROM " & strReportTable & " WHERE Sec = 7 AND AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & Replace(strAY, "'", "''") & "';" 'for update in recordset 
        dtReport.Clear()
        ' strSQLRep must stay the exact query passed to UpdateDataSet at the end, so the
        ' write-back targets the same rows.
        dtReport = GetTable(strSQLRep)  'for update in recordset     

        StrSql = "SELECT * FROM Deduction WHERE AssesseeNo='" & intAssesseeNo.ToString & "' AND AY='" & Replace(strAY.ToString, "'", "''") & "' order by Deduction"
        STDt = GetTable(StrSql)

        DedTotal = 0
        ' For an empty Deduction table the loop does nothing and the closing total row is also
        ' skipped; only the 10A/10AA row can still appear.
        For i = 0 To STDt.Rows.Count - 1

            ' Val of ToString turns DBNull into "" and then 0, so a missing amount adds nothing.
            DedTotal = DedTotal + Val(STDt.Rows(i).Item("dedGrossAmt").ToString)
            Select Case STDt.Rows(i).Item("Deduction").ToString
                ' Both the long label and the bare code select this case, so either spelling
                ' stored in Deduction prints the investment breakdown.
                Case "80CCE - Investments and Deposits", "80CCE"
                    AddRow("• Investments and Deposits u/s 80C")

                    Dim dtInv80CCE As New DataTable, Inv80CCETotal As Double
                    StrSql = "SELECT * FROM Investment80CCE WHERE AssesseeNo='" & intAssesseeNo.ToString & "'  AND AY='" & Replace(strAY.ToString, "'", "''") & "'"
                    dtInv80CCE = GetTable(StrSql)
                    For j = 0 To dtInv80CCE.Rows.Count - 1
                        ' With several investments the last one gets the Line argument and is
                        ' followed by a subtotal; e.g. 50000, 40000 and 10000 print three rows,
                        ' the third with Line, then a subtotal of 100000 in the second argument
                        ' position.
                        If dtInv80CCE.Rows.Count > 1 And j = dtInv80CCE.Rows.Count - 1 Then
                            AddRow("    " & Trim(dtInv80CCE.Rows(j).Item("InvestmentDesc") + " " + dtInv80CCE.Rows(j).Item("InvestmentOthInfo").ToString), dtInv80CCE.Rows(j).Item("InvestmentAmt"), , , Line)
                        Else
                            AddRow("    " & Trim(dtInv80CCE.Rows(j).Item("InvestmentDesc") + " " + dtInv80CCE.Rows(j).Item("InvestmentOthInfo").ToString), dtInv80CCE.Rows(j).Item("InvestmentAmt"))
                        End If
                        Inv80CCETotal = Inv80CCETotal + Val(dtInv80CCE.Rows(j).Item("InvestmentAmt").ToString)
                    Next
                    If dtInv80CCE.Rows.Count > 1 Then
                        AddRow(, Inv80CCETotal)
                    End If

                    ' When 80CCE is the only deduction, the closing total row is skipped, so this
                    ' row carries the allowable deduction from the tax-detail form in the fourth
                    ' argument position instead of dedGrossAmt.
                    If STDt.Rows.Count = 1 Then
                        AddRow("• u/s 80CCE - Aggregate amount of deduction", , , Val(frmTaxDetail.txtAllowableDeduction.Text), , , Line)
                    Else
                        ' As with every case, the Line argument is passed only on the last
                        ' Deduction row, i.e. the last deduction in sort order.
                        If i = STDt.Rows.Count - 1 Then
                            AddRow("• u/s 80CCE - Aggregate amount of deduction", , STDt.Rows(i).Item("dedGrossAmt").ToString, , , Line)
                        Else
                            AddRow("• u/s 80CCE - Aggregate amount of deduction", , STDt.Rows(i).Item("dedGrossAmt"))
                        End If
                    End If

                Case "80G - Donations to Certain Funds, Charitable Institutions", "80G"
                    Dim dtDon As New DataTable, strTitle As String
                    StrSql = "SELECT * FROM Donation where AssesseeNo='" & intAssesseeNo.ToString & "'  and AY='" & Replace(strAY.ToString, "'", "''") & "'"
                    dtDon = GetTable(StrSql)
                    strTitle = ""

                    ' strTitle is taken from strDonation, except that the two generic "deductible
                    ' 100%/50%" labels are replaced by DonationFor, which names the recipient.
                    For j = 0 To dtDon.Rows.Count - 1
                        strTitle = dtDon.Rows(j).Item("strDonation").ToString
                        If strTitle = "Donations deductible 100% of Qualifying amount" Or strTitle = "Donations deductible 50% of Qualifying amount" Then
                            strTitle = dtDon.Rows(j).Item("DonationFor").ToString
                        End If
                        ' A single donation puts its deductible amount in the third argument
                        ' position; when this is the last deduction, the sixth argument is the
                        ' literal 1 rather than Line.
                        If dtDon.Rows.Count = 1 Then
                            If i = STDt.Rows.Count - 1 Then
                                AddRow("• u/s 80G - " & strTitle & "(Donation Rs." & dtDon.Rows(j).Item("DonationAmt").ToString & ")", , dtDon.Rows(j).Item("DonationDeductibleAmt"), , , 1)
                            Else
                                AddRow("• u/s 80G - " & strTitle & "(Donation Rs." & dtDon.Rows(j).Item("DonationAmt").ToString & ")", , dtDon.Rows(j).Item("DonationDeductibleAmt"))
                            End If
                        Else
                            ' With several donations each deductible amount goes in the second
                            ' argument position, the last with Line, and a row with the
                            ' deduction's own gross amount follows below.
                            If dtDon.Rows.Count > 1 And j = dtDon.Rows.Count - 1 Then
                                AddRow("• u/s 80G - " & strTitle & "(Donation Rs." & dtDon.Rows(j).Item("DonationAmt").ToString & ")", dtDon.Rows(j).Item("DonationDeductibleAmt"), , , Line)
                            Else
                                AddRow("• u/s 80G - " & strTitle & "(Donation Rs." & dtDon.Rows(j).Item("DonationAmt").ToString & ")", dtDon.Rows(j).Item("DonationDeductibleAmt"))
                            End If
                        End If
                        DonTotal = DonTotal + Val(dtDon.Rows(j).Item("DonationDeductibleAmt").ToString)
                    Next
                    If dtDon.Rows.Count > 1 Then
                        AddRow(, , STDt.Rows(i).Item("dedGrossAmt").ToString, , , Line)
                    End If

                Case "80GG - Rent Paid for Residential Accomodtion"
                    ' Split("-")(0) keeps only the section code, e.g. "80GG - Rent Paid..." yields
                    ' "80GG", and the strDeduction text follows it.
                    AddRow("• u/s " & STDt.Rows(i).Item("Deduction").ToString.Split("-")(0).Trim & " - " & STDt.Rows(i).Item("strDeduction").ToString, , STDt.Rows(i).Item("dedGrossAmt"), , , Line)
                    ' The other-info text is printed on its own row only when it is not blank
                    ' after trimming.
                    If Trim(STDt.Rows(i).Item("DedOtherInfo").ToString) <> "" Then
                        AddRow(STDt.Rows(i).Item("DedOtherInfo").ToString)
                    End If

                Case "80CCD(2) - Employer Contribution to New Pension Scheme"
                    ' Prints DeductibleAmt in the fourth argument position with no Line, unlike
                    ' the other cases, which print dedGrossAmt.
                    AddRow("• u/s " & STDt.Rows(i).Item("Deduction").ToString.Split("-")(0).Trim & " - " & STDt.Rows(i).Item("strDeduction").ToString, , , STDt.Rows(i).Item("DeductibleAmt"))

                Case Else
                    ' True exactly when Deduction has one row; that row always gets Line, because
                    ' no total row follows.
                    If Val(STDt.Rows.Count - 1) = 0 Then
                        AddRow("• u/s " & STDt.Rows(i).Item("Deduction").ToString.Split("-")(0).Trim & " - " & STDt.Rows(i).Item("strDeduction").ToString, , STDt.Rows(i).Item("dedGrossAmt"), , , Line)
                    Else
                        If i = STDt.Rows.Count - 1 Then
                            AddRow("• u/s " & STDt.Rows(i).Item("Deduction").ToString.Split("-")(0).Trim & " - " & STDt.Rows(i).Item("strDeduction").ToString, , STDt.Rows(i).Item("dedGrossAmt"), , , Line)
                        Else
                            AddRow("• u/s " & STDt.Rows(i).Item("Deduction").ToString.Split("-")(0).Trim & " - " & STDt.Rows(i).Item("strDeduction").ToString, , STDt.Rows(i).Item("dedGrossAmt"))
                        End If
                    End If
            End Select
        Next

        ' dtTaxDetails must already hold at least one row; otherwise the error handler ends the
        ' routine before UpdateDataSet runs.
        If Val(dtTaxDetails.Rows(0).Item("Deduction10A").ToString) > 0 Then
            AddRow("• Deduction u/s 10A/10AA ", , , Val(dtTaxDetails.Rows(0).Item("Deduction10A").ToString))
        End If
        ' The empty branch is deliberate: with exactly one deduction, that row's own amount
        ' already stands as the total.
        If STDt.Rows.Count = 1 Then
        Else
            If STDt.Rows.Count > 0 Then
                ' DedTotal goes in the third argument position and the allowable deduction from
                ' the form in the fourth; Val returns 0 for non-numeric text.
                AddRow(, , DedTotal, Val(frmTaxDetail.txtAllowableDeduction.Text))
            End If
        End If
        UpdateDataSet(strSQLRep, dtReport)

Exit_Sub:
        Exit Sub
Err_Handler:
        Dim strErr As String = "clsSTIncome - STIncomeDeduction()"
        LogError(strErr)
        ReportErrors()
        ' Resume Exit_Sub clears the error state and leaves without saving the report table.
        Resume Exit_Sub
    End Sub
    ''' <summary>
    ''' Sums and prints DeductibleAmt throughout; an 80CCD(2) row falls into Case Else here, whereas
    ''' STDeductionNewRegime gives it its own case.
    ''' </summary>
    Private Shared Sub STIncomeDeduction()
        On Error GoTo Err_Handler
        Dim STDt As New DataTable
        Dim DedTotal As Double
        Dim DonTotal As Double

        Sec = 7

        'delete from report table
        StrSql = "DELETE FROM " & strReportTable & " WHERE Sec = 7 AND AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & Replace(strAY, "'", "''") & "';"
        RunSql(StrSql)
        'get report table
        Dim strSQLRep As String = "SELECT * FROM " & strReportTable & " WHERE Sec = 7 AND AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & Replace(strAY, "'", "''") & "';" 'for update in recordset 
        dtReport.Clear()
        dtReport = GetTable(strSQLRep)  'for update in recordset        

        StrSql = "SELECT * FROM Deduction WHERE AssesseeNo='" & intAssesseeNo.ToString & "' AND AY='" & Replace(strAY.ToString, "'", "''") & "' order by Deduction"
        STDt = GetTable(StrSql)

        DedTotal = 0
        For i = 0 To STDt.Rows.Count - 1

            ' Unlike the new-regime routine, the running total uses DeductibleAmt, so the closing
            ' row compares allowed amounts with the form's allowable deduction.
            DedTotal = DedTotal + Val(STDt.Rows(i).Item("DeductibleAmt").ToString)
            Select Case STDt.Rows(i).Item("Deduction").ToString
                Case "80CCE - Investments and Deposits", "80CCE"
                    AddRow("• Investments and Deposits u/s 80C")

                    Dim dtInv80CCE As New DataTable, Inv80CCETotal As Double
                    StrSql = "SELECT * FROM Investment80CCE WHERE AssesseeNo='" & intAssesseeNo.ToString & "'  AND AY='" & Replace(strAY.ToString, "'", "''") & "'"
                    dtInv80CCE = GetTable(StrSql)
                    For j = 0 To dtInv80CCE.Rows.Count - 1
                        If dtInv80CCE.Rows.Count > 1 And j = dtInv80CCE.Rows.Count - 1 Then
                            AddRow("    " & Trim(dtInv80CCE.Rows(j).Item("InvestmentDesc") + " " + dtInv80CCE.Rows(j).Item("InvestmentOthInfo").ToString), dtInv80CCE.Rows(j).Item("InvestmentAmt"), , , Line)
                        Else
                            AddRow("    " & Trim(dtInv80CCE.Rows(j).Item("InvestmentDesc") + " " + dtInv80CCE.Rows(j).Item("InvestmentOthInfo").ToString), dtInv80CCE.Rows(j).Item("InvestmentAmt"))
                        End If
                        Inv80CCETotal = Inv80CCETotal + Val(dtInv80CCE.Rows(j).Item("InvestmentAmt").ToString)
                    Next
                    If dtInv80CCE.Rows.Count > 1 Then
                        AddRow(, Inv80CCETotal)
                    End If

                    If STDt.Rows.Count = 1 Then
                        ' With 80CCE as the sole deduction, the form's allowable deduction
                        ' replaces the row's own amount, because no total row is printed
                        ' afterwards.
                        AddRow("• u/s 80CCE - Aggregate amount of deduction", , , Val(frmTaxDetail.txtAllowableDeduction.Text), , , Line)
                    Else
                        If i = STDt.Rows.Count - 1 Then
                            AddRow("• u/s 80CCE - Aggregate amount of deduction", , STDt.Rows(i).Item("DeductibleAmt").ToString, , , Line)
                        Else
                            AddRow("• u/s 80CCE - Aggregate amount of deduction", , STDt.Rows(i).Item("DeductibleAmt"))
                        End If
                    End If

                Case "80G - Donations to Certain Funds, Charitable Institutions", "80G"
                    Dim dtDon As New DataTable, strTitle As String
                    StrSql = "SELECT * FROM Donation where AssesseeNo='" & intAssesseeNo.ToString & "'  and AY='" & Replace(strAY.ToString, "'", "''") & "'"
                    dtDon = GetTable(StrSql)
                    strTitle = ""

                    For j = 0 To dtDon.Rows.Count - 1
                        strTitle = dtDon.Rows(j).Item("strDonation").ToString
                        If strTitle = "Donations deductible 100% of Qualifying amount" Or strTitle = "Donations deductible 50% of Qualifying amount" Then
                            strTitle = dtDon.Rows(j).Item("DonationFor").ToString
                        End If
                        ' One donation prints its deductible amount in the third argument
                        ' position; several print it in the second, followed by a row with the
                        ' deduction's DeductibleAmt.
                        If dtDon.Rows.Count = 1 Then
                            If i = STDt.Rows.Count - 1 Then
                                AddRow("• u/s 80G - " & strTitle & "(Donation Rs." & dtDon.Rows(j).Item("DonationAmt").ToString & ")", , dtDon.Rows(j).Item("DonationDeductibleAmt"), , , 1)
                            Else
                                AddRow("• u/s 80G - " & strTitle & "(Donation Rs." & dtDon.Rows(j).Item("DonationAmt").ToString & ")", , dtDon.Rows(j).Item("DonationDeductibleAmt"))
                            End If
                        Else
                            If dtDon.Rows.Count > 1 And j = dtDon.Rows.Count - 1 Then
                                AddRow("• u/s 80G - " & strTitle & "(Donation Rs." & dtDon.Rows(j).Item("DonationAmt").ToString & ")", dtDon.Rows(j).Item("DonationDeductibleAmt"), , , Line)
                            Else
                                AddRow("• u/s 80G - " & strTitle & "(Donation Rs." & dtDon.Rows(j).Item("DonationAmt").ToString & ")", dtDon.Rows(j).Item("DonationDeductibleAmt"))
                            End If
                        End If
                        DonTotal = DonTotal + Val(dtDon.Rows(j).Item("DonationDeductibleAmt").ToString)
                    Next
                    If dtDon.Rows.Count > 1 Then
                        AddRow(, , STDt.Rows(i).Item("DeductibleAmt").ToString, , , Line)
                    End If

                Case "80GG - Rent Paid for Residential Accomodtion"
                    AddRow("• u/s " & STDt.Rows(i).Item("Deduction").ToString.Split("-")(0).Trim & " - " & STDt.Rows(i).Item("strDeduction").ToString, , STDt.Rows(i).Item("DeductibleAmt"), , , Line)
                    If Trim(STDt.Rows(i).Item("DedOtherInfo").ToString) <> "" Then
                        AddRow(STDt.Rows(i).Item("DedOtherInfo").ToString)
                    End If

                Case Else
                    ' A sole deduction here places DeductibleAmt in the fourth argument position
                    ' with Line, whereas the new-regime routine uses the third.
                    If Val(STDt.Rows.Count - 1) = 0 Then
                        AddRow("• u/s " & STDt.Rows(i).Item("Deduction").ToString.Split("-")(0).Trim & " - " & STDt.Rows(i).Item("strDeduction").ToString, , , STDt.Rows(i).Item("DeductibleAmt"), , , Line)
                    Else
                        If i = STDt.Rows.Count - 1 Then
                            AddRow("• u/s " & STDt.Rows(i).Item("Deduction").ToString.Split("-")(0).Trim & " - " & STDt.Rows(i).Item("strDeduction").ToString, , STDt.Rows(i).Item("DeductibleAmt"), , , Line)
                        Else
                            AddRow("• u/s " & STDt.Rows(i).Item("Deduction").ToString.Split("-")(0).Trim & " - " & STDt.Rows(i).Item("strDeduction").ToString, , STDt.Rows(i).Item("DeductibleAmt"))
                        End If
                    End If
            End Select
        Next

        If Val(dtTaxDetails.Rows(0).Item("Deduction10A").ToString) > 0 Then
            AddRow("• Deduction u/s 10A/10AA ", , , Val(dtTaxDetails.Rows(0).Item("Deduction10A").ToString))
        End If
        ' No total row for a single deduction, since that row already shows the final amount.
        If STDt.Rows.Count = 1 Then
        Else
            If STDt.Rows.Count > 0 Then
                AddRow(, , DedTotal, Val(frmTaxDetail.txtAllowableDeduction.Text))
            End If
        End If
        ' Writes dtReport back using the same query that loaded it.
        UpdateDataSet(strSQLRep, dtReport)

Exit_Sub:
        Exit Sub
Err_Handler:
        Dim strErr As String = "clsSTIncome - STIncomeDeduction()"
        LogError(strErr)
        ReportErrors()
        Resume Exit_Sub
    End Sub

    ''' <summary>
    ''' Unlike the deduction routines, this neither clears nor saves the report table, so the caller
    ''' must handle both around it.
    ''' </summary>
    Private Shared Sub ReportAddIncomeFromAOPBOI(ByVal BussSrNo As String)
        'This Sub called from STIncomeSalary for regime = new and old
        'This Sub is used for ITR 4 only
        On Error GoTo Err_Handler
        Dim dtAOPBOI As DataTable

        ' Sec = 3 tags the rows for the income section in place of the deductions section.
        Sec = 3

        ' Val(BussSrNo) makes a non-numeric serial number 0, and only the first matching row is
        ' reported.
        StrSql = "SELECT * FROM BookAccountDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & Replace(strAY, "'", "''") & "' AND BussSrNo = " & Val(BussSrNo).ToString
        dtAOPBOI = GetTable(StrSql)

        If dtAOPBOI.Rows.Count > 0 Then
            With dtAOPBOI.Rows(0)
                If .Item("AOPSalary") <> 0 Then
                    ' Both branches print the same row; the salary row always carries Line.
                    If IIf(IsDBNull(.Item("AOPSalary")), 0, .Item("AOPSalary")) = 0 And IIf(IsDBNull(.Item("AOPCommission")), 0, .Item("AOPCommission")) = 0 And IIf(IsDBNull(.Item("AOPProfitSharFlag")), False, .Item("AOPProfitSharFlag")) = False Then
                        AddRow("   Remuneration", , .Item("AOPSalary"), , , Line)
                    Else
                        AddRow("   Remuneration", , .Item("AOPSalary"), , , Line)
                    End If
                End If

                If .Item("AOPInterest") <> 0 Then
                    ' Interest gets Line only when neither commission nor a profit share follows,
                    ' so Line marks the last component before the AOP/BOI total.
                    If IIf(IsDBNull(.Item("AOPCommission")), 0, .Item("AOPCommission")) = 0 And IIf(IsDBNull(.Item("AOPProfitSharFlag")), False, .Item("AOPProfitSharFlag")) = False Then
                        AddRow("   Interest", , .Item("AOPInterest"), , , Line)
                    Else
                        AddRow("   Interest", , .Item("AOPInterest"))
                    End If
                End If

                If .Item("AOPCommission") <> 0 Then
                    ' Commission is the last component unless profit sharing is flagged, in which
                    ' case the Profit Share row carries Line.
                    If IIf(IsDBNull(.Item("AOPProfitSharFlag")), False, .Item("AOPProfitSharFlag")) = False Then
                        AddRow("   Commission", , .Item("AOPCommission"), , , Line)
                    Else
                        AddRow("   Commission", , .Item("AOPCommission"))
                    End If
                End If

                ' With the flag set, the profit share is listed as a component and the total
                ' income is printed in the third argument position. Without it, the total goes in
                ' the fourth position and the profit share is only noted as exempt.
                If IIf(IsDBNull(.Item("AOPProfitSharFlag")), False, .Item("AOPProfitSharFlag")) Then
                    AddRow("   Profit Share", , .Item("AOPProfitShare"), , , Line)
                    AddRow("   Income from AOP / BOI", , .Item("AOPTotalIncome"))
                Else
                    AddRow("   Income from AOP / BOI", , , .Item("AOPTotalIncome"))
                    AddRow("   **Profit Share from AOP/BOI Rs." & .Item("AOPProfitShare").ToString & " exempt")
                End If
            End With
        End If

Exit_Sub:
        Exit Sub
Err_Handler:
        Dim strErr As String = "clsSTIncome - ReportAddIncomeFromAOPBOI()"
        LogError(strErr)
        ReportErrors()
        ' Errors are logged and the routine returns to its caller, leaving any rows already added
        ' in place.
        Resume Exit_Sub
    End Sub


End Class
