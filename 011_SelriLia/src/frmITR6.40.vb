' Loads the saved business and profession figures for the current assessee and assessment year
' (intAssesseeNo, strAY) into several grids on this form: the Schedule BP sheet, the business
' activity list, the Other Info sheet and the Schedule 10A/10AA grids. FillScheduleBP reads
' BusinessProfessionDetails, BussIncomeFromFirm, BussGoodsCarriage, BussAddLess and BussAdjDetails
' through Connect.GetTable and Connect.Getsqlvalue. It picks SQL Server or MySQL syntax by
' blnIsMySql and writes each result into a fixed row index, mostly in column 5 (column 4 on the
' Other Info sheet). It relies on strsql, dt1 and blnBPSetOff, which are declared outside this
' method and are overwritten here. The Schedule BP part runs only when business rows exist and
' ends by calling sprSchBP_Change. The Other Info and 10A/10AA parts run in every case, and the
' 10A/10AA grids are refreshed last through their Change handlers.
Imports System.Data.OleDb
Imports SelriLia.TPITRMod1
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Drawing.Printing
Imports System.Windows.Forms
Imports System.Data
Imports System.Runtime.InteropServices
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports Word = Microsoft.Office.Interop.Word


Partial Public Class frmITR6
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Nothing is cleared before filling. Most cells are assigned outright, but the speculation and
    ''' specified cells (rows 65, 66, 70, 71 and 73) are added onto their current value, so they
    ''' must start blank or zero. The method may stop to ask the user a Yes/No question, so it has
    ''' to run on the UI thread.
    ''' </summary>
    Private Sub FillScheduleBP()
        Dim dt As New DataTable
        Dim blnVal As Boolean = False
        Dim lngNetProfitLoss As Long = 0
        Dim lngProfitLoss As Long = 0
        Dim intK As Integer = 0
        Dim dblTotalSalInterest As Double
        Dim dblNetProfitLossSpect As Double
        Dim dblNetProfitLossSpecified As Double
        Dim strarrCondition() As String
        Dim blnisNetProfitAvailable As Boolean
        Dim dblNetProfitLossAmt As Double
        Dim blnIs44ADcase As Boolean
        Dim dblNetProfit As Double
        Dim dr() As DataRow

        ' These rows feed the activity grid, the 44AE pass and the speculation/specified pass
        ' below. When the assessee has no rows for the year, the whole Schedule BP part is
        ' skipped, but the Other Info and 10A/10AA sections still run.
        strsql = "SELECT * FROM BusinessProfessionDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' "
        dt.Clear()
        dt = Connect.GetTable(strsql)

        If dt.Rows.Count > 0 Then
            For intK = 0 To dt.Rows.Count - 1
                ' The grid grows whenever the index reaches its last row, so one empty row always
                ' stays below the filled ones. For example, with 5 rows, writing index 4 raises
                ' RowCount to 6.
                If intK >= sprBusinessActivity_Sheet1.RowCount - 1 Then sprBusinessActivity_Sheet1.RowCount += 1
                sprBusinessActivity_Sheet1.Cells(intK, 0).Text = IIf(IsDBNull(dt.Rows(intK)("BusinessCode")), "", dt.Rows(intK)("BusinessCode")).ToString

                ' Only one "0" is prefixed, whatever the length. "123" becomes "0123" and "12"
                ' becomes "012", a missing code becomes "0", and a code of four or more characters
                ' is left as is.
                If Len(sprBusinessActivity_Sheet1.Cells(intK, 0).Text) <= 3 Then sprBusinessActivity_Sheet1.Cells(intK, 0).Text = "0" & sprBusinessActivity_Sheet1.Cells(intK, 0).Text
                sprBusinessActivity_Sheet1.Cells(intK, 1).Text = IIf(IsDBNull(dt.Rows(intK)("BusinessNature")), "", dt.Rows(intK)("BusinessNature")).ToString
                If IIf(IsDBNull(dt.Rows(intK)("BusinessNature")), "", dt.Rows(intK)("BusinessNature")).ToString = "44AD Details" Then blnVal = True

                ' The flag is overwritten on every pass, so only the last business row's
                ' SetOffFlag survives. A missing flag gives False, and any non-zero numeric text
                ' such as "1" gives True.
                blnBPSetOff = IIf(IsDBNull(dt.Rows(intK)("SetOffFlag")), False, Val(dt.Rows(intK)("SetOffFlag").ToString))
            Next

            'Fill Salary & Interest
            dblTotalSalInterest = 0

            ' The SQL Server form casts each value to bigint inside SUM, while the MySQL form sums
            ' the column as stored. The same split repeats for every SUM below that has two
            ' versions.
            If blnIsMySql = False Then
                strsql = "SELECT sum(convert(bigint,TotalSalaryInterest)) AS TotalSalaryInterest FROM BussIncomeFromFirm WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "'"
            Else
                strsql = "SELECT sum(TotalSalaryInterest) AS TotalSalaryInterest FROM BussIncomeFromFirm WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "'"
            End If

            ' A NULL sum, which happens when the assessee has no firm rows, becomes 0. The next
            ' line then shows that 0 as a blank cell rather than "0".
            dblTotalSalInterest = Val(IIf(IsDBNull(Connect.Getsqlvalue(strsql, Nothing)), 0, Connect.Getsqlvalue(strsql, Nothing)))
            sprSchBP_Sheet1.Cells(36, 5).Text = IIf(dblTotalSalInterest = 0, "", dblTotalSalInterest)

            'Fill Net Profit Loss of all
            dblNetProfitLossAmt = 0
            If blnIsMySql = False Then
                strsql = "SELECT sum(convert(bigint,NetProfitLoss)) AS NetProfitLoss FROM BusinessProfessionDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND BusOrProfNature='Speculation Business'"
            Else
                strsql = "SELECT sum(NetProfitLoss) AS NetProfitLoss FROM BusinessProfessionDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND BusOrProfNature='Speculation Business'"
            End If
            ' The speculation total here and the specified total next are used twice. They decide
            ' whether the user is asked how net profit is reported, and they gate the per-business
            ' pass near the end.
            dblNetProfitLossSpect = Val(Connect.Getsqlvalue(strsql, Nothing))


            If blnIsMySql = False Then
                strsql = "SELECT sum(convert(bigint,NetProfitLoss)) AS NetProfitLoss FROM BusinessProfessionDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND BusOrProfNature='Specified Business'"
            Else
                strsql = "SELECT sum(NetProfitLoss) AS NetProfitLoss FROM BusinessProfessionDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND BusOrProfNature='Specified Business'"
            End If

            dblNetProfitLossSpecified = Val(Connect.Getsqlvalue(strsql, Nothing))

            ' If either total is non-zero, the user chooses whether row 1 is the grand total or
            ' the total without these two kinds. For example, with normal 500000, speculative
            ' 20000 and specified 0, Yes gives 520000 in row 1 and No gives 500000. In both cases
            ' row 64 gets 20000 and row 69 gets 0.
            If dblNetProfitLossSpect <> 0 Or dblNetProfitLossSpecified <> 0 Then
                If MsgBox("Whether Net Profit Loss from Speculative/Specified Business included in Profit & Loss Account", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    If blnIsMySql = False Then
                        strsql = "SELECT sum(convert(bigint,NetProfitLoss)) AS NetProfitLoss FROM BusinessProfessionDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "'"
                    Else
                        strsql = "SELECT sum(NetProfitLoss) AS NetProfitLoss FROM BusinessProfessionDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "'"
                    End If
                    ' In the Yes case, rows 2 and 3 show the speculative and specified parts
                    ' already included in row 1. Rows 64 and 69 take their values by copying the
                    ' text of those two cells.
                    sprSchBP_Sheet1.Cells(1, 5).Text = Connect.Getsqlvalue(strsql, Nothing)
                    sprSchBP_Sheet1.Cells(2, 5).Text = dblNetProfitLossSpect
                    sprSchBP_Sheet1.Cells(3, 5).Text = dblNetProfitLossSpecified
                    sprSchBP_Sheet1.Cells(64, 5).Text = sprSchBP_Sheet1.Cells(2, 5).Text
                    sprSchBP_Sheet1.Cells(69, 5).Text = sprSchBP_Sheet1.Cells(3, 5).Text
                    blnisNetProfitAvailable = True
                Else
                    If blnIsMySql = False Then
                        strsql = "SELECT sum(convert(bigint,NetProfitLoss)) AS NetProfitLoss FROM BusinessProfessionDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND BusOrProfNature Not In('Speculation Business','Specified Business') "
                    Else
                        strsql = "SELECT sum(NetProfitLoss) AS NetProfitLoss FROM BusinessProfessionDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND BusOrProfNature Not In('Speculation Business','Specified Business') "
                    End If
                    ' In the No case, row 1 leaves out both kinds, and their totals go only to
                    ' rows 64 and 69. Rows 2 and 3 are not written.
                    sprSchBP_Sheet1.Cells(1, 5).Text = Connect.Getsqlvalue(strsql, Nothing)
                    sprSchBP_Sheet1.Cells(64, 5).Text = dblNetProfitLossSpect
                    sprSchBP_Sheet1.Cells(69, 5).Text = dblNetProfitLossSpecified
                    blnisNetProfitAvailable = False
                End If
            Else
                If blnIsMySql = False Then
                    strsql = "SELECT sum(convert(bigint,NetProfitLoss)) AS NetProfitLoss FROM BusinessProfessionDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "'"
                Else
                    strsql = "SELECT sum(NetProfitLoss) AS NetProfitLoss FROM BusinessProfessionDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "'"
                End If
                ' With no speculative or specified profit, row 1 holds the plain total for all
                ' rows, and a NULL sum shows as 0.
                sprSchBP_Sheet1.Cells(1, 5).Text = IIf(IsDBNull(Connect.Getsqlvalue(strsql, Nothing)), 0, Connect.Getsqlvalue(strsql, Nothing))
                blnisNetProfitAvailable = False
            End If

            ' Row 1 is read back as a number, whichever of the three branches filled it.
            dblNetProfitLossAmt = Val(sprSchBP_Sheet1.Cells(1, 5).Text)
            dblNetProfit = 0

            '-----Fill Add/Less data-----
            For intK = 0 To dt.Rows.Count - 1
                ' Only rows that are neither speculation nor specified business are checked.
                ' Within those, only a row whose Business text starts with "44AE" sets the flag
                ' and triggers the adjustment below.
                If dt.Rows(intK)("BusOrProfNature") <> "Speculation Business" And dt.Rows(intK)("BusOrProfNature") <> "Specified Business" Then
                    Dim dblIncome44AE As Double = 0
                    Select Case Strings.Left(dt.Rows(intK)("Business").ToString, 4)
                        Case "44AE"
                            If blnIsMySql = False Then
                                strsql = "SELECT sum(convert(bigint,Income44AE)) AS Income44AE FROM BussGoodsCarriage WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND BussSrNo = " & dt.Rows(intK)("SrNo").ToString
                            Else
                                strsql = "SELECT sum(Income44AE) AS Income44AE FROM BussGoodsCarriage WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND BussSrNo = " & dt.Rows(intK)("SrNo").ToString
                            End If
                            ' The 44AE income is summed over the BussGoodsCarriage rows linked to
                            ' this business by its SrNo, and a NULL result counts as 0.
                            dblIncome44AE = Val(IIf(IsDBNull(Connect.Getsqlvalue(strsql, Nothing)), 0, Val(Connect.Getsqlvalue(strsql, Nothing))))
                            blnIs44ADcase = True
                    End Select
                    If blnIs44ADcase = True Then
                        Dim dblNetPL As Double = 0
                        Dim dblTotAddLess As Double = 0
                        dblNetPL = IIf(IsDBNull(dt.Rows(intK)("NetProfitLoss")), 0, dt.Rows(intK)("NetProfitLoss"))
                        ' The adjusted profit is the row's NetProfitLoss plus its "Add" items
                        ' minus its "Less" items from BussAddLess. For example, 100000 + 20000 −
                        ' 5000 gives 115000.
                        strsql = "SELECT sum(AddLessAmt) AS AddLessAmt FROM BussAddLess WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND  AddLessType='Add' AND BussSrNo = " & dt.Rows(intK)("SrNo").ToString
                        dblTotAddLess = Val(IIf(IsDBNull(Connect.Getsqlvalue(strsql, Nothing)), 0, Connect.Getsqlvalue(strsql, Nothing)))

                        strsql = "SELECT sum(AddLessAmt) AS AddLessAmt FROM BussAddLess WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND  AddLessType='Less' AND BussSrNo = " & dt.Rows(intK)("SrNo").ToString
                        dblTotAddLess = dblTotAddLess - Val(IIf(IsDBNull(Connect.Getsqlvalue(strsql, Nothing)), 0, Connect.Getsqlvalue(strsql, Nothing)))
                        ' Row 51 gets row 50 plus the larger of the adjusted profit and the 44AE
                        ' income, while dblNetProfit always adds the adjusted profit. With 115000
                        ' against income of 90000, both get 115000; against income of 150000, row
                        ' 51 gets row 50 + 150000 and dblNetProfit still gets 115000.
                        If dblNetPL + dblTotAddLess >= dblIncome44AE Then
                            dblNetProfit = dblNetProfit + dblNetPL + dblTotAddLess
                            sprSchBP_Sheet1.Cells(51, 5).Text = Val(sprSchBP_Sheet1.Cells(50, 5).Value) + (dblNetPL + dblTotAddLess)
                        Else
                            sprSchBP_Sheet1.Cells(51, 5).Text = Val(sprSchBP_Sheet1.Cells(50, 5).Value) + dblIncome44AE
                            dblNetProfit = dblNetProfit + dblNetPL + dblTotAddLess
                        End If
                    End If
                    ' The flag is reset here so that a later row without the 44AE prefix does not
                    ' inherit the previous row's state.
                    blnIs44ADcase = False
                End If
            Next

            ' Row 51 is floored at zero, so a negative figure such as −2500 shows as 0.
            sprSchBP_Sheet1.Cells(51, 5).Text = IIf(Val(sprSchBP_Sheet1.Cells(51, 5).Value) < 0, 0, Val(sprSchBP_Sheet1.Cells(51, 5).Value))

            ' The summed adjusted profit from the 44AE rows is floored at zero in row 7 in the
            ' same way. It stays 0 when there are no such rows.
            sprSchBP_Sheet1.Cells(7, 5).Text = IIf(dblNetProfit < 0, 0, dblNetProfit)



            Dim dtAddLess As New DataTable
            ' Every add/less row for the year is loaded here, across all businesses, and each row
            ' is routed by its description.
            strsql = "SELECT * FROM BussAddLess WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "'"
            dtAddLess = Connect.GetTable(strsql)
            If dtAddLess.Rows.Count > 0 Then
                Dim dblVal1 As Double = 0
                Dim dblVal2 As Double = 0
                For intK = 0 To dtAddLess.Rows.Count - 1
                    ' The match is on the trimmed description compared with each Case text
                    ' exactly, so stored text must equal it character for character, including the
                    ' double space in the exempt-income heading. Recognised headings overwrite
                    ' their cell on every occurrence, so a repeated heading does not add up.
                    ' Unrecognised headings fall through to the running add/less totals.
                    Select Case dtAddLess.Rows(intK)("AddLessDesc").ToString.Trim
                        Case "Depreciation debited to P & L A/c"
                            sprSchBP_Sheet1.Cells(20, 5).Text = FillFromComputation.AddLessAmount("Depreciation debited to P & L A/c")
                        Case "Depreciation allowable as per Income Tax act"
                            sprSchBP_Sheet1.Cells(22, 5).Text = FillFromComputation.AddLessAmount("Depreciation allowable as per Income Tax act")
                        Case "Income credited to P&L A/c consider under other heads of income"
                            ' This heading fills three cells from BussAdjDetails rows in the
                            ' 'OtherHeadsIncome' section: house property goes to row 4, capital
                            ' gain to row 5 and other sources to row 6. A NULL sum leaves the cell
                            ' blank.
                            strsql = "SELECT sum(Amount) AS Amount FROM BussAdjDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND SectionName = 'OtherHeadsIncome' AND Description = "
                            strsql = strsql & "'House Property'"
                            sprSchBP_Sheet1.Cells(4, 5).Text = IIf(IsDBNull(Connect.Getsqlvalue(strsql, Nothing)), "", Connect.Getsqlvalue(strsql, Nothing))
                            strsql = "SELECT sum(Amount) AS Amount FROM BussAdjDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND SectionName = 'OtherHeadsIncome' AND Description = "
                            strsql = strsql & "'Capital Gain'"
                            sprSchBP_Sheet1.Cells(5, 5).Text = IIf(IsDBNull(Connect.Getsqlvalue(strsql, Nothing)), "", Connect.Getsqlvalue(strsql, Nothing))
                            strsql = "SELECT sum(Amount) AS Amount FROM BussAdjDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND SectionName = 'OtherHeadsIncome' AND Description = "
                            strsql = strsql & "'Other Sources'"
                            sprSchBP_Sheet1.Cells(6, 5).Text = IIf(IsDBNull(Connect.Getsqlvalue(strsql, Nothing)), "", Connect.Getsqlvalue(strsql, Nothing))
                        Case "Expenses debited to P&L A/c considered under other heads of income"
                            ' This does the same for expenses, using the 'Expence Other Heads
                            ' Income' section. House property goes to row 14, capital gain to row
                            ' 15 and other sources to row 16.
                            strsql = "SELECT sum(Amount) AS Amount FROM BussAdjDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND SectionName = 'Expence Other Heads Income' AND Description = "
                            strsql = strsql & "'House Property'"
                            sprSchBP_Sheet1.Cells(14, 5).Text = IIf(IsDBNull(Connect.Getsqlvalue(strsql, Nothing)), "", Connect.Getsqlvalue(strsql, Nothing))
                            strsql = "SELECT sum(Amount) AS Amount FROM BussAdjDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND SectionName = 'Expence Other Heads Income' AND Description = "
                            strsql = strsql & "'Capital Gain'"
                            sprSchBP_Sheet1.Cells(15, 5).Text = IIf(IsDBNull(Connect.Getsqlvalue(strsql, Nothing)), "", Connect.Getsqlvalue(strsql, Nothing))
                            strsql = "SELECT sum(Amount) AS Amount FROM BussAdjDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND SectionName = 'Expence Other Heads Income' AND Description = "
                            strsql = strsql & "'Other Sources'"
                            sprSchBP_Sheet1.Cells(16, 5).Text = IIf(IsDBNull(Connect.Getsqlvalue(strsql, Nothing)), "", Connect.Getsqlvalue(strsql, Nothing))
                        Case "Exempt Income included  in P & L A/c"
                            ' The share of income from firms goes to row 9 and the share from
                            ' AOP/BOI goes to row 10. Both are written exactly as the sum returns
                            ' them.
                            strsql = "SELECT sum(Amount) AS Amount FROM BussAdjDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND SectionName = 'PL Exempt' AND Description = "
                            strsql = strsql & "'Shares of income from firm(s)'"
                            sprSchBP_Sheet1.Cells(9, 5).Text = Connect.Getsqlvalue(strsql, Nothing)
                            'Share income
                            strsql = "SELECT sum(Amount) AS Amount FROM BussAdjDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND SectionName = 'PL Exempt' AND Description = "
                            strsql = strsql & "'Shares of income from AOP/BOI'"
                            sprSchBP_Sheet1.Cells(10, 5).Text = Connect.Getsqlvalue(strsql, Nothing)

                            'Exempt income other than share income
                            strsql = "SELECT Amount,Description FROM BussAdjDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND SectionName = 'PL Exempt' AND Description Not in('Shares of income from firm(s)','Shares of income from AOP/BOI')"
                            Dim dtExempt As New DataTable
                            dtExempt.Clear() : dtExempt = Connect.GetTable(strsql)
                            If dtExempt.Rows.Count > 0 Then
                                For intJ As Integer = 0 To dtExempt.Rows.Count - 1
                                    ' The same spare-row rule as the activity grid applies: the
                                    ' grid grows when the index reaches its last row.
                                    If intJ >= sprBP1_Sheet1.RowCount - 1 Then sprBP1_Sheet1.RowCount += 1
                                    sprBP1_Sheet1.Cells(intJ, 0).Text = IIf(IsDBNull(dtExempt.Rows(intJ)("Description")), "", dtExempt.Rows(intJ)("Description"))
                                    sprBP1_Sheet1.Cells(intJ, 1).Text = Val(IIf(IsDBNull(dtExempt.Rows(intJ)("Amount")), "", dtExempt.Rows(intJ)("Amount")))
                                Next
                                ' The button's click handler is called directly once the grid is
                                ' filled, just as a click would run it. It does not run when there
                                ' are no such entries.
                                btnBP1_Click(New Object, New EventArgs)
                            End If
                        Case "Expenses debited to P & L A/c related to exempt income"
                            sprSchBP_Sheet1.Cells(17, 5).Text = FillFromComputation.AddLessAmount("Expenses debited to P & L A/c related to exempt income")

                        Case "Amount debited to P & L A/c to the extent disallowable u/s 36"
                            sprSchBP_Sheet1.Cells(26, 5).Text = FillFromComputation.AddLessAmount("Amount debited to P & L A/c to the extent disallowable u/s 36")

                        Case "Amount debited to P & L A/c to the extent disallowable u/s 37"
                            sprSchBP_Sheet1.Cells(27, 5).Text = FillFromComputation.AddLessAmount("Amount debited to P & L A/c to the extent disallowable u/s 37")

                        Case "Amount debited to P & L A/c to the extent disallowable u/s 40"
                            sprSchBP_Sheet1.Cells(28, 5).Text = FillFromComputation.AddLessAmount("Amount debited to P & L A/c to the extent disallowable u/s 40")
                        Case "Amount debited to P & L A/c to the extent disallowable u/s 40A"
                            sprSchBP_Sheet1.Cells(29, 5).Text = FillFromComputation.AddLessAmount("Amount debited to P & L A/c to the extent disallowable u/s 40A")
                        Case "Amount debited to P & L A/c disallowable u/s 43B"
                            sprSchBP_Sheet1.Cells(30, 5).Text = FillFromComputation.AddLessAmount("Amount debited to P & L A/c disallowable u/s 43B")
                        Case "Interest disallowable u/s 23 of the Micro, Small & Medium Ent. Development Act, 2006"
                            sprSchBP_Sheet1.Cells(31, 5).Text = FillFromComputation.AddLessAmount("Interest disallowable u/s 23 of the Micro, Small & Medium Ent. Development Act, 2006")
                        Case "Deemed income u/s 41"
                            sprSchBP_Sheet1.Cells(32, 5).Text = FillFromComputation.AddLessAmount("Deemed income u/s 41")

                        Case "Deemed income u/s 33AB/33ABA/33AC/35ABB/72A/80HHD/80-IA"
                            sprSchBP_Sheet1.Cells(33, 5).Text = FillFromComputation.AddLessAmount("Deemed income u/s 33AB/33ABA/33AC/35ABB/72A/80HHD/80-IA")

                        Case "Deemed income under section 43CA"
                            sprSchBP_Sheet1.Cells(34, 5).Text = FillFromComputation.AddLessAmount("Deemed income under section 43CA")

                        Case "Deduction allowable u/s 32(1)(iii)"
                            sprSchBP_Sheet1.Cells(38, 5).Text = FillFromComputation.AddLessAmount("Deduction allowable u/s 32(1)(iii)")

                        Case "Deduction u/s 35 in excess of amount debited to P & L A/c"
                            sprSchBP_Sheet1.Cells(40, 5).Text = FillFromComputation.AddLessAmount("Deduction u/s 35 in excess of amount debited to P & L A/c")
                        Case "Amt disallowable u/s 40 in any preceding PY but allowable during PY"
                            sprSchBP_Sheet1.Cells(41, 5).Text = FillFromComputation.AddLessAmount("Amt disallowable u/s 40 in any preceding PY but allowable during PY")
                        Case "Amt disallowable u/s 43B in any preceding PY but allowable during PY"
                            sprSchBP_Sheet1.Cells(42, 5).Text = FillFromComputation.AddLessAmount("Amt disallowable u/s 43B in any preceding PY but allowable during PY")
                        Case "Deduction allowable u/s 35AC"
                            ' This heading reads two 35AC figures from BussAdjDetails. The amount
                            ' debited to profit and loss goes to row 44, and the amount allowable
                            ' as deduction goes to row 45.
                            strsql = "SELECT sum(Amount) AS Amount FROM BussAdjDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND SectionName = '35AC' AND Description = "
                            strsql = strsql & "'Amount, if any, debited to profit and loss account'"
                            sprSchBP_Sheet1.Cells(44, 5).Text = Connect.Getsqlvalue(strsql, Nothing)
                            strsql = "SELECT sum(Amount) AS Amount FROM BussAdjDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND SectionName = '35AC' AND Description = "
                            strsql = strsql & "'Amount allowable as deduction'"
                            sprSchBP_Sheet1.Cells(45, 5).Text = Connect.Getsqlvalue(strsql, Nothing)
                        Case "Investment allowance for acquisition and installation of new plant and machinery.[sec32AC]"
                            sprSchBP_Sheet1.Cells(39, 5).Text = FillFromComputation.AddLessAmount("Investment allowance for acquisition and installation of new plant and machinery.[sec32AC]")

                        ' Headings not named above are summed by type. "Add" amounts go into
                        ' dblVal2 and "Less" amounts into dblVal1, and any other type is ignored.
                        ' A missing amount becomes empty text, which Val turns into 0. For
                        ' example, Add rows of 1000 and 2500 give 3500.
                        Case Else
                            If dtAddLess.Rows(intK)("AddLessType") = "Add" Then
                                dblVal2 += Val(IIf(IsDBNull(dtAddLess.Rows(intK)("AddLessAmt").ToString), 0, Val(dtAddLess.Rows(intK)("AddLessAmt").ToString)))
                            ElseIf dtAddLess.Rows(intK)("AddLessType") = "Less" Then
                                dblVal1 += Val(IIf(IsDBNull(dtAddLess.Rows(intK)("AddLessAmt").ToString), 0, Val(dtAddLess.Rows(intK)("AddLessAmt").ToString)))
                            End If
                    End Select
                Next
                ' The leftover totals are written even when they are zero: additions go to row 35
                ' and deductions to row 47.
                sprSchBP_Sheet1.Cells(35, 5).Text = dblVal2
                sprSchBP_Sheet1.Cells(47, 5).Text = dblVal1
            End If

            ' This runs only when a speculation or specified total was non-zero. For each such
            ' business it adds that business's matching BussAddLess sums onto the cells, so
            ' several businesses of the same kind add up in one cell.
            If dblNetProfitLossSpect <> 0 Or dblNetProfitLossSpecified <> 0 Then
                For intK = 0 To dt.Rows.Count - 1
                    If dt.Rows(intK)("BusOrProfNature") = "Speculation Business" Then
                        '40(a)
                        strsql = "SELECT sum(AddLessAmt) AS AddLessAmt FROM BussAddLess WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND AddLessDesc = 'Any other item or items of addition u/s 28 to 44DA' AND BussSrNo = " & dt.Rows(intK)("SrNo").ToString
                        ' For speculation businesses, other additions under 28 to 44DA accumulate
                        ' in row 65, and the deduction under 28 to 44DA accumulates in row 66.
                        sprSchBP_Sheet1.Cells(65, 5).Text = Val(sprSchBP_Sheet1.Cells(65, 5).Value) + Val(IIf(IsDBNull(Connect.Getsqlvalue(strsql, Nothing)), 0, Connect.Getsqlvalue(strsql, Nothing)))
                        '40(b)
                        strsql = "SELECT sum(AddLessAmt) AS AddLessAmt FROM BussAddLess WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND AddLessDesc = 'Deduction in accordance with section 28 to 44DA' AND BussSrNo = " & dt.Rows(intK)("SrNo").ToString
                        sprSchBP_Sheet1.Cells(66, 5).Text = Val(sprSchBP_Sheet1.Cells(66, 5).Value) + Val(IIf(IsDBNull(Connect.Getsqlvalue(strsql, Nothing)), 0, Connect.Getsqlvalue(strsql, Nothing)))
                    ElseIf dt.Rows(intK)("BusOrProfNature") = "Specified Business" Then
                        '50(a)
                        strsql = "SELECT sum(AddLessAmt) AS AddLessAmt FROM BussAddLess WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND AddLessDesc = 'Any other item or items of addition u/s 28 to 44DA' AND BussSrNo = " & dt.Rows(intK)("SrNo").ToString
                        ' For specified businesses, the same two descriptions accumulate in rows
                        ' 70 and 71, and the 35AD deduction accumulates in row 73.
                        sprSchBP_Sheet1.Cells(70, 5).Text = Val(sprSchBP_Sheet1.Cells(70, 5).Value) + Val(IIf(IsDBNull(Connect.Getsqlvalue(strsql, Nothing)), 0, Connect.Getsqlvalue(strsql, Nothing)))
                        '50(b)
                        strsql = "SELECT sum(AddLessAmt) AS AddLessAmt FROM BussAddLess WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND AddLessDesc = 'Deduction in accordance with section 28 to 44DA' AND BussSrNo = " & dt.Rows(intK)("SrNo").ToString
                        sprSchBP_Sheet1.Cells(71, 5).Text = Val(sprSchBP_Sheet1.Cells(71, 5).Value) + Val(IIf(IsDBNull(Connect.Getsqlvalue(strsql, Nothing)), 0, Connect.Getsqlvalue(strsql, Nothing)))
                        '51
                        strsql = "SELECT sum(AddLessAmt) AS AddLessAmt FROM BussAddLess WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND AddLessDesc = 'Deduction in accordance with section 35AD' AND BussSrNo = " & dt.Rows(intK)("SrNo").ToString
                        sprSchBP_Sheet1.Cells(73, 5).Text = Val(sprSchBP_Sheet1.Cells(73, 5).Value) + Val(IIf(IsDBNull(Connect.Getsqlvalue(strsql, Nothing)), 0, Connect.Getsqlvalue(strsql, Nothing)))

                    End If
                Next
            End If
            ' The sheet's Change handler is called once with Nothing for both arguments, after
            ' every Schedule BP cell above has been set. It is not called when there were no
            ' business rows.
            sprSchBP_Change(Nothing, Nothing)
        End If

        '-----Other Info page -----
        strsql = "SELECT * FROM BussAdjDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "'  AND SectionName = '37'"
        dt1 = New DataTable
        dt1 = Connect.GetTable(strsql)

        If dt1.Rows.Count > 0 Then
            intK = 39
            For intM = 0 To dt1.Rows.Count - 1
                ' Section 37 entries start at row 39 and skip row 46. For example, nine entries
                ' land on rows 39 to 45, then 47 and 48. A missing amount becomes 0 through Val.
                If intK = 46 Then intK = 47
                sprOI_Sheet1.Cells(intK, 4).Value = IIf(IsDBNull(dt1.Rows(intM)("Amount").ToString), 0, Val(dt1.Rows(intM)("Amount").ToString))
                intK = intK + 1
            Next
        End If


        strsql = "SELECT * FROM BussAdjDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "'  AND SectionName = '36'"
        dt1 = New DataTable
        dt1 = Connect.GetTable(strsql)

        ' Section 36 entries start at row 16.
        intK = 16
        If dt1.Rows.Count > 0 Then
            For intM = 0 To dt1.Rows.Count - 1
                sprOI_Sheet1.Cells(intK, 4).Value = IIf(IsDBNull(dt1.Rows(intM)("Amount").ToString), 0, Val(dt1.Rows(intM)("Amount").ToString))
                intK = intK + 1
            Next
        End If
        '40
        strsql = "SELECT * FROM BussAdjDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "'  AND SectionName = '40'"
        dt1 = New DataTable
        dt1 = Connect.GetTable(strsql)

        ' Section 40 entries start at row 51.
        intK = 51
        If dt1.Rows.Count > 0 Then
            For intM = 0 To dt1.Rows.Count - 1
                sprOI_Sheet1.Cells(intK, 4).Value = IIf(IsDBNull(dt1.Rows(intM)("Amount").ToString), 0, Val(dt1.Rows(intM)("Amount").ToString))
                intK = intK + 1
            Next
        End If
        ' Row 60 gets the "Less" total of section 40 amounts from earlier years that are allowable
        ' this year. A NULL sum gives 0.
        strsql = "SELECT sum(AddLessAmt) AS AddLessAmt FROM BussAddLess WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND AddLessDesc = 'Amt disallowable u/s 40 in any preceding PY but allowable during PY' AND AddLessType = 'Less'"
        sprOI_Sheet1.Cells(60, 4).Value = IIf(IsDBNull(Connect.Getsqlvalue(strsql, Nothing)), 0, Val(Connect.Getsqlvalue(strsql, Nothing).ToString))

        '40A
        strsql = "SELECT * FROM BussAdjDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "'  AND SectionName = '40A'"
        dt1 = New DataTable
        dt1 = Connect.GetTable(strsql)

        ' Section 40A entries start at row 62.
        intK = 62
        If dt1.Rows.Count > 0 Then
            For intM = 0 To dt1.Rows.Count - 1
                sprOI_Sheet1.Cells(intK, 4).Value = IIf(IsDBNull(dt1.Rows(intM)("Amount").ToString), 0, Val(dt1.Rows(intM)("Amount").ToString))
                intK = intK + 1
            Next
        End If

        strsql = "SELECT * FROM BussAdjDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "'  AND SectionName = '43B disallowable'"
        dt1 = New DataTable
        dt1 = Connect.GetTable(strsql)

        ' Entries for "43B disallowable" start at row 77.
        intK = 77
        If dt1.Rows.Count > 0 Then
            For intM = 0 To dt1.Rows.Count - 1
                sprOI_Sheet1.Cells(intK, 4).Value = IIf(IsDBNull(dt1.Rows(intM)("Amount").ToString), 0, Val(dt1.Rows(intM)("Amount").ToString))
                intK = intK + 1
            Next
        End If

        '-----Schedule 10A/10AA------
        Dim intRow10 As Integer = 0
        Dim intRow10AA As Integer = 0
        Dim dt10 As New DataTable
        ' One query loads all adjustment rows. Those with SectionName "10A" or "10AA" are split
        ' into their own grids, each with its own row counter, and all other sections are skipped.
        strsql = "SELECT * FROM BussAdjDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "'"
        dt10 = Connect.GetTable(strsql)
        If dt10.Rows.Count > 0 Then

            For intK = 0 To dt10.Rows.Count - 1
                If dt10.Rows(intK)("SectionName").ToString = "10A" Then

                    ' Unlike the activity grid, this grid grows only when the next index is past
                    ' its last row, so no spare row is kept. The same holds for the 10AA grid.
                    If intRow10 >= sprSch10A_Sheet1.RowCount Then sprSch10A_Sheet1.RowCount += 1
                    sprSch10A_Sheet1.Cells(intRow10, 0).Text = IIf(IsDBNull(dt10.Rows(intK)("Description")), "", dt10.Rows(intK)("Description"))
                    sprSch10A_Sheet1.Cells(intRow10, 1).Text = Val(IIf(IsDBNull(dt10.Rows(intK)("Amount")), "", dt10.Rows(intK)("Amount")))
                    intRow10 = intRow10 + 1

                ElseIf dt10.Rows(intK)("SectionName").ToString = "10AA" Then

                    If intRow10AA >= sprSch10AA_Sheet1.RowCount Then sprSch10AA_Sheet1.RowCount += 1
                    sprSch10AA_Sheet1.Cells(intRow10AA, 0).Text = IIf(IsDBNull(dt10.Rows(intK)("Description")), "", dt10.Rows(intK)("Description"))
                    sprSch10AA_Sheet1.Cells(intRow10AA, 1).Text = Val(IIf(IsDBNull(dt10.Rows(intK)("Amount")), "", dt10.Rows(intK)("Amount")))
                    intRow10AA = intRow10AA + 1
                End If

            Next
        End If
        ' Both Change handlers run even when no 10A or 10AA rows were found. Each gets a new
        ' SpreadView over its own grid and a change at cell (0, 0).
        sprSch10A_Change(New Object, New ChangeEventArgs(New SpreadView(sprSch10A), 0, 0))
        sprSch10AA_Change(New Object, New ChangeEventArgs(New SpreadView(sprSch10AA), 0, 0))

    End Sub

End Class
