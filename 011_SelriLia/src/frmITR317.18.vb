' Loads one assessee's business and profession figures for one assessment year from the database
' and writes them into the grids of the form, mainly the business schedule sheet and the
' other-information sheet. A single method does this in a fixed order: business rows and
' income-from-firm totals first, then speculative and specified business profit, then each
' presumptive scheme's profit, then the add/less adjustments, and last the disallowance sections
' and the 10A/10AA lists. Every query is filtered by the assessee number and year held on the form
' and runs through Connect. Several cells are built by adding to what an earlier step wrote, so
' the order of the steps matters, and some grid change handlers are called directly so they
' recalculate on the new values.
Imports System.Data.SqlClient
Imports System.Math
Imports OpenQA.Selenium
Imports OpenQA.Selenium.Firefox
Imports OpenQA.Selenium.Chrome
Imports OpenQA.Selenium.Support.UI
Imports OpenQA.Selenium.Interactions

Partial Public Class frmITR317
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Expects intAssesseeNo, strAY and blnIsMySql to be set before the call; blnIsMySql chooses
    ''' between SQL Server and MySQL forms of the aggregate queries. Cells of the business schedule
    ''' sheet are read back with Val while the method runs, so a value already in a cell before the
    ''' call can be added into the totals.
    ''' </summary>
    Private Sub FillScheduleBP()
        ' j and intRowAA are the write positions in the 10A and 10AA grids at the end and start at
        ' 0 as VB initializes them; a is the row index used for the BP1 grid.
        Dim a, i, j, k, intRowAA As Integer

        Dim dra As DataTable
        Dim dtBus, dt2, dtAdj As DataTable
        Dim p, blnSpecIncluded As Boolean
        Dim ProfNetProfit, SpecBusNetProfitLoss, NetProfit, BusinessProfit As Double
        ' LessAmount and OtherAddAmount, and TotalExp below, are never reset in the method; they
        ' start at zero because VB initializes local Doubles, and they only grow by addition.
        Dim LessAmount, AddAmount, OtherAddAmount As Double
        Dim b, m, n, TotalExp As Double
        Dim strQuery As String
        ' Selects all business rows for the assessee and year. The business-schedule work below
        ' runs only when this returns at least one row, but the section tables further down are
        ' read either way.
        strsql = "SELECT * FROM BusinessProfessionDetails " _
                    & "WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' "

        ' Connect.GetTable returns the rows as a DataTable, and its row count decides whether the
        ' whole business-schedule block runs.
        dtBus = Connect.GetTable(strsql)
        If dtBus.Rows.Count > 0 Then
            For i = 0 To dtBus.Rows.Count - 1
                ' Adds one row to the activity grid whenever the index reaches its last existing
                ' row, so an empty row remains below the data; for example, with 3 rows, index 2
                ' raises the count to 4.
                If i >= sprBusinessActivity_Sheet1.RowCount - 1 Then
                    sprBusinessActivity_Sheet1.RowCount = sprBusinessActivity_Sheet1.RowCount + 1
                End If
                sprBusinessActivity_Sheet1.Cells(i, 0).Text = dtBus.Rows(i).Item("BusinessCode").ToString
                ' Codes of three characters or fewer get a single leading zero: "123" becomes
                ' "0123" and "45" becomes "045". Only one zero is added, so shorter codes stay
                ' under four characters.
                If Len(sprBusinessActivity_Sheet1.Cells(i, 0).Text) <= 3 Then
                    sprBusinessActivity_Sheet1.Cells(i, 0).Text = "0" & sprBusinessActivity_Sheet1.Cells(i, 0).Text
                End If
                sprBusinessActivity_Sheet1.Cells(i, 1).Text = dtBus.Rows(i).Item("BusinessName").ToString
                sprBusinessActivity_Sheet1.Cells(i, 2).Text = dtBus.Rows(i).Item("BusinessNature").ToString

                ' Applies only to a business that keeps no books and whose nature is LIC agent. It
                ' writes the sum of all the assessee's LIC agent income for the year, not just
                ' this business's, into row 40, column 5, replacing what was there. A second
                ' matching row writes the same sum again.
                If dtBus.Rows(i).Item("BookOfAccount").ToString = "Not-Maintained" And dtBus.Rows(i).Item("BusOrProfNature").ToString = "LIC Agent" Then
                    strsql = "SELECT sum(Income) FROM BussLICAgent WHERE AssesseeNo = " & intAssesseeNo.ToString & " And AY = '" & strAY & "'"
                    sprSchBP_Sheet1.Cells(40, 5).Text = CStr(Val(Connect.Getsqlvalue(strsql)))
                End If
            Next

            ' b holds only the firm income sum, so it is cleared before the query.
            b = 0
            If blnIsMySql = False Then
                ' The SQL Server form converts each value to bigint before summing, and the MySQL
                ' form sums the column as it is. The same split repeats for every sum below.
                strsql = "SELECT sum(convert(bigint,TotalSalaryInterest)) AS TotalSalaryInterest FROM BussIncomeFromFirm " _
                    & "WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "'"
            Else
                strsql = "SELECT sum(TotalSalaryInterest) AS TotalSalaryInterest FROM BussIncomeFromFirm " _
                    & "WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "'"
            End If
            ' Adds the firm income sum onto row 40, column 5, so it stacks on top of any LIC agent
            ' figure written above. Val turns an empty or non-numeric result into 0.
            b = Val(Connect.Getsqlvalue(strsql))
            sprSchBP_Sheet1.Cells(40, 5).Text = CStr(Val(sprSchBP_Sheet1.Cells(40, 5).Value) + b)
            strsql = "SELECT sum(AOPTotalIncome) FROM BookAccountDetails " _
                       & "WHERE AssesseeNo = " & intAssesseeNo.ToString & " And AY = '" & strAY & "'"

            ' Adds the AOP total income as well, so row 40, column 5 ends as LIC agent income plus
            ' firm income plus AOP income.
            sprSchBP_Sheet1.Cells(40, 5).Text = CStr(Val(sprSchBP_Sheet1.Cells(40, 5).Value) + Val(Connect.Getsqlvalue(strsql)))

            'Reading Speculative and Specified business income from net profit and loss
            m = 0.0
            ' Speculation and specified business totals are fetched separately, so the user can be
            ' asked whether they are already inside the overall profit-and-loss figure.
            If blnIsMySql = False Then
                strsql = "SELECT sum(convert(bigint,NetProfitLoss)) AS NetProfitLoss FROM BusinessProfessionDetails " _
                        & "WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' " _
                        & "AND BusOrProfNature='Speculation Business'"
            Else
                strsql = "SELECT sum(NetProfitLoss) AS NetProfitLoss FROM BusinessProfessionDetails " _
                            & "WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' " _
                            & "AND BusOrProfNature='Speculation Business'"
            End If
            ' Both totals pass through Val, so a year with no such business reads as 0 instead of
            ' an empty result.
            SpecBusNetProfitLoss = Val(Connect.Getsqlvalue(strsql))
            If blnIsMySql = False Then
                strsql = "SELECT sum(convert(bigint,NetProfitLoss)) AS NetProfitLoss FROM BusinessProfessionDetails " _
                            & "WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' " _
                            & "AND BusOrProfNature='Specified Business'"
            Else
                strsql = "SELECT sum(NetProfitLoss) AS NetProfitLoss FROM BusinessProfessionDetails " _
                            & "WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' " _
                            & "AND BusOrProfNature='Specified Business'"
            End If
            n = Val(Connect.Getsqlvalue(strsql))
            ' The question is asked only when either total is non-zero. When both are zero, the
            ' Else branch puts the plain total of all businesses in row 1 and asks nothing.
            If SpecBusNetProfitLoss <> 0.0 Or n <> 0.0 Then
                If MsgBox("Whether Net Profit Loss from Speculative/Specified Business included in Profit & Loss Account", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    If blnIsMySql = False Then
                        strsql = "SELECT sum(convert(bigint,NetProfitLoss)) AS NetProfitLoss FROM BusinessProfessionDetails " _
                            & "WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "'"
                    Else
                        strsql = "SELECT sum(NetProfitLoss) AS NetProfitLoss FROM BusinessProfessionDetails " _
                            & "WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "'"
                    End If
                    ' On Yes, row 1 holds the total of every business, rows 2 and 3 show the
                    ' speculative and specified parts inside it, and those parts are copied to
                    ' rows 69 and 74.
                    sprSchBP_Sheet1.Cells(1, 5).Text = Connect.Getsqlvalue(strsql)
                    sprSchBP_Sheet1.Cells(2, 5).Text = CStr(SpecBusNetProfitLoss)
                    sprSchBP_Sheet1.Cells(3, 5).Text = CStr(n)
                    sprSchBP_Sheet1.Cells(69, 5).Text = sprSchBP_Sheet1.Cells(2, 5).Text
                    sprSchBP_Sheet1.Cells(74, 5).Text = sprSchBP_Sheet1.Cells(3, 5).Text
                    ' blnSpecIncluded records the user's answer and is True only on Yes.
                    blnSpecIncluded = True
                Else
                    ' On No, row 1 leaves out both kinds of business. The speculative result goes
                    ' to row 70 when it is a profit, or to row 71 as a positive amount when it is
                    ' a loss.
                    If blnIsMySql = False Then
                        strsql = "SELECT sum(convert(bigint,NetProfitLoss)) AS NetProfitLoss FROM BusinessProfessionDetails " _
                        & "WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' " _
                        & "AND BusOrProfNature Not In('Speculation Business','Specified Business') "
                    Else
                        strsql = "SELECT sum(NetProfitLoss) AS NetProfitLoss FROM BusinessProfessionDetails " _
                            & "WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' " _
                            & "AND BusOrProfNature Not In('Speculation Business','Specified Business') "
                    End If
                    sprSchBP_Sheet1.Cells(1, 5).Text = Connect.Getsqlvalue(strsql)
                    ' For example, a speculative loss of -5000 is written as 5000 in row 71 and
                    ' leaves row 70 untouched, while a profit of 3000 goes to row 70.
                    If SpecBusNetProfitLoss < 0 Then
                        sprSchBP_Sheet1.Cells(71, 5).Text = CStr(-SpecBusNetProfitLoss)
                    Else
                        sprSchBP_Sheet1.Cells(70, 5).Text = CStr(SpecBusNetProfitLoss)
                    End If
                    ' The specified business total goes to row 74 unchanged, profit or loss, and
                    ' is not split across two rows like the speculative result.
                    sprSchBP_Sheet1.Cells(74, 5).Text = CStr(n)
                    blnSpecIncluded = False
                End If
            Else
                If blnIsMySql = False Then
                    strsql = "SELECT sum(convert(bigint,NetProfitLoss)) AS NetProfitLoss FROM BusinessProfessionDetails " _
                            & "WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "'"
                Else
                    strsql = "SELECT sum(NetProfitLoss) AS NetProfitLoss FROM BusinessProfessionDetails " _
                        & "WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "'"
                End If
                ' Here the total passes through Val, so an empty sum shows as 0.
                sprSchBP_Sheet1.Cells(1, 5).Text = CStr(Val(Connect.Getsqlvalue(strsql)))
                blnSpecIncluded = False
            End If
            m = Val(sprSchBP_Sheet1.Cells(1, 5).Value)
            ' NetProfit collects the book profit plus net adjustments of each presumptive-scheme
            ' business. It starts at 0 here and is written to row 9, floored at 0.
            NetProfit = 0.0
            For i = 0 To dtBus.Rows.Count - 1
                ' Speculation and specified businesses are skipped in this loop; their additions
                ' and deductions are handled after the add/less pass further down.
                If dtBus.Rows(i).Item("BusOrProfNature") <> "Speculation Business" And dtBus.Rows(i).Item("BusOrProfNature") <> "Specified Business" Then
                    BusinessProfit = 0.0
                    ' Each of the four presumptive schemes sets p and gives a deemed profit in
                    ' BusinessProfit. A business whose Business value matches none of them leaves
                    ' p False and is not counted at all.
                    Select Case dtBus.Rows(i).Item("Business").ToString
                        Case "44AD Details"
                            Select Case dtBus.Rows(i).Item("BusOrProfNature").ToString.Trim
                                Case "Civil Construction (Contractor)"
                                    ' The deemed-profit query depends on the business nature.
                                    ' Contractors take DeemedProfit alone, LIC agents their summed
                                    ' income, government bond agents their agent income, and any
                                    ' other nature DeemedProfit plus Account6per, each for this
                                    ' business's serial number.
                                    strsql = "SELECT DeemedProfit FROM BookAccountDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND BussSrNo = " & dtBus.Rows(i).Item("SrNo").ToString & ""
                                Case "LIC Agent"
                                    strsql = "SELECT sum(Income) FROM BussLICAgent WHERE AssesseeNo = " & intAssesseeNo.ToString & " And AY = '" & strAY & "' And BussSrNo = " & dtBus.Rows(i).Item("SrNo").ToString & ""
                                Case "Agents of Govt. Bonds & Securities"
                                    strsql = "SELECT GovtAgentIncome FROM BookAccountDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND BussSrNo = " & dtBus.Rows(i).Item("SrNo").ToString & ""
                                Case Else
                                    strsql = "SELECT DeemedProfit+Account6per FROM BookAccountDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND BussSrNo = " & dtBus.Rows(i).Item("SrNo").ToString & ""
                            End Select
                            ' Each deemed-profit query returns one value. Val makes a missing
                            ' record count as 0, so such a business is compared below against a
                            ' deemed profit of 0.
                            BusinessProfit = Val(Connect.Getsqlvalue(strsql))
                            p = True
                        Case "44ADA Details"
                            strsql = "SELECT DeemedProfit FROM BookAccountDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND BussSrNo = " & dtBus.Rows(i).Item("SrNo").ToString & ""
                            BusinessProfit = Val(Connect.Getsqlvalue(strsql))
                            p = True
                        ' 44AF rows keep BusinessProfit at 0, and the scheme cases below have no
                        ' 44AF row, so their book result reaches only NetProfit.
                        Case "44AF Details"
                            p = True
                        Case "44AE Details"
                            If blnIsMySql = False Then
                                strsql = "SELECT sum(convert(bigint,Income44AE)) AS Income44AE FROM BussGoodsCarriage WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND BussSrNo = " & dtBus.Rows(i).Item("SrNo").ToString & ""
                            Else
                                strsql = "SELECT sum(Income44AE) AS Income44AE FROM BussGoodsCarriage WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND BussSrNo = " & dtBus.Rows(i).Item("SrNo").ToString & ""
                            End If
                            BusinessProfit = Val(Connect.Getsqlvalue(strsql))
                            p = True
                    End Select
                    If p = True Then
                        ' ProfNetProfit is the business's own NetProfitLoss column from the first
                        ' query, read as text through Val.
                        ProfNetProfit = Val(dtBus.Rows(i).Item("NetProfitLoss").ToString)
                        ' AddAmount becomes this business's Add entries minus its Less entries;
                        ' for example, Add 5000 and Less 1000 give 4000.
                        strsql = "SELECT sum(AddLessAmt) AS AddLessAmt FROM BussAddLess WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND  AddLessType='Add' AND BussSrNo = " & dtBus.Rows(i).Item("SrNo").ToString & ""
                        AddAmount = Val(Connect.Getsqlvalue(strsql))
                        strsql = "SELECT sum(AddLessAmt) AS AddLessAmt FROM BussAddLess WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND  AddLessType='Less' AND BussSrNo = " & dtBus.Rows(i).Item("SrNo").ToString & ""
                        AddAmount = AddAmount - Val(Connect.Getsqlvalue(strsql))

                        ' When books plus adjustments reach at least the deemed profit, the book
                        ' figure goes into the scheme's row (55 for 44AD, 56 for 44ADA, 57 for
                        ' 44AE); otherwise the deemed figure does. For example, book 80000 plus
                        ' 4000 against a deemed 100000 puts 100000 in row 55.
                        If (ProfNetProfit + AddAmount) >= BusinessProfit Then
                            NetProfit = NetProfit + ProfNetProfit + AddAmount
                            Select Case dtBus.Rows(i).Item("Business").ToString
                                Case "44AD Details"
                                    ' Scheme rows add to what they already hold, so several
                                    ' businesses under one scheme sum into the same row.
                                    sprSchBP_Sheet1.Cells(55, 5).Text = CStr(Val(sprSchBP_Sheet1.Cells(55, 5).Value) + (ProfNetProfit + AddAmount))
                                Case "44ADA Details"
                                    sprSchBP_Sheet1.Cells(56, 5).Text = CStr(Val(sprSchBP_Sheet1.Cells(56, 5).Value) + (ProfNetProfit + AddAmount))
                                Case "44AE Details"
                                    sprSchBP_Sheet1.Cells(57, 5).Text = CStr(Val(sprSchBP_Sheet1.Cells(57, 5).Value) + (ProfNetProfit + AddAmount))
                            End Select
                        Else
                            Select Case dtBus.Rows(i).Item("Business").ToString
                                Case "44AD Details"
                                    sprSchBP_Sheet1.Cells(55, 5).Text = CStr(Val(sprSchBP_Sheet1.Cells(55, 5).Value) + BusinessProfit)
                                Case "44ADA Details"
                                    sprSchBP_Sheet1.Cells(56, 5).Text = CStr(Val(sprSchBP_Sheet1.Cells(56, 5).Value) + BusinessProfit)
                                Case "44AE Details"
                                    sprSchBP_Sheet1.Cells(57, 5).Text = CStr(Val(sprSchBP_Sheet1.Cells(57, 5).Value) + BusinessProfit)
                            End Select
                            ' Both branches add the book figure, not the deemed one, to NetProfit;
                            ' in the example above it grows by 84000.
                            NetProfit = NetProfit + (ProfNetProfit + AddAmount)
                        End If
                    End If
                    ' p is cleared after every non-speculative row, so one business's scheme match
                    ' cannot carry over to the next.
                    p = False
                End If
            Next
            ' Negative scheme totals are shown as 0, so -2000 in row 55 becomes 0. The floor is
            ' applied after the loop, so a loss in one business still offsets a profit in another
            ' of the same scheme first.
            sprSchBP_Sheet1.Cells(55, 5).Text = CStr(IIf(Val(sprSchBP_Sheet1.Cells(55, 5).Value) < 0.0, 0, Val(sprSchBP_Sheet1.Cells(55, 5).Value)))
            sprSchBP_Sheet1.Cells(56, 5).Text = CStr(IIf(Val(sprSchBP_Sheet1.Cells(56, 5).Value) < 0.0, 0, Val(sprSchBP_Sheet1.Cells(56, 5).Value)))
            sprSchBP_Sheet1.Cells(57, 5).Text = CStr(IIf(Val(sprSchBP_Sheet1.Cells(57, 5).Value) < 0.0, 0, Val(sprSchBP_Sheet1.Cells(57, 5).Value)))
            ' Row 9 shows NetProfit floored at 0 in the same way.
            sprSchBP_Sheet1.Cells(9, 5).Text = CStr(IIf(NetProfit < 0.0, 0, NetProfit))
            dt2 = New DataTable
            ' Loads every add/less entry of the assessee and year across all businesses. Each
            ' entry is routed by its description to a fixed cell, and the remaining entries are
            ' pooled by type.
            strsql = "SELECT * FROM BussAddLess WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "'"
            dt2 = Connect.GetTable(strsql)
            If dt2.Rows.Count > 0 Then
                For k = 0 To dt2.Rows.Count - 1
                    ' Descriptions are trimmed and must then match exactly. Cases that call
                    ' FillFromComputation.AddLessAmount pass the same description, so an entry
                    ' repeated across businesses just writes that cell again.
                    Select Case dt2.Rows(k).Item("AddLessDesc").ToString.Trim
                        Case "Depreciation debited to P & L A/c"
                            ' These cells take the text that FillFromComputation.AddLessAmount
                            ' returns for the description, as it stands.
                            sprSchBP_Sheet1.Cells(24, 5).Text = FillFromComputation.AddLessAmount("Depreciation debited to P & L A/c")
                        Case "Depreciation allowable as per Income Tax act"
                            sprSchBP_Sheet1.Cells(26, 5).Text = FillFromComputation.AddLessAmount("Depreciation allowable as per Income Tax act")
                        Case "Income credited to P&L A/c consider under other heads of income"
                            ' Income from other heads is split by five Description values into
                            ' rows 4 to 8, with one summed query each. The prefix is built once in
                            ' strQuery, and only the quoted description at the end changes.
                            strQuery = "SELECT sum(Amount) AS Amount FROM BussAdjDetails " _
                                & "WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND SectionName = 'OtherHeadsIncome' AND Description = "
                            strsql = strQuery & "'Salaries'"
                            sprSchBP_Sheet1.Cells(4, 5).Text = Connect.Getsqlvalue(strsql).ToString
                            strsql = strQuery & "'House Property'"
                            sprSchBP_Sheet1.Cells(5, 5).Text = Connect.Getsqlvalue(strsql).ToString
                            strsql = strQuery & "'Capital Gain'"
                            sprSchBP_Sheet1.Cells(6, 5).Text = Connect.Getsqlvalue(strsql).ToString
                            strsql = strQuery & "'Other Sources'"
                            sprSchBP_Sheet1.Cells(7, 5).Text = Connect.Getsqlvalue(strsql).ToString
                            strsql = strQuery & "'Us115BBF'"
                            sprSchBP_Sheet1.Cells(8, 5).Text = Connect.Getsqlvalue(strsql).ToString
                        Case "Expenses debited to P&L A/c considered under other heads of income"
                            ' Expenses from other heads follow the same pattern into rows 16 to
                            ' 20.
                            strQuery = "SELECT sum(Amount) AS Amount FROM BussAdjDetails " _
                                     & "WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND SectionName = 'Expence Other Heads Income' AND Description = "
                            strsql = strQuery & "'Salaries'"
                            sprSchBP_Sheet1.Cells(16, 5).Text = Connect.Getsqlvalue(strsql).ToString
                            strsql = strQuery & "'House Property'"
                            sprSchBP_Sheet1.Cells(17, 5).Text = Connect.Getsqlvalue(strsql).ToString
                            strsql = strQuery & "'Capital Gain'"
                            sprSchBP_Sheet1.Cells(18, 5).Text = Connect.Getsqlvalue(strsql).ToString
                            strsql = strQuery & "'Other Sources'"
                            sprSchBP_Sheet1.Cells(19, 5).Text = Connect.Getsqlvalue(strsql).ToString
                            strsql = strQuery & "'Us115BBF'"
                            sprSchBP_Sheet1.Cells(20, 5).Text = Connect.Getsqlvalue(strsql).ToString
                        Case "Exempt Income included  in P & L A/c"
                            strQuery = "SELECT sum(Amount) AS Amount FROM BussAdjDetails " _
                                & "WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND SectionName = 'PL Exempt' AND Description = "
                            ' Shares from firms and from AOP/BOI go to rows 11 and 12; every other
                            ' exempt-income description is listed row by row in the BP1 grid.
                            strsql = strQuery & "'Shares of income from firm(s)'"
                            sprSchBP_Sheet1.Cells(11, 5).Text = Connect.Getsqlvalue(strsql)
                            strsql = strQuery & "'Shares of income from AOP/BOI'"
                            sprSchBP_Sheet1.Cells(12, 5).Text = Connect.Getsqlvalue(strsql)
                            strsql = "SELECT Amount,Description FROM BussAdjDetails " _
                                & "WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND SectionName = 'PL Exempt' " _
                                & "AND Description Not in('Shares of income from firm(s)','Shares of income from AOP/BOI')"
                            ' dra is loaded afresh each time this case runs and is disposed at the
                            ' end of the case.
                            dra = Connect.GetTable(strsql)
                            If dra.Rows.Count > 0 Then
                                For a = 0 To dra.Rows.Count - 1
                                    ' Uses the same growth rule as the activity grid: the BP1 grid
                                    ' is extended so a spare row stays below the listed entries.
                                    If a >= sprBP1_Sheet1.RowCount - 1 Then
                                        sprBP1_Sheet1.RowCount = sprBP1_Sheet1.RowCount + 1
                                    End If
                                    ' Column 0 gets the description and column 1 the amount
                                    ' through Val, so a non-numeric amount shows as 0.
                                    sprBP1_Sheet1.Cells(a, 0).Text = dra.Rows(a).Item("Description").ToString
                                    sprBP1_Sheet1.Cells(a, 1).Text = CStr(Val(dra.Rows(a).Item("Amount").ToString))
                                Next
                                ' Runs the BP1 button's click handler directly, with a new Object
                                ' and empty EventArgs, once the grid holds the rows.
                                btnBP1_Click(New Object, New EventArgs)
                            End If
                            dra.Dispose()
                        Case "Expenses debited to P & L A/c related to exempt income"
                            sprSchBP_Sheet1.Cells(21, 5).Text = FillFromComputation.AddLessAmount("Expenses debited to P & L A/c related to exempt income")
                        Case "Amount debited to P & L A/c to the extent disallowable u/s 36"
                            sprSchBP_Sheet1.Cells(30, 5).Text = FillFromComputation.AddLessAmount("Amount debited to P & L A/c to the extent disallowable u/s 36")
                        Case "Amount debited to P & L A/c to the extent disallowable u/s 37"
                            sprSchBP_Sheet1.Cells(31, 5).Text = FillFromComputation.AddLessAmount("Amount debited to P & L A/c to the extent disallowable u/s 37")
                        Case "Amount debited to P & L A/c to the extent disallowable u/s 40"
                            sprSchBP_Sheet1.Cells(32, 5).Text = FillFromComputation.AddLessAmount("Amount debited to P & L A/c to the extent disallowable u/s 40")
                        Case "Amount debited to P & L A/c to the extent disallowable u/s 40A"
                            sprSchBP_Sheet1.Cells(33, 5).Text = FillFromComputation.AddLessAmount("Amount debited to P & L A/c to the extent disallowable u/s 40A")
                        Case "Amount debited to P & L A/c disallowable u/s 43B"
                            sprSchBP_Sheet1.Cells(34, 5).Text = FillFromComputation.AddLessAmount("Amount debited to P & L A/c disallowable u/s 43B")
                        Case "Interest disallowable u/s 23 of the Micro, Small & Medium Ent. Development Act, 2006"
                            sprSchBP_Sheet1.Cells(35, 5).Text = FillFromComputation.AddLessAmount("Interest disallowable u/s 23 of the Micro, Small & Medium Ent. Development Act, 2006")
                        Case "Deemed income u/s 41"
                            sprSchBP_Sheet1.Cells(36, 5).Text = FillFromComputation.AddLessAmount("Deemed income u/s 41")
                        Case "Deemed income u/s 33AB/33ABA/33AC/35ABB/72A/80HHD/80-IA"
                            ' Section 33 rows are mapped by description to fixed rows in column 1
                            ' of the sprBPSec grid, and each matched amount is added to TotalExp;
                            ' unlisted descriptions are ignored. TotalExp then goes to row 37.
                            strsql = "SELECT Amount,Description FROM BussAdjDetails " _
                                & "WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' " _
                                & "AND SectionName = '33'"
                            dt1 = New DataTable
                            dt1 = Connect.GetTable(strsql)
                            intM = 0
                            ' intM counts through the rows, and the loop body is skipped when the
                            ' query returns none.
                            Do While (intM <= dt1.Rows.Count - 1)
                                Select Case dt1.Rows(intM).Item("Description").ToString
                                    Case "Deemed Income u/s 32AD"
                                        sprBPSec_Sheet1.Cells(0, 1).Text = dt1.Rows(intM).Item("Amount").ToString
                                        TotalExp = TotalExp + Val(dt1.Rows(intM).Item("Amount").ToString)
                                    Case "Deemed income u/s 33AB"
                                        sprBPSec_Sheet1.Cells(1, 1).Text = dt1.Rows(intM).Item("Amount").ToString
                                        TotalExp = TotalExp + Val(dt1.Rows(intM).Item("Amount").ToString)
                                    Case "Deemed income u/s 33ABA"
                                        sprBPSec_Sheet1.Cells(2, 1).Text = dt1.Rows(intM).Item("Amount").ToString
                                        TotalExp = TotalExp + Val(dt1.Rows(intM).Item("Amount").ToString)
                                    Case "Deemed income u/s 35ABA"
                                        sprBPSec_Sheet1.Cells(3, 1).Text = dt1.Rows(intM).Item("Amount").ToString
                                        TotalExp = TotalExp + Val(dt1.Rows(intM).Item("Amount").ToString)
                                    Case "Deemed income u/s 35ABB"
                                        sprBPSec_Sheet1.Cells(4, 1).Text = dt1.Rows(intM).Item("Amount").ToString
                                        TotalExp = TotalExp + Val(dt1.Rows(intM).Item("Amount").ToString)
                                    Case "Deemed Income u/s 40A(3A)"
                                        sprBPSec_Sheet1.Cells(5, 1).Text = dt1.Rows(intM).Item("Amount").ToString
                                        TotalExp = TotalExp + Val(dt1.Rows(intM).Item("Amount").ToString)
                                    Case "Deemed income u/s 72A"
                                        sprBPSec_Sheet1.Cells(6, 1).Text = dt1.Rows(intM).Item("Amount").ToString
                                        TotalExp = TotalExp + Val(dt1.Rows(intM).Item("Amount").ToString)
                                    Case "Deemed income u/s 80HHD"
                                        sprBPSec_Sheet1.Cells(7, 1).Text = dt1.Rows(intM).Item("Amount").ToString
                                        TotalExp = TotalExp + Val(dt1.Rows(intM).Item("Amount").ToString)
                                    Case "Deemed income u/s 80-IA"
                                        sprBPSec_Sheet1.Cells(8, 1).Text = dt1.Rows(intM).Item("Amount").ToString
                                        TotalExp = TotalExp + Val(dt1.Rows(intM).Item("Amount").ToString)
                                End Select

                                intM = intM + 1
                            Loop
                            sprSchBP_Sheet1.Cells(37, 5).Text = CStr(TotalExp)
                        Case "Deemed income under section 43CA"
                            sprSchBP_Sheet1.Cells(38, 5).Text = FillFromComputation.AddLessAmount("Deemed income under section 43CA")
                        Case "Deduction allowable u/s 32(1)(iii)"
                            sprSchBP_Sheet1.Cells(42, 5).Text = FillFromComputation.AddLessAmount("Deduction allowable u/s 32(1)(iii)")
                        Case "Deduction u/s 35 in excess of amount debited to P & L A/c"
                            sprSchBP_Sheet1.Cells(44, 5).Text = FillFromComputation.AddLessAmount("Deduction u/s 35 in excess of amount debited to P & L A/c")
                        Case "Amt disallowable u/s 40 in any preceding PY but allowable during PY"
                            sprSchBP_Sheet1.Cells(45, 5).Text = FillFromComputation.AddLessAmount("Amt disallowable u/s 40 in any preceding PY but allowable during PY")
                            ' Besides row 45, this case sets row 56, column 4 of the
                            ' other-information sheet from the current value of row 43, column 5,
                            ' read through Val.
                            sprOI_Sheet1.Cells(56, 4).Value = CDbl(Val(sprSchBP_Sheet1.Cells(43, 5).Value))

                        Case "Amt disallowable u/s 43B in any preceding PY but allowable during PY"
                            sprSchBP_Sheet1.Cells(46, 5).Text = FillFromComputation.AddLessAmount("Amt disallowable u/s 43B in any preceding PY but allowable during PY")
                        Case "Deduction u/s 35AC"
                            strQuery = "SELECT sum(Amount) AS Amount FROM BussAdjDetails " _
                                            & "WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND SectionName = '35AC' AND Description = "
                            strsql = strQuery & "'Amount, if any, debited to profit and loss account'"
                            ' Section 35AC fills two rows: row 48 with the amount debited to
                            ' profit and loss, and row 49 with the amount allowable.
                            sprSchBP_Sheet1.Cells(48, 5).Text = Connect.Getsqlvalue(strsql)
                            strsql = strQuery & "'Amount allowable as deduction'"
                            sprSchBP_Sheet1.Cells(49, 5).Text = Connect.Getsqlvalue(strsql)
                        Case "Deduction in accordance with section 28 to 44DA (Speculative Business)"
                            ' These two cases take the entry's own amount and overwrite rows 71
                            ' and 78. Row 71 may already hold a speculative loss written earlier,
                            ' and the pass after this loop adds per-business deductions on top of
                            ' what is left.
                            sprSchBP_Sheet1.Cells(71, 5).Text = CStr(Val(dt2.Rows(k).Item("AddLessAmt").ToString))
                        Case "Deduction in accordance with section 28 to 44DA (Specified Business)"
                            sprSchBP_Sheet1.Cells(78, 5).Text = CStr(Val(dt2.Rows(k).Item("AddLessAmt").ToString))
                        ' Unlisted descriptions are pooled, Add amounts into OtherAddAmount and
                        ' Less amounts into LessAmount, and any other type is ignored. The pools
                        ' reach rows 39 and 51 only when there was at least one add/less entry.
                        Case Else
                            If dt2.Rows(k).Item("AddLessType").ToString = "Add" Then
                                OtherAddAmount = OtherAddAmount + Val(dt2.Rows(k).Item("AddLessAmt").ToString)
                            ElseIf dt2.Rows(k).Item("AddLessType").ToString = "Less" Then
                                LessAmount = LessAmount + Val(dt2.Rows(k).Item("AddLessAmt").ToString)
                            End If
                    End Select

                Next
                sprSchBP_Sheet1.Cells(39, 5).Text = CStr(OtherAddAmount)
                sprSchBP_Sheet1.Cells(51, 5).Text = CStr(LessAmount)
            End If
            ' A second pass over speculation and specified businesses, under the same condition as
            ' the earlier question. It adds each business's own additions and deductions to the
            ' speculative rows 70 and 71 or the specified rows 75, 76 and 78, so it must run after
            ' the assignments above.
            If SpecBusNetProfitLoss <> 0.0 Or n <> 0.0 Then
                For i = 0 To dtBus.Rows.Count - 1
                    If dtBus.Rows(i).Item("BusOrProfNature") = "Speculation Business" Then
                        strsql = "SELECT sum(AddLessAmt) AS AddLessAmt FROM BussAddLess WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND AddLessDesc = 'Any other item or items of addition u/s 28 to 44DA' AND BussSrNo = " & dtBus.Rows(i).Item("SrNo").ToString & ""
                        sprSchBP_Sheet1.Cells(70, 5).Text = CStr(Val(sprSchBP_Sheet1.Cells(70, 5).Value) + Val(Connect.Getsqlvalue(strsql)))
                        strsql = "SELECT sum(AddLessAmt) AS AddLessAmt FROM BussAddLess WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND AddLessDesc = 'Deduction in accordance with section 28 to 44DA' AND BussSrNo = " & dtBus.Rows(i).Item("SrNo").ToString & ""
                        ' Deductions under sections 28 to 44DA add to whatever row 71 holds by
                        ' now; for example, 5000 already there plus 2000 here gives 7000.
                        sprSchBP_Sheet1.Cells(71, 5).Text = CStr(Val(sprSchBP_Sheet1.Cells(71, 5).Value) + Val(Connect.Getsqlvalue(strsql)))
                    ElseIf dtBus.Rows(i).Item("BusOrProfNature") = "Specified Business" Then
                        strsql = "SELECT sum(AddLessAmt) AS AddLessAmt FROM BussAddLess WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND AddLessDesc = 'Any other item or items of addition u/s 28 to 44DA' AND BussSrNo = " & dtBus.Rows(i).Item("SrNo").ToString & ""
                        sprSchBP_Sheet1.Cells(75, 5).Text = CStr(Val(sprSchBP_Sheet1.Cells(75, 5).Value) + Val(Connect.Getsqlvalue(strsql)))
                        strsql = "SELECT sum(AddLessAmt) AS AddLessAmt FROM BussAddLess WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND AddLessDesc = 'Deduction in accordance with section 28 to 44DA' AND BussSrNo = " & dtBus.Rows(i).Item("SrNo").ToString & ""
                        sprSchBP_Sheet1.Cells(76, 5).Text = CStr(Val(sprSchBP_Sheet1.Cells(76, 5).Value) + Val(Connect.Getsqlvalue(strsql)))
                        ' Specified businesses also add their section 35AD deduction into row 78,
                        ' on top of any amount set in the add/less pass.
                        strsql = "SELECT sum(AddLessAmt) AS AddLessAmt FROM BussAddLess WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND AddLessDesc = 'Deduction in accordance with section 35AD' AND BussSrNo = " & dtBus.Rows(i).Item("SrNo").ToString & ""
                        sprSchBP_Sheet1.Cells(78, 5).Text = CStr(Val(sprSchBP_Sheet1.Cells(78, 5).Value) + Val(Connect.Getsqlvalue(strsql)))
                    End If
                Next
            End If
            ' Calls the schedule's change handler with Nothing for sender and arguments, so it
            ' runs on the filled values. This happens only when business rows were found.
            sprSchBP_Change(Nothing, Nothing)
        End If

        ' The sections below run even when there are no business rows. Each reads BussAdjDetails
        ' for one SectionName and fills fixed rows in column 4 of the other-information sheet.
        strsql = "SELECT Amount,Description FROM BussAdjDetails " _
        & "WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "'  " _
        & "AND SectionName = '37'"

        dt1 = New DataTable
        dt1 = Connect.GetTable(strsql)
        If dt1.Rows.Count > 0 Then
            intM = 0
            Do While (intM <= dt1.Rows.Count - 1)
                Select Case dt1.Rows(intM).Item("Description").ToString
                    Case "Expenditure of capital nature"
                        ' Section 37 amounts are added to the cell's current value, so rows
                        ' sharing a description sum together; for example, 1000 and 500 raise the
                        ' cell by 1500.
                        sprOI_Sheet1.Cells(35, 4).Value = CDbl(Val(sprOI_Sheet1.Cells(35, 4).Value) + Val(dt1.Rows(intM).Item("Amount").ToString))
                    Case "Expenditure of personal nature"
                        sprOI_Sheet1.Cells(36, 4).Value = CDbl(Val(sprOI_Sheet1.Cells(36, 4).Value) + Val(dt1.Rows(intM).Item("Amount").ToString))
                    Case "Expenditure laid out or expended wholly and exclusively NOT for the purpose of business or profession"
                        sprOI_Sheet1.Cells(37, 4).Value = CDbl(Val(sprOI_Sheet1.Cells(37, 4).Value) + Val(dt1.Rows(intM).Item("Amount").ToString))
                    Case "Expenditure on advertisement in any souvenir etc. published by political party"
                        sprOI_Sheet1.Cells(38, 4).Value = CDbl(Val(sprOI_Sheet1.Cells(38, 4).Value) + Val(dt1.Rows(intM).Item("Amount").ToString))
                    Case "Expenditure by way of penalty or fine"
                        sprOI_Sheet1.Cells(39, 4).Value = CDbl(Val(sprOI_Sheet1.Cells(39, 4).Value) + Val(dt1.Rows(intM).Item("Amount").ToString))
                    Case "Any other penalty or fine"
                        sprOI_Sheet1.Cells(40, 4).Value = CDbl(Val(sprOI_Sheet1.Cells(40, 4).Value) + Val(dt1.Rows(intM).Item("Amount").ToString))
                    Case "Expenditure incurred for any purpose which is an offence or which is provibited by law"
                        sprOI_Sheet1.Cells(41, 4).Value = CDbl(Val(sprOI_Sheet1.Cells(41, 4).Value) + Val(dt1.Rows(intM).Item("Amount").ToString))
                    Case "Amount of any liability of a contingent nature"
                        sprOI_Sheet1.Cells(42, 4).Value = CDbl(Val(sprOI_Sheet1.Cells(42, 4).Value) + Val(dt1.Rows(intM).Item("Amount").ToString))
                    Case "Any other amount not allowable u/s 37"
                        sprOI_Sheet1.Cells(43, 4).Value = CDbl(Val(sprOI_Sheet1.Cells(43, 4).Value) + Val(dt1.Rows(intM).Item("Amount").ToString))
                End Select
                intM = intM + 1
            Loop
        End If


        strsql = "SELECT * FROM BussAdjDetails " _
        & "WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "'  " _
        & "AND SectionName = '36'"

        dt1 = New DataTable
        dt1 = Connect.GetTable(strsql)
        i = 16
        ' Section 36 amounts replace the cell instead of adding to it, so with duplicate
        ' descriptions the last row read wins. The loop does nothing when no rows come back.
        For intM = 0 To dt1.Rows.Count - 1
            Select Case dt1.Rows(intM).Item("Description").ToString
                Case "Premium paid for insurance against risk of damage or destruction of stocks or store"
                    sprOI_Sheet1.Cells(16, 4).Value = CDbl(Val(dt1.Rows(intM).Item("Amount").ToString))
                Case "Premium paid for insurance on the health of employees"
                    sprOI_Sheet1.Cells(17, 4).Value = CDbl(Val(dt1.Rows(intM).Item("Amount").ToString))
                Case "Any sum paid to an employee as bonus or commission where such sum otherwise payable as profits or dividend"
                    sprOI_Sheet1.Cells(18, 4).Value = CDbl(Val(dt1.Rows(intM).Item("Amount").ToString))
                Case "Any amount of interest paid in respect of borrowed capital"
                    sprOI_Sheet1.Cells(19, 4).Value = CDbl(Val(dt1.Rows(intM).Item("Amount").ToString))
                Case "Amount of discount on zero coupon bond"
                    sprOI_Sheet1.Cells(20, 4).Value = CDbl(Val(dt1.Rows(intM).Item("Amount").ToString))
                Case "Amount of contributions to a reconginsed providend fund"
                    sprOI_Sheet1.Cells(21, 4).Value = CDbl(Val(dt1.Rows(intM).Item("Amount").ToString))
                Case "Amount of contributions to an approved superannuation fund"
                    sprOI_Sheet1.Cells(22, 4).Value = CDbl(Val(dt1.Rows(intM).Item("Amount").ToString))
                Case "Amount of contribution to a pension scheme referred to in section 80CCD"
                    sprOI_Sheet1.Cells(23, 4).Value = CDbl(Val(dt1.Rows(intM).Item("Amount").ToString))
                Case "Amount of contributions to an approved graduity"
                    sprOI_Sheet1.Cells(24, 4).Value = CDbl(Val(dt1.Rows(intM).Item("Amount").ToString))
                Case "Amount of contributions to any other fund"
                    sprOI_Sheet1.Cells(25, 4).Value = CDbl(Val(dt1.Rows(intM).Item("Amount").ToString))
                Case "Any sum received from employee as a contribution to any PF or superannuation fund or any fund setup under ESI act"
                    sprOI_Sheet1.Cells(26, 4).Value = CDbl(Val(dt1.Rows(intM).Item("Amount").ToString))
                Case "Amount of bad & doubtful debts"
                    sprOI_Sheet1.Cells(27, 4).Value = CDbl(Val(dt1.Rows(intM).Item("Amount").ToString))
                Case "Provision for bad & doubtful debts"
                    sprOI_Sheet1.Cells(28, 4).Value = CDbl(Val(dt1.Rows(intM).Item("Amount").ToString))
                Case "Amount transfer to any special reserve"
                    sprOI_Sheet1.Cells(29, 4).Value = CDbl(Val(dt1.Rows(intM).Item("Amount").ToString))
                Case "Expenditure for the purpose of promoting family planning amongst employees"
                    sprOI_Sheet1.Cells(30, 4).Value = CDbl(Val(dt1.Rows(intM).Item("Amount").ToString))
                Case "Amount of securities transaction paid in respect of transaction in securities if such income is not included in business income"
                    sprOI_Sheet1.Cells(31, 4).Value = CDbl(Val(dt1.Rows(intM).Item("Amount").ToString))
                Case "Any other disallowance"
                    sprOI_Sheet1.Cells(32, 4).Value = CDbl(Val(dt1.Rows(intM).Item("Amount").ToString))
            End Select

        Next

        strsql = "SELECT * FROM BussAdjDetails " _
        & "WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "'  " _
                & "AND SectionName = '40'"

        dt1 = New DataTable
        dt1 = Connect.GetTable(strsql)

        ' Section 40 also replaces cells, rows 46 to 54, and skips the loop when nothing is found.
        If dt1.Rows.Count > 0 Then
            intM = 0
            Do While (intM <= dt1.Rows.Count - 1)
                Select Case dt1.Rows(intM).Item("Description").ToString
                    Case "Amount disallowable under section 40 (a)(i), on account of non-compliance with the provisions of Chapter XVII-B"
                        sprOI_Sheet1.Cells(46, 4).Value = CDbl(Val(dt1.Rows(intM).Item("Amount").ToString))
                    Case "Amount disallowable under section 40(a)(ia) on account of non-compliance with the provisions of Chapter XVII-B"
                        sprOI_Sheet1.Cells(47, 4).Value = CDbl(Val(dt1.Rows(intM).Item("Amount").ToString))
                    Case "Amount disallowable under section 40 (a)(ib), on account of non-compliance with the provisions of Chapter VIII of the Finance Act, 2016"
                        sprOI_Sheet1.Cells(48, 4).Value = CDbl(Val(dt1.Rows(intM).Item("Amount").ToString))
                    Case "Amount disallowable under section 40(a)(iii) on account of non-compliance with the provisions of Chapter XVII-B"
                        sprOI_Sheet1.Cells(49, 4).Value = CDbl(Val(dt1.Rows(intM).Item("Amount").ToString))
                    Case "Amount of tax or rate levied on the basis of profits"
                        sprOI_Sheet1.Cells(50, 4).Value = CDbl(Val(dt1.Rows(intM).Item("Amount").ToString))
                    Case "Amount paid as wealth tax"
                        sprOI_Sheet1.Cells(51, 4).Value = CDbl(Val(dt1.Rows(intM).Item("Amount").ToString))
                    Case "Amount paid by way of royalty, license fee, service fee etc. as per section 40(a)(iib)"
                        sprOI_Sheet1.Cells(52, 4).Value = CDbl(Val(dt1.Rows(intM).Item("Amount").ToString))
                    Case "Amount of interest, salary, bonus, commission or remuneration paid to any partner or member"
                        sprOI_Sheet1.Cells(53, 4).Value = CDbl(Val(dt1.Rows(intM).Item("Amount").ToString))
                    Case "Any other disallowance"
                        sprOI_Sheet1.Cells(54, 4).Value = CDbl(Val(dt1.Rows(intM).Item("Amount").ToString))
                End Select
                intM = intM + 1
            Loop
        End If

        strsql = "SELECT * FROM BussAdjDetails " _
        & "WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "'  " _
                & "AND SectionName = '40A'"

        i = 58
        ' Row 58 gets the single value that Getsqlvalue takes from the section 40A query, turned
        ' into a number by Val and so 0 when it cannot be read.
        sprOI_Sheet1.Cells(i, 4).Value = CDbl(Val(Connect.Getsqlvalue(strsql)))

        strsql = "SELECT * FROM BussAdjDetails " _
        & "WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "'  " _
                & "AND SectionName = '43B disallowable'"

        dt1 = New DataTable
        dt1 = Connect.GetTable(strsql)

        If dt1.Rows.Count > 0 Then
            intM = 0
            Do While (intM <= dt1.Rows.Count - 1)
                Select Case dt1.Rows(intM).Item("Description").ToString
                    Case "Any sum in the nature of tax, duty, cess or fee under any law"
                        ' Section 43B amounts accumulate like section 37, into rows 73 to 78 and
                        ' row 80.
                        sprOI_Sheet1.Cells(73, 4).Value = CDbl(Val(sprOI_Sheet1.Cells(73, 4).Value) + Val(dt1.Rows(intM).Item("Amount").ToString))
                    Case "Any sum payable by way of contribution to any provident fund or superannuation fund or graduity fund or any other fund for the welfare of employees"
                        sprOI_Sheet1.Cells(74, 4).Value = CDbl(Val(sprOI_Sheet1.Cells(74, 4).Value) + Val(dt1.Rows(intM).Item("Amount").ToString))
                    Case "Any sum payable to an employee as bonus or commission for services rendered"
                        sprOI_Sheet1.Cells(75, 4).Value = CDbl(Val(sprOI_Sheet1.Cells(75, 4).Value) + Val(dt1.Rows(intM).Item("Amount").ToString))
                    Case "Any sum payable as interest on any loan or borrowing from any public financial institution or a state financial corporation or a stste Industrial investment corporation"
                        sprOI_Sheet1.Cells(76, 4).Value = CDbl(Val(sprOI_Sheet1.Cells(76, 4).Value) + Val(dt1.Rows(intM).Item("Amount").ToString))
                    Case "Any sum payable as interest on any loan or borrowing from any scheduled bank"
                        sprOI_Sheet1.Cells(77, 4).Value = CDbl(Val(sprOI_Sheet1.Cells(77, 4).Value) + Val(dt1.Rows(intM).Item("Amount").ToString))
                    Case "Any sum payable towards leave encashment"
                        sprOI_Sheet1.Cells(78, 4).Value = CDbl(Val(sprOI_Sheet1.Cells(78, 4).Value) + Val(dt1.Rows(intM).Item("Amount").ToString))
                    ' Railway asset payments go to row 80; this section does not touch row 79.
                    Case "Any sum payable to the Indian Railways for the use of railway assets"
                        sprOI_Sheet1.Cells(80, 4).Value = CDbl(Val(sprOI_Sheet1.Cells(80, 4).Value) + Val(dt1.Rows(intM).Item("Amount").ToString))
                End Select
                intM = intM + 1
            Loop
        End If

        ' The 10A and 10AA rows are copied from all adjustment rows into their own grids. j and
        ' intRowAA count separately from 0, so each grid fills from the top in query order.
        strsql = "SELECT * FROM BussAdjDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "'"
        dtAdj = Connect.GetTable(strsql)
        For i = 0 To dtAdj.Rows.Count - 1
            If dtAdj.Rows(i).Item("SectionName").ToString = "10A" Then
                ' Unlike the earlier grids, a row is added only when the index equals RowCount, so
                ' no spare row is kept; a grid with 2 rows gains a third only when a third 10A
                ' entry arrives.
                If j >= sprSch10A_Sheet1.RowCount Then
                    sprSch10A_Sheet1.RowCount = sprSch10A_Sheet1.RowCount + 1
                End If
                sprSch10A_Sheet1.Cells(j, 0).Text = dtAdj.Rows(i).Item("Description").ToString
                sprSch10A_Sheet1.Cells(j, 1).Text = CStr(Val(dtAdj.Rows(i).Item("Amount").ToString))
                j = j + 1
            ElseIf dtAdj.Rows(i).Item("SectionName").ToString = "10AA" Then
                If intRowAA >= sprSch10AA_Sheet1.RowCount Then
                    sprSch10AA_Sheet1.RowCount = sprSch10AA_Sheet1.RowCount + 1
                End If
                sprSch10AA_Sheet1.Cells(intRowAA, 0).Text = dtAdj.Rows(i).Item("Description").ToString
                sprSch10AA_Sheet1.Cells(intRowAA, 1).Text = CStr(Val(dtAdj.Rows(i).Item("Amount").ToString))
                intRowAA = intRowAA + 1
            End If
        Next
        ' Raises both change handlers for cell 0,0 through a new SpreadView over each grid, so
        ' their recalculation runs even when no 10A or 10AA rows were added.
        sprSch10A_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprSch10A), 0, 0))
        sprSch10AA_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprSch10AA), 0, 0))
    End Sub

End Class
