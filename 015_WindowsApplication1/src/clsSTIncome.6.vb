' Builds the house-property section (Sec 2) of a report for one assessee and assessment year. It
' first deletes that section's old report rows and reloads dtReport from the emptied table. It
' then walks the HPStandard rows in SrNo order, emitting caption and amount rows through AddRow,
' including interest detail rows drawn from HPIntBorrowCap. After the loop it adds the chargeable
' total, limited by year and regime, and reads one HPOtherDetail row through SqlClient or
' MySqlClient depending on blnIsMySql. Finally it passes dtReport to UpdateDataSet.
Imports MySql.Data
Partial Public Class clsSTIncome

#Region "STIncomeHP"
    Private Shared Sub STIncomeHP()

        Dim dtTemp As New DataTable

        ' Section number is shared state; the delete and select below also filter on Sec = 2.
        Sec = 2

        ' Deleting first keeps a rerun from duplicating rows, so the select that follows returns
        ' an empty table with the report's columns.
        StrSql = "DELETE FROM " & strReportTable & " WHERE Sec = 2 AND AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "';"
        Call RunSql(StrSql)
        Dim strReportSql As String = "SELECT * FROM " & strReportTable & " WHERE Sec = 2 AND AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "';"
        dtReport.Clear()
        ' dtReport is replaced by a fresh table here; the Clear above only empties the previous
        ' instance.
        dtReport = GetTable(strReportSql)

        StrSql = "SELECT * FROM HPStandard where AssesseeNo='" & intAssesseeNo.ToString & "' AND AY='" & strAY & "' order by SrNo"
        dtTemp = GetTable(StrSql)

        StrSql = "Select * From HPIntBorrowCap WHERE  AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        Dim dtHPInt As DataTable = GetTable(StrSql)

        Dim ctr As Integer
        Dim strAddress As String
        Dim strOtherDeduction, strOther, strYourShare As String
        Dim AnnualLetableValue, RentReceived, MunicipalTax, NationalAnnualValue, OtherDeductionAmount, Int, PreconsInt, ActualValue24 As Double
        Dim Percent, PercentSO, PercentBuss, LetOut, OwnerIn, BussIn As Integer
        Dim CTR2 As Short
        Dim ML As Integer
        Dim NetIncomeHP As Double
        Dim ActualVal As Double
        Dim NetActualValue As Double
        Dim SumUnrealizeRent As Double
        ' ML starts at -1 and counts the fully self-occupied rows seen so far, current row
        ' included, so ML = ctr holds exactly when every row from 0 to ctr has PercentSO = 1.
        ML = -1
        For ctr = 0 To dtTemp.Rows.Count - 1

            ' PercentSO is stored as a fraction, so 1 means wholly self-occupied; it is scaled to
            ' 0–100 into OwnerIn below.
            If CDbl(dtTemp.Rows(ctr)("PercentSO").ToString) = 1 Then
                ML = ML + 1
            End If

            strOther = ""
            ActualVal = 0

            AnnualLetableValue = Val(dtTemp.Rows(ctr)("AnnualLatableValue").ToString)
            RentReceived = Val(dtTemp.Rows(ctr)("RentReceived").ToString)
            MunicipalTax = IIf(IsDBNull(dtTemp.Rows(ctr)("MunicipalTax")), 0, dtTemp.Rows(ctr)("MunicipalTax"))
            NationalAnnualValue = IIf(IsDBNull(dtTemp.Rows(ctr)("NetAnnualValue")), 0, dtTemp.Rows(ctr)("NetAnnualValue"))
            OtherDeductionAmount = IIf(IsDBNull(dtTemp.Rows(ctr)("OtherDeductionAmount")), 0, dtTemp.Rows(ctr)("OtherDeductionAmount"))
            strOtherDeduction = IIf(IsDBNull(dtTemp.Rows(ctr)("OtherDeduction")), "", dtTemp.Rows(ctr)("OtherDeduction"))
            Int = IIf(IsDBNull(dtTemp.Rows(ctr)("Interest")), 0, dtTemp.Rows(ctr)("Interest"))
            PreconsInt = IIf(IsDBNull(dtTemp.Rows(ctr)("PreConstInt")), 0, dtTemp.Rows(ctr)("PreConstInt"))
            ActualValue24 = IIf(IsDBNull(dtTemp.Rows(ctr)("AnnualValue24")), 0, dtTemp.Rows(ctr)("AnnualValue24"))
            ' Fractions are scaled to whole percentages on assignment to Integer, e.g. 0.6 becomes
            ' 60.
            LetOut = IIf(IsDBNull(dtTemp.Rows(ctr)("PercentLetOut")), 0, dtTemp.Rows(ctr)("PercentLetOut")) * 100
            OwnerIn = IIf(IsDBNull(dtTemp.Rows(ctr)("PercentSO")), 0, dtTemp.Rows(ctr)("PercentSO")) * 100
            BussIn = IIf(IsDBNull(dtTemp.Rows(ctr)("PercentBuss")), 0, dtTemp.Rows(ctr)("PercentBuss")) * 100
            strYourShare = IIf(IsDBNull(dtTemp.Rows(ctr)("YourPercentage")), "", dtTemp.Rows(ctr)("YourPercentage"))
            ' A stored share of "0 %" is shown as full ownership.
            If strYourShare = "0 %" Then
                strYourShare = "100 %"
            End If
            NetIncomeHP = Val(dtTemp.Rows(ctr)("InHandHPInc").ToString)

            If Not dtTemp.Rows(ctr)("Address").ToString = "" Then
                strAddress = (ctr + 1).ToString & ". Income From " & dtTemp.Rows(ctr)("PropertyType").ToString & " at " & dtTemp.Rows(ctr)("Address").ToString & " " & dtTemp.Rows(ctr)("City").ToString & " " & dtTemp.Rows(ctr)("State").ToString & "-" & dtTemp.Rows(ctr)("PIN").ToString
            Else
                strAddress = (ctr + 1).ToString & ". Income From " & dtTemp.Rows(ctr)("PropertyType").ToString
            End If
            ' The year is compared as text, which orders correctly because strAY has the fixed
            ' "YYYY-YY" form. From 2020-21 the third wholly self-occupied property (ML = 2) is
            ' labelled deemed let out; earlier years apply this from the second.
            If strAY >= "2020-21" Then
                If OwnerIn = 100 Then
                    If ML >= 2 Then
                        strAddress = strAddress & " (Deemed to be let out)"
                    Else
                        strAddress = strAddress & " (Self-Occupied)"
                    End If
                End If
            Else
                If OwnerIn = 100 Then
                    If ML >= 1 Then
                        strAddress = strAddress & " (Deemed to be let out)"
                    Else
                        strAddress = strAddress & " (Self-Occupied)"
                    End If
                End If
            End If
            AddRow(strAddress)
            ' The split caption appears only for mixed use: neither fully let out nor fully
            ' self-occupied, and not all three shares zero. LetOut 60 and OwnerIn 40 give "
            ' (Let-Out 60%, Self-Occupied 40%)".
            If LetOut <> 100 And OwnerIn <> 100 And Not (LetOut = 0 And OwnerIn = 0 And BussIn = 0) Then
                strAddress = ""
                strAddress = " (Let-Out " & LetOut.ToString & "%, Self-Occupied " & OwnerIn.ToString & "%"
                If BussIn > 0 Then
                    strAddress = strAddress & " Self-Business " & BussIn.ToString & "%"
                End If
                strAddress = strAddress & ")"
                AddRow(strAddress)
            End If


            ' The valuation block is skipped only when every row up to this one is wholly
            ' self-occupied and the net annual value is not positive.
            If Not (ctr = ML) Or NationalAnnualValue > 0 Then

                If AnnualLetableValue > 0 Then
                    If OwnerIn = 100 Then
                        AddRow("Annual lettable value", AnnualLetableValue)
                    Else
                        If RentReceived > 0 Then
                            ' Only the let-out share of the lettable value is shown. ALV 120000 at
                            ' LetOut 60 gives 72000.
                            AddRow("Annual lettable value related to let-out portion", AnnualLetableValue * LetOut / 100)
                        Else
                            AddRow("Annual lettable value related to let-out portion", "", AnnualLetableValue * LetOut / 100)
                        End If
                    End If

                End If

                If RentReceived > 0 And AnnualLetableValue > 0 Then
                    ' When both values exist, rent goes in the first amount position with a
                    ' trailing 1. When there is no lettable value, rent goes in the second
                    ' position.
                    AddRow("Rent received or receivable", RentReceived, , , 1)
                ElseIf RentReceived > 0 Then
                    AddRow("Rent received or receivable", , RentReceived)
                End If
                If LetOut > 0 And AnnualLetableValue * LetOut / 100 > RentReceived Then
                    ActualVal = AnnualLetableValue * LetOut / 100
                End If
                If AnnualLetableValue > 0 And RentReceived > 0 Then
                    AddRow("Annual value (Higher of the above two)", , IIf(ActualVal > RentReceived, ActualVal, RentReceived))
                End If
                If Val(dtTemp.Rows(ctr)("UnRealizedRent").ToString) > 0 Then
                    strAddress = "Less: Unrealized rent"
                    ' RentReceived is reused for the unrealized amount; it is not read again for
                    ' this row after this point.
                    RentReceived = Val(dtTemp.Rows(ctr)("UnRealizedRent").ToString)
                    AddRow(strAddress, , RentReceived)
                End If
                If MunicipalTax > 0 Then
                    ' The "Less:" prefix goes on whichever deduction line comes first, so it is
                    ' dropped here when the unrealized-rent line already carried it.
                    If Val(dtTemp.Rows(ctr)("UnRealizedRent").ToString) = 0 Then
                        strAddress = "Less: Municipal Taxes"
                    Else
                        strAddress = "       Municipal Taxes"
                    End If
                    ' 100 - OwnerIn - BussIn is the let-out share. With OwnerIn 40, BussIn 0 and
                    ' tax 10000, the caption gets "( 60% of Rs. 10000)" (Str adds a leading space)
                    ' and the next line scales the tax to 6000.
                    If 100 - OwnerIn - BussIn < 100 Then
                        If Not ((ctr > ML) And OwnerIn = 100) Then
                            strAddress = strAddress & " (" & Str(100 - OwnerIn - BussIn) & "% of Rs." & Str(MunicipalTax) & ")"
                        End If
                    End If
                    ' Tax on a wholly self-occupied property is not scaled, so the full amount is
                    ' shown.
                    If OwnerIn <> 100 Then MunicipalTax = MunicipalTax * (100 - OwnerIn - BussIn) / 100
                    AddRow(strAddress, , MunicipalTax, , , Line)

                    If NationalAnnualValue > 0 And strYourShare <> "" And strYourShare <> "0%" Then
                        AddRow("Net annual value", , NationalAnnualValue)
                    ElseIf NationalAnnualValue > 0 Then
                        AddRow("Net annual value", , NationalAnnualValue)
                    End If

                    If Not strYourShare = "" And strYourShare <> "0 %" Then
                        ' InHandHPInc is shown as the annual value of the owner's share, in the
                        ' second position with a trailing 1.
                        AddRow("Annual value of the property owned  " & strYourShare, , NetIncomeHP, , , 1)
                    End If

                Else
                    If Not strYourShare = "" And strYourShare <> "0 %" Then
                        AddRow("Annual value of the property owned " & strYourShare, , NetIncomeHP)
                    End If
                End If
                If ActualValue24 > 0 Then
                    AddRow("Less:  30% of the annual value (u/s 24)", , ActualValue24)
                End If
            End If
            If OtherDeductionAmount > 0 Then
                AddRow("          " & strOtherDeduction, , OtherDeductionAmount)
            End If

            If Int > 0 Then
                strAddress = ""
                strAddress = "          Interest on borrowed capital "
                ' The borrowing-period text is appended only when there is no net annual value.
                If NationalAnnualValue = 0 Then
                    strAddress = strAddress & Trim(dtTemp.Rows(ctr)("CapBorrowedDuring").ToString)
                End If
                ' The caption shows the percentage only when let-out plus self-occupied is under
                ' 100. LetOut 60 with OwnerIn 0 and interest 50000 gives "( 60% of Rs. 50000)".
                If OwnerIn + LetOut < 100 Then
                    strAddress = strAddress & "(" & Str(LetOut + OwnerIn) & "% of Rs." & Str(Int) & ")"
                End If
                If PreconsInt > 0 Then
                    AddRow(strAddress, , Int)
                Else
                    AddRow(strAddress, , Int, , , Line)
                    ' Detail rows belong to this property when HPNo equals ctr + 1, so HPNo is the
                    ' property's 1-based position in the SrNo-ordered list.
                    For CTR2 = 0 To dtHPInt.Rows.Count - 1
                        If Val(dtHPInt.Rows(CTR2)("HPNo").ToString) = ctr + 1 Then
                            AddRow("          " & dtHPInt.Rows(CTR2)("InterestFrom").ToString, Val(dtHPInt.Rows(CTR2)("IntAmt").ToString))
                        End If
                    Next
                End If
            End If

            If PreconsInt > 0 Then

                strAddress = ""
                strAddress = "          Interest on preconstruction period borrowings"
                If LetOut + OwnerIn < 100 Then
                    strAddress = strAddress & "(" & Str(LetOut + OwnerIn) & "% of Rs." & Str(Int) & ")"
                End If
                AddRow(strAddress)
                If Int > 0 Then
                    ' The pre-construction interest is spread over five years: 250000 shows 50000.
                    ' A following Line argument is passed only when ordinary interest was also
                    ' shown.
                    AddRow("          (Deductible equally in 5 years i.e. Rs." & Str(PreconsInt) & " / 5 )", PreconsInt / 5, , , Line)
                Else
                    AddRow("          (Deductible equally in 5 years i.e. Rs." & Str(PreconsInt) & " / 5 )", PreconsInt / 5)
                End If
            End If

            If Int > 0 And PreconsInt > 0 Then
                AddRow("          Total Interest Deductible")
            End If


            ' HPInc is taken as the row's final income; the figures above are display only and do
            ' not feed this total.
            AddRow("Income From " & dtTemp.Rows(ctr)("PropertyType").ToString, , dtTemp.Rows(ctr)("HPInc").ToString, , , Line)
            ' NetActualValue is a local Double, so it starts at 0 on each call and sums HPInc
            ' across all properties.
            NetActualValue = NetActualValue + Val(dtTemp.Rows(ctr)("HPInc").ToString)

        Next

        ' From 2020-21 the new regime floors the total at 0, and the old regime limits a loss to
        ' -200000. A total of -350000 shows 0 under the new regime and -200000 under the old.
        ' Earlier years show the sum unchanged.
        If strAY >= "2020-21" Then
            If blnNewTaxRegime = True Then
                If NetActualValue < 0 Then
                    NetActualValue = 0
                End If
                AddRow("Income chargeable under the head 'House Property'", , , IIf(NetActualValue < 0, 0, NetActualValue))
            Else
                AddRow("Income chargeable under the head 'House Property'", , , IIf(NetActualValue < -200000, -200000, NetActualValue))
            End If
        Else
            AddRow("Income chargeable under the head 'House Property'", , , NetActualValue)
        End If

        ' Only the first matching row is read; any further rows are ignored.
        StrSql = "Select * from HPOtherDetail where AssesseeNo='" & intAssesseeNo.ToString & "' AND AY='" & strAY & "'"

        If blnIsMySql = False Then

            ' The shared connection is reopened when closed or broken and is left open after use.
            If cnTPIT.State = ConnectionState.Closed Or cnTPIT.State = ConnectionState.Broken Then
                cnTPIT.Open()
            End If

            Dim cmd As New SqlClient.SqlCommand(StrSql, cnTPIT)

            Dim dR As SqlClient.SqlDataReader
            dR = cmd.ExecuteReader

            If dR.HasRows Then
                dR.Read()

                ' DBNull and zero amounts are both skipped, so only non-zero extras produce rows.
                If IIf(IsDBNull(dR.Item("HPShareFromAOP")), 0, Val(dR.Item("HPShareFromAOP"))) <> 0 Then
                    AddRow(dR.Item("HPShareFromAOPDesc").ToString & " Rs. " & dR.Item("HPShareFromAOP").ToString)
                End If


                If IIf(IsDBNull(dR.Item("UnrealisedRent")), 0, Val(dR.Item("UnrealisedRent"))) <> 0 Then
                    AddRow("Rent of earlier years realized under section 25A/AA", dR.Item("UnrealisedRent").ToString)
                End If

                If IIf(IsDBNull(dR.Item("ArrearsRent")), 0, Val(dR.Item("ArrearsRent"))) <> 0 Then
                    AddRow("Arrears of rent received during the year under section 25B after deducting 30%", dR.Item("ArrearsRent").ToString)
                End If
            End If
            ' The reader is closed before UpdateDataSet because a SqlClient connection with an
            ' open reader cannot run another command.
            dR.Close()
            UpdateDataSet(strReportSql, dtReport)
        Else
            ' MySQL branch mirrors the SQL Server one; it opens whenever the connection is not
            ' Open, which also covers states other than Closed and Broken.
            If cnTPITMysql.State <> ConnectionState.Open Then
                cnTPITMysql.Open()
            End If
            Dim cmd As New MySqlClient.MySqlCommand(StrSql, cnTPITMysql)
            Dim dR As MySqlClient.MySqlDataReader
            dR = cmd.ExecuteReader
            If dR.HasRows Then
                dR.Read()
                If IIf(IsDBNull(dR.Item("HPShareFromAOP")), 0, Val(dR.Item("HPShareFromAOP"))) <> 0 Then
                    AddRow(dR.Item("HPShareFromAOPDesc").ToString & " Rs. " & dR.Item("HPShareFromAOP").ToString)
                End If
                If IIf(IsDBNull(dR.Item("UnrealisedRent")), 0, Val(dR.Item("UnrealisedRent"))) <> 0 Then
                    AddRow("Rent of earlier years realized under section 25A/AA", dR.Item("UnrealisedRent").ToString)
                End If
                If IIf(IsDBNull(dR.Item("ArrearsRent")), 0, Val(dR.Item("ArrearsRent"))) <> 0 Then
                    AddRow("Arrears of rent received during the year under section 25B after deducting 30%", dR.Item("ArrearsRent").ToString)
                End If
            End If
            ' The MySqlDataReader also blocks further commands on its connection until closed, so
            ' it is closed before the update.
            dR.Close()
            UpdateDataSet(strReportSql, dtReport)
        End If
    End Sub
#End Region


End Class
