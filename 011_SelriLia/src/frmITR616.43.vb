' Loads one assessee's business and profession figures for one assessment year from the database
' and spreads them across several FarPoint sheets and combo boxes on the form. The method first
' copies each BusinessProfessionDetails row into sprBusinessActivity while totalling speculation
' and specified business profit. It then builds net profit, 44AE, add/less and deemed-income
' figures in column 5 of sprSchBP, and fills section-wise detail rows of sprOI, sprBPSec, sprBP1
' and the 10A/10AA sheets from BussAdjDetails. Every query is keyed by the shared intAssesseeNo
' and strAY and built in the shared strsql, with dt1 and intM reused across sections. After
' writing, it calls the sheets' change and button handlers directly so their dependent figures are
' worked out from the loaded cells.
Imports CrystalDecisions.Shared
Imports System.Data.OleDb
Imports CrystalDecisions.CrystalReports.Engine
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports System.Environment

Partial Public Class frmITR616
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Takes no arguments and returns nothing. It reads intAssesseeNo and strAY, and its results
    ''' exist only as cell text and values, combo box text and blnBPSetOff. Everything up to the
    ''' sprSchBP_Change call runs only when BusinessProfessionDetails has rows for the assessee and
    ''' year. The BussAdjDetails sections after it (37, 36, 40, 40A, 43B, 10A, 10AA) run in every
    ''' case.
    ''' </summary>
    Private Sub FillScheduleBP()  ''Change 07.04.2014
        Dim dtBP As New DataTable
        ' rowindex serves as a moving row cursor for several sprOI sections and later for
        ' sprSch10A. rowindex1 is the separate cursor for sprSch10AA.
        Dim rowindex As Long = 0
        Dim rowindex1 As Long = 0
        Dim dblSpeculationProfit As Double
        Dim dblSpecifiedProfit As Double
        Dim blnProfitFrmSpecBusi15 As Boolean = False
        Dim intA As Integer = 0
        Dim blLataral As Boolean
        Dim lateralamt As Double
        ' blnBP marks the current business row as a 44AE row. It is set only inside the 44AE
        ' branch and cleared at the end of each qualifying iteration, so it never carries over to
        ' the next business.
        Dim blnBP As Boolean

        ' Record n of this table is written to row n of sprBusinessActivity. The same DataTable is
        ' walked again in later passes, so its row order ties the sheet rows to the later
        ' per-business queries by SrNo.
        strsql = "SELECT * FROM BusinessProfessionDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' "
        dtBP.Clear()
        dtBP = GetTable(strsql)
        If (dtBP.Rows.Count > 0) Then
            For intA = 0 To dtBP.Rows.Count - 1
                ' The sheet grows when the index reaches its last existing row, which keeps one
                ' blank row below the data. Example: RowCount 3 takes rows 0 and 1 directly; at
                ' intA = 2 it becomes 4, and row 3 stays empty.
                If intA >= sprBusinessActivity_Sheet1.RowCount - 1 Then
                    sprBusinessActivity_Sheet1.RowCount += 1
                End If
                sprBusinessActivity_Sheet1.Cells(intA, 0).Text = dtBP.Rows(intA).Item("BusinessCode").ToString
                ' Codes of three characters or fewer get one leading zero, so "401" becomes "0401"
                ' and "12" becomes "012". Only a single zero is ever added.
                If Len(sprBusinessActivity_Sheet1.Cells(intA, 0).Text) <= 3 Then
                    sprBusinessActivity_Sheet1.Cells(intA, 0).Text = "0" & sprBusinessActivity_Sheet1.Cells(intA, 0).Text
                End If
                sprBusinessActivity_Sheet1.Cells(intA, 1).Text = dtBP.Rows(intA).Item("BusinessNature").ToString
                If dtBP.Rows(intA).Item("BusinessNature").ToString = "44AD Details" Then
                    blnProfitFrmSpecBusi15 = True
                End If
                ' This runs on every row, so blnBPSetOff ends up holding the last row's flag.
                ' DBNull gives False; otherwise the numeric value of the flag's text decides, with
                ' nonzero meaning True.
                blnBPSetOff = IIf(IsDBNull(dtBP.Rows(intA).Item("SetOffFlag")) = True, False, Val(dtBP.Rows(intA).Item("SetOffFlag").ToString))
                ' Net profit is added to one of two running totals, chosen by nature. Rows of any
                ' other nature feed neither total, and their profit is only picked up in the later
                ' row-1 sums.
                If dtBP.Rows(intA).Item("BusOrProfNature").ToString = "Speculation Business" Then
                    dblSpeculationProfit = dblSpeculationProfit + Val(dtBP.Rows(intA).Item("NetProfitLoss").ToString)
                ElseIf dtBP.Rows(intA).Item("BusOrProfNature").ToString = "Specified Business" Then
                    dblSpecifiedProfit = dblSpecifiedProfit + Val(dtBP.Rows(intA).Item("NetProfitLoss").ToString)
                End If
                ' Like blnBPSetOff, both combo boxes take the last row's values. Note the mapping:
                ' Opting115BA "True" shows "Yes", while TotalTurnOver "True" shows "No".
                cbo115BA.Text = IIf(dtBP.Rows(intA).Item("Opting115BA").ToString = "True", "Yes", "No")
                cboTurnOver.Text = IIf(dtBP.Rows(intA).Item("TotalTurnOver").ToString = "True", "No", "Yes")
            Next

            '''''Change 07.04.2014
            Dim dblTotalSalaryInterest44AD As Double = 0
            ' The SQL Server branch converts each value to bigint before summing. The MySQL branch
            ' sums the column as stored. The choice of branch is driven by the shared blnIsMySql.
            If blnIsMySql = False Then
                strsql = "SELECT sum(convert(bigint,TotalSalaryInterest)) AS TotalSalaryInterest FROM BussIncomeFromFirm WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "'"
            Else
                strsql = "SELECT sum(TotalSalaryInterest) AS TotalSalaryInterest FROM BussIncomeFromFirm WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "'"
            End If
            ' Val works on the text of the returned scalar, so a result whose text is empty
            ' becomes 0.
            dblTotalSalaryInterest44AD = Val(Getsqlvalue(strsql, Nothing).ToString)
            ' A zero total is shown as a blank cell rather than "0".
            sprSchBP_Sheet1.Cells(38, 5).Text = IIf(dblTotalSalaryInterest44AD = 0, "", dblTotalSalaryInterest44AD)

            Dim adjustedprofit As Double = 0
            ' The question is asked only when either speculation or specified profit is nonzero.
            ' Example rows: ordinary 1000, speculation 200, specified -50. On Yes, row 1 gets all
            ' three (1150), rows 2 and 3 get 200 and -50, and rows 67 and 72 copy them. On No, row
            ' 1 gets only 1000, rows 67 and 72 get 200 and -50, and rows 2 and 3 are not touched.
            If dblSpeculationProfit <> 0 Or dblSpecifiedProfit <> 0 Then
                If MsgBox("Whether Net Profit Loss from Speculative/Specified Business included in Profit & Loss Account", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    For intA = 0 To dtBP.Rows.Count - 1
                        adjustedprofit = adjustedprofit + Val(dtBP.Rows(intA).Item("NetProfitLoss").ToString)
                    Next
                    sprSchBP_Sheet1.Cells(1, 5).Text = adjustedprofit
                    adjustedprofit = 0
                    sprSchBP_Sheet1.Cells(2, 5).Text = dblSpeculationProfit
                    sprSchBP_Sheet1.Cells(3, 5).Text = dblSpecifiedProfit
                    ''Change 07.04.2014
                    sprSchBP_Sheet1.Cells(67, 5).Text = sprSchBP_Sheet1.Cells(2, 5).Text
                    sprSchBP_Sheet1.Cells(72, 5).Text = sprSchBP_Sheet1.Cells(3, 5).Text
                    ''
                    blLataral = True
                Else
                    ' The empty If branch skips speculation and specified rows, so only the other
                    ' businesses add into row 1.
                    For intA = 0 To dtBP.Rows.Count - 1
                        If dtBP.Rows(intA).Item("BusOrProfNature").ToString = "Speculation Business" Or dtBP.Rows(intA).Item("BusOrProfNature").ToString = "Specified Business" Then

                        Else
                            adjustedprofit = adjustedprofit + Val(dtBP.Rows(intA).Item("NetProfitLoss").ToString)
                        End If
                    Next
                    sprSchBP_Sheet1.Cells(1, 5).Text = adjustedprofit
                    adjustedprofit = 0
                    sprSchBP_Sheet1.Cells(67, 5).Text = dblSpeculationProfit
                    sprSchBP_Sheet1.Cells(72, 5).Text = dblSpecifiedProfit
                    blLataral = False
                End If
            Else
                ' With no speculation or specified profit, every row's net profit is summed
                ' straight into row 1.
                For intA = 0 To dtBP.Rows.Count - 1
                    adjustedprofit = adjustedprofit + Val(dtBP.Rows(intA).Item("NetProfitLoss").ToString)
                Next
                sprSchBP_Sheet1.Cells(1, 5).Text = adjustedprofit
                blLataral = False  'Change 23.04.2014
            End If
            Dim BPNetProfit As Double = Val(sprSchBP_Sheet1.Cells(1, 5).Value)

            Dim exemptedamt As Double = 0
            Dim AreaViseBoreBussinessamt As Double
            ' This second pass skips speculation and specified rows, and acts only on rows whose
            ' Business text begins with "44AE". For each such row, row 54 collects the larger of
            ' adjusted profit and 44AE income, while AreaViseBoreBussinessamt always collects
            ' adjusted profit. Example: net 50000, add 5000, less 2000 gives 53000. With 44AE
            ' income 60000, row 54 gains 60000; with 40000, it gains 53000. In both cases the
            ' accumulator gains 53000.
            For intA = 0 To dtBP.Rows.Count - 1 '''''''''''''Change 07.04.2014 Bussiness except Specification Bussiness then calculate add less and 44AE
                If dtBP.Rows(intA).Item("BusOrProfNature").ToString <> "Speculation Business" And dtBP.Rows(intA).Item("BusOrProfNature").ToString <> "Specified Business" Then
                    Dim ADDLESS44AE As Double = 0
                    Dim Bnature As String
                    Bnature = Microsoft.VisualBasic.Left(dtBP.Rows(intA).Item("Business").ToString, 4)
                    If Bnature = "44AE" Then
                        If blnIsMySql = False Then
                            strsql = "SELECT sum(convert(bigint,Income44AE)) AS Income44AE FROM BussGoodsCarriage WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND BussSrNo = " & dtBP.Rows(intA).Item("SrNo").ToString
                        Else
                            strsql = "SELECT sum(Income44AE) AS Income44AE FROM BussGoodsCarriage WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND BussSrNo = " & dtBP.Rows(intA).Item("SrNo").ToString
                        End If
                        ' A DBNull sum, meaning no goods-carriage rows for this business, becomes
                        ' 0. The query is run twice, once for the test and once for the value.
                        ADDLESS44AE = Val(IIf(IsDBNull(Getsqlvalue(strsql, Nothing)) = True, 0, Val(Getsqlvalue(strsql, Nothing))))

                        blnBP = True
                    End If

                    If blnBP = True Then
                        Dim explicitamt As Double = 0
                        ' The raw NetProfitLoss value is used here, without Val, with DBNull
                        ' treated as 0.
                        Dim exemptprofit As Double = IIf(IsDBNull(dtBP.Rows(intA).Item("NetProfitLoss")) = True, 0, dtBP.Rows(intA).Item("NetProfitLoss"))
                        ' Add and Less entries for this business alone (by BussSrNo) are summed
                        ' separately, and their difference adjusts the net profit.
                        strsql = "SELECT sum(AddLessAmt) AS AddLessAmt FROM BussAddLess WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND  AddLessType='Add' AND BussSrNo = " & dtBP.Rows(intA).Item("SrNo").ToString
                        explicitamt = Val(Getsqlvalue(strsql, Nothing).ToString)
                        strsql = "SELECT sum(AddLessAmt) AS AddLessAmt FROM BussAddLess WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND  AddLessType='Less' AND BussSrNo = " & dtBP.Rows(intA).Item("SrNo").ToString
                        explicitamt = explicitamt - Val(Getsqlvalue(strsql, Nothing).ToString)

                        ' On a tie, the first branch is taken. Both branches add the same adjusted
                        ' profit to the accumulator and differ only in what row 54 receives.
                        If exemptprofit + explicitamt >= ADDLESS44AE Then
                            AreaViseBoreBussinessamt = AreaViseBoreBussinessamt + exemptprofit + explicitamt
                            ' The cell's current value is read back and added to, so several 44AE
                            ' businesses sum into one figure. An empty cell counts as 0 through
                            ' Val.
                            sprSchBP_Sheet1.Cells(54, 5).Text = Val(sprSchBP_Sheet1.Cells(54, 5).Value) + (exemptprofit + explicitamt)
                        Else
                            sprSchBP_Sheet1.Cells(54, 5).Text = Val(sprSchBP_Sheet1.Cells(54, 5).Value) + ADDLESS44AE
                            AreaViseBoreBussinessamt = AreaViseBoreBussinessamt + (exemptprofit + explicitamt)
                        End If
                    End If
                    blnBP = False
                End If
            Next

            ' After the loop, negative totals in row 54 and row 8 are shown as 0.
            sprSchBP_Sheet1.Cells(54, 5).Text = IIf(Val(sprSchBP_Sheet1.Cells(54, 5).Value) < 0, 0, Val(sprSchBP_Sheet1.Cells(54, 5).Value))
            sprSchBP_Sheet1.Cells(8, 5).Text = IIf(AreaViseBoreBussinessamt < 0, 0, AreaViseBoreBussinessamt)
            ''end change 
            Dim dtAddLess As New DataTable

            ' This third pass reads every add/less entry of the assessee and year, across all
            ' businesses. The description picks the target cell. Most named cases take their
            ' figure from AddLessAmount or BussAdjDetails, so repeated descriptions just rewrite
            ' the same cell. Descriptions with no case fall to Case Else.
            strsql = "SELECT * FROM BussAddLess WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "'"
            dtAddLess = GetTable(strsql)
            If (dtAddLess.Rows.Count > 0) Then
                Dim addtotal As Double = 0 ' Change for software
                Dim lessamt As Double = 0 ' Change for software
                Dim intaddless As Integer
                For intaddless = 0 To dtAddLess.Rows.Count - 1


                    ' The description is trimmed before matching, but the labels must still match
                    ' exactly, including the double space in the exempt-income label.
                    Select Case dtAddLess.Rows(intaddless).Item("AddLessDesc").ToString.Trim
                        ' This description matches but writes nothing, which keeps it out of the
                        ' Case Else add and less totals.
                        Case "Deduction u/s 10AA"

                        Case "Depreciation debited to P & L A/c"
                            sprSchBP_Sheet1.Cells(22, 5).Text = AddLessAmount("Depreciation debited to P & L A/c")
                        Case "Depreciation allowable as per Income Tax act"
                            sprSchBP_Sheet1.Cells(24, 5).Text = AddLessAmount("Depreciation allowable as per Income Tax act")
                        Case "Income credited to P&L A/c consider under other heads of income"
                            'Change income as well as expense not considered under other heads from three other head categories 14.04.2014

                            Dim str_e As String = "SELECT sum(Amount) AS Amount FROM BussAdjDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND SectionName = 'OtherHeadsIncome' AND Description = "
                            strsql = str_e & "'House Property'"
                            sprSchBP_Sheet1.Cells(4, 5).Text = IIf(IsDBNull(Getsqlvalue(strsql, Nothing)) = True, "", Getsqlvalue(strsql, Nothing))
                            strsql = str_e & "'Capital Gain'"
                            sprSchBP_Sheet1.Cells(5, 5).Text = IIf(IsDBNull(Getsqlvalue(strsql, Nothing)) = True, "", Getsqlvalue(strsql, Nothing))
                            strsql = str_e & "'Other Sources'"
                            sprSchBP_Sheet1.Cells(6, 5).Text = IIf(IsDBNull(Getsqlvalue(strsql, Nothing)) = True, "", Getsqlvalue(strsql, Nothing))
                        Case "Expenses debited to P&L A/c considered under other heads of income"
                            ' This mirrors the income case, but for expenses under other heads,
                            ' writing rows 15, 16 and 17.
                            Dim str_e As String = "SELECT sum(Amount) AS Amount FROM BussAdjDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND SectionName = 'Expence Other Heads Income' AND Description = "
                            strsql = str_e & "'House Property'"
                            sprSchBP_Sheet1.Cells(15, 5).Text = IIf(IsDBNull(Getsqlvalue(strsql, Nothing)) = True, "", Getsqlvalue(strsql, Nothing))
                            strsql = str_e & "'Capital Gain'"
                            sprSchBP_Sheet1.Cells(16, 5).Text = IIf(IsDBNull(Getsqlvalue(strsql, Nothing)) = True, "", Getsqlvalue(strsql, Nothing))
                            strsql = str_e & "'Other Sources'"
                            sprSchBP_Sheet1.Cells(17, 5).Text = IIf(IsDBNull(Getsqlvalue(strsql, Nothing)) = True, "", Getsqlvalue(strsql, Nothing))

                        Case "Exempt Income included  in P & L A/c"
                            Dim str_e As String = "SELECT sum(Amount) AS Amount FROM BussAdjDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND SectionName = 'PL Exempt' AND Description = "
                            strsql = str_e & "'Shares of income from firm(s)'"
                            ' The two named exempt shares go to rows 10 and 11 as returned, with
                            ' no DBNull test.
                            sprSchBP_Sheet1.Cells(10, 5).Text = Getsqlvalue(strsql, Nothing) 'BusinessClaim Shares of income from firm(s)
                            strsql = str_e & "'Shares of income from AOP/BOI'"
                            sprSchBP_Sheet1.Cells(11, 5).Text = Getsqlvalue(strsql, Nothing)  'BusinessClaim Shares of income from AOP/BOI
                            ' All other PL Exempt details are listed one per row in sprBP1,
                            ' growing the sheet in the same way as the business sheet. After that,
                            ' btnBP1_Click is called with throwaway sender and args to act on the
                            ' filled sheet.
                            strsql = "SELECT Amount,Description FROM BussAdjDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND SectionName = 'PL Exempt' AND Description Not in('Shares of income from firm(s)','Shares of income from AOP/BOI')"
                            Dim dtBPExemptDetailsTotal As New DataTable
                            dtBPExemptDetailsTotal.Clear()
                            dtBPExemptDetailsTotal = GetTable(strsql)
                            If dtBPExemptDetailsTotal.Rows.Count > 0 Then
                                Dim intt As Integer
                                For intt = 0 To dtBPExemptDetailsTotal.Rows.Count - 1
                                    If intt >= sprBP1_Sheet1.RowCount - 1 Then
                                        sprBP1_Sheet1.RowCount += 1
                                    End If
                                    sprBP1_Sheet1.Cells(intt, 0).Text = dtBPExemptDetailsTotal.Rows(intt).Item("Description").ToString
                                    sprBP1_Sheet1.Cells(intt, 1).Text = Val(dtBPExemptDetailsTotal.Rows(intt).Item("Amount").ToString)
                                Next
                                btnBP1_Click(New Object, New System.EventArgs)
                            End If

                        Case "Expenses debited to P & L A/c related to exempt income"
                            sprSchBP_Sheet1.Cells(19, 5).Text = AddLessAmount("Expenses debited to P & L A/c related to exempt income")
                        Case "Amount debited to P & L A/c to the extent disallowable u/s 36"
                            sprSchBP_Sheet1.Cells(28, 5).Text = AddLessAmount("Amount debited to P & L A/c to the extent disallowable u/s 36")
                        Case "Amount debited to P & L A/c to the extent disallowable u/s 37"
                            sprSchBP_Sheet1.Cells(29, 5).Text = AddLessAmount("Amount debited to P & L A/c to the extent disallowable u/s 37")
                        Case "Amount debited to P & L A/c to the extent disallowable u/s 40"
                            sprSchBP_Sheet1.Cells(30, 5).Text = AddLessAmount("Amount debited to P & L A/c to the extent disallowable u/s 40")
                        Case "Amount debited to P & L A/c to the extent disallowable u/s 40A"
                            sprSchBP_Sheet1.Cells(31, 5).Text = AddLessAmount("Amount debited to P & L A/c to the extent disallowable u/s 40A")
                        Case "Amount debited to P & L A/c disallowable u/s 43B"
                            sprSchBP_Sheet1.Cells(32, 5).Text = AddLessAmount("Amount debited to P & L A/c disallowable u/s 43B")
                        Case "Interest disallowable u/s 23 of the Micro, Small & Medium Ent. Development Act, 2006"
                            sprSchBP_Sheet1.Cells(33, 5).Text = AddLessAmount("Interest disallowable u/s 23 of the Micro, Small & Medium Ent. Development Act, 2006")
                        Case "Deemed income u/s 41"
                            sprSchBP_Sheet1.Cells(34, 5).Text = AddLessAmount("Deemed income u/s 41")
                        Case "Deemed income u/s 33AB/33ABA/33AC/35ABB/72A/80HHD/80-IA"

                            ' Section '33' details are placed by exact description into fixed rows
                            ' 0 to 11 of column 1 in sprBPSec, and the amounts matched are summed
                            ' into row 35. Example: 32AC 1000 and 72A 500 fill rows 0 and 9, and
                            ' row 35 gets 1500. Descriptions that match no case are neither shown
                            ' nor summed.
                            strsql = "SELECT Amount,Description FROM BussAdjDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND SectionName = '33'"
                            dt1 = New DataTable
                            dt1 = GetTable(strsql)

                            Dim AreaViseAmt As Double
                            If dt1.Rows.Count > 0 Then
                                For intM = 0 To dt1.Rows.Count - 1
                                    Select Case dt1.Rows(intM).Item("Description").ToString
                                        Case "Deemed Income u/s 32AC"
                                            sprBPSec_Sheet1.Cells(0, 1).Text = dt1.Rows(intM).Item("Amount").ToString
                                            AreaViseAmt = AreaViseAmt + Val(dt1.Rows(intM).Item("Amount").ToString)
                                        Case "Deemed Income u/s 32AD"
                                            sprBPSec_Sheet1.Cells(1, 1).Text = dt1.Rows(intM).Item("Amount").ToString
                                            AreaViseAmt = AreaViseAmt + Val(dt1.Rows(intM).Item("Amount").ToString)
                                        Case "Deemed income u/s 33AB"
                                            sprBPSec_Sheet1.Cells(2, 1).Text = dt1.Rows(intM).Item("Amount").ToString
                                            AreaViseAmt = AreaViseAmt + Val(dt1.Rows(intM).Item("Amount").ToString)
                                        Case "Deemed income u/s 33ABA"
                                            sprBPSec_Sheet1.Cells(3, 1).Text = dt1.Rows(intM).Item("Amount").ToString
                                            AreaViseAmt = AreaViseAmt + Val(dt1.Rows(intM).Item("Amount").ToString)
                                        Case "Deemed income u/s 35ABA"
                                            sprBPSec_Sheet1.Cells(4, 1).Text = dt1.Rows(intM).Item("Amount").ToString
                                            AreaViseAmt = AreaViseAmt + Val(dt1.Rows(intM).Item("Amount").ToString)
                                        Case "Deemed income u/s 35ABB"
                                            sprBPSec_Sheet1.Cells(5, 1).Text = dt1.Rows(intM).Item("Amount").ToString
                                            AreaViseAmt = AreaViseAmt + Val(dt1.Rows(intM).Item("Amount").ToString)
                                        Case "Deemed income u/s 35AC"
                                            sprBPSec_Sheet1.Cells(6, 1).Text = dt1.Rows(intM).Item("Amount").ToString
                                            AreaViseAmt = AreaViseAmt + Val(dt1.Rows(intM).Item("Amount").ToString)
                                        Case "Deemed Income u/s 40A(3A)"
                                            sprBPSec_Sheet1.Cells(7, 1).Text = dt1.Rows(intM).Item("Amount").ToString
                                            AreaViseAmt = AreaViseAmt + Val(dt1.Rows(intM).Item("Amount").ToString)
                                        Case "Deemed income u/s 33AC"
                                            sprBPSec_Sheet1.Cells(8, 1).Text = dt1.Rows(intM).Item("Amount").ToString
                                            AreaViseAmt = AreaViseAmt + Val(dt1.Rows(intM).Item("Amount").ToString)
                                        Case "Deemed income u/s 72A"
                                            sprBPSec_Sheet1.Cells(9, 1).Text = dt1.Rows(intM).Item("Amount").ToString
                                            AreaViseAmt = AreaViseAmt + Val(dt1.Rows(intM).Item("Amount").ToString)
                                        Case "Deemed income u/s 80HHD"
                                            sprBPSec_Sheet1.Cells(10, 1).Text = dt1.Rows(intM).Item("Amount").ToString
                                            AreaViseAmt = AreaViseAmt + Val(dt1.Rows(intM).Item("Amount").ToString)
                                        Case "Deemed income u/s 80-IA"
                                            sprBPSec_Sheet1.Cells(11, 1).Text = dt1.Rows(intM).Item("Amount").ToString
                                            AreaViseAmt = AreaViseAmt + Val(dt1.Rows(intM).Item("Amount").ToString)
                                    End Select
                                Next

                            End If
                            sprSchBP_Sheet1.Cells(35, 5).Text = AreaViseAmt

                        Case "Deemed income under section 43CA"
                            sprSchBP_Sheet1.Cells(36, 5).Text = AddLessAmount("Deemed income under section 43CA")
                        Case "Deduction allowable u/s 32(1)(iii)"
                            sprSchBP_Sheet1.Cells(40, 5).Text = AddLessAmount("Deduction allowable u/s 32(1)(iii)")
                        Case "Deduction u/s 35 in excess of amount debited to P & L A/c"
                            sprSchBP_Sheet1.Cells(43, 5).Text = AddLessAmount("Deduction u/s 35 in excess of amount debited to P & L A/c")
                        Case "Amt disallowable u/s 40 in any preceding PY but allowable during PY"
                            sprSchBP_Sheet1.Cells(44, 5).Text = AddLessAmount("Amt disallowable u/s 40 in any preceding PY but allowable during PY")
                        Case "Amt disallowable u/s 43B in any preceding PY but allowable during PY"
                            sprSchBP_Sheet1.Cells(45, 5).Text = AddLessAmount("Amt disallowable u/s 43B in any preceding PY but allowable during PY")
                        Case "Deduction allowable u/s 35AC"
                            Dim str_e As String = "SELECT sum(Amount) AS Amount FROM BussAdjDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND SectionName = '35AC' AND Description = "
                            strsql = str_e & "'Amount, if any, debited to profit and loss account'"
                            sprSchBP_Sheet1.Cells(47, 5).Text = Getsqlvalue(strsql, Nothing)
                            strsql = str_e & "'Amount allowable as deduction'"
                            sprSchBP_Sheet1.Cells(48, 5).Text = Getsqlvalue(strsql, Nothing)
                        Case "Investment allowance for acquisition and installation of new plant and machinery.[sec32AC]"
                            sprSchBP_Sheet1.Cells(42, 5).Text = AddLessAmount("Investment allowance for acquisition and installation of new plant and machinery.[sec32AC]")
                        ' These four cases add each entry's own AddLessAmt onto the cell. Repeated
                        ' entries therefore accumulate here, unlike the cases that fetch a total.
                        Case "Additions in accordance with section 28 to 44DA (Speculative Business)"
                            sprSchBP_Sheet1.Cells(68, 5).Value = Val(sprSchBP_Sheet1.Cells(68, 5).Value) + Val(dtAddLess.Rows(intaddless).Item("AddLessAmt").ToString)
                        Case "Deduction in accordance with section 28 to 44DA (Speculative Business)"
                            sprSchBP_Sheet1.Cells(69, 5).Value = Val(sprSchBP_Sheet1.Cells(69, 5).Value) + Val(dtAddLess.Rows(intaddless).Item("AddLessAmt").ToString)
                        Case "Additions in accordance with section 28 to 44DA (Specified Business)"
                            sprSchBP_Sheet1.Cells(73, 5).Value = Val(sprSchBP_Sheet1.Cells(73, 5).Value) + Val(dtAddLess.Rows(intaddless).Item("AddLessAmt").ToString)
                        Case "Deduction in accordance with section 28 to 44DA (Specified Business)"
                            sprSchBP_Sheet1.Cells(74, 5).Value = Val(sprSchBP_Sheet1.Cells(74, 5).Value) + Val(dtAddLess.Rows(intaddless).Item("AddLessAmt").ToString)

                        Case Else
                            ' Unmatched entries are totalled by AddLessType. Only "Add" and "Less"
                            ' count; any other type is ignored.
                            If dtAddLess.Rows(intaddless).Item("AddLessType") = "Add" Then
                                addtotal = addtotal + Val(IIf(IsDBNull(dtAddLess.Rows(intaddless).Item("AddLessAmt").ToString) = True, 0, Val(dtAddLess.Rows(intaddless).Item("AddLessAmt").ToString)))
                            ElseIf dtAddLess.Rows(intaddless).Item("AddLessType") = "Less" Then
                                lessamt = lessamt + Val(IIf(IsDBNull(dtAddLess.Rows(intaddless).Item("AddLessAmt").ToString) = True, 0, Val(dtAddLess.Rows(intaddless).Item("AddLessAmt").ToString)))
                            End If

                    End Select

                Next

                ' The add total goes to row 37 and the less total to row 50. Both are written only
                ' when BussAddLess had rows.
                sprSchBP_Sheet1.Cells(37, 5).Text = addtotal
                sprSchBP_Sheet1.Cells(50, 5).Text = lessamt
            End If

            ''end


            If dblSpeculationProfit <> 0 Or dblSpecifiedProfit <> 0 Then
                ' For each speculation or specified business, per-business sums are added on top
                ' of what the add/less pass already put in rows 68 and 69 (speculation) or 73 and
                ' 74 (specified). For specified businesses, the 35AD deduction sum also goes to
                ' row 76.
                For intA = 0 To dtBP.Rows.Count - 1
                    If dtBP.Rows(intA).Item("BusOrProfNature") = "Speculation Business" Then
                        strsql = "SELECT sum(AddLessAmt) AS AddLessAmt FROM BussAddLess WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND AddLessDesc = 'Any other item or items of addition u/s 28 to 44DA' AND BussSrNo = " & dtBP.Rows(intA).Item("SrNo").ToString
                        ' This addition sum has no DBNull test, unlike the other sums in this
                        ' loop. It relies on Val of the returned text.
                        sprSchBP_Sheet1.Cells(68, 5).Text = Val(sprSchBP_Sheet1.Cells(68, 5).Value) + Val(Getsqlvalue(strsql, Nothing).ToString)

                        strsql = "SELECT sum(AddLessAmt) AS AddLessAmt FROM BussAddLess WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND AddLessDesc = 'Deduction in accordance with section 28 to 44DA' AND BussSrNo = " & dtBP.Rows(intA).Item("SrNo").ToString
                        sprSchBP_Sheet1.Cells(69, 5).Text = Val(sprSchBP_Sheet1.Cells(69, 5).Value) + Val(IIf(IsDBNull(Getsqlvalue(strsql, Nothing)) = True, 0, Getsqlvalue(strsql, Nothing)))

                    ElseIf dtBP.Rows(intA).Item("BusOrProfNature") = "Specified Business" Then
                        strsql = "SELECT sum(AddLessAmt) AS AddLessAmt FROM BussAddLess WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND AddLessDesc = 'Any other item or items of addition u/s 28 to 44DA' AND BussSrNo = " & dtBP.Rows(intA).Item("SrNo").ToString
                        sprSchBP_Sheet1.Cells(73, 5).Text = Val(sprSchBP_Sheet1.Cells(73, 5).Value) + Val(IIf(IsDBNull(Getsqlvalue(strsql, Nothing)) = True, 0, Getsqlvalue(strsql, Nothing)))

                        strsql = "SELECT sum(AddLessAmt) AS AddLessAmt FROM BussAddLess WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND AddLessDesc = 'Deduction in accordance with section 28 to 44DA' AND BussSrNo = " & dtBP.Rows(intA).Item("SrNo").ToString
                        sprSchBP_Sheet1.Cells(74, 5).Text = Val(sprSchBP_Sheet1.Cells(74, 5).Value) + Val(IIf(IsDBNull(Getsqlvalue(strsql, Nothing)) = True, 0, Getsqlvalue(strsql, Nothing)))


                        strsql = "SELECT sum(AddLessAmt) AS AddLessAmt FROM BussAddLess WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND AddLessDesc = 'Deduction in accordance with section 35AD' AND BussSrNo = " & dtBP.Rows(intA).Item("SrNo").ToString
                        sprSchBP_Sheet1.Cells(76, 5).Text = Val(sprSchBP_Sheet1.Cells(76, 5).Value) + Val(IIf(IsDBNull(Getsqlvalue(strsql, Nothing)) = True, 0, Getsqlvalue(strsql, Nothing)))
                    Else

                    End If

                Next
            Else

            End If
            '''''''''
            sprSchBP_Change(Nothing, Nothing)
        End If


        '26.04.2014
        '''''S37
        strsql = "SELECT SrNo,Amount FROM BussAdjDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "'  AND SectionName = '37'order by SrNo"
        ' Section '37' amounts, ordered by SrNo, go down column 4 of sprOI from row 39, and row 46
        ' is jumped over. Example: eight rows land in rows 39 to 45 and then 47.
        dt1 = New DataTable
        dt1 = GetTable(strsql)
        rowindex = 39
        If dt1.Rows.Count > 0 Then
            For intM = 0 To dt1.Rows.Count - 1
                If rowindex = 46 Then
                    rowindex = 47
                End If
                sprOI_Sheet1.Cells(rowindex, 4).Value = IIf(IsDBNull(dt1.Rows(intM).Item("Amount").ToString) = True, 0, Val(dt1.Rows(intM).Item("Amount").ToString))
                rowindex = rowindex + 1
            Next
        End If
        '''''S36
        strsql = "SELECT SrNo,Amount FROM BussAdjDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "'  AND SectionName = '36'"
        ' Section '36' rows are placed by SrNo, not by order. SrNo 0 to 9 go to rows 16 to 25, 15
        ' goes to 26, 10 to 14 go to 27 to 31, and 16 goes to 32. Any other SrNo is ignored.
        dt1 = New DataTable
        dt1 = GetTable(strsql)
        rowindex = 16
        If dt1.Rows.Count > 0 Then
            For intM = 0 To dt1.Rows.Count - 1
                Select Case dt1.Rows(intM).Item("SrNo").ToString
                    Case "0"
                        sprOI_Sheet1.Cells(16, 4).Value = Val(dt1.Rows(intM).Item("Amount").ToString)
                    Case "1"
                        sprOI_Sheet1.Cells(17, 4).Value = Val(dt1.Rows(intM).Item("Amount").ToString)
                    Case "2"
                        sprOI_Sheet1.Cells(18, 4).Value = Val(dt1.Rows(intM).Item("Amount").ToString)
                    Case "3"
                        sprOI_Sheet1.Cells(19, 4).Value = Val(dt1.Rows(intM).Item("Amount").ToString)
                    Case "4"
                        sprOI_Sheet1.Cells(20, 4).Value = Val(dt1.Rows(intM).Item("Amount").ToString)
                    Case "5"
                        sprOI_Sheet1.Cells(21, 4).Value = Val(dt1.Rows(intM).Item("Amount").ToString)
                    Case "6"
                        sprOI_Sheet1.Cells(22, 4).Value = Val(dt1.Rows(intM).Item("Amount").ToString)
                    Case "7"
                        sprOI_Sheet1.Cells(23, 4).Value = Val(dt1.Rows(intM).Item("Amount").ToString)
                    Case "8"
                        sprOI_Sheet1.Cells(24, 4).Value = Val(dt1.Rows(intM).Item("Amount").ToString)
                    Case "9"
                        sprOI_Sheet1.Cells(25, 4).Value = Val(dt1.Rows(intM).Item("Amount").ToString)
                    Case "15"
                        sprOI_Sheet1.Cells(26, 4).Value = Val(dt1.Rows(intM).Item("Amount").ToString)
                    Case "10"
                        sprOI_Sheet1.Cells(27, 4).Value = Val(dt1.Rows(intM).Item("Amount").ToString)
                    Case "11"
                        sprOI_Sheet1.Cells(28, 4).Value = Val(dt1.Rows(intM).Item("Amount").ToString)
                    Case "12"
                        sprOI_Sheet1.Cells(29, 4).Value = Val(dt1.Rows(intM).Item("Amount").ToString)
                    Case "13"
                        sprOI_Sheet1.Cells(30, 4).Value = Val(dt1.Rows(intM).Item("Amount").ToString)
                    Case "14"
                        sprOI_Sheet1.Cells(31, 4).Value = Val(dt1.Rows(intM).Item("Amount").ToString)
                    Case "16"
                        sprOI_Sheet1.Cells(32, 4).Value = Val(dt1.Rows(intM).Item("Amount").ToString)
                End Select
            Next
        End If
        '''''S40

        strsql = "SELECT Amount FROM BussAdjDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "'  AND SectionName = '40'"
        ' Section '40' amounts go down column 4 from row 51. The query has no ORDER BY, so
        ' placement follows the order the database returns.
        dt1 = New DataTable
        dt1 = GetTable(strsql)
        rowindex = 51
        If dt1.Rows.Count > 0 Then
            For intM = 0 To dt1.Rows.Count - 1
                sprOI_Sheet1.Cells(rowindex, 4).Value = Val(dt1.Rows(intM).Item("Amount").ToString)
                rowindex = rowindex + 1
            Next
        End If
        strsql = "SELECT sum(AddLessAmt) AS AddLessAmt FROM BussAddLess WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND AddLessDesc = 'Amt disallowable u/s 40 in any preceding PY but allowable during PY' AND AddLessType = 'Less'"
        ' Row 60 gets the total of Less entries for the prior-year section 40 item across all
        ' businesses. An empty result becomes 0.
        sprOI_Sheet1.Cells(60, 4).Value = Val(Getsqlvalue(strsql, Nothing).ToString)
        ''''S40A

        strsql = "SELECT Amount FROM BussAdjDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "'  AND SectionName = '40A'"
        ' Section '40A' amounts fill column 4 from row 63, in returned order.
        dt1 = New DataTable
        dt1 = GetTable(strsql)
        rowindex = 63
        If dt1.Rows.Count > 0 Then
            For intM = 0 To dt1.Rows.Count - 1
                sprOI_Sheet1.Cells(rowindex, 4).Value = Val(dt1.Rows(intM).Item("Amount").ToString)
                rowindex = rowindex + 1
            Next
        End If

        '''''S43B DIC

        strsql = "SELECT Amount FROM BussAdjDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "'  AND SectionName = '43B disallowable'"
        ' Section '43B disallowable' amounts fill column 4 from row 78, in returned order.
        dt1 = New DataTable
        dt1 = GetTable(strsql)
        rowindex = 78
        If dt1.Rows.Count > 0 Then
            For intM = 0 To dt1.Rows.Count - 1
                sprOI_Sheet1.Cells(rowindex, 4).Value = Val(dt1.Rows(intM).Item("Amount").ToString)
                rowindex = rowindex + 1
            Next
        End If

        ''28.04.2014
        '''''S10A DIC
        rowindex = 0
        rowindex1 = 0
        ''''
        Dim dtAdjCh As New DataTable
        ' A single pass over all of the assessee's adjustment rows sends 10A rows to sprSch10A and
        ' 10AA rows to sprSch10AA, each with its own cursor. Rows of any other section are
        ' skipped. Here a sheet grows only when its cursor reaches RowCount, so no spare blank row
        ' is kept.
        strsql = "SELECT * FROM BussAdjDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "'"
        dtAdjCh = GetTable(strsql)
        If dtAdjCh.Rows.Count > 0 Then
            For intA = 0 To dtAdjCh.Rows.Count - 1
                If dtAdjCh.Rows(intA).Item("SectionName").ToString = "10A" Then
                    If rowindex >= sprSch10A_Sheet1.RowCount Then
                        sprSch10A_Sheet1.RowCount += 1
                    End If
                    sprSch10A_Sheet1.Cells(rowindex, 0).Text = dtAdjCh.Rows(intA).Item("Description").ToString
                    sprSch10A_Sheet1.Cells(rowindex, 1).Text = Val(dtAdjCh.Rows(intA).Item("Amount").ToString)
                    rowindex = rowindex + 1
                ElseIf dtAdjCh.Rows(intA).Item("SectionName").ToString = "10AA" Then
                    If rowindex1 >= sprSch10AA_Sheet1.RowCount Then
                        sprSch10AA_Sheet1.RowCount += 1
                    End If
                    sprSch10AA_Sheet1.Cells(rowindex1, 0).Text = dtAdjCh.Rows(intA).Item("Description").ToString
                    sprSch10AA_Sheet1.Cells(rowindex1, 1).Text = Val(dtAdjCh.Rows(intA).Item("Amount").ToString)
                    rowindex1 = rowindex1 + 1

                End If
            Next
        End If
        ' Both change handlers are called after the two sheets are filled, even when no rows were
        ' found. Each gets ChangeEventArgs for cell (0, 0) built on a new SpreadView of its own
        ' sheet.
        sprSch10A_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprSch10A), 0, 0))
        sprSch10AA_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprSch10AA), 0, 0))

    End Sub
End Class
