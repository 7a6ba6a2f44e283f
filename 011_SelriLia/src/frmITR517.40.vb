' Loads one assessee's business and profession data for the assessment year in strAY from the
' database and fills the form's grids: the business activity list, the BP schedule, the OI
' adjustment sheet, the sprBPSec and sprBP1 grids and the 10A/10AA schedules. The routine first
' reads firm-level settings and lists the businesses. It then works out the overall profit figure,
' asking the user when speculation or specified businesses exist, and computes deemed profit for
' each presumptive business. After that it spreads the add/less adjustments and the section-wise
' adjustment rows into fixed cells, then calls the grids' change handlers to recompute totals.
' Every query is filtered by the form-level intAssesseeNo and strAY, and builds its text in the
' shared strsql. Several cells are added onto rather than replaced, so the order of the blocks
' matters; for example, OI row 58 is set before the section 40 rows add to it.
Partial Public Class frmITR517
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Needs intAssesseeNo, strAY and blnIsMySql set beforehand. The cells it accumulates into
    ''' (SchBP rows 55-57, 71-72, 76-77 and 79, OI rows 78-84) are expected to be blank or zero on
    ''' entry, because the code adds onto whatever they already hold.
    ''' </summary>
    Private Sub FillScheduleBP()
        Dim tblBusinessProfessionDetails, tblGoodsCarriage, tblAdjustmentSheet As New DataTable
        Dim intNoOfRows, i As Integer
        Dim reVersalInterest, reVersalSalary As Double
        Dim strBook6PerFlag As String = ""
        Dim strDesc As String
        Dim dblBookProfit, dblBookProfitFirm, dblNetProfitLoss, dblTotalDebit As Double
        Dim dblDebitAmount, SalaryAllowableFirm As Double
        Dim dblADj33BA, dblDebitUntilPff, dblCreditUntilPff As Double
        Dim strsql1 As String
        Dim flagNetProfitLoss, blnDeemedProfitFlag As Boolean
        Dim Salary, Interest As Double
        Dim NetProfit, Totalincome As Double
        Dim AddLessTable As New DataTable
        Dim AddLess44AE As Double
        Dim flagProceed As Boolean = False

        ' These firm-level values are read once and reused for every business. MultiBuss is kept
        ' as text and later compared with "True". SalaryToPartners and InterestToPartners become
        ' reVersalSalary and reVersalInterest, which are added back when deemed profit is raised
        ' and when row 51 is rebuilt. These queries filter only by assessee and AY, not by
        ' BussSrNo.
        strsql = "SELECT MultiBuss FROM BussFirmSalInt WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "'"
        strBook6PerFlag = Connect.Getsqlvalue(strsql, Nothing).ToString

        strsql = "SELECT SalaryToPartners FROM BussFirmSalInt WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' "
        ' Val turns an empty or non-numeric result into 0, so a missing firm row gives 0 here
        ' rather than an error in the arithmetic that follows.
        reVersalSalary = Val(Connect.Getsqlvalue(strsql, Nothing).ToString)

        strsql = "SELECT InterestToPartners FROM BussFirmSalInt WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' "
        reVersalInterest = Val(Connect.Getsqlvalue(strsql, Nothing).ToString)

        ' This one table drives three passes: the activity listing just below, the deemed-profit
        ' loop, and the speculation/specified loop near the end. Almost all of the BP work happens
        ' only when it has at least one row.
        strsql = "SELECT * FROM BusinessProfessionDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' "
        tblBusinessProfessionDetails = Connect.GetTable(strsql)

        If tblBusinessProfessionDetails.Rows.Count > 0 Then
            intNoOfRows = tblBusinessProfessionDetails.Rows.Count - 1

            For i = 0 To intNoOfRows
                ' The grid is kept one row longer than the data. For example, with RowCount 3 and
                ' i = 2 the grid grows to 4, which leaves a blank row after the last business.
                If i >= sprBusinessActivity_Sheet1.RowCount - 1 Then
                    sprBusinessActivity_Sheet1.RowCount += 1
                End If
                sprBusinessActivity_Sheet1.Cells(i, 0).Text = tblBusinessProfessionDetails.Rows(i).Item("BusinessCode").ToString
                ' Short codes get exactly one leading zero. "123" becomes "0123" and "12" becomes
                ' "012", while a four-character code is left unchanged.
                If Len(sprBusinessActivity_Sheet1.Cells(i, 0).Text) <= 3 Then
                    sprBusinessActivity_Sheet1.Cells(i, 0).Text = "0" & sprBusinessActivity_Sheet1.Cells(i, 0).Text
                End If

                sprBusinessActivity_Sheet1.Cells(i, 1).Text = tblBusinessProfessionDetails.Rows(i).Item("BusinessName").ToString
                sprBusinessActivity_Sheet1.Cells(i, 2).Text = tblBusinessProfessionDetails.Rows(i).Item("BusinessNature").ToString

                If tblBusinessProfessionDetails.Rows(i).Item("Business").ToString = "44AD Details" Then
                    flagProceed = True
                End If

                ' A null SetOffFlag gives False, and any non-zero numeric value gives True.
                ' blnBPSetOff is reassigned on every pass, so the last business row decides its
                ' final value.
                blnBPSetOff = IIf(IsDBNull(tblBusinessProfessionDetails.Rows(i).Item("SetOffFlag")), False, Val(tblBusinessProfessionDetails.Rows(i).Item("SetOffFlag").ToString))
            Next

            ' Every SUM in this method comes in two dialects. The non-MySQL branch wraps the
            ' column in convert(bigint, ...), which is SQL Server syntax, while the MySQL branch
            ' sums the column directly. Any change to one query must be made in both branches.
            If blnIsMySql = False Then
                strsql = "SELECT sum(convert(bigint,TotalSalaryInterest)) AS TotalSalaryInterest FROM BussIncomeFromFirm WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "'"
            Else
                strsql = "SELECT sum(TotalSalaryInterest) AS TotalSalaryInterest FROM BussIncomeFromFirm WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "'"
            End If

            ' This is the total salary and interest received from firms. It goes to row 40, and a
            ' zero total is shown as a blank cell instead of 0.
            Totalincome = Val(Connect.Getsqlvalue(strsql, Nothing).ToString)
            sprSchBP_Sheet1.Cells(40, 5).Text = IIf(Totalincome = 0, "", Totalincome)


            If blnIsMySql = False Then
                strsql = "SELECT sum(convert(bigint,NetProfitLoss)) AS NetProfitLoss FROM BusinessProfessionDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND BusOrProfNature='Speculation Business'"
            Else
                strsql = "SELECT sum(NetProfitLoss) AS NetProfitLoss FROM BusinessProfessionDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND BusOrProfNature='Speculation Business'"
            End If

            ' netprofitloss1 is the speculation total and netprofitloss2 is the specified total.
            ' Together they decide whether the user is asked the question below and whether the
            ' loop over those businesses near the end runs.
            Dim netprofitloss1 As Double = Val(Connect.Getsqlvalue(strsql, Nothing).ToString)

            If blnIsMySql = False Then
                strsql = "SELECT sum(convert(bigint,NetProfitLoss)) AS NetProfitLoss FROM BusinessProfessionDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND BusOrProfNature='Specified Business'"
            Else
                strsql = "SELECT sum(NetProfitLoss) AS NetProfitLoss FROM BusinessProfessionDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND BusOrProfNature='Specified Business'"
            End If

            Dim netprofitloss2 As Double = Val(Connect.Getsqlvalue(strsql, Nothing).ToString)

            If netprofitloss1 <> 0 Or netprofitloss2 <> 0 Then
                ' On Yes, row 1 gets the grand total including both kinds, rows 2 and 3 show the
                ' two amounts, and rows 70 and 75 repeat them. On No, row 1 gets the total without
                ' them and rows 70 and 75 still get the amounts. For example, with speculation
                ' 20000, specified 0 and other businesses 80000: Yes gives row 1 = 100000 and row
                ' 2 = 20000, while No gives row 1 = 80000. In both cases row 70 = 20000.
                If MsgBox("Whether Net Profit Loss from Speculative/Specified Business included in Profit & Loss Account", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    If blnIsMySql = False Then
                        strsql = "SELECT sum(convert(bigint,NetProfitLoss)) AS NetProfitLoss FROM BusinessProfessionDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "'"
                    Else
                        strsql = "SELECT sum(NetProfitLoss) AS NetProfitLoss FROM BusinessProfessionDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "'"
                    End If

                    sprSchBP_Sheet1.Cells(1, 5).Text = Connect.Getsqlvalue(strsql, Nothing)

                    sprSchBP_Sheet1.Cells(2, 5).Text = netprofitloss1
                    sprSchBP_Sheet1.Cells(3, 5).Text = netprofitloss2
                    sprSchBP_Sheet1.Cells(70, 5).Text = sprSchBP_Sheet1.Cells(2, 5).Text
                    sprSchBP_Sheet1.Cells(75, 5).Text = sprSchBP_Sheet1.Cells(3, 5).Text

                    ' flagNetProfitLoss records the user's answer (True for Yes).
                    flagNetProfitLoss = True
                Else
                    If blnIsMySql = False Then
                        strsql = "SELECT sum(convert(bigint,NetProfitLoss)) AS NetProfitLoss FROM BusinessProfessionDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND BusOrProfNature Not In('Speculation Business','Specified Business') "
                    Else
                        strsql = "SELECT sum(NetProfitLoss) AS NetProfitLoss FROM BusinessProfessionDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND BusOrProfNature Not In('Speculation Business','Specified Business') "
                    End If
                    sprSchBP_Sheet1.Cells(1, 5).Text = Connect.Getsqlvalue(strsql, Nothing)

                    sprSchBP_Sheet1.Cells(70, 5).Text = netprofitloss1
                    sprSchBP_Sheet1.Cells(75, 5).Text = netprofitloss2
                    flagNetProfitLoss = False
                End If
            Else
                ' When neither kind exists, no question is asked. Row 1 takes the plain total
                ' through Val, so an empty sum shows as 0.
                If blnIsMySql = False Then
                    strsql = "SELECT sum(convert(bigint,NetProfitLoss)) AS NetProfitLoss FROM BusinessProfessionDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "'"
                Else
                    strsql = "SELECT sum(NetProfitLoss) AS NetProfitLoss FROM BusinessProfessionDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "'"
                End If
                sprSchBP_Sheet1.Cells(1, 5).Text = Val(Connect.Getsqlvalue(strsql, Nothing).ToString)
                flagNetProfitLoss = False
            End If
            ' The value is read back from row 1 after the branch, so dblTotalDebit reflects
            ' whichever total was written. It is the base for the deemed-profit comparisons and
            ' for row 9.
            dblTotalDebit = Val(sprSchBP_Sheet1.Cells(1, 5).Value)

            ' This is a second pass over the same business rows. Speculation and specified
            ' businesses are skipped here and handled near the end. Only the 44AD, 44ADA and 44AE
            ' cases set blnDeemedProfitFlag, so businesses of any other type bypass the whole
            ' deemed-profit block.
            For i = 0 To tblBusinessProfessionDetails.Rows.Count - 1
                If tblBusinessProfessionDetails.Rows(i).Item("BusOrProfNature").ToString <> "Speculation Business" And tblBusinessProfessionDetails.Rows(i).Item("BusOrProfNature").ToString <> "Specified Business" Then
                    Select Case tblBusinessProfessionDetails.Rows(i).Item("Business").ToString
                        Case "44AD Details"
                            ' For 44AD the source depends on the trimmed nature. Civil
                            ' construction uses DeemedProfit, a LIC agent uses summed Income from
                            ' BussLICAgent, a government bonds agent uses GovtAgentIncome, and
                            ' anything else uses DeemedProfit plus Account6Per. Each query is tied
                            ' to this business through BussSrNo = SrNo.
                            Select Case tblBusinessProfessionDetails.Rows(i).Item("BusOrProfNature").ToString.Trim
                                Case "Civil Construction (Contractor)"
                                    strsql = "SELECT DeemedProfit FROM BookAccountDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND BussSrNo = " & tblBusinessProfessionDetails.Rows(i).Item("SrNo").ToString

                                Case "LIC Agent"
                                    strsql = "SELECT sum(Income) FROM BussLICAgent WHERE AssesseeNo = " & intAssesseeNo.ToString & " And AY = '" & strAY & "' And BussSrNo = " & tblBusinessProfessionDetails.Rows(i).Item("SrNo").ToString

                                Case "Agents of Govt. Bonds & Securities"
                                    strsql = "SELECT GovtAgentIncome FROM BookAccountDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND BussSrNo = " & tblBusinessProfessionDetails.Rows(i).Item("SrNo").ToString

                                Case Else
                                    strsql = "SELECT sum(DeemedProfit+Account6Per) FROM BookAccountDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND BussSrNo = " & tblBusinessProfessionDetails.Rows(i).Item("SrNo").ToString

                            End Select

                            ' The chosen query runs once here for all four 44AD natures, so a new
                            ' nature only needs its own strsql in the Select above.
                            dblBookProfit = Val(Connect.Getsqlvalue(strsql, Nothing).ToString)
                            blnDeemedProfitFlag = True

                        Case "44ADA Details"
                            strsql = "SELECT DeemedProfit FROM BookAccountDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND BussSrNo = " & tblBusinessProfessionDetails.Rows(i).Item("SrNo").ToString
                            dblBookProfit = Val(Connect.Getsqlvalue(strsql, Nothing).ToString)
                            blnDeemedProfitFlag = True

                        Case "44AE Details"
                            If blnIsMySql = False Then
                                ' For 44AE the figure is the sum of Income44AE over all
                                ' goods-carriage rows belonging to this business.
                                strsql = "SELECT sum(convert(bigint,Income44AE)) AS Income44AE FROM BussGoodsCarriage WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND BussSrNo = " & tblBusinessProfessionDetails.Rows(i).Item("SrNo").ToString
                            Else
                                strsql = "SELECT sum(Income44AE) AS Income44AE FROM BussGoodsCarriage WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND BussSrNo = " & tblBusinessProfessionDetails.Rows(i).Item("SrNo").ToString
                            End If

                            dblBookProfit = Val(Connect.Getsqlvalue(strsql, Nothing).ToString)
                            blnDeemedProfitFlag = True
                    End Select

                    If blnDeemedProfitFlag = True Then
                        ' dblDebitAmount is this business's additions minus its deductions. For
                        ' example, Add rows of 5000 and Less rows of 2000 give 3000.
                        strsql = "SELECT sum(AddLessAmt) AS AddLessAmt FROM BussAddLess WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND  AddLessType='Add' AND BussSrNo = " & tblBusinessProfessionDetails.Rows(i).Item("SrNo").ToString
                        dblDebitAmount = Val(Connect.Getsqlvalue(strsql, Nothing).ToString)
                        strsql = "SELECT sum(AddLessAmt) AS AddLessAmt FROM BussAddLess WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND  AddLessType='Less' AND BussSrNo = " & tblBusinessProfessionDetails.Rows(i).Item("SrNo").ToString

                        dblDebitAmount = dblDebitAmount - Val(Connect.Getsqlvalue(strsql, Nothing).ToString)
                        strsql = "SELECT BookProfit FROM BussFirmSalInt WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND BussSrNo = " & tblBusinessProfessionDetails.Rows(i).Item("SrNo").ToString

                        ' When both firm values (BookProfit and SalaryAllowable) come back zero,
                        ' including when no row exists since Val gives 0, the deemed profit from
                        ' above is used unchanged.
                        dblBookProfitFirm = Val(Connect.Getsqlvalue(strsql, Nothing).ToString)
                        strsql = "SELECT SalaryAllowable FROM BussFirmSalInt WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND BussSrNo = " & tblBusinessProfessionDetails.Rows(i).Item("SrNo").ToString

                        SalaryAllowableFirm = Val(Connect.Getsqlvalue(strsql, Nothing).ToString)

                        If dblBookProfitFirm = 0 And SalaryAllowableFirm = 0 Then
                        Else
                            ' There are three rules. With the flag "True" and positive profit, the
                            ' profit is kept. With the flag "True" and profit of zero or less, the
                            ' profit becomes dblTotalDebit + dblDebitAmount when that is not
                            ' smaller; for example, profit -500, total 1000 and debit 200 give
                            ' 1200. Without the flag, the profit is raised to dblTotalDebit +
                            ' salary + interest if that is larger; for example, 50000 + 20000 +
                            ' 10000 = 80000 replaces 60000.
                            If strBook6PerFlag = "True" And dblBookProfit > 0 Then
                                dblBookProfit = dblBookProfit
                            ElseIf strBook6PerFlag = "True" Then
                                If dblTotalDebit + dblDebitAmount >= dblBookProfit Then
                                    dblBookProfit = dblTotalDebit + dblDebitAmount
                                Else
                                    dblBookProfit = dblBookProfit
                                End If
                            Else
                                If dblTotalDebit + reVersalSalary + reVersalInterest > dblBookProfit Then
                                    dblBookProfit = dblTotalDebit + reVersalSalary + reVersalInterest
                                End If
                            End If

                        End If


                        strDesc = tblBusinessProfessionDetails.Rows(i).Item("Business").ToString

                        ' Profit is accumulated by kind, so two 44AD businesses of 30000 and 15000
                        ' leave 45000 in row 55. A blank cell counts as 0 through Val.
                        Select Case strDesc
                            Case "44AD Details"
                                sprSchBP_Sheet1.Cells(55, 5).Text = Val(sprSchBP_Sheet1.Cells(55, 5).Value) + dblBookProfit
                            Case "44ADA Details"
                                sprSchBP_Sheet1.Cells(56, 5).Text = Val(sprSchBP_Sheet1.Cells(56, 5).Value) + dblBookProfit
                            Case "44AE Details"
                                sprSchBP_Sheet1.Cells(57, 5).Text = Val(sprSchBP_Sheet1.Cells(57, 5).Value) + dblBookProfit
                        End Select

                        ' With the flag "True", the figure is taken from row 66. Otherwise a
                        ' non-negative dblTotalDebit is grossed up by salary and interest, and a
                        ' negative one falls back to this business's own NetProfitLoss plus its
                        ' net adjustments. The value is overwritten for each qualifying business,
                        ' so the last one wins, and it stays 0 when none qualifies.
                        If strBook6PerFlag = "True" Then
                            dblNetProfitLoss = Val(sprSchBP_Sheet1.Cells(66, 5).Value)
                        Else
                            If dblTotalDebit >= 0 Then
                                dblNetProfitLoss = dblTotalDebit + reVersalSalary + reVersalInterest
                            Else
                                dblNetProfitLoss = Val(tblBusinessProfessionDetails.Rows(i).Item("NetProfitLoss").ToString) + dblDebitAmount
                            End If
                        End If
                    End If
                    ' The flag is cleared for every row, including skipped ones, so the next
                    ' business must match a presumptive case by itself.
                    blnDeemedProfitFlag = False
                End If
            Next

            ' Negative totals are floored at zero. For example, -1500 in row 55 becomes 0, and
            ' positive values pass through unchanged.
            sprSchBP_Sheet1.Cells(55, 5).Text = IIf(Val(sprSchBP_Sheet1.Cells(55, 5).Value) < 0, 0, Val(sprSchBP_Sheet1.Cells(55, 5).Value))
            sprSchBP_Sheet1.Cells(56, 5).Text = IIf(Val(sprSchBP_Sheet1.Cells(56, 5).Value) < 0, 0, Val(sprSchBP_Sheet1.Cells(56, 5).Value))
            sprSchBP_Sheet1.Cells(57, 5).Text = IIf(Val(sprSchBP_Sheet1.Cells(57, 5).Value) < 0, 0, Val(sprSchBP_Sheet1.Cells(57, 5).Value))
            ' Row 9 gets the net profit figure from the loop, with a negative value shown as 0.
            sprSchBP_Sheet1.Cells(9, 5).Text = IIf(dblNetProfitLoss < 0, 0, dblNetProfitLoss)

            ''Get Debit and credit transfer
            AddLessTable = New DataTable
            ' Every add/less row for the year is dispatched on its trimmed description. Fixed
            ' descriptions write a single cell, so a repeated description rewrites that cell.
            ' Descriptions with no case of their own fall through to Case Else and are totalled by
            ' type.
            strsql = "SELECT * FROM BussAddLess WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "'"
            AddLessTable = Connect.GetTable(strsql)

            If AddLessTable.Rows.Count > 0 Then
                For intNoOfRows = 0 To AddLessTable.Rows.Count - 1
                    Select Case AddLessTable.Rows(intNoOfRows).Item("AddLessDesc").ToString.Trim
                        Case "Depreciation debited to P & L A/c"
                            ' The same description text is passed to AddLessAmount, and the result
                            ' lands in a fixed SchBP row. The single-cell cases further down
                            ' follow the same pattern.
                            sprSchBP_Sheet1.Cells(24, 5).Text = AddLessAmount("Depreciation debited to P & L A/c")

                        Case "Depreciation allowable as per Income Tax act"
                            sprSchBP_Sheet1.Cells(26, 5).Text = AddLessAmount("Depreciation allowable as per Income Tax act")

                        Case "Income credited to P&L A/c consider under other heads of income"
                            ' strsql1 ends with "Description = ", so each quoted head appended to
                            ' it completes the query. The four heads fill rows 4 to 7 in order.
                            strsql1 = "SELECT sum(Amount) AS Amount FROM BussAdjDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND SectionName = 'OtherHeadsIncome' AND Description = "
                            strsql = strsql1 & "'Salaries'"
                            sprSchBP_Sheet1.Cells(4, 5).Text = Val(Connect.Getsqlvalue(strsql, Nothing).ToString)
                            strsql = strsql1 & "'House Property'"
                            sprSchBP_Sheet1.Cells(5, 5).Text = Val(Connect.Getsqlvalue(strsql, Nothing).ToString)
                            strsql = strsql1 & "'Capital Gain'"
                            sprSchBP_Sheet1.Cells(6, 5).Text = Val(Connect.Getsqlvalue(strsql, Nothing).ToString)
                            strsql = strsql1 & "'Other Sources'"
                            sprSchBP_Sheet1.Cells(7, 5).Text = Val(Connect.Getsqlvalue(strsql, Nothing).ToString)

                        Case "Expenses debited to P&L A/c considered under other heads of income"
                            ' Expenses use a different SectionName text from the income case above
                            ' and have no Salaries line, so only rows 17 to 19 are filled.
                            strsql1 = "SELECT sum(Amount) AS Amount FROM BussAdjDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND SectionName = 'Expence Other Heads Income' AND Description = "
                            strsql = strsql1 & "'House Property'"
                            sprSchBP_Sheet1.Cells(17, 5).Text = Val(Connect.Getsqlvalue(strsql, Nothing).ToString)
                            strsql = strsql1 & "'Capital Gain'"
                            sprSchBP_Sheet1.Cells(18, 5).Text = Val(Connect.Getsqlvalue(strsql, Nothing).ToString)
                            strsql = strsql1 & "'Other Sources'"
                            sprSchBP_Sheet1.Cells(19, 5).Text = Val(Connect.Getsqlvalue(strsql, Nothing).ToString)

                        Case "Exempt Income included  in P & L A/c"
                            strsql1 = "SELECT sum(Amount) AS Amount FROM BussAdjDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND SectionName = 'PL Exempt' AND Description = "
                            strsql = strsql1 & "'Shares of income from firm(s)'"
                            ' Shares from firms and from AOP/BOI go to rows 11 and 12 as the raw
                            ' query result, without passing through Val.
                            sprSchBP_Sheet1.Cells(11, 5).Text = Connect.Getsqlvalue(strsql, Nothing)
                            strsql = strsql1 & "'Shares of income from AOP/BOI'"
                            sprSchBP_Sheet1.Cells(12, 5).Text = Connect.Getsqlvalue(strsql, Nothing)

                            ' All other exempt items are listed in the sprBP1 grid. Reusing i here
                            ' does not disturb the business loop, which has already finished. The
                            ' grid is written from row 0 each time, so if this description
                            ' repeats, the same rows are overwritten.
                            strsql = "SELECT Amount,Description FROM BussAdjDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND SectionName = 'PL Exempt' AND Description Not in('Shares of income from firm(s)','Shares of income from AOP/BOI')"
                            Dim dtExempt As New DataTable
                            dtExempt.Clear()
                            dtExempt = Connect.GetTable(strsql)

                            If dtExempt.Rows.Count > 0 Then
                                For i = 0 To dtExempt.Rows.Count - 1
                                    If i >= sprBP1_Sheet1.RowCount - 1 Then
                                        sprBP1_Sheet1.RowCount += 1
                                    End If
                                    sprBP1_Sheet1.Cells(i, 0).Text = IIf(IsDBNull(dtExempt.Rows(i).Item("Description")), "", dtExempt.Rows(i).Item("Description"))
                                    sprBP1_Sheet1.Cells(i, 1).Text = Val(IIf(IsDBNull(dtExempt.Rows(i).Item("Amount")), "", dtExempt.Rows(i).Item("Amount")))
                                Next
                                ' The button handler is called directly once the grid is filled,
                                ' and only when at least one other exempt item exists.
                                btnBP1_Click(New Object, New EventArgs)
                            End If

                        Case "Expenses debited to P & L A/c related to exempt income"
                            sprSchBP_Sheet1.Cells(20, 5).Text = AddLessAmount("Expenses debited to P & L A/c related to exempt income")

                        Case "Amount debited to P & L A/c to the extent disallowable u/s 36"
                            sprSchBP_Sheet1.Cells(30, 5).Text = AddLessAmount("Amount debited to P & L A/c to the extent disallowable u/s 36")

                        Case "Amount debited to P & L A/c to the extent disallowable u/s 37"
                            sprSchBP_Sheet1.Cells(31, 5).Text = AddLessAmount("Amount debited to P & L A/c to the extent disallowable u/s 37")

                        ' Rows with this description write nothing here. Row 32 is set after the
                        ' loop from the BussFirmSalInt totals.
                        Case "Amount debited to P & L A/c to the extent disallowable u/s 40"

                        Case "Amount debited to P & L A/c to the extent disallowable u/s 40A"
                            sprSchBP_Sheet1.Cells(33, 5).Text = AddLessAmount("Amount debited to P & L A/c to the extent disallowable u/s 40A")

                        Case "Amount debited to P & L A/c disallowable u/s 43B"
                            sprSchBP_Sheet1.Cells(34, 5).Text = AddLessAmount("Amount debited to P & L A/c disallowable u/s 43B")

                        Case "Interest disallowable u/s 23 of the Micro, Small & Medium Ent. Development Act, 2006"
                            sprSchBP_Sheet1.Cells(35, 5).Text = AddLessAmount("Interest disallowable u/s 23 of the Micro, Small & Medium Ent. Development Act, 2006")

                        Case "Deemed income u/s 41"
                            sprSchBP_Sheet1.Cells(36, 5).Text = AddLessAmount("Deemed income u/s 41")

                        Case "Deemed income u/s 33AB/33ABA/33AC/35ABB/72A/80HHD/80-IA"
                            ' Section '33' rows are mapped by description to sprBPSec rows 0 to
                            ' 11, and each amount is also summed into dblADj33BA. Descriptions not
                            ' listed are ignored. The total is declared once and never reset, so
                            ' each pass through this case adds onto it.
                            strsql = "SELECT Amount,Description FROM BussAdjDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND SectionName = '33'"
                            dt1 = New DataTable

                            dt1 = Connect.GetTable(strsql)

                            If dt1.Rows.Count > 0 Then
                                For intM = 0 To dt1.Rows.Count - 1
                                    Select Case dt1.Rows(intM).Item("Description").ToString
                                        Case "Deemed Income u/s 32AC"
                                            sprBPSec_Sheet1.Cells(0, 1).Text = dt1.Rows(intM).Item("Amount").ToString
                                            dblADj33BA += Val(dt1.Rows(intM).Item("Amount").ToString)
                                        Case "Deemed Income u/s 32AD"
                                            sprBPSec_Sheet1.Cells(1, 1).Text = dt1.Rows(intM).Item("Amount").ToString
                                            dblADj33BA += Val(dt1.Rows(intM).Item("Amount").ToString)

                                        Case "Deemed income u/s 33AB"
                                            sprBPSec_Sheet1.Cells(2, 1).Text = dt1.Rows(intM).Item("Amount").ToString
                                            dblADj33BA += Val(dt1.Rows(intM).Item("Amount").ToString)

                                        Case "Deemed income u/s 33ABA"
                                            sprBPSec_Sheet1.Cells(3, 1).Text = dt1.Rows(intM).Item("Amount").ToString
                                            dblADj33BA += Val(dt1.Rows(intM).Item("Amount").ToString)

                                        Case "Deemed income u/s 35ABA"
                                            sprBPSec_Sheet1.Cells(4, 1).Text = dt1.Rows(intM).Item("Amount").ToString
                                            dblADj33BA += Val(dt1.Rows(intM).Item("Amount").ToString)

                                        Case "Deemed income u/s 35ABB"
                                            sprBPSec_Sheet1.Cells(5, 1).Text = dt1.Rows(intM).Item("Amount").ToString
                                            dblADj33BA += Val(dt1.Rows(intM).Item("Amount").ToString)

                                        Case "Deemed income u/s 35AC"
                                            sprBPSec_Sheet1.Cells(6, 1).Text = dt1.Rows(intM).Item("Amount").ToString
                                            dblADj33BA += Val(dt1.Rows(intM).Item("Amount").ToString)

                                        Case "Deemed Income u/s 40A(3A)"
                                            sprBPSec_Sheet1.Cells(7, 1).Text = dt1.Rows(intM).Item("Amount").ToString
                                            dblADj33BA += Val(dt1.Rows(intM).Item("Amount").ToString)

                                        Case "Deemed income u/s 33AC"
                                            sprBPSec_Sheet1.Cells(8, 1).Text = dt1.Rows(intM).Item("Amount").ToString
                                            dblADj33BA += Val(dt1.Rows(intM).Item("Amount").ToString)

                                        Case "Deemed income u/s 72A"
                                            sprBPSec_Sheet1.Cells(9, 1).Text = dt1.Rows(intM).Item("Amount").ToString
                                            dblADj33BA += Val(dt1.Rows(intM).Item("Amount").ToString)

                                        Case "Deemed income u/s 80HHD"
                                            sprBPSec_Sheet1.Cells(10, 1).Text = dt1.Rows(intM).Item("Amount").ToString
                                            dblADj33BA += Val(dt1.Rows(intM).Item("Amount").ToString)

                                        Case "Deemed income u/s 80-IA"
                                            sprBPSec_Sheet1.Cells(11, 1).Text = dt1.Rows(intM).Item("Amount").ToString
                                            dblADj33BA += Val(dt1.Rows(intM).Item("Amount").ToString)

                                    End Select
                                Next
                            End If

                            ' The running total of the section 33-type amounts goes to row 37.
                            sprSchBP_Sheet1.Cells(37, 5).Text = dblADj33BA


                        Case "Deemed income under section 43CA"
                            sprSchBP_Sheet1.Cells(38, 5).Text = AddLessAmount("Deemed income under section 43CA")
                        Case "Deduction allowable u/s 32(1)(iii)"
                            sprSchBP_Sheet1.Cells(42, 5).Text = AddLessAmount("Deduction allowable u/s 32(1)(iii)")
                        Case "Deduction u/s 35 in excess of amount debited to P & L A/c"
                            sprSchBP_Sheet1.Cells(44, 5).Text = AddLessAmount("Deduction u/s 35 in excess of amount debited to P & L A/c")
                        Case "Amt disallowable u/s 40 in any preceding PY but allowable during PY"
                            sprSchBP_Sheet1.Cells(45, 5).Text = AddLessAmount("Amt disallowable u/s 40 in any preceding PY but allowable during PY")
                            ' The same figure is copied to OI row 61 as a number, so the OI sheet
                            ' agrees with SchBP row 45.
                            sprOI_Sheet1.Cells(61, 4).Value = Val(sprSchBP_Sheet1.Cells(45, 5).Value)
                        Case "Amt disallowable u/s 43B in any preceding PY but allowable during PY"
                            sprSchBP_Sheet1.Cells(46, 5).Text = AddLessAmount("Amt disallowable u/s 43B in any preceding PY but allowable during PY")
                        Case "Deduction u/s 35AC"
                            ' The two 35AC lines fill rows 48 and 49. Row 49 also feeds the
                            ' rebuild of row 51 when the MultiBuss flag is set.
                            strsql1 = "SELECT sum(Amount) AS Amount FROM BussAdjDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND SectionName = '35AC' AND Description = "
                            strsql = strsql1 & "'Amount, if any, debited to profit and loss account'"
                            sprSchBP_Sheet1.Cells(48, 5).Text = Connect.Getsqlvalue(strsql, Nothing)
                            strsql = strsql1 & "'Amount allowable as deduction'"
                            sprSchBP_Sheet1.Cells(49, 5).Text = Connect.Getsqlvalue(strsql, Nothing)
                        Case Else
                            ' Unmatched rows are totalled by type. For example, Add 4000 and 1000
                            ' with Less 2500 give 5000 in row 39 and 2500 in row 51. A null amount
                            ' counts as 0, and types other than Add or Less are ignored.
                            If AddLessTable.Rows(intNoOfRows).Item("AddLessType") = "Add" Then
                                dblDebitUntilPff += Val(IIf(IsDBNull(AddLessTable.Rows(intNoOfRows).Item("AddLessAmt")), 0, Val(AddLessTable.Rows(intNoOfRows).Item("AddLessAmt").ToString)))
                            ElseIf AddLessTable.Rows(intNoOfRows).Item("AddLessType") = "Less" Then
                                dblCreditUntilPff += Val(IIf(IsDBNull(AddLessTable.Rows(intNoOfRows).Item("AddLessAmt")), 0, Val(AddLessTable.Rows(intNoOfRows).Item("AddLessAmt").ToString)))
                            End If
                    End Select
                Next
                ' Rows 39 and 51 are written only when add/less rows exist; otherwise they keep
                ' their previous contents.
                sprSchBP_Sheet1.Cells(39, 5).Text = dblDebitUntilPff
                sprSchBP_Sheet1.Cells(51, 5).Text = dblCreditUntilPff
            End If
            ' This check is case-insensitive, unlike the exact "True" matches in the loop. It
            ' replaces the credit total just written to row 51. For example, row 49 = 10000,
            ' interest 5000 and salary 20000 give 35000.
            If UCase(strBook6PerFlag) = "TRUE" Then
                sprSchBP_Sheet1.Cells(51, 5).Text = Val(sprSchBP_Sheet1.Cells(49, 5).Value) + reVersalInterest + reVersalSalary
            End If

            ' For speculation and specified businesses, each business's own add/less entries are
            ' added onto rows 71-72 and 76-77, plus row 79 for 35AD. Several businesses of the
            ' same nature therefore accumulate.
            If netprofitloss1 <> 0 Or netprofitloss2 <> 0 Then
                For i = 0 To tblBusinessProfessionDetails.Rows.Count - 1
                    If tblBusinessProfessionDetails.Rows(i).Item("BusOrProfNature").ToString = "Speculation Business" Then
                        strsql = "SELECT sum(AddLessAmt) AS AddLessAmt FROM BussAddLess WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND AddLessDesc = 'Any other item or items of addition u/s 28 to 44DA' AND BussSrNo = " & tblBusinessProfessionDetails.Rows(i).Item("SrNo").ToString
                        sprSchBP_Sheet1.Cells(71, 5).Text = Val(sprSchBP_Sheet1.Cells(71, 5).Value) + Val(Connect.Getsqlvalue(strsql, Nothing).ToString)
                        strsql = "SELECT sum(AddLessAmt) AS AddLessAmt FROM BussAddLess WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND AddLessDesc = 'Deduction in accordance with section 28 to 44DA' AND BussSrNo = " & tblBusinessProfessionDetails.Rows(i).Item("SrNo").ToString
                        sprSchBP_Sheet1.Cells(72, 5).Text = Val(sprSchBP_Sheet1.Cells(72, 5).Value) + Val(Connect.Getsqlvalue(strsql, Nothing).ToString)
                    ElseIf tblBusinessProfessionDetails.Rows(i).Item("BusOrProfNature") = "Specified Business" Then
                        strsql = "SELECT sum(AddLessAmt) AS AddLessAmt FROM BussAddLess WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND AddLessDesc = 'Any other item or items of addition u/s 28 to 44DA' AND BussSrNo = " & tblBusinessProfessionDetails.Rows(i).Item("SrNo").ToString
                        sprSchBP_Sheet1.Cells(76, 5).Text = Val(sprSchBP_Sheet1.Cells(76, 5).Value) + Val(Connect.Getsqlvalue(strsql, Nothing).ToString)
                        strsql = "SELECT sum(AddLessAmt) AS AddLessAmt FROM BussAddLess WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND AddLessDesc = 'Deduction in accordance with section 28 to 44DA' AND BussSrNo = " & tblBusinessProfessionDetails.Rows(i).Item("SrNo").ToString
                        sprSchBP_Sheet1.Cells(77, 5).Text = Val(sprSchBP_Sheet1.Cells(77, 5).Value) + Val(Connect.Getsqlvalue(strsql, Nothing).ToString)
                        strsql = "SELECT sum(AddLessAmt) AS AddLessAmt FROM BussAddLess WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND AddLessDesc = 'Deduction in accordance with section 35AD' AND BussSrNo = " & tblBusinessProfessionDetails.Rows(i).Item("SrNo").ToString
                        sprSchBP_Sheet1.Cells(79, 5).Text = Val(sprSchBP_Sheet1.Cells(79, 5).Value) + Val(Connect.Getsqlvalue(strsql, Nothing).ToString)
                    Else


                    End If

                Next
            End If
        Else
            'Into If tblBusinessProfessionDetails.Rows.Count > 0
            'Don't Write any code over here
        End If
        ' This block runs even when no business rows exist. dblInterest actually holds the summed
        ' SalaryToPartners. Their difference goes to SchBP row 32 and OI row 58; for example,
        ' 300000 - 250000 = 50000.
        Dim dblSalary, dblInterest As Double
        strsql = "SELECT SUM(SalaryAllowable) as SalaryAllowable FROM BussFirmSalInt WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "'"
        dblSalary = Val(Connect.Getsqlvalue(strsql, Nothing).ToString)
        strsql = "SELECT sum(SalaryToPartners) as SalaryToPartners FROM BussFirmSalInt WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "'"
        dblInterest = Val(Connect.Getsqlvalue(strsql, Nothing).ToString)
        sprSchBP_Sheet1.Cells(32, 5).Value = dblInterest - dblSalary
        sprOI_Sheet1.Cells(58, 4).Value = dblInterest - dblSalary

        ' The change handler is invoked directly with Nothing for sender and event arguments, so
        ' the handler must cope with both being null. It is called again after the OI tables are
        ' filled.
        sprSchBP_Change(Nothing, Nothing)

        ''To fill the adjustment sheet table 
        strsql = "SELECT Description,Amount FROM BussAdjDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "'  AND SectionName = '37'"
        dt1 = New DataTable
        dt1 = Connect.GetTable(strsql)
        If dt1.Rows.Count > 0 Then
            For intM = 0 To dt1.Rows.Count - 1
                Select Case dt1.Rows(intM).Item("Description").ToString
                    Case "Expenditure of capital nature"
                        sprOI_Sheet1.Cells(40, 4).Value = Val(dt1.Rows(intM).Item("Amount").ToString)
                    Case "Expenditure of personal nature"
                        sprOI_Sheet1.Cells(41, 4).Value = Val(dt1.Rows(intM).Item("Amount").ToString)
                    Case "Expenditure laid out or expended wholly and exclusively NOT for the purpose of business or profession"
                        sprOI_Sheet1.Cells(42, 4).Value = Val(dt1.Rows(intM).Item("Amount").ToString)
                    Case "Expenditure on advertisement in any souvenir etc. published by political party"
                        sprOI_Sheet1.Cells(43, 4).Value = Val(dt1.Rows(intM).Item("Amount").ToString)
                    Case "Expenditure by way of penalty or fine"
                        sprOI_Sheet1.Cells(44, 4).Value = Val(dt1.Rows(intM).Item("Amount").ToString)
                    Case "Any other penalty or fine"
                        sprOI_Sheet1.Cells(45, 4).Value = Val(dt1.Rows(intM).Item("Amount").ToString)
                    Case "Expenditure incurred for any purpose which is an offence or which is provibited by law"
                        sprOI_Sheet1.Cells(46, 4).Value = Val(dt1.Rows(intM).Item("Amount").ToString)
                    Case "Amount of any liability of a contingent nature"
                        sprOI_Sheet1.Cells(47, 4).Value = Val(dt1.Rows(intM).Item("Amount").ToString)
                    Case "Any other amount not allowable u/s 37"
                        sprOI_Sheet1.Cells(48, 4).Value = Val(dt1.Rows(intM).Item("Amount").ToString)

                End Select
            Next
        End If

        '' To fill the adjustment sheet table for section 36
        ' 1. Premium paid for insurance against risk of damage or destruction of stocks or store
        strsql = "SELECT * FROM BussAdjDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "'  AND SectionName = '36'"
        dt1 = New DataTable
        dt1 = Connect.GetTable(strsql)
        If dt1.Rows.Count > 0 Then
            For intM = 0 To dt1.Rows.Count - 1
                Select Case dt1.Rows(intM).Item("Description").ToString
                    Case "Premium paid for insurance against risk of damage or destruction of stocks or store"
                        ' Whichever branch is taken, the amount reaches the cell through Val, so a
                        ' non-numeric amount shows as 0.
                        sprOI_Sheet1.Cells(16, 4).Value = IIf(IsDBNull(dt1.Rows(intM).Item("Amount").ToString), 0, Val(dt1.Rows(intM).Item("Amount").ToString))
                        ' 2. Premium paid for insurance on the health of employees
                    Case "Premium paid for insurance on the health of employees"
                        sprOI_Sheet1.Cells(17, 4).Value = IIf(IsDBNull(dt1.Rows(intM).Item("Amount").ToString), 0, Val(dt1.Rows(intM).Item("Amount").ToString))
                        '3 Any sum paid to an employee as bonus or commission where such sum otherwise payable as profits or dividend
                    Case "Any sum paid to an employee as bonus or commission where such sum otherwise payable as profits or dividend"
                        sprOI_Sheet1.Cells(18, 4).Value = IIf(IsDBNull(dt1.Rows(intM).Item("Amount").ToString), 0, Val(dt1.Rows(intM).Item("Amount").ToString))
                        '4. Amount of interest Paid / Premium paid / Contribution paid
                    Case "Any amount of interest paid in respect of borrowed capital"
                        sprOI_Sheet1.Cells(19, 4).Value = IIf(IsDBNull(dt1.Rows(intM).Item("Amount").ToString), 0, Val(dt1.Rows(intM).Item("Amount").ToString))
                        '5 Amount of discount on zero coupon bond
                    Case "Amount of discount on zero coupon bond"
                        sprOI_Sheet1.Cells(20, 4).Value = IIf(IsDBNull(dt1.Rows(intM).Item("Amount").ToString), 0, Val(dt1.Rows(intM).Item("Amount").ToString))
                        '6. Amount of contributions to a recognised providend fund
                    Case "Amount of contributions to a reconginsed providend fund"
                        sprOI_Sheet1.Cells(21, 4).Value = IIf(IsDBNull(dt1.Rows(intM).Item("Amount").ToString), 0, Val(dt1.Rows(intM).Item("Amount").ToString))
                        '7. Amount of contributions to an approved superannuation fund
                    Case "Amount of contributions to an approved superannuation fund"
                        sprOI_Sheet1.Cells(22, 4).Value = IIf(IsDBNull(dt1.Rows(intM).Item("Amount").ToString), 0, Val(dt1.Rows(intM).Item("Amount").ToString))
                        '8. Amount of contribution referred to in section 80CCD
                    Case "Amount of contribution to a pension scheme referred to in section 80CCD"
                        sprOI_Sheet1.Cells(23, 4).Value = IIf(IsDBNull(dt1.Rows(intM).Item("Amount").ToString), 0, Val(dt1.Rows(intM).Item("Amount").ToString))
                        '9. Amount of contributions to an approved graduity
                    Case "Amount of contributions to an approved graduity"
                        sprOI_Sheet1.Cells(24, 4).Value = IIf(IsDBNull(dt1.Rows(intM).Item("Amount").ToString), 0, Val(dt1.Rows(intM).Item("Amount").ToString))
                        '10. Amount of contributions to any other fund
                    Case "Amount of contributions to any other fund"
                        sprOI_Sheet1.Cells(25, 4).Value = IIf(IsDBNull(dt1.Rows(intM).Item("Amount").ToString), 0, Val(dt1.Rows(intM).Item("Amount").ToString))
                        '11. Any sum received from employee as a contribution to any PF or superannuation fund or any fund setup under ESI act
                    Case "Any sum received from employee as a contribution to any PF or superannuation fund or any fund setup under ESI act"
                        sprOI_Sheet1.Cells(26, 4).Value = IIf(IsDBNull(dt1.Rows(intM).Item("Amount").ToString), 0, Val(dt1.Rows(intM).Item("Amount").ToString))

                    '12. Amount of bad & doubtful debts
                    Case "Amount of bad & doubtful debts"
                        sprOI_Sheet1.Cells(27, 4).Value = IIf(IsDBNull(dt1.Rows(intM).Item("Amount").ToString), 0, Val(dt1.Rows(intM).Item("Amount").ToString))
                        '13. Provision for bad & doubtful debts
                    Case "Provision for bad & doubtful debts"
                        sprOI_Sheet1.Cells(28, 4).Value = IIf(IsDBNull(dt1.Rows(intM).Item("Amount").ToString), 0, Val(dt1.Rows(intM).Item("Amount").ToString))
                        '14. Amount transfer to any special reserve as per section 36(1)(viii)
                    Case "Amount transfer to any special reserve"
                        sprOI_Sheet1.Cells(29, 4).Value = IIf(IsDBNull(dt1.Rows(intM).Item("Amount").ToString), 0, Val(dt1.Rows(intM).Item("Amount").ToString))
                        '15. Expenditure for the purpose of promoting family planning amongst employees
                    Case "Expenditure for the purpose of promoting family planning amongst employees"
                        sprOI_Sheet1.Cells(30, 4).Value = IIf(IsDBNull(dt1.Rows(intM).Item("Amount").ToString), 0, Val(dt1.Rows(intM).Item("Amount").ToString))
                        '16. Amount of securities transaction paid in respect of transaction in securities
                    Case "Amount of securities transaction paid in respect of transaction in securities if such income is not included in business income"
                        sprOI_Sheet1.Cells(31, 4).Value = IIf(IsDBNull(dt1.Rows(intM).Item("Amount").ToString), 0, Val(dt1.Rows(intM).Item("Amount").ToString))
                        '17. Expenditure for purchase of sugarcane in excess of the government approved price
                    Case "Expenditure for purchase of sugarcane in excess of the government approved price"
                        sprOI_Sheet1.Cells(32, 4).Value = IIf(IsDBNull(dt1.Rows(intM).Item("Amount").ToString), 0, Val(dt1.Rows(intM).Item("Amount").ToString))
                    Case Else
                        sprOI_Sheet1.Cells(33, 4).Value = IIf(IsDBNull(dt1.Rows(intM).Item("Amount").ToString), 0, Val(dt1.Rows(intM).Item("Amount").ToString))
                End Select
            Next
        End If

        ' Section 40 rows fill OI rows 51 to 59. Row 58 adds onto the partner figure set from
        ' BussFirmSalInt above, so that assignment must come first, and repeated partner rows also
        ' add.
        strsql = "SELECT * FROM BussAdjDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "'  AND SectionName = '40'"
        dt1 = New DataTable
        dt1 = Connect.GetTable(strsql)

        If dt1.Rows.Count > 0 Then
            For intM = 0 To dt1.Rows.Count - 1
                Select Case dt1.Rows(intM).Item("Description").ToString
                    Case "Amount disallowable under section 40 (a)(i), on account of non-compliance with the provisions of Chapter XVII-B"
                        sprOI_Sheet1.Cells(51, 4).Value = Val(dt1.Rows(intM).Item("Amount").ToString)
                    Case "Amount disallowable under section 40(a)(ia) on account of non-compliance with the provisions of Chapter XVII-B"
                        sprOI_Sheet1.Cells(52, 4).Value = Val(dt1.Rows(intM).Item("Amount").ToString)
                    Case "Amount disallowable under section 40 (a)(ib), on account of non-compliance with the provisions of Chapter VIII of the Finance Act, 2016"
                        sprOI_Sheet1.Cells(53, 4).Value = Val(dt1.Rows(intM).Item("Amount").ToString)
                    Case "Amount disallowable under section 40(a)(iii) on account of non-compliance with the provisions of Chapter XVII-B"
                        sprOI_Sheet1.Cells(54, 4).Value = Val(dt1.Rows(intM).Item("Amount").ToString)
                    Case "Amount of tax or rate levied on the basis of profits"
                        sprOI_Sheet1.Cells(55, 4).Value = Val(dt1.Rows(intM).Item("Amount").ToString)
                    Case "Amount paid as wealth tax"
                        sprOI_Sheet1.Cells(56, 4).Value = Val(dt1.Rows(intM).Item("Amount").ToString)
                    Case "Amount paid by way of royalty, license fee, service fee etc. as per section 40(a)(iib)"
                        sprOI_Sheet1.Cells(57, 4).Value = Val(dt1.Rows(intM).Item("Amount").ToString)
                    Case "Amount of interest, salary, bonus, commission or remuneration paid to any partner or member"
                        sprOI_Sheet1.Cells(58, 4).Value = Val(sprOI_Sheet1.Cells(58, 4).Value) + Val(dt1.Rows(intM).Item("Amount").ToString)
                    Case "Any other disallowance"
                        sprOI_Sheet1.Cells(59, 4).Value = Val(dt1.Rows(intM).Item("Amount").ToString)

                End Select
            Next
        End If

        strsql = "SELECT * FROM BussAdjDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "'  AND SectionName = '40A'"
        dt1 = New DataTable
        dt1 = Connect.GetTable(strsql)

        ' 40A amounts are placed by position, not by description. They start at row 63 in query
        ' order, so three rows fill 63, 64 and 65.
        intNoOfRows = 63
        If dt1.Rows.Count > 0 Then
            For intM = 0 To dt1.Rows.Count - 1
                sprOI_Sheet1.Cells(intNoOfRows, 4).Value = IIf(IsDBNull(dt1.Rows(intM).Item("Amount").ToString), 0, Val(dt1.Rows(intM).Item("Amount").ToString))
                intNoOfRows += 1
            Next
        End If

        ''Fill 43B disallowable table 
        strsql = "SELECT * FROM BussAdjDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "'  AND SectionName = '43B disallowable'"
        dt1 = New DataTable
        dt1 = Connect.GetTable(strsql)

        ' The 43B rows are addressed by fixed cells 78 to 84 and added onto existing values, so
        ' several rows with one description are summed.
        intNoOfRows = 78
        If dt1.Rows.Count > 0 Then
            For intM = 0 To dt1.Rows.Count - 1
                Select Case dt1.Rows(intM).Item("Description").ToString
                    Case "Any sum in the nature of tax, duty, cess or fee under any law"
                        sprOI_Sheet1.Cells(78, 4).Value = Val(sprOI_Sheet1.Cells(78, 4).Value) + Val(dt1.Rows(intM).Item("Amount").ToString)
                    Case "Any sum payable as interest on any loan or borrowing from any public financial institution or a state financial corporation or a stste Industrial investment corporation"
                        sprOI_Sheet1.Cells(79, 4).Value = Val(sprOI_Sheet1.Cells(79, 4).Value) + Val(dt1.Rows(intM).Item("Amount").ToString)
                    Case "Any sum payable as interest on any loan or borrowing from any scheduled bank"
                        sprOI_Sheet1.Cells(80, 4).Value = Val(sprOI_Sheet1.Cells(80, 4).Value) + Val(dt1.Rows(intM).Item("Amount").ToString)
                    Case "Any sum payable by way of contribution to any provident fund or superannuation fund or graduity fund or any other fund for the welfare of employees"
                        sprOI_Sheet1.Cells(81, 4).Value = Val(sprOI_Sheet1.Cells(81, 4).Value) + Val(dt1.Rows(intM).Item("Amount").ToString)


                    Case "Any sum payable to an employee as bonus or commission for services rendered"
                        sprOI_Sheet1.Cells(82, 4).Value = Val(sprOI_Sheet1.Cells(82, 4).Value) + Val(dt1.Rows(intM).Item("Amount").ToString)

                    Case "Any sum payable towards leave encashment"
                        sprOI_Sheet1.Cells(83, 4).Value = Val(sprOI_Sheet1.Cells(83, 4).Value) + Val(dt1.Rows(intM).Item("Amount").ToString)

                    Case "Any sum payable to the Indian Railways for the use of railway assets"
                        sprOI_Sheet1.Cells(84, 4).Value = Val(sprOI_Sheet1.Cells(84, 4).Value) + Val(dt1.Rows(intM).Item("Amount").ToString)
                End Select
            Next
        End If


        Dim dt10A, dt10AA, dt As New DataTable
        Dim int10A, int10AA As Integer
        int10A = 0
        int10AA = 0
        ' The whole adjustment table is read again and filtered in code. 10A and 10AA rows go to
        ' separate grids, each with its own counter starting at 0.
        strsql = "SELECT * FROM BussAdjDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "'"
        dt = Connect.GetTable(strsql)
        If dt.Rows.Count > 0 Then
            For intNoOfRows = 0 To dt.Rows.Count - 1
                If dt.Rows(intNoOfRows).Item("SectionName").ToString = "10A" Then
                    ' A grid grows only when its counter reaches RowCount, so no spare row is
                    ' kept, unlike the business activity grid.
                    If int10A >= sprSch10A_Sheet1.RowCount Then
                        sprSch10A_Sheet1.RowCount += 1
                    End If
                    sprSch10A_Sheet1.Cells(int10A, 0).Text = IIf(IsDBNull(dt.Rows(intNoOfRows).Item("Description")), "", dt.Rows(intNoOfRows).Item("Description"))
                    ' A null amount passes "" to Val and shows as 0.
                    sprSch10A_Sheet1.Cells(int10A, 1).Text = Val(IIf(IsDBNull(dt.Rows(intNoOfRows).Item("Amount")), "", dt.Rows(intNoOfRows).Item("Amount")))
                    int10A = int10A + 1

                ElseIf dt.Rows(intNoOfRows).Item("SectionName").ToString = "10AA" Then
                    If int10AA >= sprSch10AA_Sheet1.RowCount Then
                        sprSch10AA_Sheet1.RowCount += 1
                    End If
                    sprSch10AA_Sheet1.Cells(int10AA, 0).Text = IIf(IsDBNull(dt.Rows(intNoOfRows).Item("Description")), "", dt.Rows(intNoOfRows).Item("Description"))
                    sprSch10AA_Sheet1.Cells(int10AA, 1).Text = Val(IIf(IsDBNull(dt.Rows(intNoOfRows).Item("Amount")), "", dt.Rows(intNoOfRows).Item("Amount")))
                    int10AA = int10AA + 1
                End If

            Next
        End If

        ' The recalculation handlers run last, after all cells are filled, in this order: OI, then
        ' SchBP again, then the two schedules.
        sprOI_Change(Nothing, Nothing)
        sprSchBP_Change(Nothing, Nothing)
        ' Synthetic ChangeEventArgs point at row 0, column 0 of a new SpreadView over each grid,
        ' so the handlers run as if the first cell had been edited.
        sprSch10A_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprSch10A), 0, 0))
        sprSch10AA_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprSch10AA), 0, 0))

    End Sub

End Class
