' Loads one assessee's business and profession data for the assessment year in strAY and writes it
' into the form's spreadsheet grids. Rows from BusinessProfessionDetails, BussAddLess and
' BussAdjDetails, all keyed by intAssesseeNo and strAY, drive the work. The routine fills the
' business activity grid, places net profit figures into Schedule BP cells, and compares each
' presumptive business's adjusted book profit with its deemed profit. It then copies section-wise
' adjustment amounts into the other-information grid and the 10A and 10AA grids. It shares the
' form-level fields strsql, i, dt1 and blnIsMySql, so intAssesseeNo and strAY must be set before
' it runs. Sheet change handlers are invoked at the end so derived totals see the newly written
' cells.
Option Explicit On
Option Strict Off
Imports System.Data.OleDb
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.CalcEngine
Imports VB = Microsoft.VisualBasic
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Word

Partial Public Class frmITR4
    Inherits System.Windows.Forms.Form



    ''' <summary>
    ''' The Schedule BP part runs only when BusinessProfessionDetails has rows for the assessee and
    ''' year. The section-wise copies into the other-information, 10A and 10AA grids after that
    ''' block run in every case.
    ''' </summary>
    Private Sub NewFillScheduleBP()
        ' Set to True only when the user confirms that speculative or specified results are
        ' already included in the profit and loss figure, and to False on every other path.
        Dim IsNetProfDivided As Boolean
        Dim intRow As Short

        ' dt holds every add/less adjustment row for the assessee and year. It is filtered in
        ' memory later with DataTable.Compute, by business serial number and by description, so it
        ' must be loaded before both loops.
        strsql = "SELECT * FROM BussAddLess WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "'"
        Dim dt As DataTable = Connect.GetTable(strsql)

        strsql = "SELECT * FROM BussAdjDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "'"
        Dim dt5 As DataTable = Connect.GetTable(strsql)

        'Business & profession code
        strsql = "SELECT * FROM BusinessProfessionDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' "
        ' dt2 has one row per business and supplies BusinessCode, BusinessName, BusinessNature,
        ' BusOrProfNature, Business, NetProfitLoss and SrNo to all of the Schedule BP logic below.
        Dim dt2 As DataTable = Connect.GetTable(strsql)
        If dt2.Rows.Count > 0 Then
            For intRow = 0 To dt2.Rows.Count - 1
                ' The grid grows when the write position reaches its last row, so one spare row
                ' always stays after the data. Example: three businesses in a 2-row sheet. Row 0
                ' gives 0>=1, false. Row 1 gives 1>=1, so the count becomes 3. Row 2 gives 2>=2,
                ' so the count becomes 4.
                If intRow >= (sprBusinessActivity_Sheet1.RowCount - 1) Then sprBusinessActivity_Sheet1.RowCount += 1
                sprBusinessActivity_Sheet1.Cells(intRow, 0).Text = dt2.Rows(intRow).Item("BusinessCode").ToString
                ' The pad is applied once, so "123" becomes "0123", but "12" becomes only "012".
                If Len(sprBusinessActivity_Sheet1.Cells(intRow, 0).Text) <= 3 Then sprBusinessActivity_Sheet1.Cells(intRow, 0).Text = "0" + sprBusinessActivity_Sheet1.Cells(intRow, 0).Text
                sprBusinessActivity_Sheet1.Cells(intRow, 1).Text = dt2.Rows(intRow).Item("BusinessName").ToString
                sprBusinessActivity_Sheet1.Cells(intRow, 2).Text = dt2.Rows(intRow).Item("BusinessNature").ToString
            Next intRow

            ' Under SQL Server the column is cast to bigint before summing, while the MySQL branch
            ' sums it directly. Val on the text form turns an empty result into 0.
            If blnIsMySql = False Then
                strsql = "SELECT sum(convert(bigint,TotalSalaryInterest)) AS TotalSalaryInterest FROM BussIncomeFromFirm WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "'"
            Else
                strsql = "SELECT sum(TotalSalaryInterest) AS TotalSalaryInterest FROM BussIncomeFromFirm WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "'"
            End If
            Dim intIntFrmFirm As Double = CDbl(Val(Connect.Getsqlvalue(strsql, Nothing).ToString))
            ' A zero total leaves the cell blank instead of showing 0.
            sprSchBP_Sheet1.Cells(38, 5).Text = IIf(intIntFrmFirm = 0, "", intIntFrmFirm)

            'Checking IsNetProfit divided
            Dim NetProfit44ADAE As Double = 0
            Dim SpeculativeNetProfit As Double = 0
            Dim SpecifiedNetProfit As Double = 0
            Dim bln44ADorAE As Boolean

            ' Each total covers only the rows of one nature. These two totals decide whether the
            ' user is asked anything and whether the second per-business pass below runs.
            SpeculativeNetProfit = Convert.ToDouble(dt2.Compute("sum(NetProfitLoss)", "BusOrProfNature='Speculation Business'").ToString)
            SpecifiedNetProfit = Convert.ToDouble(dt2.Compute("sum(NetProfitLoss)", "BusOrProfNature='Specified Business'").ToString)

            ' The prompt appears only when either special category has a non-zero total. The
            ' answer decides whether cell (1,5) carries the grand total or excludes those rows.
            If Not SpeculativeNetProfit = 0 Or Not SpecifiedNetProfit = 0 Then
                ' On Yes, (1,5) gets the total of all rows. Cells (2,5) and (3,5) record the
                ' speculative and specified parts inside it, and (65,5) and (70,5) repeat them.
                ' Example: ordinary 500000, speculative 20000 and specified -5000 give
                ' (1,5)=515000, (2,5)=20000 and (3,5)=-5000.
                If MsgBox("Whether Net Profit Loss from Speculative/Specified Business included in Profit & Loss Account", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    sprSchBP_Sheet1.Cells(1, 5).Text = Convert.ToDouble(dt2.Compute("sum(NetProfitLoss)", "").ToString)
                    sprSchBP_Sheet1.Cells(2, 5).Text = SpeculativeNetProfit
                    sprSchBP_Sheet1.Cells(3, 5).Text = SpecifiedNetProfit

                    sprSchBP_Sheet1.Cells(65, 5).Text = sprSchBP_Sheet1.Cells(2, 5).Text
                    sprSchBP_Sheet1.Cells(70, 5).Text = sprSchBP_Sheet1.Cells(3, 5).Text
                    IsNetProfDivided = True
                Else
                    ' On No, (1,5) gets only the other natures, which is 500000 in the example
                    ' above. The speculative and specified totals go only to (65,5) and (70,5),
                    ' and (2,5) and (3,5) are not written.
                    sprSchBP_Sheet1.Cells(1, 5).Text = Convert.ToDouble(dt2.Compute("sum(NetProfitLoss)", "BusOrProfNature Not In('Speculation Business','Specified Business')").ToString)
                    sprSchBP_Sheet1.Cells(65, 5).Text = SpeculativeNetProfit
                    sprSchBP_Sheet1.Cells(70, 5).Text = SpecifiedNetProfit
                    IsNetProfDivided = False
                End If
            Else
                ' With neither special category present, the plain total of all businesses is
                ' used.
                sprSchBP_Sheet1.Cells(1, 5).Text = Convert.ToDouble(dt2.Compute("sum(NetProfitLoss)", "").ToString)
                IsNetProfDivided = False
            End If
            NetProfit44ADAE = Val(sprSchBP_Sheet1.Cells(1, 5).Text)

            ' Collects the adjusted book profit of every presumptive business. It ends up in cell
            ' (8,5), floored at zero.
            Dim OtherThan44ADAENetProfit As Double = 0
            Dim BusOrProfNature As String = ""
            ' The flag is declared outside the loop and reset at the end of every row, so one
            ' business's scheme never carries over to the next.
            Dim BoolIsdeemedProfit As Boolean
            For intRow = 0 To dt2.Rows.Count - 1
                ' Speculation and specified rows are skipped here. Their additions and deductions
                ' are placed by the second pass further down.
                If dt2.Rows(intRow).Item("BusOrProfNature") <> "Speculation Business" And dt2.Rows(intRow).Item("BusOrProfNature") <> "Specified Business" Then
                    Dim NetProfitLoss As Double
                    Dim DemmedProfit As Double = 0
                    ' The first four characters of Business select the scheme. Any other prefix
                    ' leaves the flag False, so that row adds nothing to cells 52, 53 or 8.
                    Select Case VB.Left(dt2.Rows(intRow).Item("Business").ToString, 4)
                        Case "44AD"
                            ' Within 44AD, the deemed profit source depends on the nature. LIC
                            ' agents sum Income across BussLICAgent rows, government bond agents
                            ' read GovtAgentIncome, and all others read DeemedProfit, each
                            ' filtered by this business's SrNo.
                            Select Case dt2.Rows(intRow).Item("BusOrProfNature").ToString.Trim
                                Case "Civil Construction (Contractor)"
                                    strsql = "SELECT DeemedProfit FROM BookAccountDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND BussSrNo = " & dt2.Rows(intRow).Item("SrNo").ToString
                                Case "LIC Agent"
                                    strsql = "SELECT sum(Income) FROM BussLICAgent WHERE AssesseeNo = " & intAssesseeNo.ToString & " And AY = '" & strAY & "' And BussSrNo = " & dt2.Rows(intRow).Item("SrNo").ToString
                                Case "Agents of Govt. Bonds & Securities"
                                    strsql = "SELECT GovtAgentIncome FROM BookAccountDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND BussSrNo = " & dt2.Rows(intRow).Item("SrNo").ToString
                                Case Else
                                    strsql = "SELECT DeemedProfit FROM BookAccountDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND BussSrNo = " & dt2.Rows(intRow).Item("SrNo").ToString
                            End Select

                            ' Val turns empty text into 0, so a business with no detail row is
                            ' compared against a deemed profit of 0.
                            DemmedProfit = CDbl(Val(Connect.Getsqlvalue(strsql, Nothing).ToString))
                            BoolIsdeemedProfit = True

                        ' 44AF leaves DemmedProfit at 0. Its adjusted profit still reaches
                        ' OtherThan44ADAENetProfit, but cells 52 and 53 are unchanged because only
                        ' the 44AD and 44AE cases below write them.
                        Case "44AF"
                            BoolIsdeemedProfit = True
                        ' For 44AE, the deemed profit is the sum of Income44AE over this
                        ' business's goods-carriage rows, with the same SQL Server and MySQL split
                        ' as above.
                        Case "44AE"
                            If blnIsMySql = False Then
                                strsql = "SELECT sum(convert(bigint,Income44AE)) AS Income44AE FROM BussGoodsCarriage WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND BussSrNo = " & dt2.Rows(intRow).Item("SrNo").ToString
                            Else
                                strsql = "SELECT sum(Income44AE) AS Income44AE FROM BussGoodsCarriage WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND BussSrNo = " & dt2.Rows(intRow).Item("SrNo").ToString
                            End If
                            DemmedProfit = CDbl(Val(Connect.Getsqlvalue(strsql, Nothing).ToString))
                            BoolIsdeemedProfit = True
                    End Select
                    If BoolIsdeemedProfit = True Then
                        Dim AddedProfitLoss As Double = 0
                        ' Adjusted book profit is NetProfitLoss, plus this business's Add amounts
                        ' in dt, minus its Less amounts.
                        NetProfitLoss = Val(dt2.Rows(intRow).Item("NetProfitLoss").ToString)
                        AddedProfitLoss = Val(dt.Compute("sum(AddLessAmt)", "AddLessType='Add' AND BussSrNo = " & dt2.Rows(intRow).Item("SrNo").ToString))
                        AddedProfitLoss -= Val(dt.Compute("sum(AddLessAmt)", "AddLessType='Less' AND BussSrNo = " & dt2.Rows(intRow).Item("SrNo").ToString))
                        ' The larger of adjusted book profit and deemed profit goes to cell 52 for
                        ' 44AD or 53 for 44AE, and a tie takes the book branch. Example: 80000
                        ' plus 10000 added minus 5000 deducted gives 85000. Against a deemed
                        ' 60000, the cell gets 85000; against a deemed 100000, it gets 100000.
                        ' OtherThan44ADAENetProfit receives 85000 either way.
                        If NetProfitLoss + AddedProfitLoss >= DemmedProfit Then
                            OtherThan44ADAENetProfit = OtherThan44ADAENetProfit + NetProfitLoss + AddedProfitLoss
                            ' The cells are accumulated onto whatever they already hold, so
                            ' several 44AD businesses add together in cell 52.
                            Select Case VB.Left(dt2.Rows(intRow).Item("Business"), 4)
                                Case "44AD"
                                    sprSchBP_Sheet1.Cells(52, 5).Text = Val(sprSchBP_Sheet1.Cells(52, 5).Value) + (NetProfitLoss + AddedProfitLoss)
                                Case "44AE"
                                    sprSchBP_Sheet1.Cells(53, 5).Text = Val(sprSchBP_Sheet1.Cells(53, 5).Value) + (NetProfitLoss + AddedProfitLoss)
                            End Select
                        Else
                            Select Case VB.Left(dt2.Rows(intRow).Item("Business"), 4)
                                Case "44AD"
                                    sprSchBP_Sheet1.Cells(52, 5).Text = Val(sprSchBP_Sheet1.Cells(52, 5).Value) + DemmedProfit
                                Case "44AE"
                                    sprSchBP_Sheet1.Cells(53, 5).Text = Val(sprSchBP_Sheet1.Cells(53, 5).Value) + DemmedProfit
                            End Select
                            OtherThan44ADAENetProfit += NetProfitLoss + AddedProfitLoss
                        End If
                    End If
                    BoolIsdeemedProfit = False
                End If
            Next
            ' The totals are floored at zero only after all businesses are summed. A loss in one
            ' business can therefore reduce the total, but the written figure never goes below 0.
            sprSchBP_Sheet1.Cells(52, 5).Text = IIf(Val(sprSchBP_Sheet1.Cells(52, 5).Value) < 0, 0, Val(sprSchBP_Sheet1.Cells(52, 5).Value))
            sprSchBP_Sheet1.Cells(53, 5).Text = IIf(Val(sprSchBP_Sheet1.Cells(53, 5).Value) < 0, 0, Val(sprSchBP_Sheet1.Cells(53, 5).Value))
            sprSchBP_Sheet1.Cells(8, 5).Text = IIf(OtherThan44ADAENetProfit < 0, 0, OtherThan44ADAENetProfit)

            ' Each add/less row's description selects a target cell. Cells are overwritten rather
            ' than accumulated, and the values come from sums over all rows with that description
            ' or from database queries. Duplicate descriptions therefore just rewrite the same
            ' value.
            If dt.Rows.Count > 0 Then

                Dim TotAdd As Double = 0
                Dim TotLess As Double = 0
                For intAddLessRow As Integer = 0 To dt.Rows.Count - 1
                    Select Case dt.Rows(intAddLessRow).Item("AddLessDesc").ToString.Trim
                        Case "Depreciation debited to P & L A/c"
                            ' The sum runs across every business's rows with this description, not
                            ' per SrNo.
                            sprSchBP_Sheet1.Cells(22, 5).Text = Val(dt.Compute("sum(AddLessAmt)", "AddLessDesc = 'Depreciation debited to P & L A/c'").ToString)
                        Case "Depreciation allowable as per Income Tax act"
                            sprSchBP_Sheet1.Cells(24, 5).Text = Val(dt.Compute("sum(AddLessAmt)", "AddLessDesc = 'Depreciation allowable as per Income Tax act'").ToString)
                        ' Four queries split other-head income into cells 4 to 7 by description,
                        ' and a DBNull sum leaves the cell blank. Each query runs twice, once for
                        ' the null test and once for the value.
                        Case "Income credited to P&L A/c consider under other heads of income"
                            strsql = "SELECT sum(Amount) AS Amount FROM BussAdjDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND SectionName = 'OtherHeadsIncome' AND Description = " & "'Salaries'"
                            sprSchBP_Sheet1.Cells(4, 5).Text = IIf(IsDBNull(Connect.Getsqlvalue(strsql, Nothing)), "", Connect.Getsqlvalue(strsql, Nothing))

                            strsql = "SELECT sum(Amount) AS Amount FROM BussAdjDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND SectionName = 'OtherHeadsIncome' AND Description = " & "'House Property'"
                            sprSchBP_Sheet1.Cells(5, 5).Text = IIf(IsDBNull(Connect.Getsqlvalue(strsql, Nothing)), "", Connect.Getsqlvalue(strsql, Nothing))

                            strsql = "SELECT sum(Amount) AS Amount FROM BussAdjDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND SectionName = 'OtherHeadsIncome' AND Description = " & "'Capital Gain'"
                            sprSchBP_Sheet1.Cells(6, 5).Text = IIf(IsDBNull(Connect.Getsqlvalue(strsql, Nothing)), "", Connect.Getsqlvalue(strsql, Nothing))

                            strsql = "SELECT sum(Amount) AS Amount FROM BussAdjDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND SectionName = 'OtherHeadsIncome' AND Description = " & "'Other Sources'"
                            sprSchBP_Sheet1.Cells(7, 5).Text = IIf(IsDBNull(Connect.Getsqlvalue(strsql, Nothing)), "", Connect.Getsqlvalue(strsql, Nothing))
                        ' The same split is applied to expenses, into cells 15 to 18. The section
                        ' name string must match the stored text exactly, or the sums come back
                        ' empty.
                        Case "Expenses debited to P&L A/c considered under other heads of income"
                            strsql = "SELECT sum(Amount) AS Amount FROM BussAdjDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND SectionName = 'Expence Other Heads Income' AND Description = " & "'Salaries'"
                            sprSchBP_Sheet1.Cells(15, 5).Text = IIf(IsDBNull(Connect.Getsqlvalue(strsql, Nothing)), "", Connect.Getsqlvalue(strsql, Nothing))

                            strsql = "SELECT sum(Amount) AS Amount FROM BussAdjDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND SectionName = 'Expence Other Heads Income' AND Description = " & "'House Property'"
                            sprSchBP_Sheet1.Cells(16, 5).Text = IIf(IsDBNull(Connect.Getsqlvalue(strsql, Nothing)), "", Connect.Getsqlvalue(strsql, Nothing))

                            strsql = "SELECT sum(Amount) AS Amount FROM BussAdjDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND SectionName = 'Expence Other Heads Income' AND Description = " & "'Capital Gain'"
                            sprSchBP_Sheet1.Cells(17, 5).Text = IIf(IsDBNull(Connect.Getsqlvalue(strsql, Nothing)), "", Connect.Getsqlvalue(strsql, Nothing))

                            strsql = "SELECT sum(Amount) AS Amount FROM BussAdjDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND SectionName = 'Expence Other Heads Income' AND Description = " & "'Other Sources'"
                            sprSchBP_Sheet1.Cells(18, 5).Text = IIf(IsDBNull(Connect.Getsqlvalue(strsql, Nothing)), "", Connect.Getsqlvalue(strsql, Nothing))
                        ' The firm share goes to (10,5) and the AOP/BOI share to (11,5), written
                        ' without a DBNull check. Every remaining exempt description is listed row
                        ' by row in the sprBP1 grid.
                        Case "Exempt Income included  in P & L A/c"
                            strsql = "SELECT sum(Amount) AS Amount FROM BussAdjDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND SectionName = 'PL Exempt' AND Description = " & "'Shares of income from firm(s)'"
                            sprSchBP_Sheet1.Cells(10, 5).Text = Connect.Getsqlvalue(strsql, Nothing)

                            strsql = "SELECT sum(Amount) AS Amount FROM BussAdjDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND SectionName = 'PL Exempt' AND Description = " & "'Shares of income from AOP/BOI'"
                            sprSchBP_Sheet1.Cells(11, 5).Text = Connect.Getsqlvalue(strsql, Nothing)

                            strsql = "SELECT Amount,Description FROM BussAdjDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND SectionName = 'PL Exempt' AND Description Not in('Shares of income from firm(s)','Shares of income from AOP/BOI')"
                            Dim dt10 As New DataTable
                            dt10.Clear()
                            dt10 = Connect.GetTable(strsql)
                            If dt10.Rows.Count > 0 Then
                                For intRow1 As Integer = 0 To dt10.Rows.Count - 1
                                    ' The same spare-row growth rule as the activity grid applies
                                    ' here.
                                    If intRow1 >= (sprBP1_Sheet1.RowCount - 1) Then sprBP1_Sheet1.RowCount += 1
                                    sprBP1_Sheet1.Cells(intRow1, 0).Text = IIf(IsDBNull(dt10.Rows(intRow1).Item("Description")), "", dt10.Rows(intRow1).Item("Description"))
                                    ' A null amount becomes an empty string and then Val gives 0,
                                    ' so the cell shows 0. A null description shows blank.
                                    sprBP1_Sheet1.Cells(intRow1, 1).Text = Val(IIf(IsDBNull(dt10.Rows(intRow1).Item("Amount")), "", dt10.Rows(intRow1).Item("Amount")))
                                Next
                                'Calling the Function to calculate sum of amount
                                btnBP1_Click(New System.Object, New System.EventArgs)
                            End If
                        Case "Expenses debited to P & L A/c related to exempt income"
                            ' The value comes from FillFromComputation.AddLessAmount. The text
                            ' passed must match the case label exactly so that the same adjustment
                            ' is looked up.
                            sprSchBP_Sheet1.Cells(19, 5).Text = FillFromComputation.AddLessAmount("Expenses debited to P & L A/c related to exempt income")
                        Case "Amount debited to P & L A/c to the extent disallowable u/s 36"
                            sprSchBP_Sheet1.Cells(28, 5).Text = FillFromComputation.AddLessAmount("Amount debited to P & L A/c to the extent disallowable u/s 36")
                        Case "Amount debited to P & L A/c to the extent disallowable u/s 37"
                            sprSchBP_Sheet1.Cells(29, 5).Text = FillFromComputation.AddLessAmount("Amount debited to P & L A/c to the extent disallowable u/s 37")
                        Case "Amount debited to P & L A/c to the extent disallowable u/s 40"
                            sprSchBP_Sheet1.Cells(30, 5).Text = FillFromComputation.AddLessAmount("Amount debited to P & L A/c to the extent disallowable u/s 40")
                        Case "Amount debited to P & L A/c to the extent disallowable u/s 40A"
                            sprSchBP_Sheet1.Cells(31, 5).Text = FillFromComputation.AddLessAmount("Amount debited to P & L A/c to the extent disallowable u/s 40A")
                        Case "Amount debited to P & L A/c disallowable u/s 43B"
                            sprSchBP_Sheet1.Cells(32, 5).Text = FillFromComputation.AddLessAmount("Amount debited to P & L A/c disallowable u/s 43B")
                        Case "Interest disallowable u/s 23 of the Micro, Small & Medium Ent. Development Act, 2006"
                            sprSchBP_Sheet1.Cells(33, 5).Text = FillFromComputation.AddLessAmount("Interest disallowable u/s 23 of the Micro, Small & Medium Ent. Development Act, 2006")
                        Case "Deemed income u/s 41"
                            sprSchBP_Sheet1.Cells(34, 5).Text = FillFromComputation.AddLessAmount("Deemed income u/s 41")
                        Case "Deemed income u/s 33AB/33ABA/33AC/35ABB/72A/80HHD/80-IA"
                            sprSchBP_Sheet1.Cells(35, 5).Text = FillFromComputation.AddLessAmount("Deemed income u/s 33AB/33ABA/33AC/35ABB/72A/80HHD/80-IA")
                        Case "Deemed income under section 43CA"
                            sprSchBP_Sheet1.Cells(36, 5).Text = FillFromComputation.AddLessAmount("Deemed income under section 43CA")
                        Case "Deduction allowable u/s 32(1)(iii)"
                            sprSchBP_Sheet1.Cells(40, 5).Text = FillFromComputation.AddLessAmount("Deduction allowable u/s 32(1)(iii)")
                        Case "Deduction u/s 35 in excess of amount debited to P & L A/c"
                            sprSchBP_Sheet1.Cells(41, 5).Text = FillFromComputation.AddLessAmount("Deduction u/s 35 in excess of amount debited to P & L A/c")
                        Case "Amt disallowable u/s 40 in any preceding PY but allowable during PY"
                            sprSchBP_Sheet1.Cells(42, 5).Text = FillFromComputation.AddLessAmount("Amt disallowable u/s 40 in any preceding PY but allowable during PY")
                            ' This amount is also mirrored into column 4, row 55 of the
                            ' other-information grid.
                            sprOI_Sheet1.Cells(55, 4).Text = Val(sprSchBP_Sheet1.Cells(42, 5).Value)
                        Case "Amt disallowable u/s 43B in any preceding PY but allowable during PY"
                            sprSchBP_Sheet1.Cells(43, 5).Text = FillFromComputation.AddLessAmount("Amt disallowable u/s 43B in any preceding PY but allowable during PY")
                        Case "Deduction u/s 35AC"
                            ' Section 35AC is split into two fixed descriptions: the amount
                            ' debited goes to (45,5) and the amount allowable to (46,5).
                            strsql = "SELECT sum(Amount) AS Amount FROM BussAdjDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND SectionName = '35AC' AND Description = " & "'Amount, if any, debited to profit and loss account'"
                            sprSchBP_Sheet1.Cells(45, 5).Text = Connect.Getsqlvalue(strsql, Nothing)
                            strsql = "SELECT sum(Amount) AS Amount FROM BussAdjDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND SectionName = '35AC' AND Description = " & "'Amount allowable as deduction'"
                            sprSchBP_Sheet1.Cells(46, 5).Text = Connect.Getsqlvalue(strsql, Nothing)
                        ' These descriptions are matched only so that they fall into no other
                        ' case. Their amounts are placed per business in the pass below.
                        Case "Deduction in accordance with section 28 to 44DA (Speculative Business)"

                        Case "Deduction in accordance with section 28 to 44DA (Specified Business)"

                    End Select
                Next

                sprSchBP_Sheet1.Cells(37, 5).Text = TotLess
                sprSchBP_Sheet1.Cells(48, 5).Text = TotAdd
            End If

            ' The second pass runs whenever either special category is non-zero, whatever the user
            ' answered above. For each business, additions and deductions are looked up by SrNo
            ' and accumulated. Speculation goes to cells 66 and 67, specified goes to 71 and 72,
            ' and the 35AD deduction goes to 74.
            If Not SpeculativeNetProfit = 0 Or Not SpecifiedNetProfit = 0 Then

                For i = 0 To dt2.Rows.Count - 1
                    If dt2.Rows(i).Item("BusOrProfNature") = "Speculation Business" Then
                        strsql = "SELECT sum(AddLessAmt) AS AddLessAmt FROM BussAddLess WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND AddLessDesc = 'Any other item or items of addition u/s 28 to 44DA' AND BussSrNo = " & dt2.Rows(i).Item("SrNo").ToString
                        ' A DBNull sum counts as 0, so the running cell value is unchanged for a
                        ' business with no matching row.
                        sprSchBP_Sheet1.Cells(66, 5).Text = Val(sprSchBP_Sheet1.Cells(66, 5).Value) + Val(IIf(IsDBNull(Connect.Getsqlvalue(strsql, Nothing)), 0, Connect.Getsqlvalue(strsql, Nothing)))

                        strsql = "SELECT sum(AddLessAmt) AS AddLessAmt FROM BussAddLess WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND AddLessDesc = 'Deduction in accordance with section 28 to 44DA' AND BussSrNo = " & dt2.Rows(i).Item("SrNo").ToString
                        sprSchBP_Sheet1.Cells(67, 5).Text = Val(sprSchBP_Sheet1.Cells(67, 5).Value) + Val(IIf(IsDBNull(Connect.Getsqlvalue(strsql, Nothing)), 0, Connect.Getsqlvalue(strsql, Nothing)))
                    ElseIf dt2.Rows(i).Item("BusOrProfNature") = "Specified Business" Then
                        strsql = "SELECT sum(AddLessAmt) AS AddLessAmt FROM BussAddLess WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND AddLessDesc = 'Any other item or items of addition u/s 28 to 44DA' AND BussSrNo = " & dt2.Rows(i).Item("SrNo").ToString
                        sprSchBP_Sheet1.Cells(71, 5).Text = Val(sprSchBP_Sheet1.Cells(71, 5).Value) + Val(IIf(IsDBNull(Connect.Getsqlvalue(strsql, Nothing)), 0, Connect.Getsqlvalue(strsql, Nothing)))

                        strsql = "SELECT sum(AddLessAmt) AS AddLessAmt FROM BussAddLess WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND AddLessDesc = 'Deduction in accordance with section 28 to 44DA' AND BussSrNo = " & dt2.Rows(i).Item("SrNo").ToString
                        sprSchBP_Sheet1.Cells(72, 5).Text = Val(sprSchBP_Sheet1.Cells(72, 5).Value) + Val(IIf(IsDBNull(Connect.Getsqlvalue(strsql, Nothing)), 0, Connect.Getsqlvalue(strsql, Nothing)))

                        strsql = "SELECT sum(AddLessAmt) AS AddLessAmt FROM BussAddLess WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND AddLessDesc = 'Deduction in accordance with section 35AD' AND BussSrNo = " & dt2.Rows(i).Item("SrNo").ToString
                        sprSchBP_Sheet1.Cells(74, 5).Text = Val(sprSchBP_Sheet1.Cells(74, 5).Value) + Val(IIf(IsDBNull(Connect.Getsqlvalue(strsql, Nothing)), 0, Connect.Getsqlvalue(strsql, Nothing)))
                    Else

                    End If
                Next
            Else

            End If
            ' The sheet's change handler is called directly after all Schedule BP writes, so
            ' whatever it derives sees the filled cells. This call happens only when business rows
            ' existed.
            sprSchBP_Change(Nothing, Nothing)
        End If

        ' From here on the code runs even without business rows. Each section's BussAdjDetails
        ' rows go in order into column 4 of sprOI from a fixed start row: 37 from row 35, 36 from
        ' 16, 40 from 46, 40A from 57 and 43B disallowable from 72. The form field i is the row
        ' cursor.
        strsql = "SELECT * FROM BussAdjDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "'  AND SectionName = '37'"
        dt1 = New DataTable
        dt1 = Connect.GetTable(strsql)
        If dt1.Rows.Count > 0 Then
            ' Example: three section-37 rows fill rows 35, 36 and 37. Rows are never added to this
            ' grid.
            i = 35
            For intM = 0 To dt1.Rows.Count - 1
                ' A null amount becomes empty text and Val gives 0 for it.
                sprOI_Sheet1.Cells(i, 4).Value = IIf(IsDBNull(dt1.Rows(intM).Item("Amount").ToString), 0, Val(dt1.Rows(intM).Item("Amount").ToString))
                i = i + 1
            Next
        End If

        strsql = "SELECT * FROM BussAdjDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "'  AND SectionName = '36'"
        ' Here the cursor is set before the query rather than after it, which gives the same start
        ' row.
        i = 16
        dt1 = New DataTable
        dt1 = Connect.GetTable(strsql)
        If dt1.Rows.Count > 0 Then

            For intM = 0 To dt1.Rows.Count - 1
                sprOI_Sheet1.Cells(i, 4).Value = IIf(IsDBNull(dt1.Rows(intM).Item("Amount").ToString), 0, Val(dt1.Rows(intM).Item("Amount").ToString))
                i = i + 1
            Next
        End If

        strsql = "SELECT * FROM BussAdjDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "'  AND SectionName = '40'"
        dt1 = New DataTable
        dt1 = Connect.GetTable(strsql)
        i = 46
        If dt1.Rows.Count > 0 Then
            For intM = 0 To dt1.Rows.Count - 1
                sprOI_Sheet1.Cells(i, 4).Value = IIf(IsDBNull(dt1.Rows(intM).Item("Amount").ToString), 0, Val(dt1.Rows(intM).Item("Amount").ToString))
                i = i + 1
            Next
        End If

        strsql = "SELECT * FROM BussAdjDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "'  AND SectionName = '40A'"
        dt1 = New DataTable
        dt1 = Connect.GetTable(strsql)
        i = 57
        If dt1.Rows.Count > 0 Then
            For intM = 0 To dt1.Rows.Count - 1
                sprOI_Sheet1.Cells(i, 4).Value = IIf(IsDBNull(dt1.Rows(intM).Item("Amount").ToString), 0, Val(dt1.Rows(intM).Item("Amount").ToString))
                i = i + 1
            Next
        End If

        strsql = "SELECT * FROM BussAdjDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "'  AND SectionName = '43B disallowable'"
        dt1 = New DataTable
        dt1 = Connect.GetTable(strsql)
        i = 72

        If dt1.Rows.Count > 0 Then
            For intM = 0 To dt1.Rows.Count - 1
                sprOI_Sheet1.Cells(i, 4).Value = IIf(IsDBNull(dt1.Rows(intM).Item("Amount").ToString), 0, Val(dt1.Rows(intM).Item("Amount").ToString))
                i = i + 1
            Next
        End If

        ' A single pass over all adjustment rows routes 10A items to sprSch10A, using intColumn as
        ' its row cursor, and 10AA items to sprSch10AA, using inRow. Rows of any other section are
        ' ignored.
        strsql = "SELECT * FROM BussAdjDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "'"
        Dim intColumn As Integer = 0
        Dim inRow As Integer = 0
        Dim dtp As New DataTable
        dtp = Connect.GetTable(strsql)
        If dtp.Rows.Count > 0 Then
            For i = 0 To dtp.Rows.Count - 1

                If dtp.Rows(i).Item("SectionName").ToString = "10A" Then
                    ' The grid grows only when the cursor equals RowCount, so no spare row is kept
                    ' here. Example: in a 2-row sheet, the third 10A item has cursor 2, and 2>=2
                    ' raises the count to 3.
                    If intColumn >= sprSch10A_Sheet1.RowCount Then sprSch10A_Sheet1.RowCount += 1

                    sprSch10A_Sheet1.Cells(intColumn, 0).Text = IIf(IsDBNull(dtp.Rows(i).Item("Description")), "", dtp.Rows(i).Item("Description"))
                    ' A null amount becomes an empty string and Val makes it 0, while a null
                    ' description shows blank.
                    sprSch10A_Sheet1.Cells(intColumn, 1).Text = Val(IIf(IsDBNull(dtp.Rows(i).Item("Amount")), "", dtp.Rows(i).Item("Amount")))

                    intColumn = intColumn + 1
                ElseIf dtp.Rows(i).Item("SectionName").ToString = "10AA" Then
                    If inRow >= sprSch10AA_Sheet1.RowCount Then sprSch10AA_Sheet1.RowCount += 1

                    sprSch10AA_Sheet1.Cells(inRow, 0).Text = IIf(IsDBNull(dtp.Rows(i).Item("Description")), "", dtp.Rows(i).Item("Description"))
                    sprSch10AA_Sheet1.Cells(inRow, 1).Text = Val(IIf(IsDBNull(dtp.Rows(i).Item("Amount")), "", dtp.Rows(i).Item("Amount")))

                    inRow = inRow + 1
                End If

            Next
        End If

        ' Each grid's change handler is invoked with a synthetic ChangeEventArgs at cell (0,0) on
        ' a new SpreadView. This lets the handlers' totals run once after loading, even if no 10A
        ' or 10AA rows were found.
        sprSch10A_Change(New System.Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(Me.sprSch10A), 0, 0))
        sprSch10AA_Change(New System.Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(Me.sprSch10AA), 0, 0))

    End Sub

End Class
