' Builds the house-property section (section 2) of one assessee's computation report for one
' assessment year. STIncomeHP first deletes any existing section-2 report rows and reloads the
' report table. It then walks the HPStandard property rows in SrNo order, writing heading,
' valuation, deduction and interest lines through AddRow and adding up each property's stored
' HPInc. Interest breakdown lines come from HPIntBorrowCap, and extra lines come from
' HPOtherDetail through the SQL Server or MySQL connection chosen by blnIsMySql. It then hands
' dtReport to UpdateDataSet, and it relies on shared state such as intAssesseeNo, strAY,
' strReportTable and the connections.
Partial Public Class clsSTIncome

    Private Shared Sub STIncomeHP()
        ' Any runtime error jumps to L1, which logs and reports it and then resumes at L0 to
        ' leave. Because the delete below runs first, an error after it ends the method before
        ' UpdateDataSet is reached.
        On Error GoTo L1
        Dim rsTemp As New DataTable
        Dim rsTemp1 As DataTable
        Dim strReportSQL As String
        Dim strHead As String
        Dim NoOfHP As Integer, HpNo As Integer
        Dim PerLetOut As Integer, PerSO As Integer, PerBuss As Integer
        Dim AnnualLettableVal As Double, RentReceivedorReceivableDuringPrevYr As Double
        Dim MuncipalTaxes As Double, NetAnnualVal As Double
        Dim OtherDeductionAmount As Double, Interest As Double
        Dim PreConstInt As Double, AnnualVal24 As Double
        Dim PercentageOwned As String
        Dim InHandHPInc As Double
        Dim TotHPInc As Double
        Dim OtherDeduction As String
        Dim OldObtained As Double
        Dim IntRow As Short
        ' Sec is set to 2 before any AddRow call, matching the section number used in the delete
        ' and select below.
        Sec = 2
        ' Old section-2 rows for this assessee and year are removed so the section is rebuilt
        ' rather than appended to. The select that follows therefore loads an empty set into
        ' dtReport.
        StrSql = "DELETE FROM " & strReportTable & " WHERE Sec = 2 AND AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "';"
        RunSql(StrSql)
        strReportSQL = "SELECT * FROM " & strReportTable & " WHERE Sec = 2 AND AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "';"
        dtReport.Clear()
        dtReport = Connect.GetTable(strReportSQL)
        StrSql = "SELECT * FROM HPStandard where AssesseeNo='" & intAssesseeNo.ToString & "' AND AY='" & strAY & "' order by SrNo"
        rsTemp = Connect.GetTable(StrSql)
        StrSql = "Select * From HPIntBorrowCap WHERE " & " AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        rsTemp1 = Connect.GetTable(StrSql)
        ' NoOfHP starts at -1 and goes up by one for each wholly self-occupied property reached,
        ' so it holds the zero-based rank of the latest such property: the first gives 0 and the
        ' second gives 1.
        NoOfHP = -1
        For HpNo = 0 To rsTemp.Rows.Count - 1
            ' PercentSO is stored as a fraction, so 1 means the whole property is self-occupied.
            If rsTemp.Rows(HpNo)("PercentSO").ToString = 1 Then
                NoOfHP = NoOfHP + 1
            End If
            PercentageOwned = ""
            OldObtained = 0
            AnnualLettableVal = Val(rsTemp.Rows(HpNo)("AnnualLatableValue").ToString)
            RentReceivedorReceivableDuringPrevYr = Val(rsTemp.Rows(HpNo)("RentReceived").ToString)
            MuncipalTaxes = IIf(IsDBNull(rsTemp.Rows(HpNo)("MunicipalTax")), 0, rsTemp.Rows(HpNo)("MunicipalTax"))
            NetAnnualVal = IIf(IsDBNull(rsTemp.Rows(HpNo)("NetAnnualValue")), 0, rsTemp.Rows(HpNo)("NetAnnualValue"))
            OtherDeductionAmount = IIf(IsDBNull(rsTemp.Rows(HpNo)("OtherDeductionAmount")), 0, rsTemp.Rows(HpNo)("OtherDeductionAmount"))
            OtherDeduction = IIf(IsDBNull(rsTemp.Rows(HpNo)("OtherDeduction")), "", rsTemp.Rows(HpNo)("OtherDeduction"))
            Interest = IIf(IsDBNull(rsTemp.Rows(HpNo)("Interest")), 0, rsTemp.Rows(HpNo)("Interest"))
            PreConstInt = IIf(IsDBNull(rsTemp.Rows(HpNo)("PreConstInt")), 0, rsTemp.Rows(HpNo)("PreConstInt"))
            AnnualVal24 = IIf(IsDBNull(rsTemp.Rows(HpNo)("AnnualValue24")), 0, rsTemp.Rows(HpNo)("AnnualValue24"))
            ' The stored fractions are scaled to whole percentages in Integer variables, so 0.6
            ' becomes 60.
            PerLetOut = IIf(IsDBNull(rsTemp.Rows(HpNo)("PercentLetOut")), 0, rsTemp.Rows(HpNo)("PercentLetOut")) * 100
            PerSO = IIf(IsDBNull(rsTemp.Rows(HpNo)("PercentSO")), 0, rsTemp.Rows(HpNo)("PercentSO")) * 100
            PerBuss = IIf(IsDBNull(rsTemp.Rows(HpNo)("PercentBuss")), 0, rsTemp.Rows(HpNo)("PercentBuss")) * 100
            PercentageOwned = IIf(IsDBNull(rsTemp.Rows(HpNo)("YourPercentage")), "", rsTemp.Rows(HpNo)("YourPercentage"))
            ' A stored ownership of "0 %" is shown as full ownership.
            If PercentageOwned = "0 %" Then PercentageOwned = "100 %"
            InHandHPInc = Val(rsTemp.Rows(HpNo)("InHandHPInc").ToString)
            'Income from house property
            If rsTemp.Rows(HpNo)("Address").ToString <> "" Then
                strHead = (HpNo + 1).ToString & ". " & "Income From " & rsTemp.Rows(HpNo)("PropertyType").ToString & " at " & rsTemp.Rows(HpNo)("Address").ToString & " " & rsTemp.Rows(HpNo)("City").ToString & " " & rsTemp.Rows(HpNo)("State").ToString & "-" & rsTemp.Rows(HpNo)("PIN").ToString
            Else
                strHead = (HpNo + 1).ToString & ". " & "Income From " & rsTemp.Rows(HpNo)("PropertyType").ToString
            End If
            ' The year test compares strings, which orders "yyyy-yy" codes correctly. From
            ' 2020-21, the first two wholly self-occupied properties are labelled Self-Occupied
            ' and later ones Deemed to be let out; before that, only the first keeps the
            ' Self-Occupied label. For example, three such properties in 2020-21 give NoOfHP 0, 1
            ' and 2, so only the third is deemed let out.
            If strAY >= "2020-21" Then
                If PerSO = 100 Then
                    If NoOfHP >= 2 Then
                        strHead = strHead & " (Deemed to be let out)"

                    Else
                        strHead = strHead & " (Self-Occupied)"
                    End If
                End If
            Else
                If PerSO = 100 Then
                    If NoOfHP >= 1 Then
                        strHead = strHead & " (Deemed to be let out)"
                    Else
                        strHead = strHead & " (Self-Occupied)"
                    End If
                End If
            End If
            AddRow(strHead, "", "", "", "", "", "", "")
            ' The split line appears only for mixed use. For example, 60% let out and 40%
            ' self-occupied gives " (Let-Out 60%, Self-Occupied 40%)". It is skipped when all
            ' three shares are zero.
            If (PerLetOut <> 100) And (PerSO <> 100) And Not (PerLetOut = 0 And PerSO = 0 And PerBuss = 0) Then
                strHead = ""
                strHead = " (Let-Out " & PerLetOut.ToString & "%" & ", Self-Occupied " & PerSO.ToString & "%"
                If PerBuss > 0 Then
                    strHead = strHead & " Self-Business " & PerBuss.ToString & "%"
                End If
                strHead = strHead & ")"
                AddRow(strHead, "", "", "", "", "", "", "")
            End If
            ' Not applies only to the equality, so the valuation lines are skipped only when the
            ' loop index equals NoOfHP and the net annual value is not positive.
            If Not HpNo = NoOfHP Or NetAnnualVal > 0 Then
                If NetAnnualVal <> 0 Then
                    If (AnnualLettableVal > 0) Then
                        ' For a property not wholly self-occupied, only the let-out share of the
                        ' lettable value is shown. It goes in the first column when rent exists
                        ' and in the second column otherwise. For example, 200000 at 60% gives
                        ' 120000.
                        If PerSO = 100 Then
                            AddRow("Annual lettable value", AnnualLettableVal, "", "", "", "", "", "")
                        Else
                            If RentReceivedorReceivableDuringPrevYr > 0 Then
                                AddRow("Annual lettable value related to let-out portion", AnnualLettableVal * PerLetOut / 100, "", "", "", "", "", "")
                            Else
                                AddRow("Annual lettable value related to let-out portion", "", AnnualLettableVal * PerLetOut / 100, "", "", "", "", "")
                            End If

                        End If
                    End If
                    If (RentReceivedorReceivableDuringPrevYr > 0) And (AnnualLettableVal > 0) Then
                        AddRow("Rent received or receivable", RentReceivedorReceivableDuringPrevYr, "", "", 1, "", "", "")
                    ElseIf RentReceivedorReceivableDuringPrevYr > 0 Then
                        AddRow("Rent received or receivable", "", RentReceivedorReceivableDuringPrevYr, "", "", "", "", "")
                    End If
                    ' OldObtained takes the let-out share only when that share exceeds the rent,
                    ' so the higher-of row picks the larger of the two. For example, a share of
                    ' 120000 against rent of 100000 shows 120000, while rent of 150000 shows
                    ' 150000.
                    If PerLetOut > 0 And AnnualLettableVal * PerLetOut / 100 > RentReceivedorReceivableDuringPrevYr Then
                        OldObtained = AnnualLettableVal * PerLetOut / 100
                    End If
                    If (AnnualLettableVal > 0) And (RentReceivedorReceivableDuringPrevYr > 0) Then
                        AddRow("Annual value (Higher of the above two)", "", IIf(OldObtained > RentReceivedorReceivableDuringPrevYr, OldObtained, RentReceivedorReceivableDuringPrevYr), "", "", "", "", "")
                    End If
                End If
                ' The unrealized rent is put into the rent variable for display. The municipal-tax
                ' label then drops its own "Less:" because this row already carries it.
                If Val(rsTemp.Rows(HpNo)("UnRealizedRent").ToString) > 0 Then
                    strHead = "Less: Unrealized rent"
                    RentReceivedorReceivableDuringPrevYr = Val(rsTemp.Rows(HpNo)("UnRealizedRent").ToString)
                    AddRow(strHead, "", RentReceivedorReceivableDuringPrevYr, "", "", "", "", "")
                End If
                If MuncipalTaxes > 0 Then
                    If Val(rsTemp.Rows(HpNo)("UnRealizedRent").ToString) = 0 Then
                        strHead = "Less: Municipal Taxes"
                    Else
                        strHead = "       Municipal Taxes"
                    End If
                    ' A share note is added when part of the property is self-occupied or used for
                    ' business. It is left off for a wholly self-occupied property whose index is
                    ' past NoOfHP.
                    If (100 - PerSO - PerBuss) < 100 And Not (HpNo > NoOfHP And PerSO = 100) Then
                        strHead = strHead & " (" & Str(100 - PerSO - PerBuss) & "% of Rs." & Str(MuncipalTaxes) & ")"
                    End If
                    ' For example, taxes of 10000 with 40% self-occupied and no business use are
                    ' cut to 6000. A wholly self-occupied property keeps the full amount.
                    If PerSO <> 100 Then MuncipalTaxes = MuncipalTaxes * (100 - PerSO - PerBuss) / 100
                    AddRow(strHead, "", MuncipalTaxes, "", "", Line, "", "")
                    If NetAnnualVal > 0 And PercentageOwned <> "" And PercentageOwned <> "0%" Then
                        AddRow("Net annual value", "", NetAnnualVal, "", "", "", "", "")
                    ElseIf NetAnnualVal > 0 Then
                        AddRow("Net annual value", "", NetAnnualVal, "", "", "", "", "")
                    End If
                    ' InHandHPInc is the stored owned-share value and is shown as read, not worked
                    ' out here.
                    If PercentageOwned <> "" And PercentageOwned <> "0 %" Then
                        AddRow("Annual value of the property owned " & " " & PercentageOwned, "", InHandHPInc, "", "", 1, "", "")
                    End If
                Else
                    If PercentageOwned <> "" And PercentageOwned <> "0 %" Then
                        AddRow("Annual value of the property owned " & PercentageOwned, "", InHandHPInc, "", "", "", "", "")
                    End If
                End If
                ' AnnualVal24 is the stored 30% deduction and is shown as read.
                If AnnualVal24 > 0 Then
                    AddRow("Less:  30% of the annual value (u/s 24)", "", AnnualVal24, "", "", "", "", "")
                End If
            End If
            If OtherDeductionAmount > 0 Then
                AddRow("          " & OtherDeduction, "", OtherDeductionAmount, "", "", "", "", "")
            End If
            If Interest > 0 Then
                strHead = ""
                strHead = "          Interest on borrowed capital "
                ' The borrowing-period text is added only when the net annual value is zero.
                If NetAnnualVal = 0 Then
                    strHead = strHead & Trim(rsTemp.Rows(HpNo)("CapBorrowedDuring").ToString)
                End If
                ' The share note appears when the let-out and self-occupied shares together come
                ' to less than 100.
                If PerLetOut + PerSO < 100 Then
                    strHead = strHead & "(" & Str(PerLetOut + PerSO) & "% of Rs." & Str(Interest) & ")"
                End If
                ' When there is preconstruction interest, the breakdown is left out. Otherwise,
                ' each HPIntBorrowCap row whose HPNo equals HpNo + 1, the property's 1-based
                ' number, is listed with its amount.
                If PreConstInt > 0 Then
                    AddRow(strHead, "", Interest, "", "", "", "", "")
                Else
                    AddRow(strHead, "", Interest, "", "", Line, "", "")
                    For IntRow = 0 To rsTemp1.Rows.Count - 1
                        If Val(rsTemp1.Rows(IntRow)("HPNo").ToString) = HpNo + 1 Then AddRow("          " & rsTemp1.Rows(IntRow)("InterestFrom").ToString, Val(rsTemp1.Rows(IntRow)("IntAmt").ToString), "", "", "", "", "", "")
                    Next
                End If
            End If
            If PreConstInt > 0 Then
                strHead = ""
                strHead = "          Interest on preconstruction period borrowings"
                If PerLetOut + PerSO < 100 Then
                    strHead = strHead & "(" & Str(PerLetOut + PerSO) & "% of Rs." & Str(Interest) & ")"
                End If
                AddRow(strHead, "", "", "", "", "", "", "")
                ' One fifth of the preconstruction interest is shown, so 250000 gives 50000. Line
                ' is passed only when current-year interest is also present.
                If Interest > 0 Then AddRow("          (Deductible equally in 5 years i.e. Rs." & Str(PreConstInt) & " / 5 )", PreConstInt / 5, "", "", Line, "", "", "") Else AddRow("          (Deductible equally in 5 years i.e. Rs." & Str(PreConstInt) & " / 5 )", PreConstInt / 5, "", "", "", "", "", "")
            End If
            If Interest > 0 And PreConstInt > 0 Then AddRow("          Total Interest Deductible", "", "", "", "", "", "", "")
            ' The property's income comes from the stored HPInc and not from the lines above. It
            ' is both displayed and added to TotHPInc.
            AddRow("Income From " & rsTemp.Rows(HpNo)("PropertyType").ToString, "", rsTemp.Rows(HpNo)("HPInc").ToString, "", "", Line, "", "")
            TotHPInc = TotHPInc + Val(rsTemp.Rows(HpNo)("HPInc").ToString)
        Next
        ' From 2020-21 the total is limited to a loss of 200000. For example, -350000 is shown as
        ' -200000, while -150000 or a positive total is shown unchanged.
        If strAY >= "2020-21" Then
            AddRow("Income chargeable under the head 'House Property'", "", "", IIf(TotHPInc < -200000, -200000, TotHPInc), "", "", "", "")
        Else
            AddRow("Income chargeable under the head 'House Property'", "", "", TotHPInc, "", "", "", "")
        End If



        ' This query is parameterized and runs on whichever provider blnIsMySql selects. Only the
        ' first returned row is read.
        StrSql = "Select * from HPOtherDetail where AssesseeNo=@AssesseeNo AND AY=@AY"
        If blnIsMySql = False Then
            ' The connection is opened only when it is closed or broken; otherwise the existing
            ' connection is used as it is.
            If (cnTPIT.State = ConnectionState.Closed) Or (cnTPIT.State = ConnectionState.Broken) Then
                cnTPIT.Open()
            End If
            Dim com As New SqlClient.SqlCommand(StrSql, cnTPIT)
            com.Parameters.AddWithValue("@AssesseeNo", intAssesseeNo.ToString)
            com.Parameters.AddWithValue("@AY", strAY)
            Dim r As SqlClient.SqlDataReader
            r = com.ExecuteReader
            If r.HasRows = True Then
                r.Read()
                ' Each of the three amounts adds a line only when it is nonzero. The AOP share
                ' line uses its stored description followed by the amount.
                If Not IIf(IsDBNull(r("HPShareFromAOP")), "", Val(r("HPShareFromAOP"))) = 0 Then AddRow(r("HPShareFromAOPDesc").ToString & " Rs. " & r("HPShareFromAOP").ToString, "", "", "", "", "", "", "")
                If Not IIf(IsDBNull(r("UnrealisedRent")), "", Val(r("UnrealisedRent"))) = 0 Then AddRow("Rent of earlier years realized under section 25A/AA", r("UnrealisedRent").ToString, "", "", "", "", "", "")
                If Not IIf(IsDBNull(r("ArrearsRent")), "", Val(r("ArrearsRent"))) = 0 Then AddRow("Arrears of rent received during the year under section 25B after deducting 30%", r("ArrearsRent").ToString, "", "", "", "", "", "")
            End If
            r.Close()
            ' dtReport is passed back together with the same section-2 select used to load it
            ' after the delete.
            Call UpdateDataSet(strReportSQL, dtReport)
        Else
            ' The MySQL branch follows the SQL Server branch, opening the connection only when it
            ' is not already open.
            If cnTPITMysql.State = ConnectionState.Open Then
            Else
                cnTPITMysql.Open()
            End If
            Dim com As New MySql.Data.MySqlClient.MySqlCommand(StrSql, cnTPITMysql)
            com.Parameters.AddWithValue("@AssesseeNo", intAssesseeNo.ToString)
            com.Parameters.AddWithValue("@AY", strAY)
            Dim r As MySql.Data.MySqlClient.MySqlDataReader
            r = com.ExecuteReader
            If r.HasRows = True Then
                r.Read()
                If Not IIf(IsDBNull(r("HPShareFromAOP")), "", Val(r("HPShareFromAOP"))) = 0 Then AddRow(r("HPShareFromAOPDesc").ToString & " Rs. " & r("HPShareFromAOP").ToString, "", "", "", "", "", "", "")
                If Not IIf(IsDBNull(r("UnrealisedRent")), "", Val(r("UnrealisedRent"))) = 0 Then AddRow("Rent of earlier years realized under section 25A/AA", r("UnrealisedRent").ToString, "", "", "", "", "", "")
                If Not IIf(IsDBNull(r("ArrearsRent")), "", Val(r("ArrearsRent"))) = 0 Then AddRow("Arrears of rent received during the year under section 25B after deducting 30%", r("ArrearsRent").ToString, "", "", "", "", "", "")
            End If
            r.Close()
            Call UpdateDataSet(strReportSQL, dtReport)
        End If


L0:
        Exit Sub
L1:
        ' The error is logged with this method's name and reported before control returns to L0 to
        ' exit.
        LogError("clsSTIncome - STIncomeHP()")
        ReportErrors()
        Resume L0
    End Sub

End Class
