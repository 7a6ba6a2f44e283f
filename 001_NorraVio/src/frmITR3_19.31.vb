' Loads one assessee's business and profession records for the chosen assessment year from several
' tables and spreads them across the sprBusinessActivity, sprSchBP, sprPLAccount, sprOI,
' sprSch10AA, sprSchICDS and sprGST grids and the dtPL_44AE and dtBP_Exempt tables. FillScheduleBP
' reads the business list first and, only when it has rows, fills the activity grid, builds the
' goods-carriage rows, totals firm, LIC and AOP amounts, splits speculative and specified results,
' posts either book or deemed profit per business and routes add-back and deduction lines.
' Section-wise disallowances, 10A/10AA rows, ICDS totals and GST totals are then filled whether or
' not any business rows exist. Many target cells are added to rather than set, so any value
' already in them stays in the total. The grids' change handlers are invoked with Nothing
' arguments once the values are in place.
Partial Class frmITR3_19
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Takes no arguments and returns nothing; it works from intAssesseeNo, strAY, strsql,
    ''' blnIsMySql, dt1 and Connect, none of which are declared here. Every query is filtered by
    ''' that assessee number and assessment year, so both must be set before the call.
    ''' </summary>
    Private Sub FillScheduleBP()

        Dim intRowCount As Integer
        Dim dt As DataTable
        Dim drOS As DataTable
        Dim drSpeculationBuss() As DataRow

        Dim dRow As DataRow

        Dim blnBusiness As Boolean = False
        Dim dblDeemedProfit As Double
        Dim dblNetProfit As Double

        'BP
        strsql = "SELECT * FROM BusinessProfessionDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' "
        ' dt holds every business or profession row of the assessee and drives the whole block
        ' below; with no rows that block is skipped, and only the section-wise, 10A/10AA, ICDS and
        ' GST filling runs.
        dt = Connect.GetTable(strSql)
        strsql = "SELECT * FROM BookAccountDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " And AY = '" & strAY & "'"
        ' dtBookAccount rows are tied to a business by BussSrNo matching that business's SrNo;
        ' they supply the AOP amounts and the deemed-profit figures used further down.
        Dim dtBookAccount As DataTable = Connect.GetTable(strsql)
        strsql = "SELECT * FROM BussAddLess WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "'"
        ' dtAddLess holds the add-back and deduction lines, each with an AddLessType of Add or
        ' Less, a description, an amount and a BussSrNo linking it to one business.
        Dim dtAddLess As DataTable = Connect.GetTable(strsql)
        strsql = "SELECT * FROM BussAdjDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "'"
        ' drOS holds the adjustment rows keyed by SectionName and Description and is read through
        ' Select and Compute for many sections below. It is later replaced by the ICDS and GST
        ' results, so every use of the adjustment rows must come before that reload.
        drOS = Connect.GetTable(strsql)
        If dt.Rows.Count > 0 Then
            For intRow As Short = 0 To dt.Rows.Count - 1
                ' Keeps one spare empty row after the last filled one: with RowCount 3, filling
                ' row 2 raises RowCount to 4, and filling row 0 of a 3-row grid adds nothing.
                If intRow >= sprBusinessActivity_Sheet1.RowCount - 1 Then
                    sprBusinessActivity_Sheet1.RowCount = sprBusinessActivity_Sheet1.RowCount + 1
                End If
                sprBusinessActivity_Sheet1.Cells(intRow, 0).Text = dt.Rows(intRow).Item("BusinessCode").ToString
                ' Any en dash characters are removed from the name and the nature before they are
                ' shown.
                sprBusinessActivity_Sheet1.Cells(intRow, 1).Text = Replace(dt.Rows(intRow).Item("BusinessName").ToString, "–", "")
                sprBusinessActivity_Sheet1.Cells(intRow, 2).Text = Replace(dt.Rows(intRow).Item("BusinessNature").ToString, "–", "")

                'Set Max Length for Business Nature Column
                If Len(sprBusinessActivity_Sheet1.Cells(intRow, 2).Text) > 75 Then
                    ' The length test before Substring keeps it from throwing on shorter text; a
                    ' 90-character nature keeps only its first 75 characters.
                    sprBusinessActivity_Sheet1.Cells(intRow, 2).Text = sprBusinessActivity_Sheet1.Cells(intRow, 2).Text.Substring(0, 75)
                End If

                ' CHANGES MADE HERE FOR 44 AE
                Select Case dt.Rows(intRow).Item("AuditSection").ToString
                    ' AuditSection sets column 3: the two listed codes are copied as they are, and
                    ' any other value shows 44AE only when the Business column reads exactly 44AE
                    ' Details; otherwise column 3 keeps whatever it held.
                    Case "44AD"
                        sprBusinessActivity_Sheet1.Cells(intRow, 3).Text = "44AD"
                    Case "44ADA"
                        sprBusinessActivity_Sheet1.Cells(intRow, 3).Text = "44ADA"
                    Case Else
                        If dt.Rows(intRow).Item("Business").ToString = "44AE Details" Then

                            '===================================
                            'CHANGES MADE HERE (FOR AUDIT TAB)
                            '===================================
                            sprBusinessActivity_Sheet1.Cells(intRow, 3).Text = "44AE"


                            '--------------------------------------------
                            'FILLING GRID NOW (FOR AUDIT TAB NEED TO FILL 44 AE A/C SCHEDULE)

                            strsql = "select * FROM BussGoodsCarriage where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
                            ' The goods-carriage query is not narrowed by BussSrNo, so it returns
                            ' every vehicle of the assessee for the year. If several businesses
                            ' are 44AE, the table is cleared and rebuilt from the same rows on
                            ' each pass and cell (114, 6) receives the same total each time.
                            Dim dt_44AE As DataTable = Connect.GetTable(strsql)
                            Dim dbl44AEPL_AMT As Double = 0
                            ' dtPL_44AE is cleared first so rows from an earlier fill do not
                            ' remain alongside the new ones.
                            dtPL_44AE.Clear()

                            For i As Short = 0 To dt_44AE.Rows.Count - 1
                                Dim dr1 As DataRow : dr1 = dtPL_44AE.NewRow
                                dr1("AssesseeNo") = intAssesseeNo
                                dr1("AY") = strAY
                                ' Every schedule row gets the same Description, copied from the
                                ' Tag of P&L cell (114, 5).
                                dr1("Description") = sprPLAccount_Sheet1.Cells(114, 5).Tag
                                dr1("col1") = UCase(dt_44AE.Rows(i).Item("Desc44AE").ToString)
                                ' OwnedType is matched exactly to Owned, Leased or Hired and
                                ' mapped to OWN, LEASE or HIRED; any other value leaves col2
                                ' unassigned in the new row.
                                If dt_44AE.Rows(i).Item("OwnedType").ToString = "Owned" Then
                                    dr1("col2") = "OWN"
                                ElseIf dt_44AE.Rows(i).Item("OwnedType").ToString = "Leased" Then
                                    dr1("col2") = "LEASE"
                                ElseIf dt_44AE.Rows(i).Item("OwnedType").ToString = "Hired" Then
                                    dr1("col2") = "HIRED"
                                End If
                                ' Val turns blank or non-numeric text into 0 and reads only a
                                ' leading number, so text such as "12 T" gives 12.
                                dr1("col3") = Val(dt_44AE.Rows(i).Item("NoofTon").ToString)
                                dr1("col4") = Val(dt_44AE.Rows(i).Item("Months").ToString)
                                'ADDED ON 04 JAN 2015 --- ROAD CONSTRUCTOR PROBLUEM
                                If Val(dt_44AE.Rows(i).Item("Income44AEShown").ToString) >= Val(dt_44AE.Rows(i).Item("Income44AE").ToString) Then
                                    dr1("col5") = Val(dt_44AE.Rows(i).Item("Income44AEShown").ToString)
                                    dbl44AEPL_AMT = dbl44AEPL_AMT + Val(dt_44AE.Rows(i).Item("Income44AEShown").ToString)
                                Else
                                    dr1("col5") = Val(dt_44AE.Rows(i).Item("Income44AE").ToString)
                                    dbl44AEPL_AMT += Val(Val(dt_44AE.Rows(i).Item("Income44AE").ToString))
                                End If

                                dtPL_44AE.Rows.Add(dr1)
                            Next i
                            ' After the loop the sum of col5 over all vehicles replaces whatever
                            ' cell (114, 6) held; with no goods-carriage rows it becomes 0.
                            sprPLAccount_Sheet1.Cells(114, 6).Value = dbl44AEPL_AMT
                            ' END CHANGES MADE HERE
                        End If
                End Select
            Next intRow
            '========
            'WORKING FOR BP
            '========
            Dim blnBPLic As Boolean = False
            ' The two flags make each lookup below run at most once even when several business
            ' rows qualify: blnBPLic guards the firm/LLP query and blnBP_AOP guards the LIC agent
            ' query.
            Dim blnBP_AOP As Boolean = False
            ' Firm or LLP income is pulled only for a row whose NetProfitLoss reads as 0; the
            ' summed allowable salary and interest from BussIncomeFromFirm are added to cells (65,
            ' 5) and (68, 5). A zero-profit LIC agent row likewise adds the summed LIC income to
            ' (67, 5).
            For intRow As Short = 0 To dt.Rows.Count - 1
                'Added on 10 Mar, 2015 So As To Check Whether Sch P&L has LIC related amounts or not.
                If Val(dt.Rows(intRow).Item("NetProfitLoss").ToString) = 0 And Not blnBPLic And (dt.Rows(intRow).Item("BusOrProfNature").ToString = "Income from Firm" Or dt.Rows(intRow).Item("BusOrProfNature").ToString = "Income from LLP") Then
                    If Not blnIsMySql Then
                        ' The SQL Server form converts each value to bigint before summing, while
                        ' the MySQL form sums the columns as stored; both yield one row of three
                        ' totals.
                        strsql = "SELECT  sum(convert(bigint,SalaryAllowable)) as SalaryAllowable,sum(convert(bigint,InterestAllowable)) as InterestAllowable, sum(convert(bigint,TotalSalaryInterest)) AS TotalSalaryInterest FROM BussIncomeFromFirm WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "'"
                    Else
                        strsql = "SELECT  sum(SalaryAllowable) as SalaryAllowable,sum(InterestAllowable) as InterestAllowable, sum(TotalSalaryInterest) AS TotalSalaryInterest FROM BussIncomeFromFirm WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "'"
                    End If
                    ' dt1 is a field shared outside this method; the new DataTable created here is
                    ' replaced at once by the query result.
                    dt1 = New DataTable
                    dt1 = Connect.GetTable(strsql)
                    ' An aggregate query without GROUP BY gives one row even when nothing matches,
                    ' so this test passes and the NULL sums become empty text, which Val turns
                    ' into 0.
                    If dt1.Rows.Count > 0 Then
                        sprSchBP_Sheet1.Cells(65, 5).Text = Val(sprSchBP_Sheet1.Cells(65, 5).Value) + Val(dt1.Rows(0).Item("SalaryAllowable").ToString)
                        sprSchBP_Sheet1.Cells(68, 5).Text = Val(sprSchBP_Sheet1.Cells(68, 5).Value) + Val(dt1.Rows(0).Item("InterestAllowable").ToString)
                    End If
                    blnBPLic = True
                End If
                'Added on 10 Mar, 2015
                If Val(dt.Rows(intRow).Item("NetProfitLoss").ToString) = 0 And Not blnBP_AOP And dt.Rows(intRow).Item("BusOrProfNature").ToString = "LIC Agent" Then
                    ' Unlike the per-business LIC lookup in the deemed-profit pass, this sum is
                    ' not filtered by BussSrNo and so covers all LIC agent income of the assessee
                    ' for the year.
                    strsql = "SELECT sum(Income) FROM BussLICAgent WHERE AssesseeNo = " & intAssesseeNo.ToString & " And AY = '" & strAY & "'"
                    sprSchBP_Sheet1.Cells(67, 5).Text = Val(sprSchBP_Sheet1.Cells(67, 5).Value) + Val(Connect.Getsqlvalue(strsql, Nothing).ToString)
                    blnBP_AOP = True
                End If
            Next intRow
            ' Every book-account row adds its AOP salary, interest and commission to the same
            ' three cells fed by the firm and LIC lookups, so those cells end as combined totals;
            ' firm salary 20,000 plus two book rows with AOP salary 5,000 and 3,000 leaves 28,000
            ' in (65, 5).
            For intRow As Short = 0 To dtBookAccount.Rows.Count - 1
                sprSchBP_Sheet1.Cells(65, 5).Text = Val(sprSchBP_Sheet1.Cells(65, 5).Value) + Val(dtBookAccount.Rows(intRow).Item("AOPSalary").ToString)
                sprSchBP_Sheet1.Cells(68, 5).Text = Val(sprSchBP_Sheet1.Cells(68, 5).Value) + Val(dtBookAccount.Rows(intRow).Item("AOPInterest").ToString)
                sprSchBP_Sheet1.Cells(67, 5).Text = Val(sprSchBP_Sheet1.Cells(67, 5).Value) + Val(dtBookAccount.Rows(intRow).Item("AOPCommission").ToString)
            Next

            '------------------------------
            'FILLS DATA
            '-------------------------------
            Dim blnBusinessOtherThanSpeculation As Boolean
            ' These totals start at 0 and collect NetProfitLoss only from rows whose
            ' BusOrProfNature is exactly Speculation Business or Specified Business; every other
            ' nature is ignored in this pass.
            Dim dblNetProfitLossSpeculationBussiness As Double
            Dim dblNetProfitLossSpecifiedBussiness As Double

            dblNetProfit = 0
            For intRow As Short = 0 To dt.Rows.Count - 1
                If dt.Rows(intRow).Item("BusOrProfNature").ToString = "Speculation Business" Then
                    dblNetProfitLossSpeculationBussiness = dblNetProfitLossSpeculationBussiness + Val(dt.Rows(intRow).Item("NetProfitLoss").ToString)
                ElseIf dt.Rows(intRow).Item("BusOrProfNature").ToString = "Specified Business" Then
                    dblNetProfitLossSpecifiedBussiness = dblNetProfitLossSpecifiedBussiness + Val(dt.Rows(intRow).Item("NetProfitLoss").ToString)
                End If
            Next
            ' When either total is non-zero the user chooses how cell (1, 5) is built. On Yes
            ' every row, speculative and specified included, goes into (1, 5) and the two totals
            ' are also shown in (2, 5) and (3, 5). On No only the other rows go into (1, 5). With
            ' both totals zero no question is asked and all rows are added.
            If dblNetProfitLossSpeculationBussiness <> 0 Or dblNetProfitLossSpecifiedBussiness <> 0 Then
                If MsgBox("Whether Net Profit Loss from Speculative / Specified Business Mention in Profit & Loss Account.", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    ' With Yes, rows of 100,000 ordinary and -20,000 speculative put 80,000 into
                    ' (1, 5) and -20,000 into (2, 5), and that -20,000 is copied on to (101, 5).
                    For intRowCount = 0 To dt.Rows.Count - 1
                        sprSchBP_Sheet1.Cells(1, 5).Text = Val(sprSchBP_Sheet1.Cells(1, 5).Value) + Val(dt.Rows(intRowCount).Item("NetProfitLoss").ToString)
                    Next
                    sprSchBP_Sheet1.Cells(2, 5).Text = dblNetProfitLossSpeculationBussiness
                    sprSchBP_Sheet1.Cells(3, 5).Text = dblNetProfitLossSpecifiedBussiness

                    sprSchBP_Sheet1.Cells(101, 5).Text = sprSchBP_Sheet1.Cells(2, 5).Text
                    sprSchBP_Sheet1.Cells(106, 5).Text = sprSchBP_Sheet1.Cells(3, 5).Text

                    blnBusinessOtherThanSpeculation = True
                Else
                    ' DataTable.Select with Not In keeps only the rows whose nature is neither
                    ' Speculation Business nor Specified Business.
                    drSpeculationBuss = dt.Select("BusOrProfNature Not In('Speculation Business','Specified Business')", "")
                    For Each drow In drSpeculationBuss
                        sprSchBP_Sheet1.Cells(1, 5).Text = Val(sprSchBP_Sheet1.Cells(1, 5).Value) + Val(drow("NetProfitLoss").ToString)
                    Next
                    ' Cell (2, 5) is not written in this branch, so the test reads whatever it
                    ' already held. When that is zero the speculative total is split by sign: a
                    ' profit goes to (102, 5) and a loss goes, made positive, to (103, 5). For
                    ' example -15,000 writes 15,000 into (103, 5), and exactly 0 writes to neither
                    ' cell.
                    If Val(sprSchBP_Sheet1.Cells(2, 5).Value) <> 0 Then
                        sprSchBP_Sheet1.Cells(101, 5).Text = dblNetProfitLossSpeculationBussiness
                    Else
                        If dblNetProfitLossSpeculationBussiness > 0 Then
                            sprSchBP_Sheet1.Cells(102, 5).Text = dblNetProfitLossSpeculationBussiness
                        ElseIf dblNetProfitLossSpeculationBussiness < 0 Then
                            sprSchBP_Sheet1.Cells(103, 5).Text = -dblNetProfitLossSpeculationBussiness
                        End If
                    End If
                    ' On No the specified total replaces the content of (106, 5) only, and (3, 5)
                    ' is left as it was.
                    sprSchBP_Sheet1.Cells(106, 5).Text = dblNetProfitLossSpecifiedBussiness
                    blnBusinessOtherThanSpeculation = False
                End If
            Else
                For intRowCount = 0 To dt.Rows.Count - 1
                    sprSchBP_Sheet1.Cells(1, 5).Text = Val(sprSchBP_Sheet1.Cells(1, 5).Value) + Val(dt.Rows(intRowCount).Item("NetProfitLoss").ToString)
                Next
                blnBusinessOtherThanSpeculation = False
            End If

            dblNetProfit = Val(sprSchBP_Sheet1.Cells(1, 5).Value)

            ' Second pass over the businesses, skipping speculative and specified ones. For each,
            ' a deemed profit is worked out from the Business column and compared with the book
            ' profit adjusted by that business's own add and less lines. The larger of the two is
            ' added to cell (10, 5), (11, 5) or (12, 5) for 44AD, 44ADA or 44AE.
            For intRow As Short = 0 To dt.Rows.Count - 1
                If dt.Rows(intRow).Item("BusOrProfNature").ToString <> "Speculation Business" And dt.Rows(intRow).Item("BusOrProfNature").ToString <> "Specified Business" Then
                    ' dblDeemedProfit restarts at 0 for each business, and blnBusiness is cleared
                    ' at the end of every pass, so posting depends only on the current row's
                    ' Business value.
                    dblDeemedProfit = 0
                    'Deemed Profit
                    Select Case dt.Rows(intRow).Item("Business").ToString
                        Case "44AD Details"
                            ' Within 44AD the nature is trimmed before matching. The civil
                            ' construction and Case Else paths both add DeemedProfit and
                            ' Account6per from the linked book rows, LIC agents use the income
                            ' summed for this business alone, and government bond agents use
                            ' GovtAgentIncome.
                            Select Case dt.Rows(intRow).Item("BusOrProfNature").ToString.Trim
                                Case "Civil Construction (Contractor)"
                                    For intRowCount = 0 To dtBookAccount.Rows.Count - 1
                                        If dtBookAccount.Rows(intRowCount).Item("BussSrNo").ToString = dt.Rows(intRow).Item("SrNo").ToString Then
                                            ' One linked book row with DeemedProfit 80,000 and
                                            ' Account6per 12,000 gives a deemed profit of 92,000;
                                            ' book rows of other businesses fail the SrNo match
                                            ' and are skipped.
                                            dblDeemedProfit = dblDeemedProfit + Val(dtBookAccount.Rows(intRowCount).Item("DeemedProfit").ToString) + Val(dtBookAccount.Rows(intRowCount).Item("Account6per").ToString)
                                        End If
                                    Next intRowCount
                                Case "LIC Agent"
                                    strsql = "SELECT sum(Income) FROM BussLICAgent WHERE AssesseeNo = " & intAssesseeNo.ToString & " And AY = '" & strAY & "' And BussSrNo = " & dt.Rows(intRow).Item("SrNo").ToString
                                    dblDeemedProfit = Val(Connect.Getsqlvalue(strsql, Nothing).ToString)
                                Case "Agents of Govt. Bonds & Securities"
                                    For intRowCount = 0 To dtBookAccount.Rows.Count - 1
                                        If dtBookAccount.Rows(intRowCount).Item("BussSrNo").ToString = dt.Rows(intRow).Item("SrNo").ToString Then
                                            dblDeemedProfit = dblDeemedProfit + Val(dtBookAccount.Rows(intRowCount).Item("GovtAgentIncome").ToString)
                                        End If
                                    Next
                                Case Else
                                    For intRowCount = 0 To dtBookAccount.Rows.Count - 1
                                        If dtBookAccount.Rows(intRowCount).Item("BussSrNo").ToString = dt.Rows(intRow).Item("SrNo").ToString Then
                                            dblDeemedProfit = dblDeemedProfit + Val(dtBookAccount.Rows(intRowCount).Item("DeemedProfit").ToString) + Val(dtBookAccount.Rows(intRowCount).Item("Account6per").ToString)
                                        End If
                                    Next intRowCount
                            End Select
                            blnBusiness = True
                        Case "44ADA Details"
                            ' 44ADA takes only DeemedProfit from its linked book rows, without
                            ' Account6per.
                            For intRowCount = 0 To dtBookAccount.Rows.Count - 1
                                If dtBookAccount.Rows(intRowCount).Item("BussSrNo").ToString = dt.Rows(intRow).Item("SrNo").ToString Then
                                    dblDeemedProfit = dblDeemedProfit + Val(dtBookAccount.Rows(intRowCount).Item("DeemedProfit").ToString)
                                End If
                            Next
                            blnBusiness = True
                        Case "44AF Details"
                            ' 44AF sets the flag, but the posting blocks below have no case for
                            ' it, so its add/less lines are read and nothing is posted for it.
                            blnBusiness = True
                        Case "44AE Details"
                            'ADDED ON 04 JAN 2015
                            If Not blnIsMySql Then
                                ' For 44AE the deemed profit is the stored Income44AE summed for
                                ' this business only. The goods-carriage rows built earlier
                                ' instead used the larger of shown and computed income across all
                                ' vehicles.
                                strsql = "SELECT sum(convert(bigint,Income44AE)) AS Income44AE FROM BussGoodsCarriage WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND BussSrNo = " & dt.Rows(intRow).Item("SrNo").ToString
                            Else
                                strsql = "SELECT sum(Income44AE) AS Income44AE FROM BussGoodsCarriage WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND BussSrNo = " & dt.Rows(intRow).Item("SrNo").ToString
                            End If
                            dblDeemedProfit = Val(Connect.Getsqlvalue(strsql, Nothing).ToString)
                            blnBusiness = True
                        Case Else
                    End Select
                    If blnBusiness Then
                        Dim dblBusinessProfit As Double
                        Dim dblAddLessBussiness As Double
                        dblBusinessProfit = Val(dt.Rows(intRow).Item("NetProfitLoss").ToString)
                        ' Add lines of this business raise the adjustment and Less lines lower it;
                        ' lines carrying any other AddLessType are ignored. Both loops match
                        ' BussSrNo against this business's SrNo.
                        For introwcount = 0 To dtAddLess.Rows.Count - 1
                            If dtAddLess.Rows(introwcount).Item("AddLessType").ToString = "Add" And dtAddLess.Rows(introwcount).Item("BussSrNo").ToString = dt.Rows(intRow).Item("SrNo").ToString Then
                                dblAddLessBussiness = dblAddLessBussiness + Val(dtAddLess.Rows(introwcount).Item("AddLessAmt").ToString)
                            End If
                        Next
                        For introwcount = 0 To dtAddLess.Rows.Count - 1
                            If dtAddLess.Rows(introwcount).Item("AddLessType").ToString = "Less" And dtAddLess.Rows(introwcount).Item("BussSrNo").ToString = dt.Rows(intRow).Item("SrNo").ToString Then
                                dblAddLessBussiness = dblAddLessBussiness - Val(dtAddLess.Rows(introwcount).Item("AddLessAmt").ToString)
                            End If
                        Next
                        'BP
                        If dblBusinessProfit + dblAddLessBussiness >= dblDeemedProfit Then
                            ' This branch runs when the adjusted profit is at least the deemed
                            ' profit and posts the adjusted figure; otherwise the deemed profit is
                            ' posted. Profit 80,000 with add 5,000 and less 2,000 gives 83,000, so
                            ' against a deemed 90,000 the cell gets 90,000, while 95,000 against
                            ' 90,000 posts 95,000. A tie posts the adjusted profit.
                            Select Case dt.Rows(intRow).Item("Business").ToString
                                ' changes made here for 44AE
                                Case "44AD Details"
                                    sprSchBP_Sheet1.Cells(10, 5).Text = Val(sprSchBP_Sheet1.Cells(10, 5).Value) + (dblBusinessProfit + dblAddLessBussiness)
                                Case "44ADA Details"
                                    sprSchBP_Sheet1.Cells(11, 5).Text = Val(sprSchBP_Sheet1.Cells(11, 5).Value) + (dblBusinessProfit + dblAddLessBussiness)
                                Case "44AE Details"
                                    sprSchBP_Sheet1.Cells(12, 5).Text = Val(sprSchBP_Sheet1.Cells(12, 5).Value) + (dblBusinessProfit + dblAddLessBussiness)
                                Case Else
                            End Select
                        Else
                            Select Case dt.Rows(intRow).Item("Business").ToString
                                Case "44AD Details"
                                    sprSchBP_Sheet1.Cells(10, 5).Text = Val(sprSchBP_Sheet1.Cells(10, 5).Value) + dblDeemedProfit
                                Case "44ADA Details"
                                    sprSchBP_Sheet1.Cells(11, 5).Text = Val(sprSchBP_Sheet1.Cells(11, 5).Value) + dblDeemedProfit
                                Case "44AE Details"
                                    sprSchBP_Sheet1.Cells(12, 5).Text = Val(sprSchBP_Sheet1.Cells(12, 5).Value) + dblDeemedProfit
                                Case Else
                            End Select
                        End If
                    End If
                    blnBusiness = False
                End If
            Next intRow

            ' Negative totals are floored at 0, so -4,000 becomes 0 while 12,000 stays as it is.
            sprSchBP_Sheet1.Cells(10, 5).Text = IIf(Val(sprSchBP_Sheet1.Cells(10, 5).Value) < 0, 0, Val(sprSchBP_Sheet1.Cells(10, 5).Value))
            sprSchBP_Sheet1.Cells(11, 5).Text = IIf(Val(sprSchBP_Sheet1.Cells(11, 5).Value) < 0, 0, Val(sprSchBP_Sheet1.Cells(11, 5).Value))
            sprSchBP_Sheet1.Cells(12, 5).Text = IIf(Val(sprSchBP_Sheet1.Cells(12, 5).Value) < 0, 0, Val(sprSchBP_Sheet1.Cells(12, 5).Value))

            ' The floored values are copied unchanged into cells (83, 5) to (85, 5).
            sprSchBP_Sheet1.Cells(83, 5).Text = Val(sprSchBP_Sheet1.Cells(10, 5).Value)
            sprSchBP_Sheet1.Cells(84, 5).Text = Val(sprSchBP_Sheet1.Cells(11, 5).Value)
            sprSchBP_Sheet1.Cells(85, 5).Text = Val(sprSchBP_Sheet1.Cells(12, 5).Value)

            Dim dblAdditional As Double
            Dim dblDeduction As Double
            Dim dblDeemedAddition As Double

            ' Each add/less row is routed by its trimmed description. Cases that call Compute sum
            ' every row carrying that exact description across all businesses, so a description
            ' seen on several rows rewrites the same total each time. Cases that read the current
            ' row add up row by row, and descriptions with no case fall to the general Add or Less
            ' totals.
            If dtAddLess.Rows.Count > 0 Then
                For intRow As Integer = 0 To dtAddLess.Rows.Count - 1
                    Select Case dtAddLess.Rows(intRow).Item("AddLessDesc").ToString.Trim
                        Case "Depreciation debited to P & L A/c"
                            ' Compute's sum is turned to text and through Val into the number
                            ' placed in the cell.
                            sprSchBP_Sheet1.Cells(40, 5).Text = Val(dtAddLess.Compute("sum(AddLessAmt)", "AddLessDesc = 'Depreciation debited to P & L A/c'").ToString)
                        Case "Depreciation allowable as per Income Tax act"
                            sprSchBP_Sheet1.Cells(42, 5).Text = Val(dtAddLess.Compute("sum(AddLessAmt)", "AddLessDesc = 'Depreciation allowable as per Income Tax act'").ToString)

                            '  OTHER HEADS DATA FILLING HERE
                        Case "Income credited to P&L A/c consider under other heads of income"
                            'OtherHeadsIncome -> 4 to 8
                            sprSchBP_Sheet1.Cells(4, 5).Text = Val(drOS.Compute("sum(Amount)", "SectionName = 'OtherHeadsIncome' AND Description ='Salaries'").ToString)

                            ' These cells come from drOS rows of section OtherHeadsIncome, one per
                            ' Description, rather than from the add/less amount. A Description
                            ' with no rows makes Compute return DBNull, whose empty text Val reads
                            ' as 0.
                            sprSchBP_Sheet1.Cells(5, 5).Text = Val(drOS.Compute("sum(Amount)", "SectionName = 'OtherHeadsIncome' AND Description ='House Property'").ToString)

                            sprSchBP_Sheet1.Cells(6, 5).Text = Val(drOS.Compute("sum(Amount)", "SectionName = 'OtherHeadsIncome' AND Description ='Capital Gain'").ToString)

                            sprSchBP_Sheet1.Cells(7, 5).Text = Val(drOS.Compute("sum(Amount)", "SectionName = 'OtherHeadsIncome' AND Description ='Other Sources'").ToString)

                            sprSchBP_Sheet1.Cells(8, 5).Text = Val(drOS.Compute("sum(Amount)", "SectionName = 'OtherHeadsIncome' AND Description ='Us115BBF'").ToString)
                        Case "Expenses debited to P&L A/c considered under other heads of income"
                            ' The expense counterparts come from drOS section 'Expence Other Heads
                            ' Income', matched exactly as spelled, and fill cells (30, 5) to (34,
                            ' 5).
                            sprSchBP_Sheet1.Cells(30, 5).Text = Val(drOS.Compute("sum(Amount)", "SectionName = 'Expence Other Heads Income' AND Description ='Salaries'").ToString)

                            sprSchBP_Sheet1.Cells(31, 5).Text = Val(drOS.Compute("sum(Amount)", "SectionName = 'Expence Other Heads Income' AND Description ='House Property'").ToString)

                            sprSchBP_Sheet1.Cells(32, 5).Text = Val(drOS.Compute("sum(Amount)", "SectionName = 'Expence Other Heads Income' AND Description ='Capital Gain'").ToString)

                            sprSchBP_Sheet1.Cells(33, 5).Text = Val(drOS.Compute("sum(Amount)", "SectionName = 'Expence Other Heads Income' AND Description ='Other Sources'").ToString)

                            sprSchBP_Sheet1.Cells(34, 5).Text = Val(drOS.Compute("sum(Amount)", "SectionName = 'Expence Other Heads Income' AND Description ='Us115BBF'").ToString)

                        Case "Exempt Income included  in P & L A/c"

                            'PL Exempt
                            sprSchBP_Sheet1.Cells(25, 5).Text = Val(drOS.Compute("sum(Amount)", "SectionName = 'PL Exempt' AND Description ='Shares of income from firm(s)'").ToString)
                            sprSchBP_Sheet1.Cells(26, 5).Text = Val(drOS.Compute("sum(Amount)", "SectionName = 'PL Exempt' AND Description ='Shares of income from AOP/BOI'").ToString)
                            'charity
                            Dim drCharity() As DataRow = drOS.Select("SectionName = 'PL Exempt' AND Description Not in('Shares of income from firm(s)','Shares of income from AOP/BOI')", "")
                            ' Every PL Exempt row other than the two shares lines becomes a row of
                            ' dtBP_Exempt, carrying the Tag of cell (27, 3), its description and
                            ' its amount. Its amount is also added to cell (27, 5). The table is
                            ' cleared before the loop, while the cell keeps adding.
                            dtBP_Exempt.Clear()
                            For Each drow In drCharity
                                Dim drExp As DataRow : drExp = dtBP_Exempt.NewRow
                                drExp("AssesseeNo") = intAssesseeNo
                                drExp("AY") = strAY
                                drExp("Description") = sprSchBP_Sheet1.Cells(27, 3).Tag
                                drExp("col1") = drow("Description").ToString
                                drExp("col2") = Val(drow("Amount").ToString)
                                dtBP_Exempt.Rows.Add(drExp)
                                sprSchBP_Sheet1.Cells(27, 5).Value = Val(sprSchBP_Sheet1.Cells(27, 5).Value) + Val(drow("Amount").ToString)
                            Next

                        Case "Expenses debited to P & L A/c related to exempt income"

                            sprSchBP_Sheet1.Cells(36, 5).Text = Val(dtAddLess.Compute("sum(AddLessAmt)", "AddLessDesc='Expenses debited to P & L A/c related to exempt income'").ToString)
                        Case "Expenses debited to P & L A/c related to exempt income and disallowed u/s 14A"
                            sprSchBP_Sheet1.Cells(37, 5).Text = Val(dtAddLess.Compute("sum(AddLessAmt)", "AddLessDesc='Expenses debited to P & L A/c related to exempt income and disallowed u/s 14A'").ToString)
                            ' The 14A amount is also copied into the other-information grid at
                            ' (100, 4).
                            sprOI_Sheet1.Cells(100, 4).Text = Val(sprSchBP_Sheet1.Cells(37, 5).Value)


                            '=================
                            ' C. Disallowances of expenses or deemed incomes u/s 43B of the Income tax Act
                            '=================
                        Case "Amount debited to P & L A/c to the extent disallowable u/s 36"
                            sprSchBP_Sheet1.Cells(46, 5).Text = Val(dtAddLess.Compute("sum(AddLessAmt)", "AddLessDesc='Amount debited to P & L A/c to the extent disallowable u/s 36'").ToString)
                        Case "Amount debited to P & L A/c to the extent disallowable u/s 37"
                            sprSchBP_Sheet1.Cells(47, 5).Text = Val(dtAddLess.Compute("sum(AddLessAmt)", "AddLessDesc='Amount debited to P & L A/c to the extent disallowable u/s 37'").ToString)
                        Case "Amount debited to P & L A/c to the extent disallowable u/s 40"
                            sprSchBP_Sheet1.Cells(48, 5).Text = Val(dtAddLess.Compute("sum(AddLessAmt)", "AddLessDesc='Amount debited to P & L A/c to the extent disallowable u/s 40'").ToString)
                        Case "Amount debited to P & L A/c to the extent disallowable u/s 40A"
                            sprSchBP_Sheet1.Cells(49, 5).Text = Val(dtAddLess.Compute("sum(AddLessAmt)", "AddLessDesc='Amount debited to P & L A/c to the extent disallowable u/s 40A'").ToString)
                        Case "Amount debited to P & L A/c disallowable u/s 43B"
                            sprSchBP_Sheet1.Cells(50, 5).Text = Val(dtAddLess.Compute("sum(AddLessAmt)", "AddLessDesc='Amount debited to P & L A/c disallowable u/s 43B'").ToString)
                        Case "Interest disallowable u/s 23 of the Micro, Small & Medium Ent. Development Act, 2006"
                            sprSchBP_Sheet1.Cells(51, 5).Text = Val(dtAddLess.Compute("sum(AddLessAmt)", "AddLessDesc='Interest disallowable u/s 23 of the Micro, Small & Medium Ent. Development Act, 2006'").ToString)
                        Case "Deemed income u/s 41"
                            sprSchBP_Sheet1.Cells(52, 5).Text = Val(dtAddLess.Compute("sum(AddLessAmt)", "AddLessDesc='Deemed income u/s 41'").ToString)
                            ' The section 41 amount is also copied into the other-information grid
                            ' at (98, 4).
                            sprOI_Sheet1.Cells(98, 4).Value = Val(sprSchBP_Sheet1.Cells(52, 5).Value)

                        Case "Deemed income u/s 33AB/33ABA/33AC/35ABB/72A/80HHD/80-IA"

                            ' Rows of section '33' are placed by Description into cells (53, 5) to
                            ' (61, 5) as their raw text, while their numeric values are summed
                            ' into dblDeemedAddition and shown in (62, 5). A Description outside
                            ' the nine cases is left out of both.
                            Dim drIncInTotalIncomeasAce() As DataRow = drOS.Select("SectionName = '33'", "")

                            For Each drRow In drIncInTotalIncomeasAce
                                Select Case drRow("Description").ToString
                                    Case "Deemed Income u/s 32AD"

                                        sprSchBP_Sheet1.Cells(53, 5).Text = drRow("Amount").ToString
                                        dblDeemedAddition += Val(drRow("Amount").ToString)
                                    Case "Deemed income u/s 33AB"
                                        sprSchBP_Sheet1.Cells(54, 5).Text = drRow("Amount").ToString
                                        dblDeemedAddition += Val(drRow("Amount").ToString)
                                    Case "Deemed income u/s 33ABA"
                                        sprSchBP_Sheet1.Cells(55, 5).Text = drRow("Amount").ToString
                                        dblDeemedAddition += Val(drRow("Amount").ToString)
                                    Case "Deemed income u/s 35ABA"
                                        sprSchBP_Sheet1.Cells(56, 5).Text = drRow("Amount").ToString
                                        dblDeemedAddition += Val(drRow("Amount").ToString)
                                    Case "Deemed income u/s 35ABB"
                                        sprSchBP_Sheet1.Cells(57, 5).Text = drRow("Amount").ToString
                                        dblDeemedAddition += Val(drRow("Amount").ToString)
                                    Case "Deemed Income u/s 40A(3A)"
                                        sprSchBP_Sheet1.Cells(58, 5).Text = drRow("Amount").ToString
                                        dblDeemedAddition += Val(drRow("Amount").ToString)
                                    Case "Deemed income u/s 72A"
                                        sprSchBP_Sheet1.Cells(59, 5).Text = drRow("Amount").ToString
                                        dblDeemedAddition += Val(drRow("Amount").ToString)
                                    Case "Deemed income u/s 80HHD"
                                        sprSchBP_Sheet1.Cells(60, 5).Text = drRow("Amount").ToString
                                        dblDeemedAddition += Val(drRow("Amount").ToString)
                                    Case "Deemed income u/s 80-IA"
                                        sprSchBP_Sheet1.Cells(61, 5).Text = drRow("Amount").ToString
                                        dblDeemedAddition += Val(drRow("Amount").ToString)
                                End Select
                            Next
                            sprSchBP_Sheet1.Cells(62, 5).Text = dblDeemedAddition
                        Case "Deemed income under section 43CA"

                            ' These cases assign the Compute result directly instead of passing it
                            ' through Val, so the cell receives the sum's own text form.
                            sprSchBP_Sheet1.Cells(63, 5).Text = dtAddLess.Compute("sum(AddLessAmt)", "AddLessDesc='Deemed income under section 43CA'")
                        Case "Deduction allowable u/s 32(1)(iii)"
                            sprSchBP_Sheet1.Cells(73, 5).Text = dtAddLess.Compute("sum(AddLessAmt)", "AddLessDesc='Deduction allowable u/s 32(1)(iii)'")
                        Case "Deduction u/s 35 in excess of amount debited to P & L A/c"
                            sprSchBP_Sheet1.Cells(75, 5).Text = dtAddLess.Compute("sum(AddLessAmt)", "AddLessDesc='Deduction u/s 35 in excess of amount debited to P & L A/c'")
                        Case "Amt disallowable u/s 40 in any preceding PY but allowable during PY"
                            sprSchBP_Sheet1.Cells(76, 5).Text = dtAddLess.Compute("sum(AddLessAmt)", "AddLessDesc='Amt disallowable u/s 40 in any preceding PY but allowable during PY'")
                        Case "Amt disallowable u/s 43B in any preceding PY but allowable during PY"
                            sprSchBP_Sheet1.Cells(77, 5).Text = dtAddLess.Compute("sum(AddLessAmt)", "AddLessDesc='Amt disallowable u/s 43B in any preceding PY but allowable during PY'")
                        Case "Deduction in accordance with section 28 to 44DA (Speculative Business)"
                            ' Speculative deductions and additions read the current row and add
                            ' onto (103, 5) and (102, 5), which may already hold the split
                            ' speculative total. The specified ones below overwrite (108, 5) and
                            ' (107, 5), so with several such rows the last one wins.
                            sprSchBP_Sheet1.Cells(103, 5).Text = Val(sprSchBP_Sheet1.Cells(103, 5).Value) + Val(dtAddLess.Rows(intRow).Item("AddLessAmt").ToString)
                        Case "Additions in accordance with section 28 to 44DA (Speculative Business)"
                            sprSchBP_Sheet1.Cells(102, 5).Text = Val(sprSchBP_Sheet1.Cells(102, 5).Value) + Val(dtAddLess.Rows(intRow).Item("AddLessAmt").ToString)

                        Case "Deduction in accordance with section 28 to 44DA (Specified Business)"

                            sprSchBP_Sheet1.Cells(108, 5).Text = Val(dtAddLess.Rows(intRow).Item("AddLessAmt").ToString)

                        Case "Additions in accordance with section 28 to 44DA (Specified Business)"

                            sprSchBP_Sheet1.Cells(107, 5).Text = Val(dtAddLess.Rows(intRow).Item("AddLessAmt").ToString)

                        Case "Decrease in Profit or Increase in Loss on account of ICDS adjustments"
                            ' ICDS decreases add into (79, 5) and ICDS increases into (71, 5),
                            ' together with the positive 145A amounts handled in the next cases.
                            sprSchBP_Sheet1.Cells(79, 5).Text = Val(sprSchBP_Sheet1.Cells(79, 5).Value) + Val(dtAddLess.Rows(intRow).Item("AddLessAmt").ToString)

                            '========
                            'deviation in accrual of income i.e 5% deviation
                            '========
                        Case "Decrease in Profit or Increase in Loss because of deviation, method of valuation u/s 145A"
                            ' Only a positive 145A decrease counts: it sets (7, 4) to Yes, records
                            ' the amount in (9, 4) and adds it to (79, 5). Zero or negative
                            ' amounts change nothing.
                            If Val(dtAddLess.Rows(intRow).Item("AddLessAmt").ToString) > 0 Then
                                sprOI_Sheet1.Cells(7, 4).Text = "Yes"
                                sprOI_Sheet1.Cells(9, 4).Text = Val(dtAddLess.Rows(intRow).Item("AddLessAmt").ToString)
                                sprSchBP_Sheet1.Cells(79, 5).Text = Val(sprSchBP_Sheet1.Cells(79, 5).Value) + Val(dtAddLess.Rows(intRow).Item("AddLessAmt").ToString)

                            End If

                        Case "Increase in Profit or Decrease in Loss on account of ICDS adjustments"
                            sprSchBP_Sheet1.Cells(71, 5).Text = Val(sprSchBP_Sheet1.Cells(71, 5).Value) + Val(dtAddLess.Rows(intRow).Item("AddLessAmt").ToString)
                        Case "Increase in Profit or Decrease in Loss because of deviation, method of valuation u/s 145A"
                            ' A positive 145A increase sets (7, 4) to Yes, records the amount in
                            ' (8, 4) and adds it to (71, 5); zero or negative amounts are ignored.
                            If Val(dtAddLess.Rows(intRow).Item("AddLessAmt").ToString) > 0 Then
                                sprOI_Sheet1.Cells(7, 4).Text = "Yes"
                                sprOI_Sheet1.Cells(8, 4).Text = Val(dtAddLess.Rows(intRow).Item("AddLessAmt").ToString)
                                sprSchBP_Sheet1.Cells(71, 5).Text = Val(sprSchBP_Sheet1.Cells(71, 5).Value) + Val(dtAddLess.Rows(intRow).Item("AddLessAmt").ToString)

                            End If
                        Case Else
                            ' Descriptions without a case feed the general totals by type: Add
                            ' rows go to dblAdditional, shown in (64, 5), and Less rows to
                            ' dblDeduction, shown in (78, 5). Add 3,000 and 2,000 with Less 1,500
                            ' gives 5,000 and 1,500.
                            If dtAddLess.Rows(intRow).Item("AddLessType").ToString = "Add" Then
                                dblAdditional = dblAdditional + Val(dtAddLess.Rows(intRow).Item("AddLessAmt").ToString)
                            ElseIf dtAddLess.Rows(intRow).Item("AddLessType").ToString = "Less" Then
                                dblDeduction = dblDeduction + Val(dtAddLess.Rows(intRow).Item("AddLessAmt").ToString)
                            End If
                    End Select
                Next
                sprSchBP_Sheet1.Cells(64, 5).Text = dblAdditional
                sprSchBP_Sheet1.Cells(78, 5).Text = dblDeduction
            End If


            ' For each speculative or specified business, the add and deduction lines recorded
            ' against its own SrNo under the general 28 to 44DA descriptions are added on top.
            ' Specified businesses also add the 35AD deduction into (108, 5). When no rows match,
            ' Compute gives empty text, so 0 is added.
            If dblNetProfitLossSpeculationBussiness <> 0 Or dblNetProfitLossSpecifiedBussiness <> 0 Then
                For intRow As Short = 0 To dt.Rows.Count - 1
                    If dt.Rows(intRow).Item("BusOrProfNature") = "Speculation Business" Then
                        sprSchBP_Sheet1.Cells(102, 5).Text = Val(sprSchBP_Sheet1.Cells(102, 5).Value) + Val(dtAddLess.Compute("sum(AddLessAmt)", "AddLessDesc = 'Any other item or items of addition u/s 28 to 44DA' AND BussSrNo = " & dt.Rows(intRow).Item("SrNo").ToString & "").ToString)
                        sprSchBP_Sheet1.Cells(103, 5).Text = Val(sprSchBP_Sheet1.Cells(103, 5).Value) + Val(dtAddLess.Compute("sum(AddLessAmt)", "AddLessDesc = 'Deduction in accordance with section 28 to 44DA' AND BussSrNo = " & dt.Rows(intRow).Item("SrNo").ToString & "").ToString)

                    Else
                        If dt.Rows(intRow).Item("BusOrProfNature") = "Specified Business" Then
                            sprSchBP_Sheet1.Cells(107, 5).Text = Val(sprSchBP_Sheet1.Cells(107, 5).Value) + Val(dtAddLess.Compute("sum(AddLessAmt)", "AddLessDesc = 'Any other item or items of addition u/s 28 to 44DA' AND BussSrNo = " & dt.Rows(intRow).Item("SrNo").ToString & "").ToString)
                            sprSchBP_Sheet1.Cells(108, 5).Text = Val(sprSchBP_Sheet1.Cells(108, 5).Value) + Val(dtAddLess.Compute("sum(AddLessAmt)", "AddLessDesc = 'Deduction in accordance with section 28 to 44DA' AND BussSrNo = " & dt.Rows(intRow).Item("SrNo").ToString & "").ToString)
                            sprSchBP_Sheet1.Cells(108, 5).Text = Val(sprSchBP_Sheet1.Cells(108, 5).Value) + Val(dtAddLess.Compute("sum(AddLessAmt)", "AddLessDesc = 'Deduction in accordance with section 35AD' AND BussSrNo = " & dt.Rows(intRow).Item("SrNo").ToString & "").ToString)

                        End If
                    End If

                Next intRow

            End If

            ' sprSchBP_Change is invoked directly with Nothing for sender and arguments once the
            ' business schedule is filled; it is invoked again after the ICDS grid is filled.
            sprSchBP_Change(Nothing, Nothing)
        End If

        'C. AMOUNT DEBITED TO P|L NOT DEDUCTIBLE IN ANY OTHER HEAD
        '-------------------------------------------------------

        ' i) As per section 37
        'Other Information
        Dim drS37() As DataRow = drOS.Select("SectionName = '37'", "")
        ' From here on the code runs whether or not any business rows were found and reads only
        ' drOS. Section 37 rows are summed into cells (38, 4) to (46, 4) by Description, so
        ' repeated descriptions add together.
        For Each drow In drS37
            Select Case drow("Description").ToString
                Case "Expenditure of capital nature"
                    sprOI_Sheet1.Cells(38, 4).Value = Val(sprOI_Sheet1.Cells(38, 4).Value) + Val(drow("Amount").ToString)
                Case "Expenditure of personal nature"
                    sprOI_Sheet1.Cells(39, 4).Value = Val(sprOI_Sheet1.Cells(39, 4).Value) + Val(drow("Amount").ToString)
                Case "Expenditure laid out or expended wholly and exclusively NOT for the purpose of business or profession"
                    sprOI_Sheet1.Cells(40, 4).Value = Val(sprOI_Sheet1.Cells(40, 4).Value) + Val(drow("Amount").ToString)
                Case "Expenditure on advertisement in any souvenir etc. published by political party"
                    sprOI_Sheet1.Cells(41, 4).Value = Val(sprOI_Sheet1.Cells(41, 4).Value) + Val(drow("Amount").ToString)
                Case "Expenditure by way of penalty or fine"
                    sprOI_Sheet1.Cells(42, 4).Value = Val(sprOI_Sheet1.Cells(42, 4).Value) + Val(drow("Amount").ToString)
                Case "Any other penalty or fine"
                    sprOI_Sheet1.Cells(43, 4).Value = Val(sprOI_Sheet1.Cells(43, 4).Value) + Val(drow("Amount").ToString)
                Case "Expenditure incurred for any purpose which is an offence or which is provibited by law"
                    sprOI_Sheet1.Cells(44, 4).Value = Val(sprOI_Sheet1.Cells(44, 4).Value) + Val(drow("Amount").ToString)
                Case "Amount of any liability of a contingent nature"
                    sprOI_Sheet1.Cells(45, 4).Value = Val(sprOI_Sheet1.Cells(45, 4).Value) + Val(drow("Amount").ToString)
                Case "Any other amount not allowable u/s 37"
                    sprOI_Sheet1.Cells(46, 4).Value = Val(sprOI_Sheet1.Cells(46, 4).Value) + Val(drow("Amount").ToString)
            End Select
        Next
        'End C (i)


        'ii) As per section 36
        Dim drS36() As DataRow = drOS.Select("SectionName = '36'", "")
        ' Section 36 rows are assigned, not added, so when two rows share a Description the later
        ' one replaces the earlier amount in cells (18, 4) to (35, 4).
        For Each drow In drS36
            Select Case drow("Description").ToString
                Case "Premium paid for insurance against risk of damage or destruction of stocks or store"
                    sprOI_Sheet1.Cells(18, 4).Value = Val(drow("Amount").ToString)
                Case "Premium paid for insurance on the health of employees"
                    sprOI_Sheet1.Cells(19, 4).Value = Val(drow("Amount").ToString)
                Case "Any sum paid to an employee as bonus or commission where such sum otherwise payable as profits or dividend"
                    sprOI_Sheet1.Cells(20, 4).Value = Val(drow("Amount").ToString)
                Case "Any amount of interest paid in respect of borrowed capital"
                    sprOI_Sheet1.Cells(21, 4).Value = Val(drow("Amount").ToString)
                Case "Amount of discount on zero coupon bond"
                    sprOI_Sheet1.Cells(22, 4).Value = Val(drow("Amount").ToString)
                Case "Amount of contributions to a reconginsed providend fund"
                    sprOI_Sheet1.Cells(23, 4).Value = Val(drow("Amount").ToString)
                Case "Amount of contributions to an approved superannuation fund"
                    sprOI_Sheet1.Cells(24, 4).Value = Val(drow("Amount").ToString)
                Case "Amount of contribution to a pension scheme referred to in section 80CCD"
                    sprOI_Sheet1.Cells(25, 4).Value = Val(drow("Amount").ToString)
                Case "Amount of contributions to an approved graduity"
                    sprOI_Sheet1.Cells(26, 4).Value = Val(drow("Amount").ToString)
                Case "Amount of contributions to any other fund"
                    sprOI_Sheet1.Cells(27, 4).Value = Val(drow("Amount").ToString)
                Case "Any sum received from employee as a contribution to any PF or superannuation fund or any fund setup under ESI act"
                    sprOI_Sheet1.Cells(28, 4).Value = Val(drow("Amount").ToString)
                Case "Amount of bad & doubtful debts"
                    sprOI_Sheet1.Cells(29, 4).Value = Val(drow("Amount").ToString)
                Case "Provision for bad & doubtful debts"
                    sprOI_Sheet1.Cells(30, 4).Value = Val(drow("Amount").ToString)
                Case "Amount transfer to any special reserve"
                    sprOI_Sheet1.Cells(31, 4).Value = Val(drow("Amount").ToString)
                Case "Expenditure for the purpose of promoting family planning amongst employees"
                    sprOI_Sheet1.Cells(32, 4).Value = Val(drow("Amount").ToString)
                Case "Amount of securities transaction paid in respect of transaction in securities if such income is not included in business income"
                    sprOI_Sheet1.Cells(33, 4).Value = Val(drow("Amount").ToString)
                Case "Marked to market loss or other expected loss as computed in accordance with the ICDS notified u/s 145(2)[36(1)(xviii)]"
                    sprOI_Sheet1.Cells(34, 4).Value = Val(drow("Amount").ToString)
                Case "Any other disallowance"
                    sprOI_Sheet1.Cells(35, 4).Value = Val(drow("Amount").ToString)
            End Select
        Next

        ' (iii)---- DISALLOWANCE U/S 40 ---------
        '40(a)
        Dim drS40() As DataRow = drOS.Select("SectionName = '40'", "")
        ' Section 40 rows are also assigned, the last row winning, into cells (49, 4) to (57, 4).
        For Each drow In drS40
            Select Case drow("Description").ToString
                Case "Amount disallowable under section 40 (a)(i), on account of non-compliance with the provisions of Chapter XVII-B"
                    sprOI_Sheet1.Cells(49, 4).Value = Val(drow("Amount").ToString)
                Case "Amount disallowable under section 40(a)(ia) on account of non-compliance with the provisions of Chapter XVII-B"
                    sprOI_Sheet1.Cells(50, 4).Value = Val(drow("Amount").ToString)
                Case "Amount disallowable under section 40 (a)(ib), on account of non-compliance with the provisions of Chapter VIII of the Finance Act, 2016"
                    sprOI_Sheet1.Cells(51, 4).Value = Val(drow("Amount").ToString)
                Case "Amount disallowable under section 40(a)(iii) on account of non-compliance with the provisions of Chapter XVII-B"
                    sprOI_Sheet1.Cells(52, 4).Value = Val(drow("Amount").ToString)
                Case "Amount of tax or rate levied on the basis of profits"
                    sprOI_Sheet1.Cells(53, 4).Value = Val(drow("Amount").ToString)
                Case "Amount paid as wealth tax"
                    sprOI_Sheet1.Cells(54, 4).Value = Val(drow("Amount").ToString)
                Case "Amount paid by way of royalty, license fee, service fee etc. as per section 40(a)(iib)"
                    sprOI_Sheet1.Cells(55, 4).Value = Val(drow("Amount").ToString)
                Case "Amount of interest, salary, bonus, commission or remuneration paid to any partner or member"
                    sprOI_Sheet1.Cells(56, 4).Value = Val(drow("Amount").ToString)
                Case "Any other disallowance"
                    sprOI_Sheet1.Cells(57, 4).Value = Val(drow("Amount").ToString)
            End Select
        Next

        '---40A---
        Dim drS40A() As DataRow = drOS.Select("SectionName = '40A'", "")
        ' Section 40A rows accumulate into cells (61, 4) to (65, 4).
        For Each drow In drS40A
            Select Case drow("Description").ToString
                Case "Amount paid to persons specified in section 40A(2)(b)"
                    sprOI_Sheet1.Cells(61, 4).Value = Val(sprOI_Sheet1.Cells(61, 4).Value) + Val(drow("Amount").ToString)
                Case "Amount in excess of twenty thousand rupees paid otherwise than by account payee cheque or draft"
                    sprOI_Sheet1.Cells(62, 4).Value = Val(sprOI_Sheet1.Cells(62, 4).Value) + Val(drow("Amount").ToString)
                Case "Provision for payment of gradiuty"
                    sprOI_Sheet1.Cells(63, 4).Value = Val(sprOI_Sheet1.Cells(63, 4).Value) + Val(drow("Amount").ToString)
                Case "Any sum paid as an employer for setting up or as contribution to any fund, trust, company, AOP, or BOI or society or any other institution"
                    sprOI_Sheet1.Cells(64, 4).Value = Val(sprOI_Sheet1.Cells(64, 4).Value) + Val(drow("Amount").ToString)
                Case "Any other disallowance"
                    sprOI_Sheet1.Cells(65, 4).Value = Val(sprOI_Sheet1.Cells(65, 4).Value) + Val(drow("Amount").ToString)
            End Select
        Next

        'section 43B disallowed
        Dim drSec43B() As DataRow = drOS.Select("SectionName = '43B disallowable'", "")
        ' Disallowed 43B rows accumulate into (77, 4) to (83, 4). The allowed ones below use (68,
        ' 4) to (74, 4) for the same kinds of items, and each Description must match the stored
        ' text exactly, spelling included.
        For Each drow In drSec43B
            Select Case drow("Description").ToString
                Case "Any sum in the nature of tax, duty, cess or fee under any law"
                    sprOI_Sheet1.Cells(77, 4).Value = Val(sprOI_Sheet1.Cells(77, 4).Value) + Val(drow("Amount").ToString)
                Case "Any sum payable by way of contribution to any provident fund or superannuation fund or graduity fund or any other fund for the welfare of employees"
                    sprOI_Sheet1.Cells(78, 4).Value = Val(sprOI_Sheet1.Cells(78, 4).Value) + Val(drow("Amount").ToString)
                Case "Any sum payable to an employee as bonus or commission for services rendered"
                    sprOI_Sheet1.Cells(79, 4).Value = Val(sprOI_Sheet1.Cells(79, 4).Value) + Val(drow("Amount").ToString)
                Case "Any sum payable as interest on any loan or borrowing from any public financial institution or a state financial corporation or a state Industrial investment corporation"
                    sprOI_Sheet1.Cells(80, 4).Value = Val(sprOI_Sheet1.Cells(80, 4).Value) + Val(drow("Amount").ToString)
                Case "Any sum payable as interest on any loan or borrowing from any scheduled bank"
                    sprOI_Sheet1.Cells(81, 4).Value = Val(sprOI_Sheet1.Cells(81, 4).Value) + Val(drow("Amount").ToString)
                Case "Any sum payable towards leave encashment"
                    sprOI_Sheet1.Cells(82, 4).Value = Val(sprOI_Sheet1.Cells(82, 4).Value) + Val(drow("Amount").ToString)
                Case "Any sum payable to the Indian Railways for the use of railway assets"
                    sprOI_Sheet1.Cells(83, 4).Value = Val(sprOI_Sheet1.Cells(83, 4).Value) + Val(drow("Amount").ToString)
            End Select
        Next

        'section 43B allowed
        Dim drSec43BAllowed() As DataRow = drOS.Select("SectionName = '43B Allowable'", "")
        For Each drow In drSec43BAllowed
            Select Case drow("Description").ToString
                Case "Any sum in the nature of tax, duty, cess or fee under any law"
                    sprOI_Sheet1.Cells(68, 4).Value = Val(sprOI_Sheet1.Cells(68, 4).Value) + Val(drow("Amount").ToString)
                Case "Any sum payable by way of contribution to any provident fund or superannuation fund or graduity fund or any other fund for the welfare of employees"
                    sprOI_Sheet1.Cells(69, 4).Value = Val(sprOI_Sheet1.Cells(69, 4).Value) + Val(drow("Amount").ToString)
                Case "Any sum payable to an employee as bonus or commission for services rendered"
                    sprOI_Sheet1.Cells(70, 4).Value = Val(sprOI_Sheet1.Cells(70, 4).Value) + Val(drow("Amount").ToString)
                Case "Any sum payable as interest on any loan or borrowing from any public financial institution or a state financial corporation or a stste Industrial investment corporation"
                    sprOI_Sheet1.Cells(71, 4).Value = Val(sprOI_Sheet1.Cells(71, 4).Value) + Val(drow("Amount").ToString)
                Case "Any sum payable as interest on any loan or borrowing from any scheduled bank"
                    sprOI_Sheet1.Cells(72, 4).Value = Val(sprOI_Sheet1.Cells(72, 4).Value) + Val(drow("Amount").ToString)
                Case "Any sum payable towards leave encashment"
                    sprOI_Sheet1.Cells(73, 4).Value = Val(sprOI_Sheet1.Cells(73, 4).Value) + Val(drow("Amount").ToString)
                Case "Any sum payable to the Indian Railways for the use of railway assets"
                    sprOI_Sheet1.Cells(74, 4).Value = Val(sprOI_Sheet1.Cells(74, 4).Value) + Val(drow("Amount").ToString)
            End Select
        Next

        '--- SECTION 10AA ---
        intRowCount = 0
        ' intRowCount held a leftover loop value, so it is reset to 0 before serving as the grid
        ' row index here. Rows of sections 10A and 10AA go into sprSch10AA in drOS order, growing
        ' the grid with the same spare-row rule as the activity grid.
        Dim drSection10AA() As DataRow = drOS.Select("SectionName in ('10A','10AA')", "")
        For Each drow In drSection10AA
            If intRowCount >= sprSch10AA_Sheet1.RowCount - 1 Then
                sprSch10AA_Sheet1.RowCount = sprSch10AA_Sheet1.RowCount + 1
            End If
            sprSch10AA_Sheet1.Cells(intRowCount, 0).Value = drow("Description").ToString
            sprSch10AA_Sheet1.Cells(intRowCount, 1).Value = Val(drow("Amount").ToString)
            intRowCount = intRowCount + 1
        Next

        strsql = "select sum(ICDSAmount) as ICDSAmount,ICDSDesc  from ScheduleICDS where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' group by ICDSDesc"
        ' drOS is cleared and then replaced by the ICDS query, which gives one row per ICDSDesc
        ' with its summed amount; no adjustment-row lookups can follow this point.
        drOS.Clear()
        drOS = Connect.GetTable(strsql)
        For intRow As Short = 0 To drOS.Rows.Count - 1
            If intRow >= sprSchICDS_Sheet1.RowCount - 1 Then
                sprSchICDS_Sheet1.RowCount = sprSchICDS_Sheet1.RowCount + 1
            End If
            sprSchICDS_Sheet1.Cells(intRow, 0).Text = drOS.Rows(intRow).Item("ICDSDesc").ToString
            ' The summed amount is written as raw text without Val, so a NULL sum shows as empty
            ' text.
            sprSchICDS_Sheet1.Cells(intRow, 1).Text = drOS.Rows(intRow).Item("ICDSAmount").ToString
        Next
        ' Both change handlers are invoked once the ICDS grid is filled, so the business schedule
        ' handler runs for a second time here.
        sprSchICDS_Change(Nothing, Nothing)
        sprSchBP_Change(Nothing, Nothing)

        ' GST amounts are summed per GSTINNo and listed one row per GSTINNo, growing sprGST with
        ' the same spare-row rule; the amount goes through Val, so a NULL sum shows as 0.
        strsql = "select GSTINNo,sum(GSTAmt) as GSTAmt from GSTDetails where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' group by GSTINNo"
        drOS = New DataTable
        drOS.Clear()
        drOS = Connect.GetTable(strsql)

        For intRow As Short = 0 To drOS.Rows.Count - 1
            If intRow >= sprGST_Sheet1.RowCount - 1 Then
                sprGST_Sheet1.RowCount = sprGST_Sheet1.RowCount + 1
            End If
            sprGST_Sheet1.Cells(intRow, 0).Text = drOS.Rows(intRow).Item("GSTINNo").ToString
            sprGST_Sheet1.Cells(intRow, 1).Text = Val(drOS.Rows(intRow).Item("GSTAmt").ToString)
        Next


    End Sub

End Class
