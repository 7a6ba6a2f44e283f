' Fills the business-income schedules of the return form from the database, for the current
' assessee number and assessment year. A single routine reads four tables: business rows,
' book-account details, add/less items and adjustment details. It copies codes and names into the
' activity grid and totals firm/AOP salary, interest and commission into text boxes. It then
' builds the profit-and-loss reconciliation in the schedule grid, covering presumptive amounts,
' speculative and specified business figures, and add/less items. Finally it spreads section-wise
' disallowances into the other-information grid, lists 10A/10AA items and grouped ICDS amounts,
' and calls the grids' change handlers directly once the values are written.
Imports ObjWord = Microsoft.Office.Interop.Word
Imports VB = Microsoft.VisualBasic
Imports System.Data
Imports System.Data.OleDb
Imports System.Math
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread
Imports FarPoint.Win

Partial Public Class frmITR3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loads every business/profession figure for intAssesseeNo and strAY and writes it into
    ''' several grids and text boxes. Most of the work runs only when there is at least one business
    ''' row. The section 36, 37, 40, 40A, 43B, 10A/10AA and ICDS parts after that block run even
    ''' when there are no business rows. Many cells are filled by adding onto their current value,
    ''' so the result depends on what those cells held before the call.
    ''' </summary>
    Private Sub FillScheduleBP()
        Dim dtBP As DataTable
        Dim dtBA As DataTable
        Dim dtBAL As DataTable
        Dim dtBPAdj As DataTable
        Dim iRow As Int16
        Dim dtRow(), dtBussRow, dtBALRow, dtAddLessRow, dtBAdj() As DataRow
        ' Numeric locals start at zero in Visual Basic, so the speculation, specified and add/less
        ' totals below accumulate from zero without an explicit reset.
        Dim dblComputationAmt, dblSpeculationAmt, dblSpecifiedAmt, dblHouseSalOtherAmt, dblBalance As Double
        ' blnSpeculation marks the current row as a 44AD, 44ADA, 44AE or 44AF row for the
        ' presumptive step and is cleared at the end of each row's pass.
        Dim blnSpeculation, blnFirmPresent, blnBookProfit As Boolean
        Dim intSec44 As Integer
        Dim dblBussIncome44, dblSubTotal, dblSubTotal1, dblSubTotal21, dblOIMAT As Double
        Dim intrwBP1 As Int16
        Dim dblTotal10APost80G, dblTotal10ACurrent, dblTotal10AAPost80G, dblTotal10AACurrent, dblGrossTotIncomeTotal As Double
        Dim localF1 As SheetView

        ' Each of the four reads is limited to this assessee and year. Later steps tie detail rows
        ' to a business by comparing their BussSrNo with the business row's SrNo as text.
        strsql = "SELECT * FROM BusinessProfessionDetails " &
        "WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' "
        dtBP = Connect.GetTable(strsql)

        strsql = "SELECT * FROM BookAccountDetails " &
        "WHERE AssesseeNo = " & intAssesseeNo.ToString & " And AY = '" & strAY & "'"
        dtBA = Connect.GetTable(strsql)

        strsql = "SELECT * FROM BussAddLess WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "'"
        dtBAL = Connect.GetTable(strsql)

        strsql = "SELECT * FROM BussAdjDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "'"
        dtBPAdj = Connect.GetTable(strsql)

        'Getting the AOP details for income from firm as BP income
        If dtBP.Rows.Count > 0 Then
            ' This first pass over the business rows fills the activity grid. It also picks up LIC
            ' and firm/LLP amounts for rows whose own net profit is zero.
            For iRow = 0 To dtBP.Rows.Count - 1

                ' The activity grid keeps one spare row at its end: when the index reaches
                ' RowCount - 1, a row is added before writing. For example, with RowCount 3, index
                ' 2 grows the grid to 4.
                If iRow >= sprBusinessActivity_Sheet1.RowCount - 1 Then
                    sprBusinessActivity_Sheet1.RowCount += 1
                End If

                sprBusinessActivity_Sheet1.Cells(iRow, 0).Text = dtBP.Rows(iRow).Item("BusinessCode").ToString
                ' Codes of four characters or fewer get exactly one leading zero, so 1234 becomes
                ' 01234 and 123 becomes 0123, while a five-character code is left as it is.
                If Len(sprBusinessActivity_Sheet1.Cells(iRow, 0).Text) <= 4 Then
                    sprBusinessActivity_Sheet1.Cells(iRow, 0).Text = "0" & sprBusinessActivity_Sheet1.Cells(iRow, 0).Text
                End If
                sprBusinessActivity_Sheet1.Cells(iRow, 1).Text = dtBP.Rows(iRow).Item("BusinessName").ToString
                sprBusinessActivity_Sheet1.Cells(iRow, 2).Text = dtBP.Rows(iRow).Item("BusinessNature").ToString

                ' Val of an empty or null NetProfitLoss gives 0, so such rows also qualify. This
                ' LIC sum is not filtered by business serial, so it covers all LIC agent income
                ' recorded for the assessee and year, and it is added onto the commission box.
                If Val(dtBP.Rows(iRow).Item("NetProfitLoss").ToString) = 0 And dtBP.Rows(iRow).Item("BusOrProfNature").ToString = "LIC Agent" Then
                    strsql = "SELECT sum(Income) FROM BussLICAgent WHERE AssesseeNo = " & intAssesseeNo.ToString & " And AY = '" & strAY & "'"
                    txtBPCommission.Text = Val(txtBPCommission.Text) + Val(Connect.Getsqlvalue(strsql, Nothing).ToString)
                End If
                ' For a firm or LLP share with no net profit, salary and interest come from the
                ' summed firm records. The two boxes are overwritten here, not added to, so a
                ' second such row writes the same totals again.
                If Val(dtBP.Rows(iRow).Item("NetProfitLoss").ToString) = 0 And (dtBP.Rows(iRow).Item("BusOrProfNature").ToString = "Income from Firm" Or dtBP.Rows(iRow).Item("BusOrProfNature").ToString = "Income from LLP") Then
                    If Not blnIsMySql Then
                        ' The non-MySQL query converts each column to bigint before summing; the
                        ' MySQL query sums the raw columns.
                        strsql = "SELECT  sum(convert(bigint,SalaryAllowable)) as SalaryAllowable,sum(convert(bigint,InterestAllowable)) as InterestAllowable, sum(convert(bigint,TotalSalaryInterest)) AS TotalSalaryInterest FROM BussIncomeFromFirm WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "'"
                    Else
                        strsql = "SELECT  sum(SalaryAllowable) as SalaryAllowable,sum(InterestAllowable) as InterestAllowable, sum(TotalSalaryInterest) AS TotalSalaryInterest FROM BussIncomeFromFirm WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "'"
                    End If
                    dt1 = New DataTable
                    dt1 = Connect.GetTable(strsql)
                    ' An aggregate query without GROUP BY returns one row even when nothing
                    ' matches, holding nulls, which Val reads as 0.
                    If dt1.Rows.Count > 0 Then
                        txtBPSalary.Text = Val(dt1.Rows(0).Item("SalaryAllowable").ToString)
                        txtBPInterest.Text = Val(dt1.Rows(0).Item("InterestAllowable").ToString)
                    End If
                End If
            Next
            'End Getting the AOP details for income from firm as BP income

            For idx = 0 To dtBA.Rows.Count - 1
                ' AOP salary, interest and commission from every book-account row are added on top
                ' of the values already in the boxes. The firm totals above overwrite the boxes,
                ' so they must be set before these additions.
                txtBPSalary.Text = Val(txtBPSalary.Text) + Val(dtBA.Rows(idx).Item("AOPSalary").ToString)
                txtBPInterest.Text = Val(txtBPInterest.Text) + Val(dtBA.Rows(idx).Item("AOPInterest").ToString)
                txtBPCommission.Text = Val(txtBPCommission.Text) + Val(dtBA.Rows(idx).Item("AOPCommission").ToString)
            Next
            ' The salary box's TextChanged handler is called directly, with Nothing for sender and
            ' arguments, only after all three boxes hold their final totals.
            txtBPSalary_TextChanged(Nothing, Nothing)

            dblComputationAmt = 0
            ' Net profit of speculation and specified business rows is summed separately; rows of
            ' any other nature are handled by the P&L line that follows.
            For idx = 0 To dtBP.Rows.Count - 1
                If dtBP.Rows(idx).Item("BusOrProfNature").ToString = "Speculation Business" Then
                    dblSpeculationAmt = dblSpeculationAmt + Val(dtBP.Rows(idx).Item("NetProfitLoss").ToString)
                ElseIf dtBP.Rows(idx).Item("BusOrProfNature").ToString = "Specified Business" Then
                    dblSpecifiedAmt = dblSpecifiedAmt + Val(dtBP.Rows(idx).Item("NetProfitLoss").ToString)
                End If
            Next
            ' When either sum is non-zero, the user decides whether those results are already
            ' inside the P&L figure. On Yes, every business row's net profit goes into cell (1,5)
            ' and both sums are also placed in their own cells. On No, only the other rows go into
            ' (1,5), and the speculation and specified amounts are placed separately.
            If dblSpeculationAmt <> 0 Or dblSpecifiedAmt <> 0 Then
                If MsgBox("Whether Net Profit Loss from Speculative/Specified Business included in Profit & Loss Account", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    For idx1 = 0 To dtBP.Rows.Count - 1
                        ' Adds onto the cell's current value rather than replacing it, so whatever
                        ' (1,5) held before the call stays in the total.
                        sprSchBP_Sheet1.Cells(1, 5).Text = Val(sprSchBP_Sheet1.Cells(1, 5).Value) + Val(dtBP.Rows(idx1).Item("NetProfitLoss").ToString)
                    Next
                    sprSchBP_Sheet1.Cells(2, 5).Text = dblSpeculationAmt
                    sprSchBP_Sheet1.Cells(3, 5).Text = dblSpecifiedAmt
                    ' The copies to (69,5) and (74,5) take the text just written, so in this
                    ' branch they equal (2,5) and (3,5).
                    sprSchBP_Sheet1.Cells(69, 5).Text = sprSchBP_Sheet1.Cells(2, 5).Text
                    sprSchBP_Sheet1.Cells(74, 5).Text = sprSchBP_Sheet1.Cells(3, 5).Text
                    blnBookProfit = True
                Else
                    ' Select with Not In keeps only rows whose nature is neither of the two
                    ' special kinds.
                    dtRow = dtBP.Select("BusOrProfNature Not In('Speculation Business','Specified Business')", "")
                    For Each dtRowDetail In dtRow
                        sprSchBP_Sheet1.Cells(1, 5).Text = Val(sprSchBP_Sheet1.Cells(1, 5).Value) + Val(dtRowDetail("NetProfitLoss").ToString)
                    Next
                    ' If (2,5) already holds a non-zero amount, the whole speculation sum goes to
                    ' (69,5); otherwise its sign picks the cell. For example, a sum of -3000
                    ' writes 3000 to (71,5), a sum of +3000 writes 3000 to (70,5), and zero writes
                    ' nothing.
                    If Val(sprSchBP_Sheet1.Cells(2, 5).Value) <> 0 Then
                        sprSchBP_Sheet1.Cells(69, 5).Text = dblSpeculationAmt
                    ElseIf dblSpeculationAmt > 0 Then
                        sprSchBP_Sheet1.Cells(70, 5).Text = dblSpeculationAmt
                    ElseIf dblSpeculationAmt < 0 Then
                        sprSchBP_Sheet1.Cells(71, 5).Text = -dblSpeculationAmt
                    End If
                    ' The specified sum is placed at (74,5) whatever its sign.
                    sprSchBP_Sheet1.Cells(74, 5).Text = dblSpecifiedAmt
                    blnBookProfit = False
                End If
            Else
                ' With no speculative or specified amounts there is nothing to ask, so every row's
                ' net profit is summed into (1,5).
                For idx1 = 0 To dtBP.Rows.Count - 1
                    sprSchBP_Sheet1.Cells(1, 5).Text = Val(sprSchBP_Sheet1.Cells(1, 5).Value) + Val(dtBP.Rows(idx1).Item("NetProfitLoss").ToString)
                Next
                blnBookProfit = False
            End If

            dblComputationAmt = Val(sprSchBP_Sheet1.Cells(1, 5).Value)

            ' This second pass over the non-special rows computes a presumptive floor, dblOIMAT,
            ' for each row. For 44AD, 44ADA and 44AE rows it then adds the larger of that floor
            ' and the adjusted net profit to the matching cell and to dblSubTotal.
            dblSubTotal = 0
            For iRow = 0 To dtBP.Rows.Count - 1
                If dtBP.Rows(iRow).Item("BusOrProfNature").ToString <> "Speculation Business" And dtBP.Rows(iRow).Item("BusOrProfNature").ToString <> "Specified Business" Then
                    dblOIMAT = 0
                    ' The Business column selects the scheme. Any other value leaves
                    ' blnSpeculation False, so the row is skipped in the comparison below.
                    Select Case dtBP.Rows(iRow).Item("Business").ToString
                        Case "44AD Details"
                            ' Contractor rows and 44AD rows of other natures use DeemedProfit plus
                            ' Account6per from every book-account row tied to this business. LIC
                            ' agents use their income from the LIC table, and government bond
                            ' agents use GovtAgentIncome.
                            Select Case dtBP.Rows(iRow).Item("BusOrProfNature").ToString.Trim
                                Case "Civil Construction (Contractor)"
                                    For idx1 = 0 To dtBA.Rows.Count - 1
                                        If dtBA.Rows(idx1).Item("BussSrNo").ToString = dtBP.Rows(iRow).Item("SrNo").ToString Then
                                            dblOIMAT = dblOIMAT + Val(dtBA.Rows(idx1).Item("DeemedProfit").ToString) + Val(dtBA.Rows(idx1).Item("Account6per").ToString)
                                        End If
                                    Next
                                Case "LIC Agent"
                                    ' Unlike the earlier LIC query, this sum is limited to the
                                    ' current business serial.
                                    strsql = "SELECT sum(Income) FROM BussLICAgent WHERE AssesseeNo = " & intAssesseeNo.ToString & " And AY = '" & strAY & "' And BussSrNo = " & dtBP.Rows(iRow).Item("SrNo").ToString
                                    dblOIMAT = Val(Connect.Getsqlvalue(strsql, Nothing).ToString)
                                Case "Agents of Govt. Bonds & Securities"
                                    For idx1 = 0 To dtBA.Rows.Count - 1
                                        If dtBA.Rows(idx1).Item("BussSrNo").ToString = dtBP.Rows(iRow).Item("SrNo").ToString Then
                                            dblOIMAT = dblOIMAT + Val(dtBA.Rows(idx1).Item("GovtAgentIncome").ToString)
                                        End If
                                    Next
                                Case Else
                                    For idx1 = 0 To dtBA.Rows.Count - 1
                                        If dtBA.Rows(idx1).Item("BussSrNo").ToString = dtBP.Rows(iRow).Item("SrNo").ToString Then
                                            dblOIMAT = dblOIMAT + Val(dtBA.Rows(idx1).Item("DeemedProfit").ToString) + Val(dtBA.Rows(idx1).Item("Account6per").ToString)
                                        End If
                                    Next
                            End Select
                            blnSpeculation = True
                        ' The 44ADA floor is DeemedProfit alone, without Account6per.
                        Case "44ADA Details"
                            For idx1 = 0 To dtBA.Rows.Count - 1
                                If dtBA.Rows(idx1).Item("BussSrNo").ToString = dtBP.Rows(iRow).Item("SrNo").ToString Then
                                    dblOIMAT = dblOIMAT + Val(dtBA.Rows(idx1).Item("DeemedProfit").ToString)
                                End If
                            Next
                            blnSpeculation = True
                        ' 44AF rows are flagged but keep a floor of 0. The cell Select below has
                        ' no 44AF case, so their amount reaches dblSubTotal only.
                        Case "44AF Details"
                            blnSpeculation = True
                        Case "44AE Details"
                            If Not blnIsMySql Then
                                strsql = "SELECT sum(convert(bigint,Income44AE)) AS Income44AE FROM BussGoodsCarriage WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND BussSrNo = " & dtBP.Rows(iRow).Item("SrNo").ToString
                            Else
                                strsql = "SELECT sum(Income44AE) AS Income44AE FROM BussGoodsCarriage WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND BussSrNo = " & dtBP.Rows(iRow).Item("SrNo").ToString
                            End If
                            ' The result is read through Val, so an empty or null sum gives a
                            ' floor of 0.
                            dblOIMAT = Val(Connect.Getsqlvalue(strsql, Nothing).ToString)
                            blnSpeculation = True
                    End Select

                    If blnSpeculation Then
                        ' Add entries for this business raise the net profit and Less entries
                        ' lower it, giving the adjusted figure that is compared against the floor.
                        dblBussIncome44 = Val(dtBP.Rows(iRow).Item("NetProfitLoss").ToString)
                        dblHouseSalOtherAmt = 0
                        For idGetAddLess = 0 To dtBAL.Rows.Count - 1
                            If dtBAL.Rows(idGetAddLess).Item("AddLessType").ToString = "Add" And dtBAL.Rows(idGetAddLess).Item("BussSrNo").ToString = dtBP.Rows(iRow).Item("SrNo").ToString Then
                                dblHouseSalOtherAmt = dblHouseSalOtherAmt + Val(dtBAL.Rows(idGetAddLess).Item("AddLessAmt").ToString)
                            End If
                        Next
                        For idGetAddLess = 0 To dtBAL.Rows.Count - 1
                            If dtBAL.Rows(idGetAddLess).Item("AddLessType").ToString = "Less" And dtBAL.Rows(idGetAddLess).Item("BussSrNo").ToString = dtBP.Rows(iRow).Item("SrNo").ToString Then
                                dblHouseSalOtherAmt = dblHouseSalOtherAmt - Val(dtBAL.Rows(idGetAddLess).Item("AddLessAmt").ToString)
                            End If
                        Next
                        ' The higher of adjusted profit and floor is used. For example, net profit
                        ' 80000 with adds of 5000 and less of 2000 gives 83000. Against a floor of
                        ' 90000, the cell and subtotal get 90000; against a floor of 70000, they
                        ' get 83000.
                        If (dblBussIncome44 + dblHouseSalOtherAmt) >= dblOIMAT Then
                            Select Case dtBP.Rows(iRow).Item("Business").ToString
                                Case "44AD Details"
                                    ' Each scheme has one cell and values are added onto it, so
                                    ' several 44AD businesses sum into (55,5).
                                    sprSchBP_Sheet1.Cells(55, 5).Text = Val(sprSchBP_Sheet1.Cells(55, 5).Value) + (dblBussIncome44 + dblHouseSalOtherAmt)
                                Case "44ADA Details"
                                    sprSchBP_Sheet1.Cells(56, 5).Text = Val(sprSchBP_Sheet1.Cells(56, 5).Value) + (dblBussIncome44 + dblHouseSalOtherAmt)
                                Case "44AE Details"
                                    sprSchBP_Sheet1.Cells(57, 5).Text = Val(sprSchBP_Sheet1.Cells(57, 5).Value) + (dblBussIncome44 + dblHouseSalOtherAmt)
                            End Select
                            dblSubTotal = dblSubTotal + (dblBussIncome44 + dblHouseSalOtherAmt)
                        Else
                            Select Case dtBP.Rows(iRow).Item("Business").ToString
                                Case "44AD Details"
                                    sprSchBP_Sheet1.Cells(55, 5).Text = Val(sprSchBP_Sheet1.Cells(55, 5).Value) + dblOIMAT
                                Case "44ADA Details"
                                    sprSchBP_Sheet1.Cells(56, 5).Text = Val(sprSchBP_Sheet1.Cells(56, 5).Value) + dblOIMAT
                                Case "44AE Details"
                                    sprSchBP_Sheet1.Cells(57, 5).Text = Val(sprSchBP_Sheet1.Cells(57, 5).Value) + dblOIMAT
                            End Select
                            dblSubTotal = dblSubTotal + dblOIMAT
                        End If
                    End If
                    ' Reset per row, so a flag set by one business does not carry into the next.
                    blnSpeculation = False
                End If
            Next

            ' Each presumptive cell is clamped at zero, so -500 becomes 0. The clamp runs after
            ' all rows are added, so a loss in one business first offsets a profit in another
            ' under the same scheme.
            sprSchBP_Sheet1.Cells(55, 5).Text = IIf(Val(sprSchBP_Sheet1.Cells(55, 5).Value) < 0, 0, Val(sprSchBP_Sheet1.Cells(55, 5).Value))
            sprSchBP_Sheet1.Cells(56, 5).Text = IIf(Val(sprSchBP_Sheet1.Cells(56, 5).Value) < 0, 0, Val(sprSchBP_Sheet1.Cells(56, 5).Value))
            sprSchBP_Sheet1.Cells(57, 5).Text = IIf(Val(sprSchBP_Sheet1.Cells(57, 5).Value) < 0, 0, Val(sprSchBP_Sheet1.Cells(57, 5).Value))

            ' The subtotal across all presumptive rows, including 44AF, is clamped the same way
            ' before it goes to (10,5).
            sprSchBP_Sheet1.Cells(10, 5).Text = IIf(dblSubTotal < 0, 0, dblSubTotal)


            ' Each add/less row is routed by its trimmed description. For most descriptions the
            ' cell is set from Compute over every row with that description, so repeated rows
            ' rewrite the same total. The speculative, specified, ICDS and 145A cases use the
            ' current row's amount instead.
            If dtBAL.Rows.Count > 0 Then
                For iAddLess = 0 To dtBAL.Rows.Count - 1
                    Select Case dtBAL.Rows(iAddLess).Item("AddLessDesc").ToString.Trim
                        Case "Depreciation debited to P & L A/c"
                            ' Compute returns DBNull when no row matches; ToString gives an empty
                            ' string, which Val turns into 0.
                            sprSchBP_Sheet1.Cells(26, 5).Text = Val(dtBAL.Compute("sum(AddLessAmt)", "AddLessDesc = 'Depreciation debited to P & L A/c'").ToString)
                        Case "Depreciation allowable as per Income Tax act"
                            sprSchBP_Sheet1.Cells(28, 5).Text = Val(dtBAL.Compute("sum(AddLessAmt)", "AddLessDesc = 'Depreciation allowable as per Income Tax act'").ToString)
                        Case "Income credited to P&L A/c consider under other heads of income"
                            ' This description triggers a look-up in the adjustment table rather
                            ' than the add/less table: the OtherHeadsIncome amount for each head
                            ' fills cells (4,5) to (8,5).
                            sprSchBP_Sheet1.Cells(4, 5).Text = Val(dtBPAdj.Compute("sum(Amount)", "SectionName = 'OtherHeadsIncome' AND Description ='Salaries'").ToString)
                            sprSchBP_Sheet1.Cells(5, 5).Text = Val(dtBPAdj.Compute("sum(Amount)", "SectionName = 'OtherHeadsIncome' AND Description ='House Property'").ToString)
                            sprSchBP_Sheet1.Cells(6, 5).Text = Val(dtBPAdj.Compute("sum(Amount)", "SectionName = 'OtherHeadsIncome' AND Description ='Capital Gain'").ToString)
                            sprSchBP_Sheet1.Cells(7, 5).Text = Val(dtBPAdj.Compute("sum(Amount)", "SectionName = 'OtherHeadsIncome' AND Description ='Other Sources'").ToString)
                            sprSchBP_Sheet1.Cells(8, 5).Text = Val(dtBPAdj.Compute("sum(Amount)", "SectionName = 'OtherHeadsIncome' AND Description ='Us115BBF'").ToString)
                        Case "Expenses debited to P&L A/c considered under other heads of income"
                            ' Expenses booked under other heads come from the 'Expence Other Heads
                            ' Income' section. The filter text must match the stored section name
                            ' exactly.
                            sprSchBP_Sheet1.Cells(17, 5).Text = Val(dtBPAdj.Compute("sum(Amount)", "SectionName = 'Expence Other Heads Income' AND Description ='Salaries'").ToString)
                            sprSchBP_Sheet1.Cells(18, 5).Text = Val(dtBPAdj.Compute("sum(Amount)", "SectionName = 'Expence Other Heads Income' AND Description ='House Property'").ToString)
                            sprSchBP_Sheet1.Cells(19, 5).Text = Val(dtBPAdj.Compute("sum(Amount)", "SectionName = 'Expence Other Heads Income' AND Description ='Capital Gain'").ToString)
                            sprSchBP_Sheet1.Cells(20, 5).Text = Val(dtBPAdj.Compute("sum(Amount)", "SectionName = 'Expence Other Heads Income' AND Description ='Other Sources'").ToString)
                            sprSchBP_Sheet1.Cells(21, 5).Text = Val(dtBPAdj.Compute("sum(Amount)", "SectionName = 'Expence Other Heads Income' AND Description ='Us115BBF'").ToString)
                        Case "Exempt Income included  in P & L A/c"
                            ' Firm and AOP/BOI shares of exempt income get their own cells. Every
                            ' other PL Exempt description is listed row by row in the sprBP1 grid.
                            sprSchBP_Sheet1.Cells(12, 5).Text = Val(dtBPAdj.Compute("sum(Amount)", "SectionName = 'PL Exempt' AND Description ='Shares of income from firm(s)'").ToString)
                            sprSchBP_Sheet1.Cells(13, 5).Text = Val(dtBPAdj.Compute("sum(Amount)", "SectionName = 'PL Exempt' AND Description ='Shares of income from AOP/BOI'").ToString)

                            dtBAdj = dtBPAdj.Select("SectionName = 'PL Exempt' AND Description Not in('Shares of income from firm(s)','Shares of income from AOP/BOI')", "")
                            ' iRow is reused as the grid index and restarts at 0, so the list is
                            ' rewritten from the top each time this description is met. The grid
                            ' grows with the same spare-row rule as the activity grid.
                            iRow = 0
                            For Each dtBAdjRow In dtBAdj
                                If iRow >= sprBP1_Sheet1.RowCount - 1 Then
                                    sprBP1_Sheet1.RowCount += 1
                                End If
                                sprBP1_Sheet1.Cells(iRow, 0).Text = dtBAdjRow("Description").ToString
                                sprBP1_Sheet1.Cells(iRow, 1).Text = Val(dtBAdjRow("Amount").ToString)
                                iRow = iRow + 1
                            Next
                            ' The grid's button handler is called directly once the list is
                            ' written.
                            btnBP1_Click(New Object, New EventArgs)
                        Case "Expenses debited to P & L A/c related to exempt income"
                            sprSchBP_Sheet1.Cells(23, 5).Text = Val(dtBAL.Compute("sum(AddLessAmt)", "AddLessDesc='Expenses debited to P & L A/c related to exempt income'").ToString)
                        Case "Amount debited to P & L A/c to the extent disallowable u/s 36"
                            sprSchBP_Sheet1.Cells(32, 5).Text = Val(dtBAL.Compute("sum(AddLessAmt)", "AddLessDesc='Amount debited to P & L A/c to the extent disallowable u/s 36'").ToString)
                        Case "Amount debited to P & L A/c to the extent disallowable u/s 37"
                            sprSchBP_Sheet1.Cells(33, 5).Text = Val(dtBAL.Compute("sum(AddLessAmt)", "AddLessDesc='Amount debited to P & L A/c to the extent disallowable u/s 37'").ToString)
                        Case "Amount debited to P & L A/c to the extent disallowable u/s 40"
                            sprSchBP_Sheet1.Cells(34, 5).Text = Val(dtBAL.Compute("sum(AddLessAmt)", "AddLessDesc='Amount debited to P & L A/c to the extent disallowable u/s 40'").ToString)
                        Case "Amount debited to P & L A/c to the extent disallowable u/s 40A"
                            sprSchBP_Sheet1.Cells(35, 5).Text = Val(dtBAL.Compute("sum(AddLessAmt)", "AddLessDesc='Amount debited to P & L A/c to the extent disallowable u/s 40A'").ToString)
                        Case "Amount debited to P & L A/c disallowable u/s 43B"
                            sprSchBP_Sheet1.Cells(36, 5).Text = Val(dtBAL.Compute("sum(AddLessAmt)", "AddLessDesc='Amount debited to P & L A/c disallowable u/s 43B'").ToString)
                        Case "Interest disallowable u/s 23 of the Micro, Small & Medium Ent. Development Act, 2006"
                            sprSchBP_Sheet1.Cells(37, 5).Text = Val(dtBAL.Compute("sum(AddLessAmt)", "AddLessDesc='Interest disallowable u/s 23 of the Micro, Small & Medium Ent. Development Act, 2006'").ToString)
                        Case "Deemed income u/s 41"
                            sprSchBP_Sheet1.Cells(38, 5).Text = Val(dtBAL.Compute("sum(AddLessAmt)", "AddLessDesc='Deemed income u/s 41'").ToString)
                        Case "Deemed income u/s 33AB/33ABA/33AC/35ABB/72A/80HHD/80-IA"
                            ' Section 33 adjustment rows fill rows 0 to 8 of column 1 in sprBPSec
                            ' by description, and their total goes to (39,5). dblSubTotal is
                            ' reused here, but the presumptive subtotal was already written to
                            ' (10,5). Descriptions outside the nine listed are neither shown nor
                            ' totalled.
                            dtRow = dtBPAdj.Select("SectionName = '33'", "")
                            dblSubTotal = 0
                            For Each dtRowDetail In dtRow
                                Select Case dtRowDetail("Description").ToString
                                    Case "Deemed Income u/s 32AD"
                                        sprBPSec_Sheet1.Cells(0, 1).Text = dtRowDetail("Amount").ToString
                                        dblSubTotal = dblSubTotal + Val(dtRowDetail("Amount").ToString)
                                    Case "Deemed income u/s 33AB"
                                        sprBPSec_Sheet1.Cells(1, 1).Text = dtRowDetail("Amount").ToString
                                        dblSubTotal = dblSubTotal + Val(dtRowDetail("Amount").ToString)
                                    Case "Deemed income u/s 33ABA"
                                        sprBPSec_Sheet1.Cells(2, 1).Text = dtRowDetail("Amount").ToString
                                        dblSubTotal = dblSubTotal + Val(dtRowDetail("Amount").ToString)
                                    Case "Deemed income u/s 35ABA"
                                        sprBPSec_Sheet1.Cells(3, 1).Text = dtRowDetail("Amount").ToString
                                        dblSubTotal = dblSubTotal + Val(dtRowDetail("Amount").ToString)
                                    Case "Deemed income u/s 35ABB"
                                        sprBPSec_Sheet1.Cells(4, 1).Text = dtRowDetail("Amount").ToString
                                        dblSubTotal = dblSubTotal + Val(dtRowDetail("Amount").ToString)
                                    Case "Deemed Income u/s 40A(3A)"
                                        sprBPSec_Sheet1.Cells(5, 1).Text = dtRowDetail("Amount").ToString
                                        dblSubTotal = dblSubTotal + Val(dtRowDetail("Amount").ToString)
                                    Case "Deemed income u/s 72A"
                                        sprBPSec_Sheet1.Cells(6, 1).Text = dtRowDetail("Amount").ToString
                                        dblSubTotal = dblSubTotal + Val(dtRowDetail("Amount").ToString)
                                    Case "Deemed income u/s 80HHD"
                                        sprBPSec_Sheet1.Cells(7, 1).Text = dtRowDetail("Amount").ToString
                                        dblSubTotal = dblSubTotal + Val(dtRowDetail("Amount").ToString)
                                    Case "Deemed income u/s 80-IA"
                                        sprBPSec_Sheet1.Cells(8, 1).Text = dtRowDetail("Amount").ToString
                                        dblSubTotal = dblSubTotal + Val(dtRowDetail("Amount").ToString)
                                End Select
                            Next
                            ' The amounts are shown in sprBPSec as their raw text but totalled
                            ' through Val, so an empty amount counts as 0.
                            sprSchBP_Sheet1.Cells(39, 5).Text = dblSubTotal
                        Case "Deemed income under section 43CA"
                            sprSchBP_Sheet1.Cells(40, 5).Text = dtBAL.Compute("sum(AddLessAmt)", "AddLessDesc='Deemed income under section 43CA'")
                        Case "Deduction allowable u/s 32(1)(iii)"
                            sprSchBP_Sheet1.Cells(45, 5).Text = dtBAL.Compute("sum(AddLessAmt)", "AddLessDesc='Deduction allowable u/s 32(1)(iii)'")
                        Case "Deduction u/s 35 in excess of amount debited to P & L A/c"
                            sprSchBP_Sheet1.Cells(47, 5).Text = dtBAL.Compute("sum(AddLessAmt)", "AddLessDesc='Deduction u/s 35 in excess of amount debited to P & L A/c'")
                        Case "Amt disallowable u/s 40 in any preceding PY but allowable during PY"
                            sprSchBP_Sheet1.Cells(48, 5).Text = dtBAL.Compute("sum(AddLessAmt)", "AddLessDesc='Amt disallowable u/s 40 in any preceding PY but allowable during PY'")
                        Case "Amt disallowable u/s 43B in any preceding PY but allowable during PY"
                            sprSchBP_Sheet1.Cells(49, 5).Text = dtBAL.Compute("sum(AddLessAmt)", "AddLessDesc='Amt disallowable u/s 43B in any preceding PY but allowable during PY'")
                        ' Speculative and ICDS items add onto their cells, so several rows
                        ' accumulate. The specified items at (78,5) and (79,5) are assigned, so
                        ' the last such row sets them until the per-business pass below adds more
                        ' onto (78,5).
                        Case "Deduction in accordance with section 28 to 44DA (Speculative Business)"
                            sprSchBP_Sheet1.Cells(71, 5).Text = Val(sprSchBP_Sheet1.Cells(71, 5).Value) + Val(dtBAL.Rows(iAddLess).Item("AddLessAmt").ToString)
                        Case "Additions in accordance with section 28 to 44DA (Speculative Business)"
                            sprSchBP_Sheet1.Cells(70, 5).Text = Val(sprSchBP_Sheet1.Cells(70, 5).Value) + Val(dtBAL.Rows(iAddLess).Item("AddLessAmt").ToString)
                        Case "Deduction in accordance with section 28 to 44DA (Specified Business)"
                            sprSchBP_Sheet1.Cells(78, 5).Text = Val(dtBAL.Rows(iAddLess).Item("AddLessAmt").ToString)
                        Case "Additions in accordance with section 28 to 44DA (Specified Business)"
                            sprSchBP_Sheet1.Cells(79, 5).Text = Val(dtBAL.Rows(iAddLess).Item("AddLessAmt").ToString)
                        Case "Decrease in Profit or Increase in Loss on account of ICDS adjustments"
                            sprSchBP_Sheet1.Cells(51, 5).Text = Val(sprSchBP_Sheet1.Cells(51, 5).Value) + Val(dtBAL.Rows(iAddLess).Item("AddLessAmt").ToString)
                        Case "Decrease in Profit or Increase in Loss because of deviation, method of valuation u/s 145A"
                            ' 145A adjustments count only when positive. The other-information
                            ' grid then gets Yes at (7,4) and the amount at (9,4), and the amount
                            ' is added onto (51,5) beside the ICDS decrease.
                            If Val(dtBAL.Rows(iAddLess).Item("AddLessAmt").ToString) > 0 Then
                                sprOI_Sheet1.Cells(7, 4).Text = "Yes"
                                sprOI_Sheet1.Cells(9, 4).Text = Val(dtBAL.Rows(iAddLess).Item("AddLessAmt").ToString)
                                sprSchBP_Sheet1.Cells(51, 5).Text = Val(sprSchBP_Sheet1.Cells(51, 5).Value) + Val(dtBAL.Rows(iAddLess).Item("AddLessAmt").ToString)
                            End If
                        Case "Increase in Profit or Decrease in Loss on account of ICDS adjustments"
                            sprSchBP_Sheet1.Cells(43, 5).Text = Val(sprSchBP_Sheet1.Cells(43, 5).Value) + Val(dtBAL.Rows(iAddLess).Item("AddLessAmt").ToString)
                        Case "Increase in Profit or Decrease in Loss because of deviation, method of valuation u/s 145A"
                            ' This mirrors the decrease case: the amount goes to (8,4) and is
                            ' added onto (43,5).
                            If Val(dtBAL.Rows(iAddLess).Item("AddLessAmt").ToString) > 0 Then
                                sprOI_Sheet1.Cells(7, 4).Text = "Yes"
                                sprOI_Sheet1.Cells(8, 4).Text = Val(dtBAL.Rows(iAddLess).Item("AddLessAmt").ToString)
                                sprSchBP_Sheet1.Cells(43, 5).Text = Val(sprSchBP_Sheet1.Cells(43, 5).Value) + Val(dtBAL.Rows(iAddLess).Item("AddLessAmt").ToString)
                            End If
                        Case Else
                            ' Descriptions not matched above go into a running Add or Less total,
                            ' written to (41,5) and (50,5) after the loop. A type other than Add
                            ' or Less is ignored.
                            If dtBAL.Rows(iAddLess).Item("AddLessType").ToString = "Add" Then
                                dblSubTotal21 = dblSubTotal21 + Val(dtBAL.Rows(iAddLess).Item("AddLessAmt").ToString)
                            ElseIf dtBAL.Rows(iAddLess).Item("AddLessType").ToString = "Less" Then
                                dblSubTotal1 = dblSubTotal1 + Val(dtBAL.Rows(iAddLess).Item("AddLessAmt").ToString)
                            End If
                    End Select
                Next
                sprSchBP_Sheet1.Cells(41, 5).Text = dblSubTotal21
                sprSchBP_Sheet1.Cells(50, 5).Text = dblSubTotal1
            End If

            ' For each speculation or specified business, items tagged with that business's serial
            ' are summed from the add/less table. The sums are added onto the speculative cells
            ' (70,5) and (71,5), or onto the specified cells (75,5), (76,5) and (78,5).
            If dblSpeculationAmt <> 0 Or dblSpecifiedAmt <> 0 Then
                For iRow = 0 To dtBP.Rows.Count - 1
                    If dtBP.Rows(iRow).Item("BusOrProfNature") = "Speculation Business" Then
                        ' SrNo is placed unquoted in the Compute filter, so BussSrNo is compared
                        ' as a number.
                        sprSchBP_Sheet1.Cells(70, 5).Text = Val(sprSchBP_Sheet1.Cells(70, 5).Value) + Val(dtBAL.Compute("sum(AddLessAmt)", "AddLessDesc = 'Any other item or items of addition u/s 28 to 44DA' AND BussSrNo = " & dtBP.Rows(iRow).Item("SrNo").ToString).ToString)
                        sprSchBP_Sheet1.Cells(71, 5).Text = Val(sprSchBP_Sheet1.Cells(71, 5).Value) + Val(dtBAL.Compute("sum(AddLessAmt)", "AddLessDesc = 'Deduction in accordance with section 28 to 44DA' AND BussSrNo = " & dtBP.Rows(iRow).Item("SrNo").ToString).ToString)
                    ElseIf dtBP.Rows(iRow).Item("BusOrProfNature") = "Specified Business" Then
                        sprSchBP_Sheet1.Cells(75, 5).Text = Val(sprSchBP_Sheet1.Cells(75, 5).Value) + Val(dtBAL.Compute("sum(AddLessAmt)", "AddLessDesc = 'Any other item or items of addition u/s 28 to 44DA' AND BussSrNo = " & dtBP.Rows(iRow).Item("SrNo").ToString).ToString)
                        sprSchBP_Sheet1.Cells(76, 5).Text = Val(sprSchBP_Sheet1.Cells(76, 5).Value) + Val(dtBAL.Compute("sum(AddLessAmt)", "AddLessDesc = 'Deduction in accordance with section 28 to 44DA' AND BussSrNo = " & dtBP.Rows(iRow).Item("SrNo").ToString).ToString)
                        sprSchBP_Sheet1.Cells(78, 5).Text = Val(sprSchBP_Sheet1.Cells(78, 5).Value) + Val(dtBAL.Compute("sum(AddLessAmt)", "AddLessDesc = 'Deduction in accordance with section 35AD' AND BussSrNo = " & dtBP.Rows(iRow).Item("SrNo").ToString).ToString)
                    End If
                Next
            End If
            ' The schedule grid's Change handler is called directly once every cell above is in
            ' place.
            sprSchBP_Change(Nothing, Nothing)
        End If

        ' Section 37 details add onto other-information cells (37,4) to (45,4), so several rows
        ' with one description are summed. The case labels must match the stored Description text
        ' exactly; any other text matches no case and is dropped.
        dtRow = dtBPAdj.Select("SectionName = '37'", "")
        For Each dtRowDetail In dtRow
            Select Case dtRowDetail("Description").ToString
                Case "Expenditure of capital nature"
                    sprOI_Sheet1.Cells(37, 4).Value = Val(sprOI_Sheet1.Cells(37, 4).Value) + Val(dtRowDetail("Amount").ToString)
                Case "Expenditure of personal nature"
                    sprOI_Sheet1.Cells(38, 4).Value = Val(sprOI_Sheet1.Cells(38, 4).Value) + Val(dtRowDetail("Amount").ToString)
                Case "Expenditure laid out or expended wholly and exclusively NOT for the purpose of business or profession"
                    sprOI_Sheet1.Cells(39, 4).Value = Val(sprOI_Sheet1.Cells(39, 4).Value) + Val(dtRowDetail("Amount").ToString)
                Case "Expenditure on advertisement in any souvenir etc. published by political party"
                    sprOI_Sheet1.Cells(40, 4).Value = Val(sprOI_Sheet1.Cells(40, 4).Value) + Val(dtRowDetail("Amount").ToString)
                Case "Expenditure by way of penalty or fine"
                    sprOI_Sheet1.Cells(41, 4).Value = Val(sprOI_Sheet1.Cells(41, 4).Value) + Val(dtRowDetail("Amount").ToString)
                Case "Any other penalty or fine"
                    sprOI_Sheet1.Cells(42, 4).Value = Val(sprOI_Sheet1.Cells(42, 4).Value) + Val(dtRowDetail("Amount").ToString)
                Case "Expenditure incurred for any purpose which is an offence or which is provibited by law"
                    sprOI_Sheet1.Cells(43, 4).Value = Val(sprOI_Sheet1.Cells(43, 4).Value) + Val(dtRowDetail("Amount").ToString)
                Case "Amount of any liability of a contingent nature"
                    sprOI_Sheet1.Cells(44, 4).Value = Val(sprOI_Sheet1.Cells(44, 4).Value) + Val(dtRowDetail("Amount").ToString)
                Case "Any other amount not allowable u/s 37"
                    sprOI_Sheet1.Cells(45, 4).Value = Val(sprOI_Sheet1.Cells(45, 4).Value) + Val(dtRowDetail("Amount").ToString)
            End Select
        Next

        ' Section 36 cells are assigned rather than added to, so when two rows share a description
        ' only the later one remains.
        dtRow = dtBPAdj.Select("SectionName = '36'", "")
        For Each dtRowDetail In dtRow
            Select Case dtRowDetail("Description").ToString
                Case "Premium paid for insurance against risk of damage or destruction of stocks or store"
                    sprOI_Sheet1.Cells(18, 4).Value = Val(dtRowDetail("Amount").ToString)
                Case "Premium paid for insurance on the health of employees"
                    sprOI_Sheet1.Cells(19, 4).Value = Val(dtRowDetail("Amount").ToString)
                Case "Any sum paid to an employee as bonus or commission where such sum otherwise payable as profits or dividend"
                    sprOI_Sheet1.Cells(20, 4).Value = Val(dtRowDetail("Amount").ToString)
                Case "Any amount of interest paid in respect of borrowed capital"
                    sprOI_Sheet1.Cells(21, 4).Value = Val(dtRowDetail("Amount").ToString)
                Case "Amount of discount on zero coupon bond"
                    sprOI_Sheet1.Cells(22, 4).Value = Val(dtRowDetail("Amount").ToString)
                Case "Amount of contributions to a reconginsed providend fund"
                    sprOI_Sheet1.Cells(23, 4).Value = Val(dtRowDetail("Amount").ToString)
                Case "Amount of contributions to an approved superannuation fund"
                    sprOI_Sheet1.Cells(24, 4).Value = Val(dtRowDetail("Amount").ToString)
                Case "Amount of contribution to a pension scheme referred to in section 80CCD"
                    sprOI_Sheet1.Cells(25, 4).Value = Val(dtRowDetail("Amount").ToString)
                Case "Amount of contributions to an approved graduity"
                    sprOI_Sheet1.Cells(26, 4).Value = Val(dtRowDetail("Amount").ToString)
                Case "Amount of contributions to any other fund"
                    sprOI_Sheet1.Cells(27, 4).Value = Val(dtRowDetail("Amount").ToString)
                Case "Any sum received from employee as a contribution to any PF or superannuation fund or any fund setup under ESI act"
                    sprOI_Sheet1.Cells(28, 4).Value = Val(dtRowDetail("Amount").ToString)
                Case "Amount of bad & doubtful debts"
                    sprOI_Sheet1.Cells(29, 4).Value = Val(dtRowDetail("Amount").ToString)
                Case "Provision for bad & doubtful debts"
                    sprOI_Sheet1.Cells(30, 4).Value = Val(dtRowDetail("Amount").ToString)
                Case "Amount transfer to any special reserve"
                    sprOI_Sheet1.Cells(31, 4).Value = Val(dtRowDetail("Amount").ToString)
                Case "Expenditure for the purpose of promoting family planning amongst employees"
                    sprOI_Sheet1.Cells(32, 4).Value = Val(dtRowDetail("Amount").ToString)
                Case "Amount of securities transaction paid in respect of transaction in securities if such income is not included in business income"
                    sprOI_Sheet1.Cells(33, 4).Value = Val(dtRowDetail("Amount").ToString)
                Case "Any other disallowance"
                    sprOI_Sheet1.Cells(34, 4).Value = Val(dtRowDetail("Amount").ToString)
            End Select
        Next


        ' Section 40 details are also assigned, into cells (48,4) to (56,4), with the last
        ' matching row winning.
        dtRow = dtBPAdj.Select("SectionName = '40'", "")
        For Each dtRowDetail In dtRow
            Select Case dtRowDetail("Description").ToString
                Case "Amount disallowable under section 40 (a)(i), on account of non-compliance with the provisions of Chapter XVII-B"
                    sprOI_Sheet1.Cells(48, 4).Value = Val(dtRowDetail("Amount").ToString)
                Case "Amount disallowable under section 40(a)(ia) on account of non-compliance with the provisions of Chapter XVII-B"
                    sprOI_Sheet1.Cells(49, 4).Value = Val(dtRowDetail("Amount").ToString)
                Case "Amount disallowable under section 40 (a)(ib), on account of non-compliance with the provisions of Chapter VIII of the Finance Act, 2016"
                    sprOI_Sheet1.Cells(50, 4).Value = Val(dtRowDetail("Amount").ToString)
                Case "Amount disallowable under section 40(a)(iii) on account of non-compliance with the provisions of Chapter XVII-B"
                    sprOI_Sheet1.Cells(51, 4).Value = Val(dtRowDetail("Amount").ToString)
                Case "Amount of tax or rate levied on the basis of profits"
                    sprOI_Sheet1.Cells(52, 4).Value = Val(dtRowDetail("Amount").ToString)
                Case "Amount paid as wealth tax"
                    sprOI_Sheet1.Cells(53, 4).Value = Val(dtRowDetail("Amount").ToString)
                Case "Amount paid by way of royalty, license fee, service fee etc. as per section 40(a)(iib)"
                    sprOI_Sheet1.Cells(54, 4).Value = Val(dtRowDetail("Amount").ToString)
                Case "Amount of interest, salary, bonus, commission or remuneration paid to any partner or member"
                    sprOI_Sheet1.Cells(55, 4).Value = Val(dtRowDetail("Amount").ToString)
                Case "Any other disallowance"
                    sprOI_Sheet1.Cells(56, 4).Value = Val(dtRowDetail("Amount").ToString)

            End Select
        Next

        ' Section 40A details accumulate into cells (60,4) to (64,4).
        dtRow = dtBPAdj.Select("SectionName = '40A'", "")
        For Each dtRowDetail In dtRow
            Select Case dtRowDetail("Description").ToString
                Case "Amount paid to persons specified in section 40A(2)(b)"
                    sprOI_Sheet1.Cells(60, 4).Value = Val(sprOI_Sheet1.Cells(60, 4).Value) + Val(dtRowDetail("Amount").ToString)
                Case "Amount in excess of twenty thousand rupees paid otherwise than by account payee cheque or draft"
                    sprOI_Sheet1.Cells(61, 4).Value = Val(sprOI_Sheet1.Cells(61, 4).Value) + Val(dtRowDetail("Amount").ToString)
                Case "Provision for payment of gradiuty"
                    sprOI_Sheet1.Cells(62, 4).Value = Val(sprOI_Sheet1.Cells(62, 4).Value) + Val(dtRowDetail("Amount").ToString)
                Case "Any sum paid as an employer for setting up or as contribution to any fund, trust, company, AOP, or BOI or society or any other institution"
                    sprOI_Sheet1.Cells(63, 4).Value = Val(sprOI_Sheet1.Cells(63, 4).Value) + Val(dtRowDetail("Amount").ToString)
                Case "Any other disallowance"
                    sprOI_Sheet1.Cells(64, 4).Value = Val(sprOI_Sheet1.Cells(64, 4).Value) + Val(dtRowDetail("Amount").ToString)
            End Select
        Next

        ' Amounts disallowable under 43B accumulate into (76,4) to (82,4), and the allowable ones
        ' below into (67,4) to (73,4). The two lists share descriptions, so the section name alone
        ' decides which block a row lands in.
        dtRow = dtBPAdj.Select("SectionName = '43B disallowable'", "")
        For Each dtRowDetail In dtRow
            Select Case dtRowDetail("Description").ToString
                Case "Any sum in the nature of tax, duty, cess or fee under any law"
                    sprOI_Sheet1.Cells(76, 4).Value = Val(sprOI_Sheet1.Cells(76, 4).Value) + Val(dtRowDetail("Amount").ToString)
                Case "Any sum payable by way of contribution to any provident fund or superannuation fund or graduity fund or any other fund for the welfare of employees"
                    sprOI_Sheet1.Cells(77, 4).Value = Val(sprOI_Sheet1.Cells(77, 4).Value) + Val(dtRowDetail("Amount").ToString)
                Case "Any sum payable to an employee as bonus or commission for services rendered"
                    sprOI_Sheet1.Cells(78, 4).Value = Val(sprOI_Sheet1.Cells(78, 4).Value) + Val(dtRowDetail("Amount").ToString)
                Case "Any sum payable as interest on any loan or borrowing from any public financial institution or a state financial corporation or a state Industrial investment corporation"
                    sprOI_Sheet1.Cells(79, 4).Value = Val(sprOI_Sheet1.Cells(79, 4).Value) + Val(dtRowDetail("Amount").ToString)
                Case "Any sum payable as interest on any loan or borrowing from any scheduled bank"
                    sprOI_Sheet1.Cells(80, 4).Value = Val(sprOI_Sheet1.Cells(80, 4).Value) + Val(dtRowDetail("Amount").ToString)
                Case "Any sum payable towards leave encashment"
                    sprOI_Sheet1.Cells(81, 4).Value = Val(sprOI_Sheet1.Cells(81, 4).Value) + Val(dtRowDetail("Amount").ToString)
                Case "Any sum payable to the Indian Railways for the use of railway assets"
                    sprOI_Sheet1.Cells(82, 4).Value = Val(sprOI_Sheet1.Cells(82, 4).Value) + Val(dtRowDetail("Amount").ToString)
            End Select
        Next


        dtRow = dtBPAdj.Select("SectionName = '43B Allowable'", "")
        For Each dtRowDetail In dtRow
            Select Case dtRowDetail("Description").ToString
                Case "Any sum in the nature of tax, duty, cess or fee under any law"
                    sprOI_Sheet1.Cells(67, 4).Value = Val(sprOI_Sheet1.Cells(67, 4).Value) + Val(dtRowDetail("Amount").ToString)
                Case "Any sum payable by way of contribution to any provident fund or superannuation fund or graduity fund or any other fund for the welfare of employees"
                    sprOI_Sheet1.Cells(68, 4).Value = Val(sprOI_Sheet1.Cells(68, 4).Value) + Val(dtRowDetail("Amount").ToString)
                Case "Any sum payable to an employee as bonus or commission for services rendered"
                    sprOI_Sheet1.Cells(69, 4).Value = Val(sprOI_Sheet1.Cells(69, 4).Value) + Val(dtRowDetail("Amount").ToString)
                Case "Any sum payable as interest on any loan or borrowing from any public financial institution or a state financial corporation or a stste Industrial investment corporation"
                    sprOI_Sheet1.Cells(70, 4).Value = Val(sprOI_Sheet1.Cells(70, 4).Value) + Val(dtRowDetail("Amount").ToString)
                Case "Any sum payable as interest on any loan or borrowing from any scheduled bank"
                    sprOI_Sheet1.Cells(71, 4).Value = Val(sprOI_Sheet1.Cells(71, 4).Value) + Val(dtRowDetail("Amount").ToString)
                Case "Any sum payable towards leave encashment"
                    sprOI_Sheet1.Cells(72, 4).Value = Val(sprOI_Sheet1.Cells(72, 4).Value) + Val(dtRowDetail("Amount").ToString)
                Case "Any sum payable to the Indian Railways for the use of railway assets"
                    sprOI_Sheet1.Cells(73, 4).Value = Val(sprOI_Sheet1.Cells(73, 4).Value) + Val(dtRowDetail("Amount").ToString)
            End Select
        Next

        ' 10A and 10AA items are listed together in one grid, in the order Select returns them,
        ' with the same spare-row growth.
        dtRow = dtBPAdj.Select("SectionName in ('10A','10AA')", "")
        iRow = 0
        For Each dtRowDetail In dtRow
            If iRow >= sprSch10AA_Sheet1.RowCount - 1 Then
                sprSch10AA_Sheet1.RowCount += 1
            End If
            sprSch10AA_Sheet1.Cells(iRow, 0).Value = dtRowDetail("Description").ToString
            sprSch10AA_Sheet1.Cells(iRow, 1).Value = Val(dtRowDetail("Amount").ToString)
            iRow = iRow + 1
        Next


        ' ICDS amounts are grouped by description, so each description appears once with its
        ' summed amount.
        strsql = "select sum(ICDSAmount) as ICDSAmount,ICDSDesc " &
        " from ScheduleICDS where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' group by ICDSDesc"

        ' dtBPAdj is reused for the ICDS result; the adjustment rows are not read again after the
        ' 10A/10AA step.
        dtBPAdj.Clear()
        dtBPAdj = Connect.GetTable(strsql)
        For iRow = 0 To dtBPAdj.Rows.Count - 1
            If iRow >= sprSchICDS_Sheet1.RowCount - 1 Then
                sprSchICDS_Sheet1.RowCount += 1
            End If
            ' Cell text comes from ToString, so a null sum shows as an empty cell rather than 0.
            sprSchICDS_Sheet1.Cells(iRow, 0).Text = dtBPAdj.Rows(iRow).Item("ICDSDesc").ToString
            sprSchICDS_Sheet1.Cells(iRow, 1).Text = dtBPAdj.Rows(iRow).Item("ICDSAmount").ToString
        Next iRow
        ' The ICDS grid's Change handler is called directly once the list is complete.
        sprSchICDS_Change(Nothing, Nothing)


    End Sub
End Class
