' Loads the business and profession records saved for the current assessee number and assessment
' year, and spreads them across several FarPoint Spread grids on the form: the business activity
' list, the main business schedule, its exempt-income and deemed-income side grids, the
' other-information sheet, the 10AA grid and the ICDS grid. FillScheduleBP reads three tables up
' front: business details, add/less adjustments and adjustment details. Only when business rows
' exist does it total net profit by nature, ask the user how speculative and specified results
' were booked, compare 44AE presumptive income and map each add/less description to a fixed
' schedule cell. Section-wise adjustment details then fill the other-information sheet whether or
' not business rows exist, and ICDS totals are queried last. The grids' change handlers are called
' directly at the end, so derived cells are recomputed from what this routine wrote.
Imports System.Data.OleDb
Imports System.Security.Cryptography
Imports MySql.Data.MySqlClient
Imports FarPoint.Win.Spread.CellType
Imports System.Math
Imports OpenQA.Selenium
Imports OpenQA.Selenium.PhantomJS


Partial Public Class frmITR6
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the business schedule from the database for intAssesseeNo and strAY, which are
    ''' form-level values that must already be set. Many target cells are added to rather than
    ''' overwritten, for example row 55 of the schedule and most section 36, 40A and 43B cells, so
    ''' the result depends on what the grids held before the call.
    ''' </summary>
    Private Sub FillScheduleBP()
        ' Business rows, add/less rows and adjustment-detail rows are each read once and reused by
        ' the in-memory Select and Compute calls below, so later steps query the database only for
        ' the firm sums, the 44AE sums and the ICDS totals.
        Dim dtBusinessProfession, dtBussAddLess, dtBussAdjDetails As DataTable
        Dim k As Integer = 0

        Dim drs As DataRow
        Dim drt As DataRow
        Dim drd As DataRow
        Dim drr As DataRow
        Dim drc As DataRow
        Dim drSec33() As DataRow
        Dim drcBP() As DataRow

        ' Running totals of net profit: all other business income, speculation business only, and
        ' specified business only. As locals they start at zero on each call.
        Dim dblAllOtherIncome, dblTotalIncomeProfitFrmSpeculation, dblTotalIncomeProfitFrmSpecifiedBusiness As Double
        Dim dblDeemedIncome As Double

        ' Add and Less totals for add/less rows whose description matches no explicit case below;
        ' they are written to rows 40 and 50 of the schedule.
        Dim dblTotalAddition As Double = 0, dblTotalDeduction As Double = 0
        Dim k1 As Short
        ' Next free row in the exempt-income grid. It is kept across the whole add/less loop so
        ' appended rows never overwrite earlier ones.
        Dim ExemptIncome As Integer
        ' Set only for a 44AE business in the current iteration and cleared at the end of each
        ' iteration.
        Dim blnpresumptiveIncomeApplicable As Boolean
        Dim blnSpecifiedSpeculativeYes As Boolean


        Dim drFilter() As DataRow
        Dim drFilter1() As DataRow
        Dim drFilter2() As DataRow
        Dim drFilter3() As DataRow
        Dim drFilter4() As DataRow
        Dim drFilter5() As DataRow

        Dim blnNatureofBus As Boolean = False
        Dim strFind As String

        ' All three queries filter on the same assessee number and assessment-year text, so the
        ' three tables describe the same return.
        strsql = "SELECT * FROM BusinessProfessionDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' "

        dtBusinessProfession = GetTable(strsql)

        strsql = "SELECT * FROM BussAddLess WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "'"
        dtBussAddLess = GetTable(strsql)

        strsql = "SELECT * FROM BussAdjDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "'"
        dtBussAdjDetails = GetTable(strsql)

        ' Everything from here through the first sprSchBP_Change call runs only when at least one
        ' business row exists. The section-wise and ICDS parts further down run in every case.
        If dtBusinessProfession.Rows.Count > 0 Then

            ' First pass over the business rows: list them in the activity grid, total net profit
            ' by nature and pick up firm/LLP remuneration.
            For k = 0 To dtBusinessProfession.Rows.Count - 1

                ' The grid grows as soon as k reaches its last row, which keeps one blank row
                ' below the data. Example: with RowCount 3, writing row k=2 raises RowCount to 4.
                If k >= sprBusinessActivity_Sheet1.RowCount - 1 Then
                    sprBusinessActivity_Sheet1.RowCount += 1
                End If

                sprBusinessActivity_Sheet1.Cells(k, 0).Text = dtBusinessProfession.Rows(k).Item("BusinessCode").ToString
                ' Codes of up to three characters get exactly one leading zero. Example: "123"
                ' becomes "0123" and "12" becomes "012".
                If Len(sprBusinessActivity_Sheet1.Cells(k, 0).Text) <= 3 Then
                    sprBusinessActivity_Sheet1.Cells(k, 0).Text = "0" & sprBusinessActivity_Sheet1.Cells(k, 0).Text
                End If
                sprBusinessActivity_Sheet1.Cells(k, 1).Text = dtBusinessProfession.Rows(k).Item("BusinessNature").ToString
                If dtBusinessProfession.Rows(k).Item("BusinessNature").ToString = "44AD Details" Then blnNatureofBus = True

                ' The flag is overwritten on every row, so the last business row decides it. A
                ' DBNull value gives False, and any other value is run through Val, so a non-zero
                ' number gives True.
                blnBPSetOff = IIf(IsDBNull(dtBusinessProfession.Rows(k).Item("SetOffFlag")), False, Val(dtBusinessProfession.Rows(k).Item("SetOffFlag").ToString()))

                ' Net profit is read through Val, so a blank or non-numeric value counts as 0 in
                ' these totals.
                If dtBusinessProfession.Rows(k).Item("BusOrProfNature").ToString = "Speculation Business" Then dblTotalIncomeProfitFrmSpeculation = dblTotalIncomeProfitFrmSpeculation + Val(dtBusinessProfession.Rows(k).Item("NetProfitLoss").ToString)
                If dtBusinessProfession.Rows(k).Item("BusOrProfNature").ToString = "Specified Business" Then dblTotalIncomeProfitFrmSpecifiedBusiness = dblTotalIncomeProfitFrmSpecifiedBusiness + Val(dtBusinessProfession.Rows(k).Item("NetProfitLoss").ToString)

                ' Both combos are reassigned on each row, so the last row's values stay. The
                ' turnover mapping runs the other way: a stored "True" shows "No".
                cbo115BA.Text = If(dtBusinessProfession.Rows(k).Item("Opting115BA").ToString = "True", "Yes", "No")
                ' Example: a stored TotalTurnOver of "False", or any text other than "True", shows
                ' "Yes".
                cboTurnOver.Text = If(dtBusinessProfession.Rows(k).Item("TotalTurnOver").ToString = "True", "No", "Yes")

                ' For any firm or LLP row, salary and interest are summed over every
                ' BussIncomeFromFirm row for the assessee and year, not only this business.
                ' Several such rows therefore rewrite the same totals.
                If dtBusinessProfession.Rows(k).Item("BusOrProfNature").ToString = "Income from Firm" _
                Or dtBusinessProfession.Rows(k).Item("BusOrProfNature").ToString = "Income from LLP" Then
                    ' blnIsMySql picks the SQL dialect: the other dialect gets an explicit bigint
                    ' conversion before SUM, while MySQL sums the column directly.
                    If blnIsMySql = False Then
                        strsql = "SELECT " _
                        & " sum(convert(bigint,SalaryAllowable)) as SalaryAllowable,sum(convert(bigint,InterestAllowable)) as InterestAllowable," _
                        & " sum(convert(bigint,TotalSalaryInterest)) AS TotalSalaryInterest" _
                        & " FROM BussIncomeFromFirm" _
                        & " WHERE AssesseeNo = " & intAssesseeNo.ToString _
                        & " AND AY = '" & strAY & "'"
                    Else
                        strsql = "SELECT " _
                        & " sum(SalaryAllowable) as SalaryAllowable,sum(InterestAllowable) as InterestAllowable," _
                        & " sum(TotalSalaryInterest) AS TotalSalaryInterest" _
                        & " FROM BussIncomeFromFirm" _
                        & " WHERE AssesseeNo = " & intAssesseeNo.ToString _
                        & " AND AY = '" & strAY & "'"
                    End If
                    dt1 = New DataTable
                    dt1 = GetTable(strsql)
                    ' An aggregate query without GROUP BY returns one row even when nothing
                    ' matches. Its NULL sums become empty strings, and Val turns those into 0.
                    If dt1.Rows.Count > 0 Then
                        txtBPSalary.Text = Val(dt1.Rows(0).Item("SalaryAllowable").ToString)
                        txtBPInterest.Text = Val(dt1.Rows(0).Item("InterestAllowable").ToString)
                    End If
                End If
            Next

            ' The user is asked only when the speculation or specified total is non-zero. Rows of
            ' those natures whose profits net to exactly zero lead to the no-prompt branch, where
            ' every row is summed.
            If dblTotalIncomeProfitFrmSpeculation <> 0 Or dblTotalIncomeProfitFrmSpecifiedBusiness <> 0 Then
                ' On Yes, row 1 holds every business's net profit and rows 2 and 3 split out
                ' speculation and specified. On No, row 1 excludes them and rows 2 and 3 are left
                ' unchanged. Example: 100000 ordinary plus 20000 speculation gives row 1 = 120000
                ' and row 2 = 20000 on Yes, and row 1 = 100000 on No. Row 68 gets 20000 either
                ' way.
                If MsgBox("Whether Net Profit Loss from Speculative/Specified Business included in Profit & Loss Account", vbYesNo) = vbYes Then

                    For k = 0 To dtBusinessProfession.Rows.Count - 1
                        dblAllOtherIncome = dblAllOtherIncome + Val(dtBusinessProfession.Rows(k).Item("NetProfitLoss").ToString)
                    Next

                    sprSchBP_Sheet1.Cells(1, 5).Text = dblAllOtherIncome
                    dblAllOtherIncome = 0
                    sprSchBP_Sheet1.Cells(2, 5).Text = dblTotalIncomeProfitFrmSpeculation
                    sprSchBP_Sheet1.Cells(3, 5).Text = dblTotalIncomeProfitFrmSpecifiedBusiness
                    ' Rows 68 and 73 are copied from the cell text of rows 2 and 3, so they carry
                    ' the same figures as the speculation and specified totals.
                    sprSchBP_Sheet1.Cells(68, 5).Text = sprSchBP_Sheet1.Cells(2, 5).Text
                    sprSchBP_Sheet1.Cells(73, 5).Text = sprSchBP_Sheet1.Cells(3, 5).Text
                    blnSpecifiedSpeculativeYes = True
                Else
                    ' Speculation and specified rows are skipped so that row 1 holds only the
                    ' remaining businesses.
                    For k = 0 To dtBusinessProfession.Rows.Count - 1
                        If dtBusinessProfession.Rows(k).Item("BusOrProfNature").ToString = "Speculation Business" _
                        Or dtBusinessProfession.Rows(k).Item("BusOrProfNature").ToString = "Specified Business" Then
                            Continue For
                        End If
                        dblAllOtherIncome = dblAllOtherIncome + Val(dtBusinessProfession.Rows(k).Item("NetProfitLoss").ToString)
                    Next
                    sprSchBP_Sheet1.Cells(1, 5).Text = dblAllOtherIncome
                    dblAllOtherIncome = 0
                    sprSchBP_Sheet1.Cells(68, 5).Text = dblTotalIncomeProfitFrmSpeculation
                    sprSchBP_Sheet1.Cells(73, 5).Text = dblTotalIncomeProfitFrmSpecifiedBusiness
                    blnSpecifiedSpeculativeYes = False
                End If
            Else
                ' Neither special total is non-zero, so every row's net profit goes into row 1
                ' with no question asked.
                For k = 0 To dtBusinessProfession.Rows.Count - 1
                    dblAllOtherIncome = dblAllOtherIncome + Val(dtBusinessProfession.Rows(k).Item("NetProfitLoss").ToString)
                Next
                sprSchBP_Sheet1.Cells(1, 5).Text = dblAllOtherIncome
                blnSpecifiedSpeculativeYes = False
            End If

            dblAllOtherIncome = Val(sprSchBP_Sheet1.Cells(1, 5).Value)
            ' Book profit plus adjustments of every 44AE business, whichever branch below is
            ' taken. It is clamped at 0 and written to row 10.
            Dim dblPresumptiveAddition As Double = 0

            ' Second pass over the business rows: the 44AE presumptive comparison. Speculation and
            ' specified businesses are skipped.
            For k = 0 To dtBusinessProfession.Rows.Count - 1

                If dtBusinessProfession.Rows(k).Item("BusOrProfNature").ToString = "Speculation Business" _
                Or dtBusinessProfession.Rows(k).Item("BusOrProfNature").ToString = "Specified Business" Then Continue For

                Dim dblpresumptiveIncome As Double = 0

                ' The business type is matched only on its first four characters, so any Business
                ' value starting with "44AE" qualifies.
                strFind = Strings.Left(dtBusinessProfession.Rows(k).Item("Business").ToString, 4)
                If strFind = "44AE" Then


                    ' The goods-carriage income is summed only for the vehicles whose BussSrNo
                    ' equals this business's SrNo, with the same dialect split as the firm query
                    ' above.
                    If blnIsMySql = False Then
                        strsql = "SELECT" _
                        & " sum(convert(bigint,Income44AE)) AS Income44AE" _
                        & " FROM BussGoodsCarriage" _
                        & " WHERE AssesseeNo = " & intAssesseeNo.ToString _
                        & " AND AY = '" & strAY & "' AND BussSrNo = " & dtBusinessProfession.Rows(k).Item("SrNo").ToString
                    Else
                        strsql = "SELECT" _
                            & " sum(Income44AE) AS Income44AE" _
                            & " FROM BussGoodsCarriage" _
                            & " WHERE AssesseeNo = " & intAssesseeNo.ToString _
                            & " AND AY = '" & strAY & "' AND BussSrNo = " & dtBusinessProfession.Rows(k).Item("SrNo").ToString
                    End If

                    ' A NULL sum, when no vehicles match, passes through ToString and Val and
                    ' becomes 0, so any profit figure of zero or more beats it.
                    dblpresumptiveIncome = Val(Getsqlvalue(strsql, Nothing).ToString)
                    blnpresumptiveIncomeApplicable = True
                End If


                If blnpresumptiveIncomeApplicable = True Then
                    Dim dblAdditionsOnAccountOfCouncil As Double = 0
                    ' Book net profit for this business, read through Val so a blank value counts
                    ' as 0.
                    Dim dblNetProfOrLossBussi = Val(dtBusinessProfession.Rows(k).Item("NetProfitLoss").ToString)

                    ' Add/less rows are matched to the business by comparing BussSrNo and SrNo as
                    ' text.
                    For k1 = 0 To dtBussAddLess.Rows.Count - 1
                        If dtBussAddLess.Rows(k1).Item("AddLessType").ToString = "Add" And dtBussAddLess.Rows(k1).Item("BussSrNo").ToString = dtBusinessProfession.Rows(k).Item("SrNo").ToString Then
                            dblAdditionsOnAccountOfCouncil = dblAdditionsOnAccountOfCouncil + Val(dtBussAddLess.Rows(k1).Item("AddLessAmt").ToString)
                        End If
                    Next
                    ' Both passes add AddLessAmt into the same total, so Add rows and Less rows
                    ' for this SrNo are combined by summation.
                    For k1 = 0 To dtBussAddLess.Rows.Count - 1
                        If dtBussAddLess.Rows(k1).Item("AddLessType").ToString = "Less" And dtBussAddLess.Rows(k1).Item("BussSrNo").ToString = dtBusinessProfession.Rows(k).Item("SrNo").ToString Then
                            dblAdditionsOnAccountOfCouncil = dblAdditionsOnAccountOfCouncil + Val(dtBussAddLess.Rows(k1).Item("AddLessAmt").ToString)
                        End If
                    Next

                    ' Row 55 takes the larger of book-plus-adjustments and the 44AE income.
                    ' Example: book 300000 plus adjustments 20000 is 320000; against a 44AE income
                    ' of 270000, row 55 gains 320000; against 400000, it gains 400000.
                    ' dblPresumptiveAddition gains 320000 in both cases.
                    If dblNetProfOrLossBussi + dblAdditionsOnAccountOfCouncil >= dblpresumptiveIncome Then
                        dblPresumptiveAddition = dblPresumptiveAddition + dblNetProfOrLossBussi + dblAdditionsOnAccountOfCouncil
                        sprSchBP_Sheet1.Cells(55, 5).Text = Val(sprSchBP_Sheet1.Cells(55, 5).Value) + (dblNetProfOrLossBussi + dblAdditionsOnAccountOfCouncil)
                    Else
                        sprSchBP_Sheet1.Cells(55, 5).Text = Val(sprSchBP_Sheet1.Cells(55, 5).Value) + dblpresumptiveIncome
                        dblPresumptiveAddition = dblPresumptiveAddition + dblNetProfOrLossBussi + dblAdditionsOnAccountOfCouncil
                    End If

                End If
                ' The flag is declared outside the loop, so it must be cleared here or a later
                ' non-44AE business would repeat the comparison with a presumptive income of 0.
                blnpresumptiveIncomeApplicable = False
            Next

            ' Negative results are floored at 0 after all businesses are added, so one business's
            ' loss can offset another's gain before the floor applies.
            sprSchBP_Sheet1.Cells(55, 5).Text = IIf(Val(sprSchBP_Sheet1.Cells(55, 5).Value) < 0, 0, Val(sprSchBP_Sheet1.Cells(55, 5).Value))
            sprSchBP_Sheet1.Cells(10, 5).Text = IIf(dblPresumptiveAddition < 0, 0, dblPresumptiveAddition)


            ' Maps each add/less row to a schedule cell by its trimmed description. Most cases
            ' recompute a sum over the whole table with Compute, so repeated descriptions rewrite
            ' the same total. The cases from row 313 to row 338 of the schedule instead add each
            ' row's own amount.
            If dtBussAddLess.Rows.Count > 0 Then
                For k2 As Integer = 0 To dtBussAddLess.Rows.Count - 1
                    Select Case dtBussAddLess.Rows(k2).Item("AddLessDesc").ToString.Trim
                        Case "Depreciation debited to P & L A/c"
                            ' DataTable.Compute returns DBNull when no row passes the filter, and
                            ' ToString plus Val turn that into 0.
                            sprSchBP_Sheet1.Cells(25, 5).Text = Val(dtBussAddLess.Compute("sum(AddLessAmt)", "AddLessDesc = 'Depreciation debited to P & L A/c'").ToString)
                        Case "Depreciation allowable as per Income Tax act"
                            sprSchBP_Sheet1.Cells(27, 5).Text = Val(dtBussAddLess.Compute("sum(AddLessAmt)", "AddLessDesc = 'Depreciation allowable as per Income Tax act'").ToString)
                        Case "Income credited to P&L A/c consider under other heads of income"
                            ' This case ignores the triggering add/less amount and pulls the three
                            ' other-head figures from the adjustment-detail table instead, keyed
                            ' by SectionName and Description.
                            sprSchBP_Sheet1.Cells(4, 5).Text = Val(dtBussAdjDetails.Compute("sum(Amount)", "SectionName = 'OtherHeadsIncome' AND Description ='House Property'").ToString)
                            sprSchBP_Sheet1.Cells(5, 5).Text = Val(dtBussAdjDetails.Compute("sum(Amount)", "SectionName = 'OtherHeadsIncome' AND Description ='Capital Gain'").ToString)
                            sprSchBP_Sheet1.Cells(6, 5).Text = Val(dtBussAdjDetails.Compute("sum(Amount)", "SectionName = 'OtherHeadsIncome' AND Description ='Other Sources'").ToString)
                        Case "Expenses debited to P&L A/c considered under other heads of income"
                            sprSchBP_Sheet1.Cells(17, 5).Text = Val(dtBussAdjDetails.Compute("sum(Amount)", "SectionName = 'Expence Other Heads Income' AND Description ='House Property'").ToString)
                            sprSchBP_Sheet1.Cells(18, 5).Text = Val(dtBussAdjDetails.Compute("sum(Amount)", "SectionName = 'Expence Other Heads Income' AND Description ='Capital Gain'").ToString)
                            sprSchBP_Sheet1.Cells(19, 5).Text = Val(dtBussAdjDetails.Compute("sum(Amount)", "SectionName = 'Expence Other Heads Income' AND Description ='Other Sources'").ToString)
                        Case "Exempt Income included  in P & L A/c"
                            ' Shares from firms and from AOP/BOI go to fixed rows 12 and 13. Every
                            ' other 'PL Exempt' description is listed one per row in the
                            ' exempt-income grid.
                            sprSchBP_Sheet1.Cells(12, 5).Text = Val(dtBussAdjDetails.Compute("sum(Amount)", "SectionName = 'PL Exempt' AND Description ='Shares of income from firm(s)'").ToString)
                            sprSchBP_Sheet1.Cells(13, 5).Text = Val(dtBussAdjDetails.Compute("sum(Amount)", "SectionName = 'PL Exempt' AND Description ='Shares of income from AOP/BOI'").ToString)
                            drcBP = dtBussAdjDetails.Select("SectionName = 'PL Exempt' AND Description Not in('Shares of income from firm(s)','Shares of income from AOP/BOI')", "")
                            For Each drBP As DataRow In drcBP
                                ' Same growth rule as the activity grid: one blank row is kept
                                ' below the last filled row.
                                If ExemptIncome >= sprBP1_Sheet1.RowCount - 1 Then
                                    sprBP1_Sheet1.RowCount += 1
                                End If

                                sprBP1_Sheet1.Cells(ExemptIncome, 0).Text = drBP.Item("Description").ToString
                                sprBP1_Sheet1.Cells(ExemptIncome, 1).Text = Val(drBP.Item("Amount").ToString)

                                ExemptIncome = ExemptIncome + 1
                            Next

                            ' The button's click handler is invoked directly with dummy sender and
                            ' arguments once the exempt grid is filled, so it sees the rows just
                            ' written.
                            btnBP1_Click(New Object, New EventArgs)


                        Case "Expenses debited to P & L A/c related to exempt income"
                            sprSchBP_Sheet1.Cells(22, 5).Text = Val(dtBussAddLess.Compute("sum(AddLessAmt)", "AddLessDesc='Expenses debited to P & L A/c related to exempt income'").ToString)
                        Case "Amount debited to P & L A/c to the extent disallowable u/s 36"
                            sprSchBP_Sheet1.Cells(31, 5).Text = Val(dtBussAddLess.Compute("sum(AddLessAmt)", "AddLessDesc='Amount debited to P & L A/c to the extent disallowable u/s 36'").ToString)
                        Case "Amount debited to P & L A/c to the extent disallowable u/s 37"
                            sprSchBP_Sheet1.Cells(32, 5).Text = Val(dtBussAddLess.Compute("sum(AddLessAmt)", "AddLessDesc='Amount debited to P & L A/c to the extent disallowable u/s 37'").ToString)
                        Case "Amount debited to P & L A/c to the extent disallowable u/s 40"
                            sprSchBP_Sheet1.Cells(33, 5).Text = Val(dtBussAddLess.Compute("sum(AddLessAmt)", "AddLessDesc='Amount debited to P & L A/c to the extent disallowable u/s 40'").ToString)
                        Case "Amount debited to P & L A/c to the extent disallowable u/s 40A"
                            sprSchBP_Sheet1.Cells(34, 5).Text = Val(dtBussAddLess.Compute("sum(AddLessAmt)", "AddLessDesc='Amount debited to P & L A/c to the extent disallowable u/s 40A'").ToString)
                        Case "Amount debited to P & L A/c disallowable u/s 43B"
                            sprSchBP_Sheet1.Cells(35, 5).Text = Val(dtBussAddLess.Compute("sum(AddLessAmt)", "AddLessDesc='Amount debited to P & L A/c disallowable u/s 43B'").ToString)
                        Case "Interest disallowable u/s 23 of the Micro, Small & Medium Ent. Development Act, 2006"
                            sprSchBP_Sheet1.Cells(36, 5).Text = Val(dtBussAddLess.Compute("sum(AddLessAmt)", "AddLessDesc='Interest disallowable u/s 23 of the Micro, Small & Medium Ent. Development Act, 2006'").ToString)
                        Case "Deemed income u/s 41"
                            sprSchBP_Sheet1.Cells(37, 5).Text = Val(dtBussAddLess.Compute("sum(AddLessAmt)", "AddLessDesc='Deemed income u/s 41'").ToString)

                        ' Deemed-income details come from the section '33' adjustment rows, not
                        ' from the add/less amount. Each recognised description fills a fixed row
                        ' of the section grid, and its amount adds to the total written to
                        ' schedule row 38.
                        Case "Deemed income u/s 33AB/33ABA/33AC/35ABB/72A/80HHD/80-IA"
                            drSec33 = dtBussAdjDetails.Select("SectionName = '33'", "")
                            For Each drs In drSec33
                                ' Descriptions must match exactly, including letter case. An
                                ' unrecognised description writes nothing and adds nothing to the
                                ' total.
                                Select Case drs.Item("Description").ToString
                                    Case "Deemed Income u/s 32AC"
                                        ' The grid receives the raw stored text, while the total
                                        ' uses Val, so a non-numeric amount shows as typed but
                                        ' counts as 0.
                                        sprBPSec_Sheet1.Cells(0, 1).Text = drs.Item("Amount").ToString
                                        dblDeemedIncome = dblDeemedIncome + Val(drs.Item("Amount").ToString)
                                    Case "Deemed Income u/s 32AD"
                                        sprBPSec_Sheet1.Cells(1, 1).Text = drs.Item("Amount").ToString
                                        dblDeemedIncome = dblDeemedIncome + Val(drs.Item("Amount").ToString)
                                    Case "Deemed income u/s 33AB"
                                        sprBPSec_Sheet1.Cells(2, 1).Text = drs.Item("Amount").ToString
                                        dblDeemedIncome = dblDeemedIncome + Val(drs.Item("Amount").ToString)
                                    Case "Deemed income u/s 33ABA"
                                        sprBPSec_Sheet1.Cells(3, 1).Text = drs.Item("Amount").ToString
                                        dblDeemedIncome = dblDeemedIncome + Val(drs.Item("Amount").ToString)
                                    Case "Deemed income u/s 35ABA"
                                        sprBPSec_Sheet1.Cells(4, 1).Text = drs.Item("Amount").ToString
                                        dblDeemedIncome = dblDeemedIncome + Val(drs.Item("Amount").ToString)
                                    Case "Deemed income u/s 35ABB"
                                        sprBPSec_Sheet1.Cells(5, 1).Text = drs.Item("Amount").ToString
                                        dblDeemedIncome = dblDeemedIncome + Val(drs.Item("Amount").ToString)
                                    Case "Deemed income u/s 35AC"
                                        sprBPSec_Sheet1.Cells(6, 1).Text = drs.Item("Amount").ToString
                                        dblDeemedIncome = dblDeemedIncome + Val(drs.Item("Amount").ToString)
                                    Case "Deemed Income u/s 40A(3A)"
                                        sprBPSec_Sheet1.Cells(7, 1).Text = drs.Item("Amount").ToString
                                        dblDeemedIncome = dblDeemedIncome + Val(drs.Item("Amount").ToString)
                                    Case "Deemed income u/s 33AC"
                                        sprBPSec_Sheet1.Cells(8, 1).Text = drs.Item("Amount").ToString
                                        dblDeemedIncome = dblDeemedIncome + Val(drs.Item("Amount").ToString)
                                    Case "Deemed income u/s 72A"
                                        sprBPSec_Sheet1.Cells(9, 1).Text = drs.Item("Amount").ToString
                                        dblDeemedIncome = dblDeemedIncome + Val(drs.Item("Amount").ToString)
                                    Case "Deemed income u/s 80HHD"
                                        sprBPSec_Sheet1.Cells(10, 1).Text = drs.Item("Amount").ToString
                                        dblDeemedIncome = dblDeemedIncome + Val(drs.Item("Amount").ToString)
                                    Case "Deemed income u/s 80-IA"
                                        sprBPSec_Sheet1.Cells(11, 1).Text = drs.Item("Amount").ToString
                                        dblDeemedIncome = dblDeemedIncome + Val(drs.Item("Amount").ToString)
                                End Select
                            Next


                            ' dblDeemedIncome is not reset inside this case, so its value is
                            ' whatever has been accumulated so far in this call.
                            sprSchBP_Sheet1.Cells(38, 5).Text = dblDeemedIncome
                        Case "Deemed income under section 43CA"
                            sprSchBP_Sheet1.Cells(39, 5).Text = Val(dtBussAddLess.Compute("sum(AddLessAmt)", "AddLessDesc='Deemed income under section 43CA'").ToString)
                        Case "Deduction allowable u/s 32(1)(iii)"
                            sprSchBP_Sheet1.Cells(44, 5).Text = Val(dtBussAddLess.Compute("sum(AddLessAmt)", "AddLessDesc='Deduction allowable u/s 32(1)(iii)'").ToString)
                        Case "Investment allowance for acquisition and installation of new plant and machinery.[sec32AC]"
                            sprSchBP_Sheet1.Cells(46, 5).Text = dtBussAddLess.Compute("sum(AddLessAmt)", "AddLessDesc='Investment allowance for acquisition and installation of new plant and machinery.[sec32AC]'")
                        Case "Deduction u/s 35 in excess of amount debited to P & L A/c"
                            sprSchBP_Sheet1.Cells(47, 5).Text = Val(dtBussAddLess.Compute("sum(AddLessAmt)", "AddLessDesc='Deduction u/s 35 in excess of amount debited to P & L A/c'").ToString)
                        Case "Amt disallowable u/s 40 in any preceding PY but allowable during PY"
                            sprSchBP_Sheet1.Cells(48, 5).Text = Val(dtBussAddLess.Compute("sum(AddLessAmt)", "AddLessDesc='Amt disallowable u/s 40 in any preceding PY but allowable during PY'").ToString)
                            ' The same figure is mirrored into the other-information sheet at row
                            ' 63, column 4, as a number.
                            sprOI_Sheet1.Cells(63, 4).Value = Val(sprSchBP_Sheet1.Cells(48, 5).Value)
                        Case "Amt disallowable u/s 43B in any preceding PY but allowable during PY"
                            sprSchBP_Sheet1.Cells(49, 5).Text = Val(dtBussAddLess.Compute("sum(AddLessAmt)", "AddLessDesc='Amt disallowable u/s 43B in any preceding PY but allowable during PY'").ToString)
                        ' From here to the 145A cases, each row's own amount is added onto the
                        ' cell's current value, so repeated descriptions accumulate instead of
                        ' being recomputed.
                        Case "Additions in accordance with section 28 to 44DA (Speculative Business)"
                            sprSchBP_Sheet1.Cells(69, 5).Value = Val(sprSchBP_Sheet1.Cells(69, 5).Value) + Val(dtBussAddLess.Rows(k2).Item("AddLessAmt").ToString)
                        Case "Deduction in accordance with section 28 to 44DA (Speculative Business)"
                            sprSchBP_Sheet1.Cells(70, 5).Value = Val(sprSchBP_Sheet1.Cells(70, 5).Value) + Val(dtBussAddLess.Rows(k2).Item("AddLessAmt").ToString)
                        Case "Additions in accordance with section 28 to 44DA (Specified Business)"
                            sprSchBP_Sheet1.Cells(74, 5).Value = Val(sprSchBP_Sheet1.Cells(74, 5).Value) + Val(dtBussAddLess.Rows(k2).Item("AddLessAmt").ToString)
                        Case "Deduction in accordance with section 28 to 44DA (Specified Business)"
                            sprSchBP_Sheet1.Cells(75, 5).Value = Val(sprSchBP_Sheet1.Cells(75, 5).Value) + Val(dtBussAddLess.Rows(k2).Item("AddLessAmt").ToString)
                        ' ICDS decreases and positive 145A decreases share row 51; the matching
                        ' increases share row 42 below.
                        Case "Decrease in Profit or Increase in Loss on account of ICDS adjustments"
                            sprSchBP_Sheet1.Cells(51, 5).Text = Val(sprSchBP_Sheet1.Cells(51, 5).Value) + Val(dtBussAddLess.Rows(k2).Item("AddLessAmt").ToString)

                        Case "Decrease in Profit or Increase in Loss because of deviation, method of valuation u/s 145A"
                            ' Only positive 145A amounts count. They also set the valuation flag
                            ' on the other-information sheet and overwrite its amount cell, so the
                            ' last positive row of each kind is the one shown there.
                            If Val(dtBussAddLess.Rows(k2).Item("AddLessAmt").ToString) > 0 Then
                                sprOI_Sheet1.Cells(7, 4).Text = "Yes"
                                sprOI_Sheet1.Cells(9, 4).Text = Val(dtBussAddLess.Rows(k2).Item("AddLessAmt").ToString)
                                sprSchBP_Sheet1.Cells(51, 5).Text = Val(sprSchBP_Sheet1.Cells(51, 5).Value) + Val(dtBussAddLess.Rows(k2).Item("AddLessAmt").ToString)
                            End If


                        Case "Increase in Profit or Decrease in Loss on account of ICDS adjustments"
                            sprSchBP_Sheet1.Cells(42, 5).Text = Val(sprSchBP_Sheet1.Cells(42, 5).Value) + Val(dtBussAddLess.Rows(k2).Item("AddLessAmt").ToString)
                        Case "Increase in Profit or Decrease in Loss because of deviation, method of valuation u/s 145A"
                            If Val(dtBussAddLess.Rows(k2).Item("AddLessAmt").ToString) > 0 Then
                                sprOI_Sheet1.Cells(7, 4).Text = "Yes"
                                sprOI_Sheet1.Cells(8, 4).Text = Val(dtBussAddLess.Rows(k2).Item("AddLessAmt").ToString)
                                sprSchBP_Sheet1.Cells(42, 5).Text = Val(sprSchBP_Sheet1.Cells(42, 5).Value) + Val(dtBussAddLess.Rows(k2).Item("AddLessAmt").ToString)
                            End If

                        ' Descriptions with no explicit case are totalled by AddLessType. A type
                        ' other than "Add" or "Less" is ignored.
                        Case Else
                            If dtBussAddLess.Rows(k2).Item("AddLessType") = "Add" Then
                                dblTotalAddition = dblTotalAddition + Val(dtBussAddLess.Rows(k2).Item("AddLessAmt").ToString)
                            ElseIf dtBussAddLess.Rows(k2).Item("AddLessType") = "Less" Then
                                dblTotalDeduction = dblTotalDeduction + Val(dtBussAddLess.Rows(k2).Item("AddLessAmt").ToString)
                            End If
                    End Select

                Next
                ' These two totals are written only when add/less rows exist; otherwise rows 40
                ' and 50 keep their earlier values.
                sprSchBP_Sheet1.Cells(40, 5).Text = dblTotalAddition
                sprSchBP_Sheet1.Cells(50, 5).Text = dblTotalDeduction
            End If

            ' Per-business additions and deductions for speculation and specified businesses are
            ' added on top of the amounts already placed in rows 69, 70, 74 and 75 by the
            ' description cases.
            If dblTotalIncomeProfitFrmSpeculation <> 0 Or dblTotalIncomeProfitFrmSpecifiedBusiness <> 0 Then
                For k = 0 To dtBusinessProfession.Rows.Count - 1
                    If dtBusinessProfession.Rows(k).Item("BusOrProfNature") = "Speculation Business" Then
                        ' The filter joins the business's SrNo to the expression as a bare number.
                        ' A business with no matching rows adds 0, because the DBNull result
                        ' passes through Val.
                        sprSchBP_Sheet1.Cells(69, 5).Text = Val(sprSchBP_Sheet1.Cells(69, 5).Value) + Val(dtBussAddLess.Compute("sum(AddLessAmt)", "AddLessDesc = 'Any other item or items of addition u/s 28 to 44DA' AND BussSrNo = " & dtBusinessProfession.Rows(k).Item("SrNo").ToString).ToString)
                        sprSchBP_Sheet1.Cells(70, 5).Text = Val(sprSchBP_Sheet1.Cells(70, 5).Value) + Val(dtBussAddLess.Compute("sum(AddLessAmt)", "AddLessDesc = 'Deduction in accordance with section 28 to 44DA' AND BussSrNo = " & dtBusinessProfession.Rows(k).Item("SrNo").ToString).ToString)
                    ElseIf dtBusinessProfession.Rows(k).Item("BusOrProfNature") = "Specified Business" Then
                        sprSchBP_Sheet1.Cells(74, 5).Text = Val(sprSchBP_Sheet1.Cells(74, 5).Value) + Val(dtBussAddLess.Compute("sum(AddLessAmt)", "AddLessDesc = 'Any other item or items of addition u/s 28 to 44DA' AND BussSrNo = " & dtBusinessProfession.Rows(k).Item("SrNo").ToString).ToString)
                        sprSchBP_Sheet1.Cells(75, 5).Text = Val(sprSchBP_Sheet1.Cells(75, 5).Value) + Val(dtBussAddLess.Compute("sum(AddLessAmt)", "AddLessDesc = 'Deduction in accordance with section 28 to 44DA' AND BussSrNo = " & dtBusinessProfession.Rows(k).Item("SrNo").ToString).ToString)
                        ' Only specified businesses add their section 35AD deduction, into row 77.
                        sprSchBP_Sheet1.Cells(77, 5).Text = Val(sprSchBP_Sheet1.Cells(77, 5).Value) + Val(dtBussAddLess.Compute("sum(AddLessAmt)", "AddLessDesc = 'Deduction in accordance with section 35AD' AND BussSrNo = " & dtBusinessProfession.Rows(k).Item("SrNo").ToString).ToString)
                    End If
                Next
            End If

            ' Invokes the schedule's change handler with Nothing for sender and arguments, so it
            ' recomputes from the cells filled above and must accept null arguments.
            sprSchBP_Change(Nothing, Nothing)

        End If

        strsql = "SELECT SrNo,Amount FROM BussAdjDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "'  AND SectionName = '37' order by SrNo"

        ' Section 37 items overwrite their cells, so with repeated descriptions the last row read
        ' wins. Unrecognised descriptions are skipped.
        drFilter = dtBussAdjDetails.Select("SectionName = '37'", "")
        For Each drd In drFilter
            ' Every Select Case from here on compares the stored description character for
            ' character, so a spelling difference in the data leaves that amount out.
            Select Case drd.Item("Description").ToString
                Case "Expenditure of capital nature"
                    sprOI_Sheet1.Cells(41, 4).Value = Val(drd.Item("Amount").ToString)
                Case "Expenditure of personal nature"
                    sprOI_Sheet1.Cells(42, 4).Value = Val(drd.Item("Amount").ToString)
                Case "Expenditure laid out or expended wholly and exclusively NOT for the purpose of business or profession"
                    sprOI_Sheet1.Cells(43, 4).Value = Val(drd.Item("Amount").ToString)
                Case "Expenditure on advertisement in any souvenir etc. published by political party"
                    sprOI_Sheet1.Cells(44, 4).Value = Val(drd.Item("Amount").ToString)
                Case "Expenditure by way of penalty or fine"
                    sprOI_Sheet1.Cells(45, 4).Value = Val(drd.Item("Amount").ToString)
                Case "Any other penalty or fine"
                    sprOI_Sheet1.Cells(46, 4).Value = Val(drd.Item("Amount").ToString)
                Case "Expenditure incurred for any purpose which is an offence or which is provibited by law"
                    sprOI_Sheet1.Cells(47, 4).Value = Val(drd.Item("Amount").ToString)
                Case "Amount of any liability of a contingent nature"
                    sprOI_Sheet1.Cells(49, 4).Value = Val(drd.Item("Amount").ToString)
                Case "Any other amount not allowable u/s 37"
                    sprOI_Sheet1.Cells(50, 4).Value = Val(drd.Item("Amount").ToString)
            End Select

        Next

        ' Section 36 items accumulate onto their cells. Any description not listed lands in row
        ' 34, so no section 36 amount is dropped.
        drFilter1 = dtBussAdjDetails.Select("SectionName = '36'", "")
        For Each drt In drFilter1
            Select Case drt.Item("Description").ToString
                Case "Premium paid for insurance against risk of damage or destruction of stocks or store"
                    sprOI_Sheet1.Cells(18, 4).Value = Val(sprOI_Sheet1.Cells(18, 4).Value) + Val(drt.Item("Amount").ToString)
                Case "Premium paid for insurance on the health of employees"
                    sprOI_Sheet1.Cells(19, 4).Value = Val(sprOI_Sheet1.Cells(19, 4).Value) + Val(drt.Item("Amount").ToString)
                Case "Any sum paid to an employee as bonus or commission where such sum otherwise payable as profits or dividend"
                    sprOI_Sheet1.Cells(20, 4).Value = Val(sprOI_Sheet1.Cells(20, 4).Value) + Val(drt.Item("Amount").ToString)
                Case "Any amount of interest paid in respect of borrowed capital"
                    sprOI_Sheet1.Cells(21, 4).Value = Val(sprOI_Sheet1.Cells(21, 4).Value) + Val(drt.Item("Amount").ToString)
                Case "Amount of discount on zero coupon bond"
                    sprOI_Sheet1.Cells(22, 4).Value = Val(sprOI_Sheet1.Cells(22, 4).Value) + Val(drt.Item("Amount").ToString)
                Case "Amount of contributions to a reconginsed providend fund"
                    sprOI_Sheet1.Cells(23, 4).Value = Val(sprOI_Sheet1.Cells(23, 4).Value) + Val(drt.Item("Amount").ToString)
                Case "Amount of contributions to an approved superannuation fund"
                    sprOI_Sheet1.Cells(24, 4).Value = Val(sprOI_Sheet1.Cells(24, 4).Value) + Val(drt.Item("Amount").ToString)
                Case "Amount of contribution to a pension scheme referred to in section 80CCD"
                    sprOI_Sheet1.Cells(25, 4).Value = Val(sprOI_Sheet1.Cells(25, 4).Value) + Val(drt.Item("Amount").ToString)
                Case "Amount of contributions to an approved graduity"
                    sprOI_Sheet1.Cells(26, 4).Value = Val(sprOI_Sheet1.Cells(26, 4).Value) + Val(drt.Item("Amount").ToString)
                Case "Amount of contributions to any other fund"
                    sprOI_Sheet1.Cells(27, 4).Value = Val(sprOI_Sheet1.Cells(27, 4).Value) + Val(drt.Item("Amount").ToString)
                Case "Any sum received from employee as a contribution to any PF or superannuation fund or any fund setup under ESI act"
                    sprOI_Sheet1.Cells(28, 4).Value = Val(sprOI_Sheet1.Cells(28, 4).Value) + Val(drt.Item("Amount").ToString)
                Case "Amount of bad & doubtful debts"
                    sprOI_Sheet1.Cells(29, 4).Value = Val(sprOI_Sheet1.Cells(29, 4).Value) + Val(drt.Item("Amount").ToString)
                Case "Provision for bad & doubtful debts"
                    sprOI_Sheet1.Cells(30, 4).Value = Val(sprOI_Sheet1.Cells(30, 4).Value) + Val(drt.Item("Amount").ToString)
                Case "Amount transfer to any special reserve"
                    sprOI_Sheet1.Cells(31, 4).Value = Val(sprOI_Sheet1.Cells(31, 4).Value) + Val(drt.Item("Amount").ToString)
                Case "Expenditure for the purpose of promoting family planning amongst employees"
                    sprOI_Sheet1.Cells(32, 4).Value = Val(sprOI_Sheet1.Cells(32, 4).Value) + Val(drt.Item("Amount").ToString)
                Case "Amount of securities transaction paid in respect of transaction in securities if such income is not included in business income"
                    sprOI_Sheet1.Cells(33, 4).Value = Val(sprOI_Sheet1.Cells(33, 4).Value) + Val(drt.Item("Amount").ToString)
                Case Else
                    sprOI_Sheet1.Cells(34, 4).Value = Val(sprOI_Sheet1.Cells(34, 4).Value) + Val(drt.Item("Amount").ToString)

            End Select

        Next


        ' Section 40 items overwrite their cells, except partner interest and remuneration in row
        ' 60, which accumulates. Unrecognised descriptions are skipped.
        drFilter2 = dtBussAdjDetails.Select("SectionName = '40'", "")

        For Each drr In drFilter2
            Select Case drr.Item("Description").ToString
                Case "Amount disallowable under section 40 (a)(i), on account of non-compliance with the provisions of Chapter XVII-B"
                    sprOI_Sheet1.Cells(53, 4).Value = Val(drr.Item("Amount").ToString)
                Case "Amount disallowable under section 40(a)(ia) on account of non-compliance with the provisions of Chapter XVII-B"
                    sprOI_Sheet1.Cells(54, 4).Value = Val(drr.Item("Amount").ToString)
                Case "Amount disallowable under section 40 (a)(ib), on account of non-compliance with the provisions of Chapter VIII of the Finance Act, 2016"
                    sprOI_Sheet1.Cells(55, 4).Value = Val(drr.Item("Amount").ToString)
                Case "Amount disallowable under section 40(a)(iii) on account of non-compliance with the provisions of Chapter XVII-B"
                    sprOI_Sheet1.Cells(56, 4).Value = Val(drr.Item("Amount").ToString)
                Case "Amount of tax or rate levied on the basis of profits"
                    sprOI_Sheet1.Cells(57, 4).Value = Val(drr.Item("Amount").ToString)
                Case "Amount paid as wealth tax"
                    sprOI_Sheet1.Cells(58, 4).Value = Val(drr.Item("Amount").ToString)
                Case "Amount paid by way of royalty, license fee, service fee etc. as per section 40(a)(iib)"
                    sprOI_Sheet1.Cells(59, 4).Value = Val(drr.Item("Amount").ToString)
                Case "Amount of interest, salary, bonus, commission or remuneration paid to any partner or member"
                    sprOI_Sheet1.Cells(60, 4).Value = Val(sprOI_Sheet1.Cells(60, 4).Value) + Val(drr.Item("Amount").ToString)
                Case "Any other disallowance"
                    sprOI_Sheet1.Cells(61, 4).Value = Val(drr.Item("Amount").ToString)
            End Select
        Next



        ' Section 40A items accumulate onto their cells. Descriptions not listed are skipped.
        drFilter3 = dtBussAdjDetails.Select("SectionName = '40A'", "")

        For Each drc In drFilter3
            Select Case drc.Item("Description").ToString
                Case "Amount paid to persons specified in section 40A(2)(b)"
                    sprOI_Sheet1.Cells(65, 4).Value = Val(sprOI_Sheet1.Cells(65, 4).Value) + Val(drc.Item("Amount").ToString)
                Case "Amount in excess of twenty thousand rupees paid otherwise than by account payee cheque or draft"
                    sprOI_Sheet1.Cells(66, 4).Value = Val(sprOI_Sheet1.Cells(66, 4).Value) + Val(drc.Item("Amount").ToString)
                Case "Provision for payment of gradiuty"
                    sprOI_Sheet1.Cells(67, 4).Value = Val(sprOI_Sheet1.Cells(67, 4).Value) + Val(drc.Item("Amount").ToString)
                Case "Any sum paid as an employer for setting up or as contribution to any fund, trust, company, AOP, or BOI or society or any other institution"
                    sprOI_Sheet1.Cells(68, 4).Value = Val(sprOI_Sheet1.Cells(68, 4).Value) + Val(drc.Item("Amount").ToString)
                Case "Any other disallowance"
                    sprOI_Sheet1.Cells(69, 4).Value = Val(sprOI_Sheet1.Cells(69, 4).Value) + Val(drc.Item("Amount").ToString)
            End Select
        Next



        ' The allowable and disallowable 43B groups use separate row bands: 72 to 78 and 81 to 87.
        ' Their description lists differ slightly in wording, so each must match the text stored
        ' for its own section.
        drFilter4 = dtBussAdjDetails.Select("SectionName = '43B Allowable'", "")
        For Each drc In drFilter4
            Select Case drc.Item("Description").ToString
                Case "Any sum in the nature of tax, duty, cess or fee under any law"
                    sprOI_Sheet1.Cells(72, 4).Value = Val(sprOI_Sheet1.Cells(72, 4).Value) + Val(drc.Item("Amount").ToString)
                Case "Any sum payable by way of contribution to any provident fund or superannuation fund or graduity fund or any other fund for the welfare of employees"
                    sprOI_Sheet1.Cells(73, 4).Value = Val(sprOI_Sheet1.Cells(73, 4).Value) + Val(drc.Item("Amount").ToString)
                Case "Any sum payable to an employee as bonus or commission for services rendered"
                    sprOI_Sheet1.Cells(74, 4).Value = Val(sprOI_Sheet1.Cells(74, 4).Value) + Val(drc.Item("Amount").ToString)
                Case "Any sum payable as interest on any loan or borrowing from any public financial institution or a state financial corporation or a stste Industrial investment corporation"
                    sprOI_Sheet1.Cells(75, 4).Value = Val(sprOI_Sheet1.Cells(75, 4).Value) + Val(drc.Item("Amount").ToString)
                Case "Any sum payable as interest on any loan or borrowing from any scheduled bank"
                    sprOI_Sheet1.Cells(76, 4).Value = Val(sprOI_Sheet1.Cells(76, 4).Value) + Val(drc.Item("Amount").ToString)
                Case "Any sum payable towards leave encashment"
                    sprOI_Sheet1.Cells(77, 4).Value = Val(sprOI_Sheet1.Cells(77, 4).Value) + Val(drc.Item("Amount").ToString)
                Case "Any sum payable to the Indian Railways for the use of railway assets"
                    sprOI_Sheet1.Cells(78, 4).Value = Val(sprOI_Sheet1.Cells(78, 4).Value) + Val(drc.Item("Amount").ToString)
            End Select
        Next

        drFilter5 = dtBussAdjDetails.Select("SectionName = '43B disallowable'", "")
        For Each drc In drFilter5
            Select Case drc.Item("Description").ToString
                Case "Any sum in the nature of tax, duty, cess or fee under any law"
                    sprOI_Sheet1.Cells(81, 4).Value = Val(sprOI_Sheet1.Cells(81, 4).Value) + Val(drc.Item("Amount").ToString)
                Case "Any sum payable by way of contribution to any provident fund or superannuation fund or graduity fund or any other fund for the welfare of employees"
                    sprOI_Sheet1.Cells(82, 4).Value = Val(sprOI_Sheet1.Cells(82, 4).Value) + Val(drc.Item("Amount").ToString)
                Case "Any sum payable to an employee as bonus or commission for services rendered"
                    sprOI_Sheet1.Cells(83, 4).Value = Val(sprOI_Sheet1.Cells(83, 4).Value) + Val(drc.Item("Amount").ToString)
                Case "Any sum payable as interest on any loan or borrowing from any public financial institution or a state financial corporation or a state Industrial investment corporation"
                    sprOI_Sheet1.Cells(84, 4).Value = Val(sprOI_Sheet1.Cells(84, 4).Value) + Val(drc.Item("Amount").ToString)
                Case "Any sum payable towards leave encashment"
                    sprOI_Sheet1.Cells(86, 4).Value = Val(sprOI_Sheet1.Cells(86, 4).Value) + Val(drc.Item("Amount").ToString)
                Case "Any sum payable to the Indian Railways for the use of railway assets"
                    sprOI_Sheet1.Cells(87, 4).Value = Val(sprOI_Sheet1.Cells(87, 4).Value) + Val(drc.Item("Amount").ToString)
            End Select
        Next


        ' drFilter3 is reused here to hold the 10AA rows. Each one fills the next grid row with
        ' its description and amount.
        drFilter3 = dtBussAdjDetails.Select("SectionName = '10AA'", "")

        k = 0
        For Each dr10AA As DataRow In drFilter3
            ' Unlike the other grids, this one grows only when k reaches RowCount, so no spare row
            ' is kept. Example: with RowCount 1, the second item at k=1 raises it to 2.
            If k >= sprSch10AA_Sheet1.RowCount Then
                sprSch10AA_Sheet1.RowCount += 1
            End If
            sprSch10AA_Sheet1.Cells(k, 0).Text = dr10AA.Item("Description").ToString
            sprSch10AA_Sheet1.Cells(k, 1).Text = Val(dr10AA.Item("Amount").ToString)
            k = k + 1
        Next

        ' ICDS amounts are summed per description, so descriptions repeated across rows appear
        ' once with their combined total.
        strsql = "select sum(ICDSAmount) as ICDSAmount,ICDSDesc " _
                & " from ScheduleICDS" _
                & " where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' group by ICDSDesc"

        ' The adjustment-detail rows are no longer needed at this point, and the variable is
        ' reused for the grouped ICDS result.
        dtBussAdjDetails.Clear()
        dtBussAdjDetails = GetTable(strsql)

        For k = 0 To dtBussAdjDetails.Rows.Count - 1
            If k >= sprSchICDS_Sheet1.RowCount - 1 Then
                sprSchICDS_Sheet1.RowCount += 1
            End If
            sprSchICDS_Sheet1.Cells(k, 0).Text = dtBussAdjDetails.Rows(k).Item("ICDSDesc").ToString
            ' The amount is written as raw text without Val, so a NULL sum shows as an empty cell
            ' rather than 0.
            sprSchICDS_Sheet1.Cells(k, 1).Text = dtBussAdjDetails.Rows(k).Item("ICDSAmount").ToString
        Next
        ' The ICDS handler runs first, then the schedule handler runs again. This second schedule
        ' call also happens when there were no business rows, unlike the one inside the block
        ' above.
        sprSchICDS_Change(Nothing, Nothing)
        sprSchBP_Change(Nothing, Nothing)
        ' The 10AA handler is given a ChangeEventArgs built for cell 0,0 of a new view over the
        ' 10AA grid, because it takes a real argument object rather than Nothing.
        sprSch10AA_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprSch10AA), 0, 0))

    End Sub

End Class
