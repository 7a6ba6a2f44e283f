' Builds the "Other Sources" part (Sec = 5) of a report table for the current assessee and
' assessment year, using values not declared here (strReportTable, intAssesseeNo, strAY, dtReport,
' StrSql, Sec, blnNewTaxRegime). It first deletes any existing Sec 5 rows, then reloads that empty
' selection into dtReport. Next it calls AddRow for, in order, the assessee's own OthIncome
' records, the common expenses, clubbed income of relatives, and each minor's income. Finally
' UpdateDataSet writes dtReport back with the same query. Any runtime error is logged through
' ClsError, and the method then leaves without saving.
Partial Public Class clsSTIncome

    ''' <summary>
    ''' Takes no arguments and works entirely on shared values, so intAssesseeNo, strAY and
    ''' strReportTable must be set before it is called.
    ''' </summary>
    Private Shared Sub STIncomeOS()
        ' SubTotal sums the taxableIncome of every assessee-level record and becomes the head
        ' total once common expenses are deducted. racehorse keeps the unclamped taxable figure of
        ' the last race-horse record, so a loss can be reported at the end.
        Dim SubTotal As Double
        Dim racehorse As Double
        ' An error anywhere jumps to ErrorHandle, which resumes at ExitSub. UpdateDataSet is then
        ' skipped, so rows added before the error are not saved.
        On Error GoTo ErrorHandle


        Dim OtherInc As Double
        Dim taxableIncome As Double
        Dim rsOthIncome As DataTable
        Dim rsAINSC As DataTable
        Dim Expenses As Double
        Dim Exempt As String
        Dim strTemp As String
        Dim strEXpdesc As String
        Dim sqlStr As String

        rsOthIncome = New DataTable

        ' The delete and select below use the literal 5, not this variable, so both must be
        ' changed together.
        Sec = 5

        ' Clearing earlier Sec 5 rows for this assessee and year first means a rerun does not
        ' duplicate the section.
        StrSql = "DELETE FROM " & strReportTable & " WHERE Sec = 5 AND AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "';"
        RunSql(StrSql)

        ' Because the delete has just run, this select matches no rows and gives dtReport only the
        ' table's shape. The same strDt is passed to UpdateDataSet at the end.
        Dim strDt As String = "SELECT * FROM " & strReportTable & " WHERE Sec = 5 AND AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "';"
        dtReport.Clear()
        dtReport = GetTable(strDt)

        ' MinorNo '0' limits this query to the assessee's own incomes, in SrNo order. Minors'
        ' records (MinorNo<>0) are read separately near the end.
        StrSql = "SELECT * FROM OthIncome WHERE AssesseeNo='" & intAssesseeNo.ToString & "'  and AY='" & strAY.ToString & "' and MinorNo='0' order by SrNo"
        rsOthIncome = GetTable(StrSql)

        ' With exactly one income record, the subtotal row before common expenses is left out,
        ' because that record's own row already shows the figure.
        Dim lboolSingleRow As Boolean = False
        If rsOthIncome.Rows.Count = 1 Then
            lboolSingleRow = True
        End If

        ' Inside this loop, the record at index Count - 1 is the last one, and several branches
        ' pass Line only on that record's closing row.
        For rowIndexOthInc = 0 To rsOthIncome.Rows.Count - 1


            strTemp = "• "

            ' Val reads the leading number of the text, so an empty or DBNull field (ToString
            ' gives "") becomes 0.
            OtherInc = Val(rsOthIncome.Rows(rowIndexOthInc).Item("OthIncome").ToString)
            Expenses = Val(rsOthIncome.Rows(rowIndexOthInc).Item("OthIncExpenses").ToString)
            ' An empty expense description is shown as "Expenses".
            strEXpdesc = IIf(rsOthIncome.Rows(rowIndexOthInc).Item("OthIncExpensesDesc").ToString = "", "Expenses", rsOthIncome.Rows(rowIndexOthInc).Item("OthIncExpensesDesc").ToString)
            taxableIncome = Val(rsOthIncome.Rows(rowIndexOthInc).Item("OthIncTaxable").ToString)
            Dim otherInfo As String = rsOthIncome.Rows(rowIndexOthInc).Item("OthIncOthInfo").ToString
            ' The Select below assigns Exempt in every case, Case Else included, so this value is
            ' always replaced.
            Exempt = "Exempt U/s"

            ' The label chosen here appears only in the text of the 115BBDA dividend branch and
            ' the zero-taxable, zero-expense branch.
            Select Case rsOthIncome.Rows(rowIndexOthInc).Item("strOthIncomeSource").ToString
                Case "Dividend", "Dividend Income from Domestic Company u/s115BBDA"
                    ' The AY strings compare as text, which orders same-format years correctly.
                    ' For example, "2020-21" < "2021-22" is true, so the 10(34) label applies up
                    ' to AY 2020-21.
                    If strAY < "2021-22" Then
                        Exempt = "Exempt u/s 10(34)"
                    Else
                        Exempt = ""
                    End If
                Case "PPF Interest"
                    Exempt = "Exempt u/s 10(11)"
                Case "Income from units of UTI / Mutual Fund / Specified Co."
                    Exempt = "Exempt u/s 10(35)"
                Case "Income from transfer of units of the Unit Scheme, 1964", "Allowances (other than daily) received by MLA"
                    Exempt = "Exempt u/s 10(17)"
                Case "Sum received under a Life Insurance Policy"
                    Exempt = "Exempt u/s Sec10(10D)"
                Case "Income Received by Foreign Company in Indian Currency for Import of Crude Oil"
                    Exempt = "Exempt u/s 10(11)"
                Case Else
                    Exempt = ""
            End Select

            ' Accrued NSC interest is listed from the AINSC table, one header row plus one row per
            ' certificate. The query is not narrowed by SrNo, so every certificate of the assessee
            ' for the year appears.
            If rsOthIncome.Rows(rowIndexOthInc).Item("strOthIncomeSource").ToString = "Accrued Interest on NSC" Then

                StrSql = "Select * from AINSC where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'" & "and MinorNo='0'"
                rsAINSC = GetTable(StrSql)
                If rsAINSC.Rows.Count > 0 Then
                    strTemp = rsOthIncome.Rows(rowIndexOthInc).Item("strOthIncomeSource").ToString
                    strTemp = "• " & strTemp.ToString
                    AddRow(strTemp, "", "", "", "", "", "", "")

                    For rowIndexAINSC As Short = 0 To rsAINSC.Rows.Count - 1

                        strTemp = "    Interest ( " & rsAINSC.Rows(rowIndexAINSC).Item("YearOfAccrual").ToString & "th year ) on NSC of Rs. " & rsAINSC.Rows(rowIndexAINSC).Item("NSCPurchaseAmt").ToString & " Purchased on " & rsAINSC.Rows(rowIndexAINSC).Item("NSCPurchaseDate").ToString

                        ' One certificate puts its interest in the third argument, with Line in
                        ' the sixth. With several certificates, each goes in the second argument.
                        ' The last one also carries the record's taxableIncome in the third
                        ' argument, but only when there is more than one OthIncome record.
                        If rsAINSC.Rows.Count = 1 Then
                            AddRow(strTemp, "", rsAINSC.Rows(rowIndexAINSC).Item("NSCAccruedInt").ToString, "", "", Line, "", "")
                        Else
                            If rowIndexAINSC = rsAINSC.Rows.Count - 1 And rsOthIncome.Rows.Count > 1 Then
                                AddRow(strTemp, rsAINSC.Rows(rowIndexAINSC).Item("NSCAccruedInt").ToString, taxableIncome, "", Line, "", "", "")
                            Else
                                AddRow(strTemp, rsAINSC.Rows(rowIndexAINSC).Item("NSCAccruedInt").ToString, "", "", "", "", "", "")
                            End If
                        End If
                    Next
                End If
            ElseIf rsOthIncome.Rows(rowIndexOthInc).Item("strOthIncomeSource").ToString = "Dividend Income from Domestic Company u/s115BBDA" And strAY <= "2020-21" Then
                ' Only AY 2020-21 and earlier reach this branch for 115BBDA dividends. For
                ' example, 1,500,000 gives the "Less exempt upto Rs. 1,000,000" text, while
                ' 900,000 shows the full amount with the Exempt label. The figure shown is the
                ' stored taxableIncome, not a value computed here.
                If OtherInc > 1000001 Then
                    AddRow(strTemp.ToString & rsOthIncome.Rows(rowIndexOthInc).Item("strOthIncomeSource").ToString & " Rs." & OtherInc.ToString & " Less exempt upto Rs. 1,000,000", "", taxableIncome, "", "", "", "", "")
                Else
                    AddRow(strTemp.ToString & rsOthIncome.Rows(rowIndexOthInc).Item("strOthIncomeSource").ToString & " " & otherInfo & " Rs." & OtherInc.ToString & " " & Exempt, "", taxableIncome, "", "", "", "", "")
                End If

            ElseIf rsOthIncome.Rows(rowIndexOthInc).Item("strOthIncomeSource").ToString = "Family Pension" Then
                ' The deduction is derived rather than stored: 60,000 gross with 45,000 taxable
                ' shows a 15,000 deduction. On the last record, the taxable figure is not written
                ' on the deduction row.
                AddRow(strTemp.ToString & rsOthIncome.Rows(rowIndexOthInc).Item("strOthIncomeSource").ToString, OtherInc, "", "", "", "", "", "")
                If rowIndexOthInc = rsOthIncome.Rows.Count - 1 Then
                    AddRow("   Less :Standard deduction u/s 57", OtherInc - taxableIncome, "", "", Line, "", "", "")
                Else
                    AddRow("   Less :Standard deduction u/s 57", OtherInc - taxableIncome, taxableIncome, "", Line, "", "", "")
                End If
            ElseIf rsOthIncome.Rows(rowIndexOthInc).Item("strOthIncomeSource").ToString = "Interest on Compensation Or Enhanced Compensation u/s 56(2)(viii)" Then
                ' Uses the same gross, deduction (OtherInc - taxableIncome) and taxable layout as
                ' family pension, including the last-record difference.
                AddRow(strTemp.ToString & rsOthIncome.Rows(rowIndexOthInc).Item("strOthIncomeSource").ToString, OtherInc, "", "", "", "", "", "")
                If rowIndexOthInc = rsOthIncome.Rows.Count - 1 Then
                    AddRow("   Less :deduction u/s 56(2)(viii)", OtherInc - taxableIncome, "", "", Line, "", "", "")
                Else
                    AddRow("   Less :deduction u/s 56(2)(viii)", OtherInc - taxableIncome, taxableIncome, "", Line, "", "", "")
                End If
            ElseIf rsOthIncome.Rows(rowIndexOthInc).Item("strOthIncomeSource").ToString = "Immovable property received for inadequate consideration" Then
                'Immovable Property Received
                sqlStr = "Select * from OthIncomeImmovable where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
                Dim dtClpIncome As DataTable
                ' Property details come from OthIncomeImmovable for the assessee and year, with no
                ' MinorNo condition. Each property gets a description row, a stamp-duty valuation
                ' row, a consideration row and a taxable-difference row.
                dtClpIncome = GetTable(sqlStr)

                For rowIndexImm As Short = 0 To dtClpIncome.Rows.Count - 1
                    AddRow("Immovable Property Received-" & dtClpIncome.Rows(rowIndexImm).Item("Description").ToString, "", "", "", "", "", "", "")
                    AddRow("   Valuation of Stamp Duty", dtClpIncome.Rows(rowIndexImm).Item("StampDutyPaid").ToString, "", "", "", "", "", "")
                    AddRow("   Purchase Consideration", dtClpIncome.Rows(rowIndexImm).Item("PurchaseConsideration").ToString, "", "", 1, "", "", "")
                    ' With a single property, Difference goes straight into the third argument.
                    ' With several, each goes in the second argument, and one combined
                    ' taxableIncome row follows the loop.
                    If dtClpIncome.Rows.Count - 1 = 0 Then
                        AddRow("   Consideration for Tax", "", dtClpIncome.Rows(rowIndexImm).Item("Difference").ToString, "", "", "", "", "")
                    Else
                        AddRow("   Consideration for Tax", dtClpIncome.Rows(rowIndexImm).Item("Difference").ToString, "", "", "", "", "", "")
                    End If
                Next
                If dtClpIncome.Rows.Count > 1 Then
                    AddRow("", "", taxableIncome, "", "", "", "", "")
                End If
                dtClpIncome.Dispose()
            ElseIf rsOthIncome.Rows(rowIndexOthInc).Item("strOthIncomeSource").ToString = "Income from owning Race Horses" Then
                ' racehorse is captured before the clamp below, so a loss survives for the
                ' carry-forward row. For example, taxable -20,000 is printed as -20,000 here, adds
                ' 0 to SubTotal, and is reported as -20,000 at the end.
                AddRow(strTemp.ToString & rsOthIncome.Rows(rowIndexOthInc).Item("strOthIncomeSource").ToString, OtherInc, "", "", "", "", "", "")
                racehorse = taxableIncome
                ' The expense row is only written when Expenses is positive. The gross amount and
                ' taxable total are written either way.
                If Expenses > 0 Then
                    AddRow("   Less : " & strEXpdesc, Expenses, "", "", Line, "", "", "")
                End If
                If rowIndexOthInc = rsOthIncome.Rows.Count - 1 Then
                    AddRow("", "", taxableIncome, "", "", Line, "", "")
                Else
                    AddRow("", "", taxableIncome, "", "", "", "", "")
                End If

                If taxableIncome < 0 Then
                    taxableIncome = 0
                End If
            Else
                ' Records with expenses show gross, less expenses, then taxable. Combinations that
                ' fit none of these inner branches add no rows but still add their taxableIncome
                ' to SubTotal, for example nonzero expenses where taxableIncome + OtherInc = 0, or
                ' negative taxable income with no expenses.
                If (taxableIncome + OtherInc) <> 0 And Expenses <> 0 Then
                    AddRow(strTemp.ToString & rsOthIncome.Rows(rowIndexOthInc).Item("strOthIncomeSource").ToString, OtherInc, "", "", "", "", "", "")
                    AddRow("   Less : " & strEXpdesc, Expenses, "", "", Line, "", "", "")
                    If rowIndexOthInc = rsOthIncome.Rows.Count - 1 Then
                        AddRow("", "", taxableIncome, "", "", Line, "", "")
                    Else
                        AddRow("", "", taxableIncome, "", "", "", "", "")
                    End If
                Else
                    If taxableIncome <> 0 And Expenses = 0 Then
                        ' An OthIncOthInfo value of "True" or "False" is not shown in the text. It
                        ' is replaced by a space here and by an empty string in the zero-income
                        ' branch below.
                        If otherInfo = "True" Or otherInfo = "False" Then
                            otherInfo = " "
                        End If
                        If rowIndexOthInc = rsOthIncome.Rows.Count - 1 Then
                            AddRow(strTemp.ToString & rsOthIncome.Rows(rowIndexOthInc).Item("strOthIncomeSource").ToString & " " & otherInfo, "", taxableIncome, "", "", Line, "", "")
                        Else
                            AddRow(strTemp.ToString & rsOthIncome.Rows(rowIndexOthInc).Item("strOthIncomeSource").ToString & " " & otherInfo, "", taxableIncome, "", "", "", "", "")
                        End If
                    Else
                        ' Fully exempt records show the amount inside the text with a taxable
                        ' figure of 0, for example "• PPF Interest Rs.12000 Exempt u/s 10(11)".
                        If taxableIncome = 0 And Expenses = 0 Then
                            If otherInfo = "True" Or otherInfo = "False" Then
                                otherInfo = ""
                            End If
                            If rowIndexOthInc = rsOthIncome.Rows.Count - 1 Then
                                AddRow(strTemp.ToString & rsOthIncome.Rows(rowIndexOthInc).Item("strOthIncomeSource").ToString & " " & otherInfo & " Rs." & OtherInc.ToString & " " & Exempt, "", taxableIncome, "", "", Line, "", "")
                            Else
                                AddRow(strTemp.ToString & rsOthIncome.Rows(rowIndexOthInc).Item("strOthIncomeSource").ToString & " " & otherInfo & " Rs." & OtherInc.ToString & " " & Exempt, "", taxableIncome, "", "", "", "", "")
                            End If
                        End If

                    End If
                End If
            End If

            ' Adds the clamped value, so a race-horse loss never reduces SubTotal.
            SubTotal += taxableIncome
        Next

        ' Despite its name, ExpenseOnRaceHorse totals every row of OthIncomeCommonExpenses, and
        ' all of it is deducted from SubTotal below.
        Dim ExpenseOnRaceHorse As Double = 0

        StrSql = "select ExpenseDescription,Amount from OthIncomeCommonExpenses where AssesseeNo='" & intAssesseeNo.ToString & "'  and AY='" & strAY.ToString & "'"
        rsOthIncome.Clear()
        rsOthIncome = New DataTable
        rsOthIncome = GetTable(StrSql)
        If rsOthIncome.Rows.Count > 0 Then
            ' The subtotal row appears only when there are common expenses, SubTotal is positive
            ' and there was more than one income record.
            If SubTotal > 0 And lboolSingleRow = False Then
                AddRow("", "", SubTotal, "", "", "", "", "")
            End If
        End If
        ' A single expense row is written inline as "Less:" with its amount in the third argument.
        ' Several expenses get a heading, amounts in the second argument, and a total row after
        ' the loop.
        If rsOthIncome.Rows.Count > 1 Then
            AddRow("    Less: Expenses", "", "", "", "", "", "", "")
        End If
        For rowIndexOS = 0 To rsOthIncome.Rows.Count - 1
            ' The running sum uses Val, while the displayed amount uses IIf, which shows DBNull as
            ' 0. Both give 0 for a null amount.
            ExpenseOnRaceHorse += Val(rsOthIncome.Rows(rowIndexOS).Item("Amount").ToString)
            If rsOthIncome.Rows.Count = 1 Then
                AddRow("    Less:  " & rsOthIncome.Rows(rowIndexOS).Item("ExpenseDescription").ToString, "", IIf(IsDBNull(rsOthIncome.Rows(rowIndexOS).Item("Amount")), 0, rsOthIncome.Rows(rowIndexOS).Item("Amount")), "", "", 1, "", "")
            Else
                AddRow("           " & rsOthIncome.Rows(rowIndexOS).Item("ExpenseDescription").ToString, IIf(IsDBNull(rsOthIncome.Rows(rowIndexOS).Item("Amount")), 0, rsOthIncome.Rows(rowIndexOS).Item("Amount")), "", "", "", "", "", "")
            End If
        Next

        If ExpenseOnRaceHorse > 0 And rsOthIncome.Rows.Count > 1 Then
            AddRow("", "", ExpenseOnRaceHorse, "", "", Line, "", "")
        End If
        ' The head total is SubTotal minus common expenses. For example, 50,000 - 5,000 = 45,000,
        ' placed in the fourth argument.
        AddRow("   Income chargeable under the head 'Other Sources'", "", "", (SubTotal - ExpenseOnRaceHorse), "", "", "", "")
        ' racehorse is 0 when no race-horse record exists, and it holds only the last such
        ' record's value when there are several.
        If racehorse < 0 Then
            AddRow("   Loss from Owning Race Horses to be carried forward", "", racehorse, "", "", "", "", "")
        End If


        rsOthIncome.Clear()
        rsOthIncome = New DataTable
        'For Income of Spouce, Son's Wife and Other Persons added in Assesse's

        StrSql = "select * from OthIncOfRelative where AssesseeNo='" & intAssesseeNo.ToString & "'  and AY='" & strAY.ToString & "'"
        ' Only the first OthIncOfRelative row is read. Further rows for the same assessee and year
        ' are ignored.
        rsOthIncome = GetTable(StrSql)

        Dim dblSpouceIncome As Double
        Dim dblAssetToSpouce As Double
        Dim dblAssetToSunsWife As Double
        If rsOthIncome.Rows.Count > 0 Then

            dblSpouceIncome = Val(rsOthIncome.Rows(0).Item("SpouceIncome").ToString)
            dblAssetToSpouce = Val(rsOthIncome.Rows(0).Item("AssetToSpouce").ToString)
            dblAssetToSunsWife = Val(rsOthIncome.Rows(0).Item("AssetToSunsWife").ToString)

            ' When at least two of the three amounts are positive, each is listed in the third
            ' argument and their sum in the fourth. The spouse-asset row is written in that branch
            ' even when its amount is 0. For example, 10,000 and 5,000 with nothing for the son's
            ' wife gives a total of 15,000.
            If (dblSpouceIncome > 0 And dblAssetToSpouce > 0) Or (dblSpouceIncome > 0 And dblAssetToSunsWife > 0) Or (dblAssetToSpouce > 0 And dblAssetToSunsWife > 0) Then
                Dim dblTotPerson As Double
                dblTotPerson = 0
                If dblSpouceIncome > 0 Then
                    AddRow("• Income to the spouce from a concern in which the assessee has a substantial interest", "", dblSpouceIncome, "", "", "", "", "")
                    dblTotPerson += dblSpouceIncome
                End If
                If dblAssetToSpouce > 0 And dblAssetToSunsWife = 0 Then
                    AddRow("• Asset transfered to the spouce by the assessee otherwise than for adequate consideration", "", dblAssetToSpouce, "", "", Line, "", "")
                Else
                    AddRow("• Asset transfered to the spouce by the assessee otherwise than for adequate consideration", "", dblAssetToSpouce, "", "", "", "", "")
                End If
                dblTotPerson += dblAssetToSpouce
                If dblAssetToSunsWife > 0 Then
                    AddRow("• Asset transfered to suns wife by the assessee otherwise than for adequate consideration", "", dblAssetToSunsWife, "", "", Line, "", "")
                    dblTotPerson += dblAssetToSunsWife
                End If
                AddRow("Income of Other Persons added", "", "", dblTotPerson, "", "", "", "")
            Else
                ' With at most one positive amount, that amount goes directly into the fourth
                ' argument and no total row is added.
                If dblSpouceIncome > 0 Then
                    AddRow("• Income to the spouce from a concern in which the assessee has a substantial interest", "", "", dblSpouceIncome, "", "", "", "")
                End If
                If dblAssetToSpouce > 0 Then
                    AddRow("• Asset transfered to the spouce by the assessee otherwise than for adequate consideration", "", "", dblAssetToSpouce, "", "", "", "")
                End If
                If dblAssetToSunsWife > 0 Then
                    AddRow("• Asset transfered to suns wife by the assessee otherwise than for adequate consideration", "", "", dblAssetToSunsWife, "", "", "", "")
                End If
            End If
        End If


        Dim dtOthPerson As New DataTable
        ' Each OthPersonIncome row is one minor. All minors' income records are loaded once and
        ' filtered per minor below.
        StrSql = "SELECT * FROM OthPersonIncome where AssesseeNo='" & intAssesseeNo.ToString & "' AND AY='" & strAY.ToString & "'"
        dtOthPerson = GetTable(StrSql)

        StrSql = "SELECT * FROM OthIncome WHERE AssesseeNo='" & intAssesseeNo.ToString & "' AND AY='" & strAY.ToString & "' AND MinorNo<>0"
        rsOthIncome.Clear()
        rsOthIncome = New DataTable
        rsOthIncome = GetTable(StrSql)

        Dim dblTotpersonincome As Double = 0
        Dim dblOtherpersontaxableincome As Double = 0
        For rowIndexOth = 0 To dtOthPerson.Rows.Count - 1
            AddRow("Minor's Income - " & dtOthPerson.Rows(rowIndexOth).Item("MinorName").ToString, "", "", "", "", "", "", "")
            ' Records are matched by position: the n-th OthPersonIncome row (counting from 0)
            ' takes the records with MinorNo n + 1. The two tables must therefore agree in order.
            Dim tmpRows As DataRow() = rsOthIncome.Select("MinorNo=" & (rowIndexOth + 1).ToString)
            dblOtherpersontaxableincome = 0

            ' Exempt is reset once per minor, not per record. The Select has no Case Else, so an
            ' unlisted source keeps the label set by an earlier record of the same minor.
            Exempt = ""

            For Rowindex = 0 To tmpRows.Length - 1

                Select Case tmpRows(Rowindex).Item("strOthIncomeSource").ToString
                    Case "Dividend"
                        Exempt = "Exempt u/s 10(34)"
                    Case "PPF Interest"
                        Exempt = "Exempt u/s 10(11)"
                    Case "Income from units of UTI / Mutual Fund / Specified Co."
                        Exempt = "Exempt u/s 10(35)"
                    Case "Income from transfer of units of the Unit Scheme, 1964", "Allowances (other than daily) received by MLA"
                        Exempt = "Exempt u/s 10(17)"
                    Case "Sum received under a Life Insurance Policy"
                        Exempt = "Exempt u/s Sec10(10D)"
                End Select

                OtherInc = Val(tmpRows(Rowindex).Item("OthIncome").ToString)
                Expenses = Val(tmpRows(Rowindex).Item("OthIncExpenses").ToString)
                strEXpdesc = tmpRows(Rowindex).Item("OthIncExpensesDesc").ToString
                taxableIncome = Val(tmpRows(Rowindex).Item("OthIncTaxable").ToString)
                Dim otherInfo As String = tmpRows(Rowindex).Item("OthIncOthInfo").ToString

                ' Records with expenses show gross, less expenses and net. Taxable records without
                ' expenses show the net, and on the last of several records also the minor's
                ' running total. Fully exempt records show the amount with the label. Negative
                ' taxable income without expenses adds nothing.
                If taxableIncome >= 0 And Expenses > 0 Then
                    AddRow("• " & tmpRows(Rowindex).Item("strOthIncomeSource").ToString & " " & otherInfo, OtherInc, "", "", "", "", "", "")
                    AddRow("Less :Expenses " & strEXpdesc, Expenses, "", "", Line, "", "", "")
                    If tmpRows.Length - 1 = Rowindex And Rowindex >= 1 Then
                        AddRow("", "", taxableIncome, "", "", "", "", "")
                    Else
                        AddRow("", "", taxableIncome, "", "", "", "", "")
                    End If
                    dblOtherpersontaxableincome += taxableIncome
                ElseIf taxableIncome > 0 And Expenses = 0 Then
                    dblOtherpersontaxableincome += taxableIncome
                    If tmpRows.Length - 1 = Rowindex And Rowindex > 0 Then
                        AddRow("• " & tmpRows(Rowindex).Item("strOthIncomeSource").ToString & " " & otherInfo, "", taxableIncome, "", "", 1, "", "")
                        AddRow("", "", dblOtherpersontaxableincome, "", "", "", "", "")
                    Else
                        AddRow("• " & tmpRows(Rowindex).Item("strOthIncomeSource").ToString & " " & otherInfo, "", taxableIncome, "", "", "", "", "")
                    End If
                Else
                    If taxableIncome = 0 And Expenses = 0 Then

                        If tmpRows.Length - 1 = Rowindex Then
                            AddRow("• " & tmpRows(Rowindex).Item("strOthIncomeSource").ToString & " Rs." & OtherInc.ToString & " " & Exempt, "", taxableIncome, "", "", Line, "", "")
                        Else
                            AddRow("• " & tmpRows(Rowindex).Item("strOthIncomeSource").ToString & " Rs." & OtherInc.ToString & " " & Exempt, "", taxableIncome, "", "", "", "", "")
                        End If
                        dblOtherpersontaxableincome += taxableIncome
                    End If
                End If

            Next

            ' The 10(32) exemption is 1,500 per minor, or 0 under the new regime from AY 2021-22.
            ' For example, 4,000 becomes less 1,500 = 2,500, while 1,000 becomes less 1,000 = 0.
            If dblOtherpersontaxableincome > 0 Then

                Dim dblExempt As Double = 0
                If blnNewTaxRegime And strAY >= "2021-22" Then
                    dblExempt = 0
                Else
                    dblExempt = 1500
                End If

                ' With one minor, the net total goes straight into the fourth argument. With
                ' several, each minor's net goes in the third argument, and the grand total is
                ' written after the loop.
                If dtOthPerson.Rows.Count - 1 = 0 Then
                    AddRow("Less : Exempt u/s 10(32)", "", IIf(dblOtherpersontaxableincome > dblExempt, dblExempt, dblOtherpersontaxableincome), "", "", 1, "", "")
                    taxableIncome = IIf(dblOtherpersontaxableincome > dblExempt, dblOtherpersontaxableincome - dblExempt, 0)
                    dblTotpersonincome += taxableIncome
                    AddRow("", "", "", dblTotpersonincome, "", "", 1, "")
                Else

                    AddRow("Less : Exempt u/s 10(32)", "", IIf(dblOtherpersontaxableincome > dblExempt, dblExempt, dblOtherpersontaxableincome), "", "", 1, "", "")
                    taxableIncome = IIf(dblOtherpersontaxableincome > dblExempt, dblOtherpersontaxableincome - dblExempt, 0)
                    AddRow("", "", taxableIncome, "", "", 1, "", "")
                    dblTotpersonincome += taxableIncome
                End If

            End If

        Next

        'Add Minor Income Total
        If dblTotpersonincome <> 0 And dtOthPerson.Rows.Count - 1 > 0 Then
            AddRow("Income of Other Persons added", "", "", dblTotpersonincome, "", "", Line, "")
        End If

        ' Writes back the rows added to dtReport, using the same Sec 5 query that loaded it.
        UpdateDataSet(strDt, dtReport)

ExitSub:
        Exit Sub
ErrorHandle:
        ' Logs under the "OS - ReportTable" label, reports the errors, then resumes at ExitSub, so
        ' the method returns normally to its caller.
        ClsError.LogError("OS - ReportTable")
        ClsError.ReportErrors()
        Resume ExitSub

    End Sub

End Class
