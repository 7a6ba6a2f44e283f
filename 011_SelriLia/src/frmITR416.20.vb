' Fills the business-and-profession parts of the frmITR416 form from database tables for the
' current assessee and assessment year, all in one private routine, FillScheduleBP. Business rows
' are read first, and only when some exist does it fill the activity grid and the sprSchBP cells
' for net profit, presumptive income, add/less adjustments and speculation/specified businesses.
' The sprOI disallowance rows and the 10A/10AA grids are filled afterwards either way. Every query
' is built in the shared strsql from intAssesseeNo and strAY and run through GetTable or
' Getsqlvalue, with blnIsMySql choosing the SQL dialect. Cells are addressed by fixed row and
' column indexes, so the grids' layouts must match them, and the routine ends by calling the
' grids' change handlers on the filled cells.
Imports System.Data.OleDb
Imports SelriLia.Connect
Imports FarPoint.Win.Spread
Partial Public Class frmITR416
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads the business rows first; if there are none, every sprSchBP step is skipped and control
    ''' goes straight to the sprOI sections and the 10A/10AA grids, which run whatever the business
    ''' data holds. Cells are written over or added to but never cleared first, so a value already
    ''' in a cell that this routine adds to (rows 53, 54, 67, 68, 72, 73, 75 and sprOI 72–77)
    ''' becomes part of the new total.
    ''' </summary>
    Private Sub FillScheduleBP()
        Dim blnIncludePLAC, blnBP44AD As Boolean
        ' dblsalaryII and dblSalIntExc are not given initial values, so they start at zero and
        ' later collect the Add and Less amounts of add/less rows whose description matches no
        ' specific case.
        Dim dblBItotal, dbladd, dblless, dblsalaryII As Double
        Dim dblSalIntExc, dblBP, dblInc44AE, dblBuss, dblProf As Double
        ' dtBuss is loaded once and read by three loops: the activity grid, the presumptive-income
        ' pass and the speculation/specified pass.
        Dim dtBuss As New DataTable
        Dim i As Integer = 0
        ' strsql, intAssesseeNo and strAY are members declared elsewhere in the class; each query
        ' below overwrites strsql before it is run.
        strsql = "SELECT * FROM BusinessProfessionDetails WHERE AssesseeNo = " + intAssesseeNo.ToString() + " AND AY = '" + strAY + "' "
        dtBuss = GetTable(strsql)
        Dim dblSalInt As Double
        If dtBuss.Rows.Count > 0 Then
            For i = 0 To dtBuss.Rows.Count - 1
                ' Grows the grid once i reaches its last row, so a blank row always stays below
                ' the filled ones; with RowCount 3, rows 0 and 1 fit, and at i = 2 it grows to 4.
                If i >= sprBusinessActivity_Sheet1.RowCount - 1 Then sprBusinessActivity_Sheet1.RowCount += 1
                sprBusinessActivity_Sheet1.Cells(i, 0).Text = dtBuss.Rows(i)("BusinessCode").ToString()
                ' Adds a single leading zero to codes of up to three characters: "123" becomes
                ' "0123", but "12" only becomes "012".
                If Len(sprBusinessActivity_Sheet1.Cells(i, 0).Text) <= 3 Then sprBusinessActivity_Sheet1.Cells(i, 0).Text = "0" + sprBusinessActivity_Sheet1.Cells(i, 0).Text
                sprBusinessActivity_Sheet1.Cells(i, 1).Text = dtBuss.Rows(i)("BusinessName").ToString()
                sprBusinessActivity_Sheet1.Cells(i, 2).Text = dtBuss.Rows(i)("BusinessNature").ToString()
                ' blnBPSetOff is written once per business row, so after the loop it holds the
                ' flag of the last row only; a null flag gives False and any nonzero value gives
                ' True.
                blnBPSetOff = IIf(IsDBNull(dtBuss.Rows(i)("SetOffFlag")), False, Val(dtBuss.Rows(i)("SetOffFlag").ToString))
            Next
            dblSalInt = 0
            ' The SQL Server form wraps the column in convert(bigint,…) before summing, while the
            ' MySQL form sums it as it is; the same pattern recurs for every sum below.
            If blnIsMySql Then
                strsql = "SELECT sum(TotalSalaryInterest) AS TotalSalaryInterest FROM BussIncomeFromFirm WHERE AssesseeNo = " + intAssesseeNo.ToString() + " AND AY = '" + strAY + "'"
            Else
                strsql = "SELECT sum(convert(bigint,TotalSalaryInterest)) AS TotalSalaryInterest FROM BussIncomeFromFirm WHERE AssesseeNo = " + intAssesseeNo.ToString() + " AND AY = '" + strAY + "'"
            End If
            ' A null sum comes back as DBNull, whose text is empty, and Val of that gives 0.
            dblSalInt = Val(Getsqlvalue(strsql, Nothing).ToString)
            ' Row 38 stays blank when the firms' salary/interest total is zero.
            sprSchBP_Sheet1.Cells(38, 5).Text = IIf(dblSalInt = 0, "", dblSalInt)
            strsql = "SELECT sum(AOPSalary) FROM BookAccountDetails WHERE AssesseeNo = " + intAssesseeNo.ToString() + " And AY = '" + strAY + "'"
            ' Adds the AOP salary total to whatever the cell already holds, e.g. 5000 from firms
            ' plus 2000 from AOPs gives 7000; Val of a blank cell is 0.
            sprSchBP_Sheet1.Cells(38, 5).Text = Val(sprSchBP_Sheet1.Cells(38, 5).Value) + Val(Getsqlvalue(strsql, Nothing).ToString)
            dblBP = 0
            If blnIsMySql Then
                strsql = "SELECT sum(NetProfitLoss) AS NetProfitLoss FROM BusinessProfessionDetails WHERE AssesseeNo = " + intAssesseeNo.ToString() + " AND AY = '" + strAY + "' AND BusOrProfNature='Speculation Business'"
            Else
                strsql = "SELECT sum(convert(bigint,NetProfitLoss)) AS NetProfitLoss FROM BusinessProfessionDetails WHERE AssesseeNo = " + intAssesseeNo.ToString() + " AND AY = '" + strAY + "' AND BusOrProfNature='Speculation Business'"
            End If
            ' dblBuss holds the net profit of speculation businesses and dblProf that of specified
            ' businesses, as matched on BusOrProfNature.
            dblBuss = Val(Getsqlvalue(strsql, Nothing).ToString)
            If blnIsMySql Then
                strsql = "SELECT sum(NetProfitLoss) AS NetProfitLoss FROM BusinessProfessionDetails WHERE AssesseeNo = " + intAssesseeNo.ToString() + " AND AY = '" + strAY + "' AND BusOrProfNature='Specified Business'"
            Else
                strsql = "SELECT sum(convert(bigint,NetProfitLoss)) AS NetProfitLoss FROM BusinessProfessionDetails WHERE AssesseeNo = " + intAssesseeNo.ToString() + " AND AY = '" + strAY + "' AND BusOrProfNature='Specified Business'"
            End If
            dblProf = Val(Getsqlvalue(strsql, Nothing).ToString)
            ' The question is asked only when either special kind of business has a nonzero net
            ' result; otherwise row 1 simply gets the total of all businesses.
            If dblBuss <> 0 Or dblProf <> 0 Then
                ' Yes means the two special results sit inside the P&L figure: row 1 gets the
                ' total over all businesses, and rows 2 and 3 show the parts to be taken out. No
                ' means row 1 gets only the ordinary businesses. For example, with ordinary
                ' 100000, speculation 20000 and specified 5000, Yes gives 125000 in row 1 with
                ' 20000 and 5000 in rows 2 and 3, while No gives 100000 in row 1.
                If MsgBox("Whether Net Profit Loss from Speculative/Specified Business included in Profit & Loss Account", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    If blnIsMySql Then
                        strsql = "SELECT sum(NetProfitLoss) AS NetProfitLoss FROM BusinessProfessionDetails WHERE AssesseeNo = " + intAssesseeNo.ToString() + " AND AY = '" + strAY + "'"
                    Else
                        strsql = "SELECT sum(convert(bigint,NetProfitLoss)) AS NetProfitLoss FROM BusinessProfessionDetails WHERE AssesseeNo = " + intAssesseeNo.ToString() + " AND AY = '" + strAY + "'"
                    End If
                    sprSchBP_Sheet1.Cells(1, 5).Text = Getsqlvalue(strsql, Nothing)
                    sprSchBP_Sheet1.Cells(2, 5).Text = dblBuss
                    sprSchBP_Sheet1.Cells(3, 5).Text = dblProf
                    ' In both answers the speculation result ends up in row 66 and the specified
                    ' result in row 71.
                    sprSchBP_Sheet1.Cells(66, 5).Text = sprSchBP_Sheet1.Cells(2, 5).Text
                    sprSchBP_Sheet1.Cells(71, 5).Text = sprSchBP_Sheet1.Cells(3, 5).Text
                    blnIncludePLAC = True
                Else
                    If blnIsMySql Then
                        strsql = "SELECT sum(NetProfitLoss) AS NetProfitLoss FROM BusinessProfessionDetails WHERE AssesseeNo = " + intAssesseeNo.ToString() + " AND AY = '" + strAY + "' AND BusOrProfNature Not In('Speculation Business','Specified Business') "
                    Else
                        strsql = "SELECT sum(convert(bigint,NetProfitLoss)) AS NetProfitLoss FROM BusinessProfessionDetails WHERE AssesseeNo = " + intAssesseeNo.ToString() + " AND AY = '" + strAY + "' AND BusOrProfNature Not In('Speculation Business','Specified Business') "
                    End If
                    sprSchBP_Sheet1.Cells(1, 5).Text = Getsqlvalue(strsql, Nothing)
                    sprSchBP_Sheet1.Cells(66, 5).Text = dblBuss
                    sprSchBP_Sheet1.Cells(71, 5).Text = dblProf
                    blnIncludePLAC = False
                End If
            Else
                If blnIsMySql Then
                    strsql = "SELECT sum(NetProfitLoss) AS NetProfitLoss FROM BusinessProfessionDetails WHERE AssesseeNo = " + intAssesseeNo.ToString() + " AND AY = '" + strAY + "'"
                Else
                    strsql = "SELECT sum(convert(bigint,NetProfitLoss)) AS NetProfitLoss FROM BusinessProfessionDetails WHERE AssesseeNo = " + intAssesseeNo.ToString() + " AND AY = '" + strAY + "'"
                End If
                ' No speculation or specified results exist, so the total of all businesses is the
                ' P&L figure.
                sprSchBP_Sheet1.Cells(1, 5).Text = Val(Getsqlvalue(strsql, Nothing).ToString)
                blnIncludePLAC = False
            End If

            dblBP = Val(sprSchBP_Sheet1.Cells(1, 5).Value)
            Dim dblRetAmt As Double = 0
            ' The second pass looks only at ordinary businesses and works out presumptive income
            ' by comparing each one's own result with its deemed amount.
            For i = 0 To dtBuss.Rows.Count - 1
                If dtBuss.Rows(i)("BusOrProfNature") <> "Speculation Business" And dtBuss.Rows(i)("BusOrProfNature") <> "Specified Business" Then
                    Dim dbl44amt As Double = 0
                    ' The first four characters of the Business column choose the scheme; rows
                    ' matching none of the three cases leave blnBP44AD False and add nothing.
                    Select Case Strings.Left(dtBuss.Rows(i)("Business").ToString(), 4)
                        Case "44AD"
                            ' The deemed amount comes from a different table or column depending
                            ' on the business nature, always matched on this business's SrNo.
                            Select Case dtBuss.Rows(i)("BusOrProfNature").ToString().Trim()
                                Case "Civil Construction (Contractor)"
                                    strsql = "SELECT DeemedProfit FROM BookAccountDetails WHERE AssesseeNo = " + intAssesseeNo.ToString() + " AND AY = '" + strAY + "' AND BussSrNo = " + dtBuss.Rows(i)("SrNo").ToString()
                                Case "LIC Agent"
                                    strsql = "SELECT sum(Income) FROM BussLICAgent WHERE AssesseeNo = " + intAssesseeNo.ToString() + " And AY = '" + strAY + "' And BussSrNo = " + dtBuss.Rows(i)("SrNo").ToString()
                                Case "Agents of Govt. Bonds & Securities"
                                    strsql = "SELECT GovtAgentIncome FROM BookAccountDetails WHERE AssesseeNo = " + intAssesseeNo.ToString() + " AND AY = '" + strAY + "' AND BussSrNo = " + dtBuss.Rows(i)("SrNo").ToString()
                                Case Else
                                    strsql = "SELECT DeemedProfit FROM BookAccountDetails WHERE AssesseeNo = " + intAssesseeNo.ToString() + " AND AY = '" + strAY + "' AND BussSrNo = " + dtBuss.Rows(i)("SrNo").ToString()
                            End Select
                            ' dbl44amt falls back to 0 when no deemed value is stored.
                            dbl44amt = IIf(IsDBNull(Getsqlvalue(strsql, Nothing)), 0, Val(Getsqlvalue(strsql, Nothing)))
                            blnBP44AD = True
                        ' 44AF rows get no deemed amount (dbl44amt stays 0) and no row 53/54 case
                        ' below, so they only add their adjusted profit to dblRetAmt.
                        Case "44AF"
                            blnBP44AD = True
                        Case "44AE"
                            If blnIsMySql Then
                                strsql = "SELECT sum(Income44AE) AS Income44AE FROM BussGoodsCarriage WHERE AssesseeNo = " + intAssesseeNo.ToString() + " AND AY = '" + strAY + "' AND BussSrNo = " + dtBuss.Rows(i)("SrNo").ToString()
                            Else
                                strsql = "SELECT sum(convert(bigint,Income44AE)) AS Income44AE FROM BussGoodsCarriage WHERE AssesseeNo = " + intAssesseeNo.ToString() + " AND AY = '" + strAY + "' AND BussSrNo = " + dtBuss.Rows(i)("SrNo").ToString()
                            End If
                            dbl44amt = Val(IIf(IsDBNull(Getsqlvalue(strsql, Nothing)), 0, Val(Getsqlvalue(strsql, Nothing))))
                            blnBP44AD = True
                    End Select
                    ' blnBP44AD is cleared at the end of every iteration, so this block runs only
                    ' for the row that set it.
                    If blnBP44AD = True Then
                        Dim dbladd44ad As Double = 0
                        Dim dbl44ad As Double = 0
                        ' dbl44ad is this business's own net profit; a null value counts as 0.
                        dbl44ad = IIf(IsDBNull(dtBuss.Rows(i)("NetProfitLoss")), 0, dtBuss.Rows(i)("NetProfitLoss"))
                        ' Adjusts the profit by this business's add/less entries: dbladd44ad ends
                        ' as the sum of Add amounts minus the sum of Less amounts, each treated as
                        ' 0 when null.
                        strsql = "SELECT sum(AddLessAmt) AS AddLessAmt FROM BussAddLess WHERE AssesseeNo = " + intAssesseeNo.ToString() + " AND AY = '" + strAY + "' AND  AddLessType='Add' AND BussSrNo = " + dtBuss.Rows(i)("SrNo").ToString()
                        dbladd44ad = Val(IIf(IsDBNull(Getsqlvalue(strsql, Nothing)), 0, Getsqlvalue(strsql, Nothing)))
                        strsql = "SELECT sum(AddLessAmt) AS AddLessAmt FROM BussAddLess WHERE AssesseeNo = " + intAssesseeNo.ToString() + " AND AY = '" + strAY + "' AND  AddLessType='Less' AND BussSrNo = " + dtBuss.Rows(i)("SrNo").ToString()
                        dbladd44ad -= Val(IIf(IsDBNull(Getsqlvalue(strsql, Nothing)), 0, Getsqlvalue(strsql, Nothing)))
                        ' Both branches add the adjusted profit to dblRetAmt, but the 44AD/44AE
                        ' cell gets the larger of the adjusted profit and the deemed amount. For
                        ' example, profit 80000 plus 5000 added and 2000 taken off gives 83000;
                        ' against a deemed 90000, row 53 gains 90000 while dblRetAmt gains 83000.
                        If (dbl44ad + dbladd44ad) >= dbl44amt Then
                            dblRetAmt = dblRetAmt + dbl44ad + dbladd44ad
                            Select Case Strings.Left(dtBuss.Rows(i)("Business"), 4)
                                Case "44AD"
                                    sprSchBP_Sheet1.Cells(53, 5).Text = Val(sprSchBP_Sheet1.Cells(53, 5).Value) + (dbl44ad + dbladd44ad)
                                Case "44AE"
                                    sprSchBP_Sheet1.Cells(54, 5).Text = Val(sprSchBP_Sheet1.Cells(54, 5).Value) + (dbl44ad + dbladd44ad)
                            End Select

                        Else
                            Select Case Strings.Left(dtBuss.Rows(i)("Business"), 4)
                                Case "44AD"
                                    sprSchBP_Sheet1.Cells(53, 5).Text = Val(sprSchBP_Sheet1.Cells(53, 5).Value) + dbl44amt
                                Case "44AE"
                                    sprSchBP_Sheet1.Cells(54, 5).Text = Val(sprSchBP_Sheet1.Cells(54, 5).Value) + dbl44amt
                            End Select
                            dblRetAmt += (dbl44ad + dbladd44ad)
                        End If
                    End If
                    blnBP44AD = False
                End If
            Next
            ' Negative presumptive totals are shown as 0 in rows 53, 54 and 8.
            sprSchBP_Sheet1.Cells(53, 5).Text = IIf(Val(sprSchBP_Sheet1.Cells(53, 5).Value) < 0, 0, Val(sprSchBP_Sheet1.Cells(53, 5).Value))
            sprSchBP_Sheet1.Cells(54, 5).Text = IIf(Val(sprSchBP_Sheet1.Cells(54, 5).Value) < 0, 0, Val(sprSchBP_Sheet1.Cells(54, 5).Value))
            sprSchBP_Sheet1.Cells(8, 5).Text = IIf(dblRetAmt < 0, 0, dblRetAmt)
            Dim dtadll As New DataTable
            ' Every add/less entry of the assessee is walked by its description; a description
            ' that occurs more than once writes the same cell again, while unmatched descriptions
            ' build up the Add and Less totals.
            strsql = "SELECT * FROM BussAddLess WHERE AssesseeNo = " + intAssesseeNo.ToString() + " AND AY = '" + strAY + "'"
            dtadll = GetTable(strsql)
            If dtadll.Rows.Count > 0 Then
                For k As Integer = 0 To dtadll.Rows.Count - 1
                    Select Case dtadll.Rows(k)("AddLessDesc").ToString().Trim()
                        Case "Depreciation debited to P & L A/c"
                            ' FillFromComputation.AddLessAmount is passed the same description the
                            ' case matched, and its result becomes the cell text.
                            sprSchBP_Sheet1.Cells(22, 5).Text = FillFromComputation.AddLessAmount("Depreciation debited to P & L A/c")
                        Case "Depreciation allowable as per Income Tax act"
                            sprSchBP_Sheet1.Cells(24, 5).Text = FillFromComputation.AddLessAmount("Depreciation allowable as per Income Tax act")
                        Case "Income credited to P&L A/c consider under other heads of income"
                            ' Income from other heads is split into rows 4 to 7 by the Description
                            ' filter: Salaries, House Property, Capital Gain and Other Sources.
                            strsql = "SELECT sum(Amount) AS Amount FROM BussAdjDetails WHERE AssesseeNo = " + intAssesseeNo.ToString() + " AND AY = '" + strAY + "' AND SectionName = 'OtherHeadsIncome' AND Description = "
                            strsql += "'Salaries'"
                            sprSchBP_Sheet1.Cells(4, 5).Text = Getsqlvalue(strsql, Nothing).ToString()
                            strsql = "SELECT sum(Amount) AS Amount FROM BussAdjDetails WHERE AssesseeNo = " + intAssesseeNo.ToString() + " AND AY = '" + strAY + "' AND SectionName = 'OtherHeadsIncome' AND Description = "
                            strsql += "'House Property'"
                            sprSchBP_Sheet1.Cells(5, 5).Text = Getsqlvalue(strsql, Nothing).ToString()
                            strsql = "SELECT sum(Amount) AS Amount FROM BussAdjDetails WHERE AssesseeNo = " + intAssesseeNo.ToString() + " AND AY = '" + strAY + "' AND SectionName = 'OtherHeadsIncome' AND Description = "
                            strsql += "'Capital Gain'"
                            sprSchBP_Sheet1.Cells(6, 5).Text = Getsqlvalue(strsql, Nothing).ToString()
                            strsql = "SELECT sum(Amount) AS Amount FROM BussAdjDetails WHERE AssesseeNo = " + intAssesseeNo.ToString() + " AND AY = '" + strAY + "' AND SectionName = 'OtherHeadsIncome' AND Description = "
                            strsql += "'Other Sources'"
                            sprSchBP_Sheet1.Cells(7, 5).Text = Getsqlvalue(strsql, Nothing).ToString()
                        Case "Expenses debited to P&L A/c considered under other heads of income"
                            strsql = "SELECT sum(Amount) AS Amount FROM BussAdjDetails WHERE AssesseeNo = " + intAssesseeNo.ToString() + " AND AY = '" + strAY + "' AND SectionName = 'Expence Other Heads Income' AND Description = "
                            strsql += "'Salaries'"
                            ' Expenses under other heads go to rows 15 to 18 and leave the cell
                            ' blank when the sum is null.
                            sprSchBP_Sheet1.Cells(15, 5).Text = IIf(IsDBNull(Getsqlvalue(strsql, Nothing)), "", Getsqlvalue(strsql, Nothing))
                            strsql = "SELECT sum(Amount) AS Amount FROM BussAdjDetails WHERE AssesseeNo = " + intAssesseeNo.ToString() + " AND AY = '" + strAY + "' AND SectionName = 'Expence Other Heads Income' AND Description = "
                            strsql += "'House Property'"
                            sprSchBP_Sheet1.Cells(16, 5).Text = IIf(IsDBNull(Getsqlvalue(strsql, Nothing)), "", Getsqlvalue(strsql, Nothing))
                            strsql = "SELECT sum(Amount) AS Amount FROM BussAdjDetails WHERE AssesseeNo = " + intAssesseeNo.ToString() + " AND AY = '" + strAY + "' AND SectionName = 'Expence Other Heads Income' AND Description = "
                            strsql += "'Capital Gain'"
                            sprSchBP_Sheet1.Cells(17, 5).Text = IIf(IsDBNull(Getsqlvalue(strsql, Nothing)), "", Getsqlvalue(strsql, Nothing))
                            strsql = "SELECT sum(Amount) AS Amount FROM BussAdjDetails WHERE AssesseeNo = " + intAssesseeNo.ToString() + " AND AY = '" + strAY + "' AND SectionName = 'Expence Other Heads Income' AND Description = "
                            strsql += "'Other Sources'"
                            sprSchBP_Sheet1.Cells(18, 5).Text = IIf(IsDBNull(Getsqlvalue(strsql, Nothing)), "", Getsqlvalue(strsql, Nothing))
                        Case "Exempt Income included  in P & L A/c"
                            ' Exempt income from firms and AOP/BOI goes to rows 10 and 11; every
                            ' other exempt item is listed line by line in the sprBP1 grid instead.
                            strsql = "SELECT sum(Amount) AS Amount FROM BussAdjDetails WHERE AssesseeNo = " + intAssesseeNo.ToString() + " AND AY = '" + strAY + "' AND SectionName = 'PL Exempt' AND Description = "
                            strsql += "'Shares of income from firm(s)'"
                            sprSchBP_Sheet1.Cells(10, 5).Text = Getsqlvalue(strsql, Nothing)
                            strsql = "SELECT sum(Amount) AS Amount FROM BussAdjDetails WHERE AssesseeNo = " + intAssesseeNo.ToString() + " AND AY = '" + strAY + "' AND SectionName = 'PL Exempt' AND Description = "
                            strsql += "'Shares of income from AOP/BOI'"
                            sprSchBP_Sheet1.Cells(11, 5).Text = Getsqlvalue(strsql, Nothing)
                            strsql = "SELECT Amount,Description FROM BussAdjDetails WHERE AssesseeNo = " + intAssesseeNo.ToString() + " AND AY = '" + strAY + "' AND SectionName = 'PL Exempt' AND Description Not in('Shares of income from firm(s)','Shares of income from AOP/BOI')"
                            Dim dtexempt As New DataTable
                            dtexempt.Clear()
                            dtexempt = GetTable(strsql)
                            If dtexempt.Rows.Count > 0 Then
                                For m As Integer = 0 To dtexempt.Rows.Count - 1
                                    ' Same growth rule as the activity grid: one blank row is kept
                                    ' below the last filled one.
                                    If m >= sprBP1_Sheet1.RowCount - 1 Then sprBP1_Sheet1.RowCount += 1
                                    sprBP1_Sheet1.Cells(m, 0).Text = IIf(IsDBNull(dtexempt.Rows(m)("Description")), "", dtexempt.Rows(m)("Description"))
                                    sprBP1_Sheet1.Cells(m, 1).Text = Val(IIf(IsDBNull(dtexempt.Rows(m)("Amount")), "", dtexempt.Rows(m)("Amount")))
                                Next
                                ' Runs the sprBP1 button handler directly with a new sender and
                                ' empty event args, once the exempt items are in the grid.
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
                            sprSchBP_Sheet1.Cells(42, 5).Text = FillFromComputation.AddLessAmount("Deduction u/s 35 in excess of amount debited to P & L A/c")
                        Case "Amt disallowable u/s 40 in any preceding PY but allowable during PY"
                            sprSchBP_Sheet1.Cells(43, 5).Text = FillFromComputation.AddLessAmount("Amt disallowable u/s 40 in any preceding PY but allowable during PY")
                            ' This amount is also copied into row 55 of the sprOI grid.
                            sprOI_Sheet1.Cells(55, 4).Value = Val(sprSchBP_Sheet1.Cells(43, 5).Value)
                        Case "Amt disallowable u/s 43B in any preceding PY but allowable during PY"
                            sprSchBP_Sheet1.Cells(44, 5).Text = FillFromComputation.AddLessAmount("Amt disallowable u/s 43B in any preceding PY but allowable during PY")
                        Case "Deduction u/s 35AC"
                            strsql = "SELECT sum(Amount) AS Amount FROM BussAdjDetails WHERE AssesseeNo = " + intAssesseeNo.ToString() + " AND AY = '" + strAY + "' AND SectionName = '35AC' AND Description = "
                            strsql += "'Amount, if any, debited to profit and loss account'"
                            sprSchBP_Sheet1.Cells(46, 5).Text = Getsqlvalue(strsql, Nothing)
                            strsql = "SELECT sum(Amount) AS Amount FROM BussAdjDetails WHERE AssesseeNo = " + intAssesseeNo.ToString() + " AND AY = '" + strAY + "' AND SectionName = '35AC' AND Description = "
                            strsql += "'Amount allowable as deduction'"
                            sprSchBP_Sheet1.Cells(47, 5).Text = Getsqlvalue(strsql, Nothing)
                        ' Descriptions without their own cell are totalled by type: Add amounts go
                        ' into row 37 and Less amounts into row 49; other types are ignored.
                        Case Else
                            If dtadll.Rows(k)("AddLessType").ToString() = "Add" Then
                                dblsalaryII = dblsalaryII + Val(dtadll.Rows(k)("AddLessAmt").ToString)
                            ElseIf dtadll.Rows(k)("AddLessType").ToString() = "Less" Then
                                dblSalIntExc = dblSalIntExc + Val(dtadll.Rows(k)("AddLessAmt").ToString)
                            End If
                    End Select
                Next
                ' These two totals are written only when the assessee has add/less entries at all.
                sprSchBP_Sheet1.Cells(37, 5).Text = dblsalaryII
                sprSchBP_Sheet1.Cells(49, 5).Text = dblSalIntExc
            End If
            ''''. Fill Speculation & Specified business if exists
            If dblBuss <> 0 Or dblProf <> 0 Then
                ' For each speculation or specified business, its add/less amounts are summed by
                ' fixed description and added to the cells, so several businesses of one kind add
                ' up in the same cells: rows 67/68 for speculation, and 72/73/75 for specified.
                For i = 0 To dtBuss.Rows.Count - 1
                    If dtBuss.Rows(i)("BusOrProfNature") = "Speculation Business" Then
                        strsql = "SELECT sum(AddLessAmt) AS AddLessAmt FROM BussAddLess WHERE AssesseeNo = " + intAssesseeNo.ToString() + " AND AY = '" + strAY + "' AND AddLessDesc = 'Any other item or items of addition u/s 28 to 44DA' AND BussSrNo = " + dtBuss.Rows(i)("SrNo").ToString()
                        ' Val of the current cell plus this business's sum; a blank cell or a null
                        ' sum both count as 0.
                        sprSchBP_Sheet1.Cells(67, 5).Text = Val(sprSchBP_Sheet1.Cells(67, 5).Value) + Val(IIf(IsDBNull(Getsqlvalue(strsql, Nothing)), 0, Getsqlvalue(strsql, Nothing)))
                        strsql = "SELECT sum(AddLessAmt) AS AddLessAmt FROM BussAddLess WHERE AssesseeNo = " + intAssesseeNo.ToString() + " AND AY = '" + strAY + "' AND AddLessDesc = 'Deduction in accordance with section 28 to 44DA' AND BussSrNo = " + dtBuss.Rows(i)("SrNo").ToString()
                        sprSchBP_Sheet1.Cells(68, 5).Text = Val(sprSchBP_Sheet1.Cells(68, 5).Value) + Val(IIf(IsDBNull(Getsqlvalue(strsql, Nothing)), 0, Getsqlvalue(strsql, Nothing)))
                    ElseIf dtBuss.Rows(i)("BusOrProfNature") = "Specified Business" Then
                        strsql = "SELECT sum(AddLessAmt) AS AddLessAmt FROM BussAddLess WHERE AssesseeNo = " + intAssesseeNo.ToString() + " AND AY = '" + strAY + "' AND AddLessDesc = 'Any other item or items of addition u/s 28 to 44DA' AND BussSrNo = " + dtBuss.Rows(i)("SrNo").ToString()
                        sprSchBP_Sheet1.Cells(72, 5).Text = Val(sprSchBP_Sheet1.Cells(72, 5).Value) + Val(IIf(IsDBNull(Getsqlvalue(strsql, Nothing)), 0, Getsqlvalue(strsql, Nothing)))
                        strsql = "SELECT sum(AddLessAmt) AS AddLessAmt FROM BussAddLess WHERE AssesseeNo = " + intAssesseeNo.ToString() + " AND AY = '" + strAY + "' AND AddLessDesc = 'Deduction in accordance with section 28 to 44DA' AND BussSrNo = " + dtBuss.Rows(i)("SrNo").ToString()
                        sprSchBP_Sheet1.Cells(73, 5).Text = Val(sprSchBP_Sheet1.Cells(73, 5).Value) + Val(IIf(IsDBNull(Getsqlvalue(strsql, Nothing)), 0, Getsqlvalue(strsql, Nothing)))
                        strsql = "SELECT sum(AddLessAmt) AS AddLessAmt FROM BussAddLess WHERE AssesseeNo = " + intAssesseeNo.ToString() + " AND AY = '" + strAY + "' AND AddLessDesc = 'Deduction in accordance with section 35AD' AND BussSrNo = " + dtBuss.Rows(i)("SrNo").ToString()
                        sprSchBP_Sheet1.Cells(75, 5).Text = Val(sprSchBP_Sheet1.Cells(75, 5).Value) + Val(IIf(IsDBNull(Getsqlvalue(strsql, Nothing)), 0, Getsqlvalue(strsql, Nothing)))
                    End If
                Next
            End If
            ' Calls the sprSchBP change handler with no sender or args once every cell above is
            ' filled, so it runs on the final values.
            sprSchBP_Change(Nothing, Nothing)
        End If
        '.Fill Amt disallowable u/s 37 
        strsql = "SELECT * FROM BussAdjDetails WHERE AssesseeNo = " + intAssesseeNo.ToString() + " AND AY = '" + strAY + "' " + " AND SectionName = '37'"
        ' dt1 is a member shared by the four disallowance sections below, each reloading it.
        dt1 = New DataTable
        dt1 = GetTable(strsql)
        If dt1.Rows.Count > 0 Then
            ' Section 37 amounts are placed in query order from row 35 down, one row per entry, so
            ' three entries fill rows 35, 36 and 37; their descriptions are not checked.
            i = 35
            For intM = 0 To dt1.Rows.Count - 1
                ' Val turns an empty amount into 0.
                sprOI_Sheet1.Cells(i, 4).Value = IIf(IsDBNull(dt1.Rows(intM)("Amount").ToString()), 0, Val(dt1.Rows(intM)("Amount").ToString()))
                i += 1
            Next
        End If
        '.Fill Amt disallowable u/s 36 
        strsql = "SELECT * FROM BussAdjDetails WHERE AssesseeNo = " + intAssesseeNo.ToString() + " AND AY = '" + strAY + "' " + " AND SectionName = '36'"
        dt1 = New DataTable
        dt1 = GetTable(strsql)
        ' Section 36 rows are placed by exact description instead, each in its own fixed row from
        ' 16 to 32; a description that matches nothing is skipped, and a repeated one overwrites
        ' the earlier value.
        i = 16
        If dt1.Rows.Count > 0 Then
            For intM = 0 To dt1.Rows.Count - 1
                Select Case dt1.Rows(intM)("Description").ToString()
                    Case "Premium paid for insurance against risk of damage or destruction of stocks or store"
                        sprOI_Sheet1.Cells(16, 4).Value = IIf(IsDBNull(dt1.Rows(intM)("Amount").ToString()), 0, Val(dt1.Rows(intM)("Amount").ToString()))
                    Case "Premium paid for insurance on the health of employees"
                        sprOI_Sheet1.Cells(17, 4).Value = IIf(IsDBNull(dt1.Rows(intM)("Amount").ToString()), 0, Val(dt1.Rows(intM)("Amount").ToString()))
                    Case "Any sum paid to an employee as bonus or commission where such sum otherwise payable as profits or dividend"
                        sprOI_Sheet1.Cells(18, 4).Value = IIf(IsDBNull(dt1.Rows(intM)("Amount").ToString()), 0, Val(dt1.Rows(intM)("Amount").ToString()))
                    Case "Any amount of interest paid in respect of borrowed capital"
                        sprOI_Sheet1.Cells(19, 4).Value = IIf(IsDBNull(dt1.Rows(intM)("Amount").ToString()), 0, Val(dt1.Rows(intM)("Amount").ToString()))
                    Case "Amount of discount on zero coupon bond"
                        sprOI_Sheet1.Cells(20, 4).Value = IIf(IsDBNull(dt1.Rows(intM)("Amount").ToString()), 0, Val(dt1.Rows(intM)("Amount").ToString()))
                    Case "Amount of contributions to a reconginsed providend fund"
                        sprOI_Sheet1.Cells(21, 4).Value = IIf(IsDBNull(dt1.Rows(intM)("Amount").ToString()), 0, Val(dt1.Rows(intM)("Amount").ToString()))
                    Case "Amount of contributions to an approved superannuation fund"
                        sprOI_Sheet1.Cells(22, 4).Value = IIf(IsDBNull(dt1.Rows(intM)("Amount").ToString()), 0, Val(dt1.Rows(intM)("Amount").ToString()))
                    Case "Amount of contribution to a pension scheme referred to in section 80CCD"
                        sprOI_Sheet1.Cells(23, 4).Value = IIf(IsDBNull(dt1.Rows(intM)("Amount").ToString()), 0, Val(dt1.Rows(intM)("Amount").ToString()))
                    Case "Amount of contributions to an approved graduity"
                        sprOI_Sheet1.Cells(24, 4).Value = IIf(IsDBNull(dt1.Rows(intM)("Amount").ToString()), 0, Val(dt1.Rows(intM)("Amount").ToString()))
                    Case "Amount of contributions to any other fund"
                        sprOI_Sheet1.Cells(25, 4).Value = IIf(IsDBNull(dt1.Rows(intM)("Amount").ToString()), 0, Val(dt1.Rows(intM)("Amount").ToString()))
                    Case "Any sum received from employee as a contribution to any PF or superannuation fund or any fund setup under ESI act"
                        sprOI_Sheet1.Cells(26, 4).Value = IIf(IsDBNull(dt1.Rows(intM)("Amount").ToString()), 0, Val(dt1.Rows(intM)("Amount").ToString()))
                    Case "Amount of bad & doubtful debts"
                        sprOI_Sheet1.Cells(27, 4).Value = IIf(IsDBNull(dt1.Rows(intM)("Amount").ToString()), 0, Val(dt1.Rows(intM)("Amount").ToString()))
                    Case "Provision for bad & doubtful debts"
                        sprOI_Sheet1.Cells(28, 4).Value = IIf(IsDBNull(dt1.Rows(intM)("Amount").ToString()), 0, Val(dt1.Rows(intM)("Amount").ToString()))
                    Case "Amount transfer to any special reserve"
                        sprOI_Sheet1.Cells(29, 4).Value = IIf(IsDBNull(dt1.Rows(intM)("Amount").ToString()), 0, Val(dt1.Rows(intM)("Amount").ToString()))
                    Case "Expenditure for the purpose of promoting family planning amongst employees"
                        sprOI_Sheet1.Cells(30, 4).Value = IIf(IsDBNull(dt1.Rows(intM)("Amount").ToString()), 0, Val(dt1.Rows(intM)("Amount").ToString()))
                    Case "Amount of securities transaction paid in respect of transaction in securities if such income is not included in business income"
                        sprOI_Sheet1.Cells(31, 4).Value = IIf(IsDBNull(dt1.Rows(intM)("Amount").ToString()), 0, Val(dt1.Rows(intM)("Amount").ToString()))
                    Case "Any other disallowance"
                        sprOI_Sheet1.Cells(32, 4).Value = Val(dt1.Rows(intM)("Amount").ToString())
                End Select
            Next
        End If
        '.Fill Amt disallowable u/s 40 
        strsql = "SELECT * FROM BussAdjDetails WHERE AssesseeNo = " + intAssesseeNo.ToString() + " AND AY = '" + strAY + "' " + " AND SectionName = '40'"
        dt1 = New DataTable
        dt1 = GetTable(strsql)
        ' Section 40 amounts go in query order from row 46 down, one row per entry.
        i = 46
        If dt1.Rows.Count > 0 Then
            For intM = 0 To dt1.Rows.Count - 1
                sprOI_Sheet1.Cells(i, 4).Value = IIf(IsDBNull(dt1.Rows(intM)("Amount").ToString()), 0, Val(dt1.Rows(intM)("Amount").ToString()))
                i += 1
            Next
        End If
        '.Fill Amt disallowable u/s 40A 
        strsql = "SELECT * FROM BussAdjDetails WHERE AssesseeNo = " + intAssesseeNo.ToString() + " AND AY = '" + strAY + "' " + " AND SectionName = '40A'"
        dt1 = New DataTable
        dt1 = GetTable(strsql)
        ' Section 40A amounts go in query order from row 57 down, one row per entry.
        i = 57
        If dt1.Rows.Count > 0 Then
            For intM = 0 To dt1.Rows.Count - 1
                sprOI_Sheet1.Cells(i, 4).Value = IIf(IsDBNull(dt1.Rows(intM)("Amount").ToString()), 0, Val(dt1.Rows(intM)("Amount").ToString()))
                i += 1
            Next
        End If
        '.Fill Amt disallowable u/s 43B 
        strsql = "SELECT * FROM BussAdjDetails WHERE AssesseeNo = " + intAssesseeNo.ToString() + " AND AY = '" + strAY + "' " + " AND SectionName = '43B disallowable'"
        dt1 = New DataTable
        dt1 = GetTable(strsql)
        ' Section 43B amounts are matched by description to rows 72 to 77 and added to the cell,
        ' so repeated descriptions add up rather than overwrite.
        i = 72
        If dt1.Rows.Count > 0 Then
            For intM = 0 To dt1.Rows.Count - 1
                Select Case dt1.Rows(intM)("Description").ToString()
                    Case "Any sum in the nature of tax, duty, cess or fee under any law"
                        sprOI_Sheet1.Cells(72, 4).Value = Val(sprOI_Sheet1.Cells(72, 4).Value) + Val(dt1.Rows(intM)("Amount").ToString())
                    Case "Any sum payable by way of contribution to any provident fund or superannuation fund or graduity fund or any other fund for the welfare of employees"
                        sprOI_Sheet1.Cells(73, 4).Value = Val(sprOI_Sheet1.Cells(73, 4).Value) + Val(dt1.Rows(intM)("Amount").ToString())
                    Case "Any sum payable to an employee as bonus or commission for services rendered"
                        sprOI_Sheet1.Cells(74, 4).Value = Val(sprOI_Sheet1.Cells(74, 4).Value) + Val(dt1.Rows(intM)("Amount").ToString())
                    Case "Any sum payable as interest on any loan or borrowing from any public financial institution or a state financial corporation or a stste Industrial investment corporation"
                        sprOI_Sheet1.Cells(75, 4).Value = Val(sprOI_Sheet1.Cells(75, 4).Value) + Val(dt1.Rows(intM)("Amount").ToString())
                    Case "Any sum payable as interest on any loan or borrowing from any scheduled bank"
                        sprOI_Sheet1.Cells(76, 4).Value = Val(sprOI_Sheet1.Cells(76, 4).Value) + Val(dt1.Rows(intM)("Amount").ToString())
                    Case "Any sum payable towards leave encashment"
                        sprOI_Sheet1.Cells(77, 4).Value = Val(sprOI_Sheet1.Cells(77, 4).Value) + Val(dt1.Rows(intM)("Amount").ToString())
                End Select
            Next
        End If
        '.Fill 10A Deduction
        Dim cntRow10A As Integer = 0
        ' The two counters hold the next free row of the 10A and 10AA grids; both are fed from one
        ' pass over all adjustment rows, which are split by SectionName.
        Dim cntRow10AA As Integer = 0
        Dim dtMain As New DataTable
        strsql = "SELECT * FROM BussAdjDetails WHERE AssesseeNo = " + intAssesseeNo.ToString() + " AND AY = '" + strAY + "'"
        dtMain = GetTable(strsql)
        If dtMain.Rows.Count > 0 Then
            For k As Integer = 0 To dtMain.Rows.Count - 1
                Select Case dtMain.Rows(k)("SectionName").ToString()
                    Case "10A"
                        ' These grids grow only when the counter reaches RowCount, so unlike the
                        ' other grids no blank row is kept: with RowCount 2, the third entry makes
                        ' it 3.
                        If cntRow10A >= sprSch10A_Sheet1.RowCount Then sprSch10A_Sheet1.RowCount += 1
                        sprSch10A_Sheet1.Cells(cntRow10A, 0).Text = IIf(IsDBNull(dtMain.Rows(k)("Description")), "", dtMain.Rows(k)("Description"))
                        ' A null amount gives an empty string, and Val of that makes it 0.
                        sprSch10A_Sheet1.Cells(cntRow10A, 1).Text = Val(IIf(IsDBNull(dtMain.Rows(k)("Amount")), "", dtMain.Rows(k)("Amount")))
                        cntRow10A += 1
                    Case "10AA"
                        If cntRow10AA >= sprSch10AA_Sheet1.RowCount Then sprSch10AA_Sheet1.RowCount += 1
                        sprSch10AA_Sheet1.Cells(cntRow10AA, 0).Text = IIf(IsDBNull(dtMain.Rows(k)("Description")), "", dtMain.Rows(k)("Description"))
                        sprSch10AA_Sheet1.Cells(cntRow10AA, 1).Text = Val(IIf(IsDBNull(dtMain.Rows(k)("Amount")), "", dtMain.Rows(k)("Amount")))
                        cntRow10AA += 1
                End Select
            Next
        End If
        ' Both change handlers are called even when no 10A or 10AA rows were found, each given a
        ' ChangeEventArgs for cell 0,0 on a new SpreadView of its grid.
        sprSch10A_Change(New Object, New ChangeEventArgs(New SpreadView(sprSch10A), 0, 0))
        sprSch10AA_Change(New Object, New ChangeEventArgs(New SpreadView(sprSch10AA), 0, 0))
    End Sub

End Class
