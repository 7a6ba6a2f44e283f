' Fills the business-income schedule grids of the form from stored business records for the
' current intAssesseeNo and strAY, reading every table through Connect and writing results as cell
' text in several FarPoint sheets. FillScheduleBP first lists the business rows and totals net
' profit. It then asks the user whether speculative and specified results are part of the
' profit-and-loss figure, and splits each remaining business by the prefix of its Business field.
' Add/less and adjustment amounts go to fixed rows of sprSchBP_Sheet1, section-wise amounts go to
' sprOI_Sheet1, and 10A/10AA lists go to their own sheets. Recalculation is left to the
' sprSchBP_Change, btnBP1_Click and sprSch10A/10AA change handlers it invokes with placeholder
' arguments. The shared form fields strsql and dt1 are overwritten throughout.
Imports System
Imports System.Data
Imports FarPoint.Win.Spread
Imports System.io
Imports VB = Microsoft.VisualBasic

Partial Public Class frmITR4
    Inherits System.Windows.Forms.Form
    'AY2015-16

    Private Sub FillScheduleBP()
        ' dt holds the BusinessProfessionDetails rows for this assessee and year and is reused by
        ' three later loops (grid fill, per-business income split, speculative/specified
        ' add-less), so its row order drives all of them.
        Dim dt As New DataTable
        Dim intRowNo As Integer = 0
        ' blnPresence marks whether the current business row has a prefix handled below (44AD,
        ' 44AF, 44AE); it is reset to False at the end of each iteration so one row's flag never
        ' carries into the next.
        Dim blnPresence As Boolean
        ' blnSpeIncluded records which of the three net-profit branches below was taken; every
        ' branch sets it.
        Dim blnSpeIncluded As Boolean
        ' intAssesseeNo is concatenated as a bare number and strAY is wrapped in quotes as text;
        ' the same filter pair is repeated in every query of this method.
        strsql = "SELECT * FROM BusinessProfessionDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' "
        dt.Clear()
        dt = Connect.GetTable(strsql)
        ' Everything down to the sprSchBP_Change call runs only when at least one business row
        ' exists; the section-wise and 10A/10AA blocks after it run regardless.
        If dt.Rows.Count > 0 Then
            For intRowNo = 0 To dt.Rows.Count - 1
                ' The grid grows by one row whenever the write index reaches its last row, so one
                ' spare row always stays at the bottom; e.g. with RowCount 3, index 2 triggers
                ' growth to 4 before writing.
                If intRowNo >= sprBusinessActivity_Sheet1.RowCount - 1 Then
                    sprBusinessActivity_Sheet1.RowCount += 1
                End If
                sprBusinessActivity_Sheet1.Cells(intRowNo, 0).Text = (IIf(IsDBNull(dt.Rows(intRowNo)("BusinessCode")), "", dt.Rows(intRowNo)("BusinessCode"))).ToString()
                ' Codes of three or fewer characters get a single leading zero, so "123" becomes
                ' "0123" and "12" becomes "012"; a null code becomes "" first and then "0".
                If Len(sprBusinessActivity_Sheet1.Cells(intRowNo, 0).Text) <= 3 Then
                    sprBusinessActivity_Sheet1.Cells(intRowNo, 0).Text = "0" + sprBusinessActivity_Sheet1.Cells(intRowNo, 0).Text
                End If
                sprBusinessActivity_Sheet1.Cells(intRowNo, 1).Text = (IIf(IsDBNull(dt.Rows(intRowNo)("BusinessName")), "", dt.Rows(intRowNo)("BusinessName"))).ToString()
                sprBusinessActivity_Sheet1.Cells(intRowNo, 2).Text = (IIf(IsDBNull(dt.Rows(intRowNo)("BusinessNature")), "", dt.Rows(intRowNo)("BusinessNature"))).ToString()
            Next
            'Capital
            Dim dblBusIncFirm As Double = 0
            ' The non-MySQL form casts to bigint before summing, while the MySQL form sums the
            ' column directly; the same pair of query shapes repeats for every sum below.
            If blnIsMySql = False Then
                strsql = "SELECT sum(convert(bigint,TotalSalaryInterest)) AS TotalSalaryInterest FROM BussIncomeFromFirm WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND " _
                                      & "AY = '" & strAY & "'"
            Else
                strsql = "SELECT sum(TotalSalaryInterest) AS TotalSalaryInterest FROM BussIncomeFromFirm WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND " _
                                     & "AY = '" & strAY & "'"
            End If
            ' IIf evaluates both of its arguments, so Getsqlvalue runs the query more than once
            ' here; Val then turns the chosen result into a number.
            dblBusIncFirm = Val(IIf(IsDBNull(Connect.Getsqlvalue(strsql)), 0, Connect.Getsqlvalue(strsql)))
            ' A zero total leaves the cell empty rather than showing 0.
            sprSchBP_Sheet1.Cells(38, 5).Text = IIf(dblBusIncFirm = 0, "", dblBusIncFirm)
            'Net Profit
            Dim dblNetProfitLoss As Double = 0
            If blnIsMySql = False Then
                strsql = "SELECT sum(convert(bigint,NetProfitLoss)) AS NetProfitLoss FROM BusinessProfessionDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND BusOrProfNature='Speculation Business'"
            Else
                strsql = "SELECT sum(NetProfitLoss) AS NetProfitLoss FROM BusinessProfessionDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND BusOrProfNature='Speculation Business'"
            End If
            ' Speculation and specified net results are summed separately first; a non-zero value
            ' in either one triggers the question below.
            Dim dblSpeBusIncome As Double = Val(Connect.Getsqlvalue(strsql))
            If blnIsMySql = False Then
                strsql = "SELECT sum(convert(bigint,NetProfitLoss)) AS NetProfitLoss FROM BusinessProfessionDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND BusOrProfNature='Specified Business'"
            Else
                strsql = "SELECT sum(NetProfitLoss) AS NetProfitLoss FROM BusinessProfessionDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND BusOrProfNature='Specified Business'"
            End If
            Dim dblSpeciBusIncome As Double = Val(Connect.Getsqlvalue(strsql))
            ' Row 1 is filled in one of three ways. On Yes it gets the total over all businesses,
            ' with rows 2 and 3 showing the two special sums. On No it gets only the other
            ' businesses, and with no special income it gets the plain total. Example: general
            ' 500, speculation 100, specified 0 gives 600 in row 1 and 100 in row 2 on Yes, and
            ' 500 in row 1 on No.
            If dblSpeBusIncome <> 0 Or dblSpeciBusIncome <> 0 Then
                If MsgBox("Whether Net Profit Loss from Speculative/Specified Business included in Profit & Loss Account", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    If blnIsMySql = False Then
                        strsql = "SELECT sum(convert(bigint,NetProfitLoss)) AS NetProfitLoss FROM BusinessProfessionDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "'"
                    Else
                        strsql = "SELECT sum(NetProfitLoss) AS NetProfitLoss FROM BusinessProfessionDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "'"
                    End If
                    ' This branch writes the query result straight into the cell, without the null
                    ' test used in the last branch.
                    sprSchBP_Sheet1.Cells(1, 5).Text = Connect.Getsqlvalue(strsql)
                    sprSchBP_Sheet1.Cells(2, 5).Text = dblSpeBusIncome
                    sprSchBP_Sheet1.Cells(3, 5).Text = dblSpeciBusIncome
                    ' Rows 65 and 70 receive the speculation and specified sums under either
                    ' answer, so those sections start from the same figures whichever way the user
                    ' chose.
                    sprSchBP_Sheet1.Cells(65, 5).Text = sprSchBP_Sheet1.Cells(2, 5).Text
                    sprSchBP_Sheet1.Cells(70, 5).Text = sprSchBP_Sheet1.Cells(3, 5).Text
                    blnSpeIncluded = True
                Else
                    If blnIsMySql = False Then
                        strsql = "SELECT sum(convert(bigint,NetProfitLoss)) AS NetProfitLoss FROM BusinessProfessionDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND BusOrProfNature Not In('Speculation Business','Specified Business') "
                    Else
                        strsql = "SELECT sum(NetProfitLoss) AS NetProfitLoss FROM BusinessProfessionDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND BusOrProfNature Not In('Speculation Business','Specified Business') "
                    End If
                    ' Only businesses of other natures are summed here, so row 1 excludes the two
                    ' special sums, which go only to rows 65 and 70.
                    sprSchBP_Sheet1.Cells(1, 5).Text = Connect.Getsqlvalue(strsql)
                    sprSchBP_Sheet1.Cells(65, 5).Text = dblSpeBusIncome
                    sprSchBP_Sheet1.Cells(70, 5).Text = dblSpeciBusIncome
                    blnSpeIncluded = False
                End If
            Else
                If blnIsMySql = False Then
                    strsql = "SELECT sum(convert(bigint,NetProfitLoss)) AS NetProfitLoss FROM BusinessProfessionDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "'"
                Else
                    strsql = "SELECT sum(NetProfitLoss) AS NetProfitLoss FROM BusinessProfessionDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "'"
                End If
                ' When the sum is null the cell gets 0 instead of the query result.
                sprSchBP_Sheet1.Cells(1, 5).Text = IIf(IsDBNull(Connect.Getsqlvalue(strsql)), 0, Connect.Getsqlvalue(strsql))
                blnSpeIncluded = False
            End If
            ' Whichever branch filled row 1, its text becomes dblNetProfitLoss; Val reads leading
            ' numeric text, so an empty cell gives 0.
            dblNetProfitLoss = Val(sprSchBP_Sheet1.Cells(1, 5).Text)
            Dim dblOtherBusIncome As Double = 0
            ' Second pass over dt: speculation and specified rows are skipped, and each other row
            ' is classified by the first four characters of its Business field.
            For intRowNo = 0 To dt.Rows.Count - 1
                If dt.Rows(intRowNo)("BusOrProfNature") <> "Speculation Business" And dt.Rows(intRowNo)("BusOrProfNature") <> "Specified Business" Then
                    Dim dblAdjIncome As Double = 0
                    ' Each prefix sets the presumptive amount dblAdjIncome differently. 44AD reads
                    ' it from BookAccountDetails or BussLICAgent depending on the nature, 44AE
                    ' sums BussGoodsCarriage, and 44AF only flags presence, leaving dblAdjIncome
                    ' at 0. Any other prefix leaves blnPresence False, so the row adds nothing.
                    Select Case Microsoft.VisualBasic.Left(dt.Rows(intRowNo)("Business").ToString, 4)
                        Case "44AD"
                            ' Civil construction and the Case Else branch run the same
                            ' DeemedProfit query; only LIC agents and government-bond agents read
                            ' a different column or table.
                            Select Case dt.Rows(intRowNo)("BusOrProfNature").ToString.Trim
                                Case "Civil Construction (Contractor)"
                                    strsql = "SELECT DeemedProfit FROM BookAccountDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND BussSrNo = " & dt.Rows(intRowNo)("SrNo").ToString
                                Case "LIC Agent"
                                    strsql = "SELECT sum(Income) FROM BussLICAgent WHERE AssesseeNo = " & intAssesseeNo.ToString & " And AY = '" & strAY & "' And BussSrNo = " & dt.Rows(intRowNo)("SrNo").ToString
                                Case "Agents of Govt. Bonds & Securities"
                                    strsql = "SELECT GovtAgentIncome FROM BookAccountDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND BussSrNo = " & dt.Rows(intRowNo)("SrNo").ToString
                                Case Else
                                    strsql = "SELECT DeemedProfit FROM BookAccountDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND BussSrNo = " & dt.Rows(intRowNo)("SrNo").ToString
                            End Select
                            ' The raw result is tested for DBNull before Val, so a missing value
                            ' yields 0.
                            dblAdjIncome = IIf(IsDBNull(Connect.Getsqlvalue(strsql)), 0, Val(Connect.Getsqlvalue(strsql)))
                            blnPresence = True
                        Case "44AF"
                            blnPresence = True
                        Case "44AE"
                            If blnIsMySql = False Then
                                strsql = "SELECT sum(convert(bigint,Income44AE)) AS Income44AE FROM BussGoodsCarriage WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" _
                                               & strAY & "' AND BussSrNo = " & dt.Rows(intRowNo)("SrNo").ToString
                            Else
                                strsql = "SELECT sum(Income44AE) AS Income44AE FROM BussGoodsCarriage WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" _
                                               & strAY & "' AND BussSrNo = " & dt.Rows(intRowNo)("SrNo").ToString
                            End If
                            ' The 44AE sum is keyed by BussSrNo, so several carriage records for
                            ' one business add into a single presumptive figure.
                            dblAdjIncome = Val(IIf(IsDBNull(Connect.Getsqlvalue(strsql)), 0, Val(Connect.Getsqlvalue(strsql))))
                            blnPresence = True
                    End Select
                    If blnPresence = True Then
                        Dim dblBusIncome As Double = 0
                        ' dblNetProfitLoss1 is this row's own book net profit, taken as 0 when
                        ' null.
                        Dim dblNetProfitLoss1 As Double = IIf(IsDBNull(dt.Rows(intRowNo)("NetProfitLoss")), 0, dt.Rows(intRowNo)("NetProfitLoss"))
                        ' dblBusIncome becomes this business's Add total minus its Less total from
                        ' BussAddLess, matched by BussSrNo; a null sum on either side counts as 0.
                        strsql = "SELECT sum(AddLessAmt) AS AddLessAmt FROM BussAddLess WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND " _
                                            & " AddLessType='Add' AND BussSrNo = " & dt.Rows(intRowNo)("SrNo").ToString
                        dblBusIncome = Val(IIf(IsDBNull(Connect.Getsqlvalue(strsql)), 0, Connect.Getsqlvalue(strsql)))
                        strsql = "SELECT sum(AddLessAmt) AS AddLessAmt FROM BussAddLess WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND " _
                                           & " AddLessType='Less' AND BussSrNo = " & dt.Rows(intRowNo)("SrNo").ToString
                        dblBusIncome = dblBusIncome - Val(IIf(IsDBNull(Connect.Getsqlvalue(strsql)), 0, Connect.Getsqlvalue(strsql)))
                        ' The book figure (profit plus adjustments) is compared with the
                        ' presumptive amount. When book is at least presumptive, the book figure
                        ' goes to the running total and to row 52 (44AD) or 53 (44AE). Otherwise
                        ' the presumptive amount goes to row 52/53 while the running total still
                        ' takes the book figure. Example: book 800, adjustments 100, presumptive
                        ' 1000 adds 1000 to row 52 and 900 to dblOtherBusIncome. 44AF rows reach
                        ' only the running total.
                        If dblNetProfitLoss1 + dblBusIncome >= dblAdjIncome Then
                            dblOtherBusIncome = dblOtherBusIncome + dblNetProfitLoss1 + dblBusIncome
                            Select Case Microsoft.VisualBasic.Left(dt.Rows(intRowNo)("Business"), 4)
                                Case "44AD"
                                    sprSchBP_Sheet1.Cells(52, 5).Text = Val(sprSchBP_Sheet1.Cells(52, 5).Value) + (dblNetProfitLoss1 + dblBusIncome)
                                Case "44AE"
                                    sprSchBP_Sheet1.Cells(53, 5).Text = Val(sprSchBP_Sheet1.Cells(53, 5).Value) + (dblNetProfitLoss1 + dblBusIncome)
                            End Select
                        Else
                            Select Case Microsoft.VisualBasic.Left(dt.Rows(intRowNo)("Business"), 4)
                                Case "44AD"
                                    sprSchBP_Sheet1.Cells(52, 5).Text = Val(sprSchBP_Sheet1.Cells(52, 5).Value) + dblAdjIncome
                                Case "44AE"
                                    sprSchBP_Sheet1.Cells(53, 5).Text = Val(sprSchBP_Sheet1.Cells(53, 5).Value) + dblAdjIncome
                            End Select
                            ' In both outcomes the running total takes the book figure, so row 8
                            ' never includes the presumptive amount.
                            dblOtherBusIncome += dblNetProfitLoss1 + dblBusIncome
                        End If
                    End If
                    blnPresence = False
                End If
            Next
            ' Rows 52, 53 and the row 8 total are clamped to 0 only after the loop, so losses from
            ' individual businesses still net off against profits before the clamp.
            sprSchBP_Sheet1.Cells(52, 5).Text = IIf(Val(sprSchBP_Sheet1.Cells(52, 5).Value) < 0, 0, Val(sprSchBP_Sheet1.Cells(52, 5).Value))
            sprSchBP_Sheet1.Cells(53, 5).Text = IIf(Val(sprSchBP_Sheet1.Cells(53, 5).Value) < 0, 0, Val(sprSchBP_Sheet1.Cells(53, 5).Value))
            sprSchBP_Sheet1.Cells(8, 5).Text = IIf(dblOtherBusIncome < 0, 0, dblOtherBusIncome)
            '7012
            Dim dtAddLess As New DataTable
            ' Third pass, over all BussAddLess rows for the year. Each recognised description goes
            ' to its own sheet row; any unmatched description is added into dblTotAdd or
            ' dblTotLess according to its type.
            strsql = "SELECT * FROM BussAddLess WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "'"
            dtAddLess = Connect.GetTable(strsql)
            If dtAddLess.Rows.Count > 0 Then
                Dim dblTotLess As Double = 0, dblTotAdd As Double = 0
                For i As Integer = 0 To dtAddLess.Rows.Count - 1
                    Dim strDesc As String = dtAddLess.Rows(i)("AddLessDesc").ToString.Trim
                    ' Matching is on the trimmed description text; several rows with the same
                    ' description simply rewrite the same cell.
                    Select Case strDesc
                        Case "Depreciation debited to P & L A/c"
                            ' These cases take their figure from FillFromComputation.AddLessAmount
                            ' by description, not from the current row's own AddLessAmt.
                            sprSchBP_Sheet1.Cells(22, 5).Text = FillFromComputation.AddLessAmount("Depreciation debited to P & L A/c")
                        Case "Depreciation allowable as per Income Tax act"
                            sprSchBP_Sheet1.Cells(24, 5).Text = FillFromComputation.AddLessAmount("Depreciation allowable as per Income Tax act")
                        Case "Income credited to P&L A/c consider under other heads of income"
                            ' For this description, four separate BussAdjDetails sums keyed by
                            ' Description fill rows 4 to 7; a null sum leaves the cell empty.
                            Dim strpart1 As String = "SELECT sum(Amount) AS Amount FROM BussAdjDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND SectionName = 'OtherHeadsIncome' AND Description = "
                            strsql = strpart1 & "'Salaries'"
                            sprSchBP_Sheet1.Cells(4, 5).Text = IIf(IsDBNull(Connect.Getsqlvalue(strsql)), "", Connect.Getsqlvalue(strsql))
                            strsql = strpart1 & "'House Property'"
                            sprSchBP_Sheet1.Cells(5, 5).Text = IIf(IsDBNull(Connect.Getsqlvalue(strsql)), "", Connect.Getsqlvalue(strsql))
                            strsql = strpart1 & "'Capital Gain'"
                            sprSchBP_Sheet1.Cells(6, 5).Text = IIf(IsDBNull(Connect.Getsqlvalue(strsql)), "", Connect.Getsqlvalue(strsql))
                            strsql = strpart1 & "'Other Sources'"
                            sprSchBP_Sheet1.Cells(7, 5).Text = IIf(IsDBNull(Connect.Getsqlvalue(strsql)), "", Connect.Getsqlvalue(strsql))
                        Case "Expenses debited to P&L A/c considered under other heads of income"
                            ' Same four-way split for expense items under a different SectionName,
                            ' written to rows 15 to 18.
                            Dim strpart2 As String = "SELECT sum(Amount) AS Amount FROM BussAdjDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND SectionName = 'Expence Other Heads Income' AND Description = "
                            strsql = strpart2 & "'Salaries'"
                            sprSchBP_Sheet1.Cells(15, 5).Text = IIf(IsDBNull(Connect.Getsqlvalue(strsql)), "", Connect.Getsqlvalue(strsql))
                            strsql = strpart2 & "'House Property'"
                            sprSchBP_Sheet1.Cells(16, 5).Text = IIf(IsDBNull(Connect.Getsqlvalue(strsql)), "", Connect.Getsqlvalue(strsql))
                            strsql = strpart2 & "'Capital Gain'"
                            sprSchBP_Sheet1.Cells(17, 5).Text = IIf(IsDBNull(Connect.Getsqlvalue(strsql)), "", Connect.Getsqlvalue(strsql))
                            strsql = strpart2 & "'Other Sources'"
                            sprSchBP_Sheet1.Cells(18, 5).Text = IIf(IsDBNull(Connect.Getsqlvalue(strsql)), "", Connect.Getsqlvalue(strsql))
                        Case "Exempt Income included  in P & L A/c"
                            Dim strpart3 As String = "SELECT sum(Amount) AS Amount FROM BussAdjDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND SectionName = 'PL Exempt' AND Description = "
                            strsql = strpart3 & "'Shares of income from firm(s)'"
                            ' Rows 10 and 11 take the query result directly, without a null check.
                            sprSchBP_Sheet1.Cells(10, 5).Text = Connect.Getsqlvalue(strsql)
                            strsql = strpart3 & "'Shares of income from AOP/BOI'"
                            sprSchBP_Sheet1.Cells(11, 5).Text = Connect.Getsqlvalue(strsql)
                            'BP1
                            strsql = "SELECT Amount,Description FROM BussAdjDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND SectionName = 'PL Exempt' AND Description Not in('Shares of income from firm(s)','Shares of income from AOP/BOI')"
                            Dim dtBP1 As New DataTable
                            dtBP1.Clear()
                            dtBP1 = Connect.GetTable(strsql)
                            If dtBP1.Rows.Count > 0 Then
                                For j As Integer = 0 To dtBP1.Rows.Count - 1
                                    ' Same growth rule as the business grid, so one spare row is
                                    ' kept at the bottom.
                                    If j >= sprBP1_Sheet1.RowCount - 1 Then
                                        sprBP1_Sheet1.RowCount += 1
                                    End If
                                    sprBP1_Sheet1.Cells(j, 0).Text = IIf(IsDBNull(dtBP1.Rows(j)("Description")), "", dtBP1.Rows(j)("Description"))
                                    ' A null amount becomes "", which Val reads as 0, so the cell
                                    ' shows 0.
                                    sprBP1_Sheet1.Cells(j, 1).Text = Val(IIf(IsDBNull(dtBP1.Rows(j)("Amount")), "", dtBP1.Rows(j)("Amount")))
                                Next
                                btnBP1_Click(New Object, New EventArgs)
                            End If
                        Case "Expenses debited to P & L A/c related to exempt income"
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
                            ' The same amount is also copied to column 4, row 55 of sprOI_Sheet1.
                            sprOI_Sheet1.Cells(55, 4).Text = Val(sprSchBP_Sheet1.Cells(42, 5).Value)
                        Case "Amt disallowable u/s 43B in any preceding PY but allowable during PY"
                            sprSchBP_Sheet1.Cells(43, 5).Text = FillFromComputation.AddLessAmount("Amt disallowable u/s 43B in any preceding PY but allowable during PY")
                        Case "Deduction u/s 35AC"
                            Dim strpart350 As String = "SELECT sum(Amount) AS Amount FROM BussAdjDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND SectionName = '35AC' AND Description = "
                            strsql = strpart350 & "'Amount, if any, debited to profit and loss account'"
                            sprSchBP_Sheet1.Cells(45, 5).Text = Connect.Getsqlvalue(strsql)
                            strsql = strpart350 & "'Amount allowable as deduction'"
                            sprSchBP_Sheet1.Cells(46, 5).Text = Connect.Getsqlvalue(strsql)
                        Case "Deduction in accordance with section 28 to 44DA (Speculative Business)"
                            ' For these two descriptions the row's own AddLessAmt is written; the
                            ' speculative/specified loop further down then adds its per-business
                            ' sums on top of rows 67 and 72.
                            sprSchBP_Sheet1.Cells(67, 5).Text = Val(dtAddLess.Rows(i)("AddLessAmt").ToString)
                        Case "Deduction in accordance with section 28 to 44DA (Specified Business)"
                            sprSchBP_Sheet1.Cells(72, 5).Text = Val(dtAddLess.Rows(i)("AddLessAmt").ToString)
                        Case Else
                            If dtAddLess.Rows(i)("AddLessType").ToString = "Add" Then
                                ' ToString has already turned a null amount into an empty string,
                                ' which Val reads as 0.
                                dblTotAdd += Val(IIf(IsDBNull(dtAddLess.Rows(i)("AddLessAmt").ToString), 0, Val(dtAddLess.Rows(i)("AddLessAmt").ToString)))
                            ElseIf dtAddLess.Rows(i)("AddLessType").ToString = "Less" Then
                                dblTotLess += Val(IIf(IsDBNull(dtAddLess.Rows(i)("AddLessAmt").ToString), 0, Val(dtAddLess.Rows(i)("AddLessAmt").ToString)))
                            End If
                    End Select
                Next
                ' Rows 37 and 48 receive the totals of unmatched Add and Less items; when every
                ' row matched a named case, both are set to 0.
                sprSchBP_Sheet1.Cells(37, 5).Text = dblTotAdd
                sprSchBP_Sheet1.Cells(48, 5).Text = dblTotLess
            End If
            '706
            If dblSpeBusIncome <> 0 Or dblSpeciBusIncome <> 0 Then
                For i As Integer = 0 To dt.Rows.Count - 1
                    ' The comparison uses the row's BusOrProfNature without trimming, unlike the
                    ' earlier per-nature Select Case.
                    If dt.Rows(i)("BusOrProfNature") = "Speculation Business" Then
                        strsql = "SELECT sum(AddLessAmt) AS AddLessAmt FROM BussAddLess WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND AddLessDesc = 'Any other item or items of addition u/s 28 to 44DA' AND BussSrNo = " & dt.Rows(i)("SrNo").ToString
                        sprSchBP_Sheet1.Cells(66, 5).Text = Val(sprSchBP_Sheet1.Cells(66, 5).Value) + Val(IIf(IsDBNull(Connect.Getsqlvalue(strsql)), 0, Connect.Getsqlvalue(strsql)))
                        strsql = "SELECT sum(AddLessAmt) AS AddLessAmt FROM BussAddLess WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND AddLessDesc = 'Deduction in accordance with section 28 to 44DA' AND BussSrNo = " & dt.Rows(i)("SrNo").ToString
                        sprSchBP_Sheet1.Cells(67, 5).Text = Val(sprSchBP_Sheet1.Cells(67, 5).Value) + Val(IIf(IsDBNull(Connect.Getsqlvalue(strsql)), 0, Connect.Getsqlvalue(strsql)))
                    ElseIf dt.Rows(i)("BusOrProfNature") = "Specified Business" Then
                        strsql = "SELECT sum(AddLessAmt) AS AddLessAmt FROM BussAddLess WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND AddLessDesc = 'Any other item or items of addition u/s 28 to 44DA' AND BussSrNo = " & dt.Rows(i)("SrNo").ToString
                        sprSchBP_Sheet1.Cells(71, 5).Text = Val(sprSchBP_Sheet1.Cells(71, 5).Value) + Val(IIf(IsDBNull(Connect.Getsqlvalue(strsql)), 0, Connect.Getsqlvalue(strsql)))
                        strsql = "SELECT sum(AddLessAmt) AS AddLessAmt FROM BussAddLess WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND AddLessDesc = 'Deduction in accordance with section 28 to 44DA' AND BussSrNo = " & dt.Rows(i)("SrNo").ToString
                        sprSchBP_Sheet1.Cells(72, 5).Text = Val(sprSchBP_Sheet1.Cells(72, 5).Value) + Val(IIf(IsDBNull(Connect.Getsqlvalue(strsql)), 0, Connect.Getsqlvalue(strsql)))
                        'Added on 12032019
                        strsql = "SELECT sum(AddLessAmt) AS AddLessAmt FROM BussAddLess WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND AddLessDesc = 'Deduction in accordance with section 35AD' AND BussSrNo = " & dt.Rows(i)("SrNo").ToString
                        sprSchBP_Sheet1.Cells(74, 5).Text = Val(sprSchBP_Sheet1.Cells(74, 5).Value) + Val(IIf(IsDBNull(Connect.Getsqlvalue(strsql)), 0, Connect.Getsqlvalue(strsql)))
                    Else
                        Continue For
                    End If
                Next
            End If
            ' sprSchBP_Change is invoked with Nothing for both arguments to recompute the schedule
            ' once all cells are set.
            sprSchBP_Change(Nothing, Nothing)
        End If


        ' The next five blocks copy BussAdjDetails amounts for sections 37, 36, 40, 40A and '43B
        ' disallowable' into column 4 of sprOI_Sheet1. They start at rows 35, 16, 46, 57 and 72
        ' and move down one row per record, in the order the query returns them; no rows are added
        ' to the sheet.
        strsql = "SELECT * FROM BussAdjDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "'  AND SectionName = '37'"
        dt1 = New DataTable
        dt1 = Connect.GetTable(strsql)
        Dim intr As Integer
        If dt1.Rows.Count > 0 Then
            intr = 35
            For intM = 0 To dt1.Rows.Count - 1
                ' ToString turns a null Amount into an empty string, so the IsDBNull test is false
                ' and Val yields 0 for it.
                sprOI_Sheet1.Cells(intr, 4).Value = IIf(IsDBNull(dt1.Rows(intM)("Amount").ToString), 0, Val(dt1.Rows(intM)("Amount").ToString))
                intr = intr + 1
            Next
        End If
        strsql = "SELECT * FROM BussAdjDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "'  AND SectionName = '36'"
        dt1 = New DataTable
        dt1 = Connect.GetTable(strsql)
        ' Unlike the section 37 block, the start row is set before the row-count check; with no
        ' records nothing is written either way.
        intr = 16
        If dt1.Rows.Count > 0 Then
            For intM = 0 To dt1.Rows.Count - 1
                sprOI_Sheet1.Cells(intr, 4).Value = IIf(IsDBNull(dt1.Rows(intM)("Amount").ToString), 0, Val(dt1.Rows(intM)("Amount").ToString))
                intr = intr + 1
            Next
        End If
        strsql = "SELECT * FROM BussAdjDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "'  AND SectionName = '40'"
        dt1 = New DataTable
        dt1 = Connect.GetTable(strsql)
        intr = 46
        If dt1.Rows.Count > 0 Then
            For intM = 0 To dt1.Rows.Count - 1
                sprOI_Sheet1.Cells(intr, 4).Value = IIf(IsDBNull(dt1.Rows(intM)("Amount").ToString), 0, Val(dt1.Rows(intM)("Amount").ToString))
                intr = intr + 1
            Next
        End If
        strsql = "SELECT * FROM BussAdjDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "'  AND SectionName = '40A'"
        dt1 = New DataTable
        dt1 = Connect.GetTable(strsql)
        intr = 57
        If dt1.Rows.Count > 0 Then
            For intM = 0 To dt1.Rows.Count - 1
                sprOI_Sheet1.Cells(intr, 4).Value = IIf(IsDBNull(dt1.Rows(intM)("Amount").ToString), 0, Val(dt1.Rows(intM)("Amount").ToString))
                intr = intr + 1
            Next
        End If
        strsql = "SELECT * FROM BussAdjDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "'  AND SectionName = '43B disallowable'"
        dt1 = New DataTable
        dt1 = Connect.GetTable(strsql)
        intr = 72
        If dt1.Rows.Count > 0 Then
            For intM = 0 To dt1.Rows.Count - 1
                sprOI_Sheet1.Cells(intr, 4).Value = IIf(IsDBNull(dt1.Rows(intM)("Amount").ToString), 0, Val(dt1.Rows(intM)("Amount").ToString))
                intr = intr + 1
            Next
        End If

        ' i10A and i10AA are separate write indexes, so 10A and 10AA records interleaved in one
        ' query result still fill their own sheets from row 0 downward.
        Dim i10A As Integer = 0, i10AA As Integer = 0
        Dim dt10A As New DataTable
        strsql = "SELECT * FROM BussAdjDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "'"
        dt10A = Connect.GetTable(strsql)
        If dt10A.Rows.Count > 0 Then
            For i As Integer = 0 To dt10A.Rows.Count - 1
                If dt10A.Rows(i)("SectionName").ToString = "10A" Then
                    ' These sheets grow only when the index reaches RowCount itself, so no spare
                    ' row is kept, unlike the business and BP1 grids.
                    If i10A >= sprSch10A_Sheet1.RowCount Then
                        sprSch10A_Sheet1.RowCount += 1
                    End If
                    sprSch10A_Sheet1.Cells(i10A, 0).Text = IIf(IsDBNull(dt10A.Rows(i)("Description")), "", dt10A.Rows(i)("Description"))
                    sprSch10A_Sheet1.Cells(i10A, 1).Text = Val(IIf(IsDBNull(dt10A.Rows(i)("Amount")), "", dt10A.Rows(i)("Amount")))
                    i10A = i10A + 1
                ElseIf dt10A.Rows(i)("SectionName").ToString = "10AA" Then
                    If i10AA >= sprSch10AA_Sheet1.RowCount Then
                        sprSch10AA_Sheet1.RowCount += 1
                    End If
                    sprSch10AA_Sheet1.Cells(i10AA, 0).Text = IIf(IsDBNull(dt10A.Rows(i)("Description")), "", dt10A.Rows(i)("Description"))
                    sprSch10AA_Sheet1.Cells(i10AA, 1).Text = Val(IIf(IsDBNull(dt10A.Rows(i)("Amount")), "", dt10A.Rows(i)("Amount")))
                    i10AA = i10AA + 1
                End If
            Next
        End If

        ' Both change handlers are called even when no rows were loaded, each with a new
        ' SpreadView over its own sheet and cell 0,0, so the 10A and 10AA sheets are always
        ' recomputed.
        sprSch10A_Change(New Object, New ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprSch10A), 0, 0))
        sprSch10AA_Change(New Object, New ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprSch10AA), 0, 0))

    End Sub

End Class
