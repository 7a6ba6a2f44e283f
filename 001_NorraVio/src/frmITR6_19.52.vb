' Loads one assessee's business and profession figures for the current assessment year into the
' income-tax return grids, chiefly the business schedule sheet and the other-information sheet.
' The one method shown reads three tables once, keyed by the shared assessee number and
' assessment-year string. It then works through them in a fixed order: activity rows, the
' profit-and-loss total, the per-business goods-carriage comparison, the add/less mapping, the
' section-wise disallowance lists, the 10AA list and the ICDS list. Many cells are added to rather
' than overwritten, so their final values also depend on what they held before the call. It ends
' by calling the sheets' change handlers directly so that their derived totals are recomputed from
' the loaded cells.
Partial Public Class frmITR6_19
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Takes no arguments and returns nothing. Its inputs are the module-level assessee number, the
    ''' year string and the database-kind flag, and its results are cell values written into fixed
    ''' row and column positions. Row numbers such as 1, 88 or 108 in column 5 of the business
    ''' schedule are positional, so moving a row in the grid layout means changing each index here.
    ''' </summary>
    Private Sub FillScheduleBP()
        ' Speccheck ends up as the total NetProfitLoss of the "Speculation Business" rows and
        ' Specicheck as the total of the "Specified Business" rows. Whether either is non-zero
        ' decides the profit-and-loss branch and the later per-business addition and deduction
        ' pass. sum receives the profit-and-loss figure once it has been accumulated.
        Dim sum As Double, Speccheck As Double, Specicheck As Double
        Dim NewBusinessnet As Double, blnPLIncluded As Boolean
        Dim blnGoodsCarriage As Boolean
        ' The assessee number goes into the query unquoted as a number and the year as a quoted
        ' string. The same filter pattern is used for all three tables, so every row read below
        ' belongs to this one assessee and year.
        TPITRMod1.strsql = "SELECT * FROM BusinessProfessionDetails WHERE AssesseeNo = " & TPITRMod1.intAssesseeNo.ToString & " AND AY = '" & TPITRMod1.strAY & "' "
        ' dtBusiness has one row per business. Its SrNo column is the key that add/less rows and
        ' goods-carriage rows carry as BussSrNo.
        Dim dtBusiness As DataTable = Connect.GetTable(TPITRMod1.strsql)
        TPITRMod1.strsql = "SELECT * FROM BussAddLess WHERE AssesseeNo = " & TPITRMod1.intAssesseeNo.ToString & " AND AY = '" & TPITRMod1.strAY & "'"
        ' dtAddLess holds the add/less adjustment rows for all businesses. Each row carries
        ' AddLessType ("Add" or "Less"), AddLessDesc, AddLessAmt and BussSrNo, and the table is
        ' read in several passes below.
        Dim dtAddLess As DataTable = Connect.GetTable(TPITRMod1.strsql)
        TPITRMod1.strsql = "SELECT * FROM BussAdjDetails WHERE AssesseeNo = " & TPITRMod1.intAssesseeNo.ToString & " AND AY = '" & TPITRMod1.strAY & "'"
        ' dtCGI holds the adjustment-detail rows, which are filtered in memory by SectionName and
        ' Description. It is cleared and replaced by the ICDS query near the end, so every use of
        ' the adjustment rows has to happen before that point.
        Dim dtCGI As DataTable = Connect.GetTable(TPITRMod1.strsql)
        Dim Goodscheck As Boolean = False
        Dim strsqlop As String
        Dim i As Integer = 0
        Dim IncomeCarriage As Long
        Dim dr() As DataRow
        Dim addNonSpecBusiness As Double
        ' The activity grid, the profit-and-loss logic, the add/less mapping and the first
        ' business-schedule recalculation run only when at least one business row exists. The
        ' section 37, 36, 40, 40A, 43B, 10AA and ICDS blocks after it run in every case, reading
        ' from dtCGI.
        If dtBusiness.Rows.Count > 0 Then
            For i = 0 To dtBusiness.Rows.Count - 1
                ' The grid grows by one row whenever the index reaches its last row, so it always
                ' keeps one spare row after the data. For example, with RowCount 3 and i = 2 the
                ' count becomes 4, and row 3 stays empty.
                If i >= sprBusinessActivity_Sheet1.RowCount - 1 Then
                    sprBusinessActivity_Sheet1.RowCount += 1
                End If
                sprBusinessActivity_Sheet1.Cells(i, 0).Text = dtBusiness.Rows(i)("BusinessCode").ToString
                ' Codes of up to three characters get a single leading zero: "123" becomes "0123"
                ' and "12" becomes "012". Longer codes are left as they are.
                If Not Len(sprBusinessActivity_Sheet1.Cells(i, 0).Text) > 3 Then sprBusinessActivity_Sheet1.Cells(i, 0).Text = "0" & sprBusinessActivity_Sheet1.Cells(i, 0).Text
                sprBusinessActivity_Sheet1.Cells(i, 1).Text = dtBusiness.Rows(i)("BusinessNature").ToString
                If dtBusiness.Rows(i)("BusinessNature").ToString = "44AD Details" Then Goodscheck = True
                ' This is assigned on every iteration, so the last business row decides the
                ' set-off flag. A null column gives False, and a non-zero numeric text converts to
                ' True.
                blnBPSetOff = IIf(IsDBNull(dtBusiness.Rows(i)("SetOffFlag")), False, Val(dtBusiness.Rows(i)("SetOffFlag").ToString))
                ' Like the set-off flag, both combo boxes are overwritten per row and end up
                ' showing the last row's values. The turnover mapping is inverted on purpose: a
                ' stored "True" displays as "No", and anything else displays as "Yes".
                cbo115BA.Text = If(dtBusiness.Rows(i)("Opting115BA").ToString = "True", "Yes", "No")
                cboTurnOver.Text = If(dtBusiness.Rows(i)("TotalTurnOver").ToString = "True", "No", "Yes")
                ' For firm or LLP income, the allowable salary and interest are totalled over
                ' every BussIncomeFromFirm row of the assessee and year, not per business.
                ' Repeated firm rows therefore write the same totals again.
                If dtBusiness.Rows(i)("BusOrProfNature").ToString = "Income from Firm" Or dtBusiness.Rows(i)("BusOrProfNature").ToString = "Income from LLP" Then

                    ' On SQL Server each column is converted to bigint before it is summed. The
                    ' MySQL form sums the columns directly. Both produce a single aggregate row
                    ' with the same column names.
                    If Not blnIsMySql Then
                        strsql = "SELECT  sum(convert(bigint,SalaryAllowable)) as SalaryAllowable,sum(convert(bigint,InterestAllowable)) as InterestAllowable, sum(convert(bigint,TotalSalaryInterest)) AS TotalSalaryInterest FROM BussIncomeFromFirm WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "'"
                    Else
                        strsql = "SELECT  sum(SalaryAllowable) as SalaryAllowable,sum(InterestAllowable) as InterestAllowable, sum(TotalSalaryInterest) AS TotalSalaryInterest FROM BussIncomeFromFirm WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "'"
                    End If
                    dt1 = New DataTable
                    dt1 = Connect.GetTable(strsql)
                    If dt1.Rows.Count > 0 Then
                        ' Business-schedule rows 69 and 72 receive the allowable salary and
                        ' interest. TotalSalaryInterest is fetched but not written anywhere.
                        sprSchBP_Sheet1.Cells(69, 5).Text = Val(dt1.Rows(0)("SalaryAllowable").ToString)
                        sprSchBP_Sheet1.Cells(72, 5).Text = Val(dt1.Rows(0)("InterestAllowable").ToString)
                    End If

                End If
            Next

            ' These are two separate passes, so the speculation and specified totals are
            ' accumulated independently. For example, rows of 1000 (normal), 200 (speculation) and
            ' -50 (specified) give Speccheck 200 and Specicheck -50.
            For i = 0 To dtBusiness.Rows.Count - 1
                If dtBusiness.Rows(i)("BusOrProfNature").ToString = "Speculation Business" Then
                    Speccheck += Val(dtBusiness.Rows(i)("NetProfitLoss").ToString)
                End If
            Next
            For i = 0 To dtBusiness.Rows.Count - 1
                If dtBusiness.Rows(i)("BusOrProfNature").ToString = "Specified Business" Then
                    Specicheck += Val(dtBusiness.Rows(i)("NetProfitLoss").ToString)
                End If
            Next

            ' The user is asked only when either special total is non-zero. The answer decides
            ' whether those profits sit inside the profit-and-loss row (row 1) or are kept apart
            ' from it.
            If Not Speccheck = 0 Or Not Specicheck = 0 Then
                If MsgBox("Whether Net Profit Loss from Speculative/Specified Business included in Profit & Loss Account", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    ' If the user answers Yes, every business row's NetProfitLoss is added into
                    ' row 1, and the two special totals are shown in rows 2 and 3 and copied to
                    ' rows 108 and 113. With the figures above, row 1 becomes 1150, row 2 becomes
                    ' 200 and row 3 becomes -50.
                    For i = 0 To dtBusiness.Rows.Count - 1
                        sprSchBP_Sheet1.Cells(1, 5).Text = Val(sprSchBP_Sheet1.Cells(1, 5).Value) + Val(dtBusiness.Rows(i)("NetProfitLoss").ToString)
                    Next
                    sprSchBP_Sheet1.Cells(2, 5).Text = Speccheck
                    sprSchBP_Sheet1.Cells(3, 5).Text = Specicheck
                    sprSchBP_Sheet1.Cells(108, 5).Text = sprSchBP_Sheet1.Cells(2, 5).Text
                    sprSchBP_Sheet1.Cells(113, 5).Text = sprSchBP_Sheet1.Cells(3, 5).Text
                    blnPLIncluded = True
                Else
                    Dim drsplspec() As DataRow
                    ' If the user answers No, only the rows that are neither speculation nor
                    ' specified are added into row 1. The special totals go straight to rows 108
                    ' and 113. With the same figures, row 1 becomes 1000.
                    drsplspec = dtBusiness.Select("BusOrProfNature Not In('Speculation Business','Specified Business')", "")
                    For Each drow In drsplspec
                        sprSchBP_Sheet1.Cells(1, 5).Text = Val(sprSchBP_Sheet1.Cells(1, 5).Value) + Val(drow("NetProfitLoss").ToString)
                    Next
                    sprSchBP_Sheet1.Cells(108, 5).Text = Speccheck
                    sprSchBP_Sheet1.Cells(113, 5).Text = Specicheck
                    blnPLIncluded = False
                End If
            Else
                ' With no speculation or specified income, every row's NetProfitLoss is added into
                ' row 1. In all three branches the amounts are added to whatever row 1 already
                ' holds.
                For i = 0 To dtBusiness.Rows.Count - 1
                    sprSchBP_Sheet1.Cells(1, 5).Text = Val(sprSchBP_Sheet1.Cells(1, 5).Value) + Val(dtBusiness.Rows(i)("NetProfitLoss").ToString)
                Next
                blnPLIncluded = False
            End If

            ' sum keeps the profit-and-loss figure as it stands after the branch above. Later
            ' adjustments do not change it.
            sum = Val(sprSchBP_Sheet1.Cells(1, 5).Value) 'PROFIT OR LOSS AS PER PROFIT AND LOSS ACCOUNT

            ' addNonSpecBusiness gathers only the adjusted net profit of businesses whose Business
            ' text starts with "44AE". Other non-special businesses add nothing to it, and the
            ' total is written to row 9 after the loop.
            addNonSpecBusiness = 0
            For i = 0 To dtBusiness.Rows.Count - 1
                If dtBusiness.Rows(i)("BusOrProfNature").ToString <> "Speculation Business" And dtBusiness.Rows(i)("BusOrProfNature").ToString <> "Specified Business" Then
                    Dim sumAdd As Double = 0
                    Dim strValueBP As String
                    ' The first four characters of the Business column choose the case, and only
                    ' "44AE" is handled. Any other prefix leaves sumAdd at 0 and the
                    ' goods-carriage flag False, so the row is skipped.
                    strValueBP = Microsoft.VisualBasic.Left(dtBusiness.Rows(i)("Business").ToString, 4)
                    Select Case strValueBP
                        Case "44AE"
                            If Not blnIsMySql Then
                                ' This sums the Income44AE figures of the goods-carriage rows that
                                ' belong to this business's SrNo. The result becomes sumAdd, which
                                ' is compared with the business's adjusted net profit.
                                strsql = "SELECT sum(convert(bigint,Income44AE)) AS Income44AE FROM BussGoodsCarriage WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND BussSrNo = " & dtBusiness.Rows(i)("SrNo").ToString
                            Else
                                strsql = "SELECT sum(Income44AE) AS Income44AE FROM BussGoodsCarriage WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND BussSrNo = " & dtBusiness.Rows(i)("SrNo").ToString
                            End If
                            sumAdd = Val(Connect.Getsqlvalue(strsql, Nothing).ToString)
                            blnGoodsCarriage = True
                    End Select
                    If blnGoodsCarriage Then
                        Dim AddLess As Double = 0
                        Dim Busnet As Double = Val(dtBusiness.Rows(i)("NetProfitLoss").ToString)
                        Dim j As Short = 0
                        ' Both loops add AddLessAmt for this business's SrNo into the same AddLess
                        ' total. The first covers "Add" rows and the second covers "Less" rows, so
                        ' the sign stored with each amount decides its effect.
                        For j = 0 To (dtAddLess.Rows.Count - 1)
                            If dtAddLess.Rows(j)("AddLessType").ToString = "Add" And dtAddLess.Rows(j)("BussSrNo").ToString = dtBusiness.Rows(i)("SrNo").ToString Then
                                AddLess = AddLess + Val(dtAddLess.Rows(j)("AddLessAmt").ToString)
                            End If
                        Next
                        For j = 0 To (dtAddLess.Rows.Count - 1)
                            If dtAddLess.Rows(j)("AddLessType").ToString = "Less" And dtAddLess.Rows(j)("BussSrNo").ToString = dtBusiness.Rows(i)("SrNo").ToString Then
                                AddLess = AddLess + Val(dtAddLess.Rows(j)("AddLessAmt").ToString)
                            End If
                        Next
                        ' Row 88 receives the larger of the adjusted net (Busnet + AddLess) and
                        ' the 44AE income, with ties going to the adjusted net. addNonSpecBusiness
                        ' always receives the adjusted net. For example, a net of 50000 with 2000
                        ' of adjustments against 60000 of 44AE income adds 60000 to row 88 and
                        ' 52000 to addNonSpecBusiness.
                        If Busnet + AddLess >= sumAdd Then
                            addNonSpecBusiness = addNonSpecBusiness + Busnet + AddLess
                            sprSchBP_Sheet1.Cells(88, 5).Text = (Val(sprSchBP_Sheet1.Cells(88, 5).Value) + (Busnet + AddLess))
                        Else
                            sprSchBP_Sheet1.Cells(88, 5).Text = (Val(sprSchBP_Sheet1.Cells(88, 5).Value) + sumAdd)
                            addNonSpecBusiness += Busnet + AddLess
                        End If
                    End If
                    ' The flag is reset for every non-special row, so one goods-carriage business
                    ' does not cause the next business to be processed as well.
                    blnGoodsCarriage = False
                End If
            Next
            ' Negative totals are clamped to zero before display. A row 88 of -3000 shows 0, and
            ' so does a negative addNonSpecBusiness written to row 9.
            sprSchBP_Sheet1.Cells(88, 5).Text = IIf(Val(sprSchBP_Sheet1.Cells(88, 5).Value) < 0, 0, Val(sprSchBP_Sheet1.Cells(88, 5).Value))
            sprSchBP_Sheet1.Cells(9, 5).Text = IIf(addNonSpecBusiness < 0, 0, addNonSpecBusiness)
            ' Baddcheck totals the deemed-income amounts for row 66. Taddcheck1 and Tlesscheck1
            ' total the prior-period items and any unrecognised additions and deductions for rows
            ' 68 and 83.
            Dim Baddcheck As Double = 0
            Dim Blesscheck As Double = 0
            Dim Taddcheck1 As Double = 0
            Dim Tlesscheck1 As Double = 0
            If dtAddLess.Rows.Count > 0 Then
                For i = 0 To dtAddLess.Rows.Count - 1
                    ' The description is matched after trimming. Cases that use Compute write the
                    ' total of every row with that description, so a repeated description only
                    ' rewrites the same value. Cases that read Rows(i) add the current row's
                    ' amount, so each row contributes once.
                    Select Case dtAddLess.Rows(i)("AddLessDesc").ToString.Trim
                        Case "Depreciation debited to P & L A/c"
                            sprSchBP_Sheet1.Cells(41, 5).Text = Val(dtAddLess.Compute("sum(AddLessAmt)", "AddLessDesc = 'Depreciation debited to P & L A/c'").ToString)
                        Case "Depreciation allowable as per Income Tax act"
                            sprSchBP_Sheet1.Cells(43, 5).Text = Val(dtAddLess.Compute("sum(AddLessAmt)", "AddLessDesc = 'Depreciation allowable as per Income Tax act'").ToString)
                        Case "Income credited to P&L A/c consider under other heads of income" ' Income credited to P&L A/c consider under other heads of income
                            ' This line does not read the add/less amount. Instead, rows 4–6 are
                            ' filled from the OtherHeadsIncome adjustment details, split into
                            ' house property, capital gain and other sources.
                            sprSchBP_Sheet1.Cells(4, 5).Text = Val(dtCGI.Compute("sum(Amount)", "SectionName = 'OtherHeadsIncome' AND Description ='House Property'").ToString)
                            sprSchBP_Sheet1.Cells(5, 5).Text = Val(dtCGI.Compute("sum(Amount)", "SectionName = 'OtherHeadsIncome' AND Description ='Capital Gain'").ToString)
                            sprSchBP_Sheet1.Cells(6, 5).Text = Val(dtCGI.Compute("sum(Amount)", "SectionName = 'OtherHeadsIncome' AND Description ='Other Sources'").ToString)
                        Case "Expenses debited to P&L A/c considered under other heads of income"
                            ' Rows 32–34 are filled in the same way from the 'Expence Other Heads
                            ' Income' details, split into the same three heads.
                            sprSchBP_Sheet1.Cells(32, 5).Text = Val(dtCGI.Compute("sum(Amount)", "SectionName = 'Expence Other Heads Income' AND Description ='House Property'").ToString)
                            sprSchBP_Sheet1.Cells(33, 5).Text = Val(dtCGI.Compute("sum(Amount)", "SectionName = 'Expence Other Heads Income' AND Description ='Capital Gain'").ToString)
                            sprSchBP_Sheet1.Cells(34, 5).Text = Val(dtCGI.Compute("sum(Amount)", "SectionName = 'Expence Other Heads Income' AND Description ='Other Sources'").ToString)
                        Case "Exempt Income included  in P & L A/c"
                            ' Exempt shares from firms and from AOP/BOI go to rows 27 and 28.
                            sprSchBP_Sheet1.Cells(27, 5).Text = Val(dtCGI.Compute("sum(Amount)", "SectionName = 'PL Exempt' AND Description ='Shares of income from firm(s)'").ToString)
                            sprSchBP_Sheet1.Cells(28, 5).Text = Val(dtCGI.Compute("sum(Amount)", "SectionName = 'PL Exempt' AND Description ='Shares of income from AOP/BOI'").ToString)

                            Dim dr6() As DataRow
                            ' Every other 'PL Exempt' description becomes a row of dtBP_Exempt,
                            ' which is cleared first and labelled with the Tag of cell (29,3).
                            ' Each amount is also added into row 29.
                            dr6 = dtCGI.Select("SectionName = 'PL Exempt' AND Description Not in('Shares of income from firm(s)','Shares of income from AOP/BOI')", "")
                            dtBP_Exempt.Clear()
                            For Each drexempt In dr6
                                Dim drtemp As DataRow = dtBP_Exempt.NewRow()
                                drtemp("AssesseeNo") = intAssesseeNo
                                drtemp("AY") = strAY
                                drtemp("Description") = sprSchBP_Sheet1.Cells(29, 3).Tag
                                drtemp("col1") = drexempt("Description").ToString
                                drtemp("col2") = Val(drexempt("Amount").ToString)
                                dtBP_Exempt.Rows.Add(drtemp)
                                sprSchBP_Sheet1.Cells(29, 5).Value = Val(sprSchBP_Sheet1.Cells(29, 5).Value) + Val(drexempt("Amount").ToString)
                            Next


                        Case "Expenses debited to P & L A/c related to exempt income"
                            sprSchBP_Sheet1.Cells(37, 5).Text = Val(dtAddLess.Compute("sum(AddLessAmt)", "AddLessDesc='Expenses debited to P & L A/c related to exempt income'").ToString)
                        Case "Amount debited to P & L A/c to the extent disallowable u/s 36"
                            sprSchBP_Sheet1.Cells(47, 5).Text = Val(dtAddLess.Compute("sum(AddLessAmt)", "AddLessDesc='Amount debited to P & L A/c to the extent disallowable u/s 36'").ToString)
                        Case "Amount debited to P & L A/c to the extent disallowable u/s 37"
                            sprSchBP_Sheet1.Cells(48, 5).Text = Val(dtAddLess.Compute("sum(AddLessAmt)", "AddLessDesc='Amount debited to P & L A/c to the extent disallowable u/s 37'").ToString)
                        Case "Amount debited to P & L A/c to the extent disallowable u/s 40"
                            sprSchBP_Sheet1.Cells(49, 5).Text = Val(dtAddLess.Compute("sum(AddLessAmt)", "AddLessDesc='Amount debited to P & L A/c to the extent disallowable u/s 40'").ToString)
                        Case "Amount debited to P & L A/c to the extent disallowable u/s 40A"
                            sprSchBP_Sheet1.Cells(50, 5).Text = Val(dtAddLess.Compute("sum(AddLessAmt)", "AddLessDesc='Amount debited to P & L A/c to the extent disallowable u/s 40A'").ToString)
                        Case "Amount debited to P & L A/c disallowable u/s 43B"
                            sprSchBP_Sheet1.Cells(51, 5).Text = Val(dtAddLess.Compute("sum(AddLessAmt)", "AddLessDesc='Amount debited to P & L A/c disallowable u/s 43B'").ToString)
                        Case "Interest disallowable u/s 23 of the Micro, Small & Medium Ent. Development Act, 2006"
                            sprSchBP_Sheet1.Cells(52, 5).Text = Val(dtAddLess.Compute("sum(AddLessAmt)", "AddLessDesc='Interest disallowable u/s 23 of the Micro, Small & Medium Ent. Development Act, 2006'").ToString)
                        Case "Deemed income u/s 41"
                            sprSchBP_Sheet1.Cells(53, 5).Text = Val(dtAddLess.Compute("sum(AddLessAmt)", "AddLessDesc='Deemed income u/s 41'").ToString)
                            ' The deemed income under section 41 is mirrored into the
                            ' other-information sheet at row 104.
                            sprOI_Sheet1.Cells(104, 4).Value = Val(sprSchBP_Sheet1.Cells(53, 5).Value)
                        Case "Deemed income u/s 33AB/33ABA/33AC/35ABB/72A/80HHD/80-IA"
                            Dim drc1() As DataRow
                            ' Rows with SectionName '33' are mapped by exact description onto rows
                            ' 54–65. Each amount is added to Baddcheck for row 66, and the 33AB,
                            ' 33ABA and 33AC amounts are also mirrored into rows 101–103 of the
                            ' other-information sheet. Descriptions that do not match any case are
                            ' ignored.
                            drc1 = dtCGI.Select("SectionName = '33'", "")
                            For Each drdeemed1 In drc1
                                Select Case drdeemed1("Description").ToString
                                    Case "Deemed Income u/s 32AC"
                                        sprSchBP_Sheet1.Cells(54, 5).Text = drdeemed1("Amount").ToString
                                        Baddcheck = Baddcheck + Val(drdeemed1("Amount").ToString)
                                    Case "Deemed Income u/s 32AD"
                                        sprSchBP_Sheet1.Cells(55, 5).Text = drdeemed1("Amount").ToString
                                        Baddcheck = Baddcheck + Val(drdeemed1("Amount").ToString)
                                    Case "Deemed income u/s 33AB"
                                        sprSchBP_Sheet1.Cells(56, 5).Text = drdeemed1("Amount").ToString
                                        Baddcheck = Baddcheck + Val(drdeemed1("Amount").ToString)
                                        sprOI_Sheet1.Cells(101, 4).Value = Val(drdeemed1("Amount").ToString)
                                    Case "Deemed income u/s 33ABA"
                                        sprSchBP_Sheet1.Cells(57, 5).Text = drdeemed1("Amount").ToString
                                        Baddcheck = Baddcheck + Val(drdeemed1("Amount").ToString)
                                        sprOI_Sheet1.Cells(102, 4).Value = Val(drdeemed1("Amount").ToString)

                                    Case "Deemed income u/s 35ABA"
                                        sprSchBP_Sheet1.Cells(58, 5).Text = drdeemed1("Amount").ToString
                                        Baddcheck = Baddcheck + Val(drdeemed1("Amount").ToString)
                                    Case "Deemed income u/s 35ABB"
                                        sprSchBP_Sheet1.Cells(59, 5).Text = drdeemed1("Amount").ToString
                                        Baddcheck = Baddcheck + Val(drdeemed1("Amount").ToString)
                                    Case "Deemed Income u/s 35AC"
                                        sprSchBP_Sheet1.Cells(60, 5).Text = drdeemed1("Amount").ToString
                                        Baddcheck = Baddcheck + Val(drdeemed1("Amount").ToString)
                                    Case "Deemed Income u/s 40A(3A)"
                                        sprSchBP_Sheet1.Cells(61, 5).Text = drdeemed1("Amount").ToString
                                        Baddcheck = Baddcheck + Val(drdeemed1("Amount").ToString)
                                    Case "Deemed income u/s 33AC"
                                        sprSchBP_Sheet1.Cells(62, 5).Text = drdeemed1("Amount").ToString
                                        Baddcheck = Baddcheck + Val(drdeemed1("Amount").ToString)
                                        sprOI_Sheet1.Cells(103, 4).Value = Val(drdeemed1("Amount").ToString)
                                    Case "Deemed income u/s 72A"
                                        sprSchBP_Sheet1.Cells(63, 5).Text = drdeemed1("Amount").ToString
                                        Baddcheck = Baddcheck + Val(drdeemed1("Amount").ToString)
                                    Case "Deemed income u/s 80HHD"
                                        sprSchBP_Sheet1.Cells(64, 5).Text = drdeemed1("Amount").ToString
                                        Baddcheck = Baddcheck + Val(drdeemed1("Amount").ToString)
                                    Case "Deemed income u/s 80-IA"
                                        sprSchBP_Sheet1.Cells(65, 5).Text = drdeemed1("Amount").ToString
                                        Baddcheck = Baddcheck + Val(drdeemed1("Amount").ToString)
                                End Select
                            Next
                            sprSchBP_Sheet1.Cells(66, 5).Text = Baddcheck
                        Case "Deemed income under section 43CA"
                            sprSchBP_Sheet1.Cells(67, 5).Text = Val(dtAddLess.Compute("sum(AddLessAmt)", "AddLessDesc='Deemed income under section 43CA'").ToString)
                        Case "Deduction allowable u/s 32(1)(iii)"
                            sprSchBP_Sheet1.Cells(77, 5).Text = Val(dtAddLess.Compute("sum(AddLessAmt)", "AddLessDesc='Deduction allowable u/s 32(1)(iii)'").ToString)
                        Case "Investment allowance for acquisition and installation of new plant and machinery.[sec32AC]"
                            sprSchBP_Sheet1.Cells(79, 5).Text = dtAddLess.Compute("sum(AddLessAmt)", "AddLessDesc='Investment allowance for acquisition and installation of new plant and machinery.[sec32AC]'")
                        Case "Deduction u/s 35 in excess of amount debited to P & L A/c"
                            sprSchBP_Sheet1.Cells(80, 5).Text = Val(dtAddLess.Compute("sum(AddLessAmt)", "AddLessDesc='Deduction u/s 35 in excess of amount debited to P & L A/c'").ToString)
                        Case "Amt disallowable u/s 40 in any preceding PY but allowable during PY"
                            sprSchBP_Sheet1.Cells(81, 5).Text = Val(dtAddLess.Compute("sum(AddLessAmt)", "AddLessDesc='Amt disallowable u/s 40 in any preceding PY but allowable during PY'").ToString)
                            ' This amount is also mirrored into the other-information sheet at row
                            ' 64.
                            sprOI_Sheet1.Cells(64, 4).Value = Val(sprSchBP_Sheet1.Cells(81, 5).Value)
                        Case "Amt disallowable u/s 43B in any preceding PY but allowable during PY"
                            sprSchBP_Sheet1.Cells(82, 5).Text = Val(dtAddLess.Compute("sum(AddLessAmt)", "AddLessDesc='Amt disallowable u/s 43B in any preceding PY but allowable during PY'").ToString)

                        Case "Additions in accordance with section 28 to 44DA (Speculative Business)"
                            ' The speculative and specified additions and deductions accumulate
                            ' row by row into rows 109/110 and 114/115. The per-business pass
                            ' further down adds more to these same cells.
                            sprSchBP_Sheet1.Cells(109, 5).Value = Val(sprSchBP_Sheet1.Cells(109, 5).Value) + Val(dtAddLess.Rows(i)("AddLessAmt").ToString)
                        Case "Deduction in accordance with section 28 to 44DA (Speculative Business)"
                            sprSchBP_Sheet1.Cells(110, 5).Value = Val(sprSchBP_Sheet1.Cells(110, 5).Value) + Val(dtAddLess.Rows(i)("AddLessAmt").ToString)

                        Case "Additions in accordance with section 28 to 44DA (Specified Business)"
                            sprSchBP_Sheet1.Cells(114, 5).Value = Val(sprSchBP_Sheet1.Cells(114, 5).Value) + Val(dtAddLess.Rows(i)("AddLessAmt").ToString)
                        Case "Deduction in accordance with section 28 to 44DA (Specified Business)"
                            sprSchBP_Sheet1.Cells(115, 5).Value = Val(sprSchBP_Sheet1.Cells(115, 5).Value) + Val(dtAddLess.Rows(i)("AddLessAmt").ToString)
                        Case "Decrease in Profit or Increase in Loss on account of ICDS adjustments"
                            ' ICDS decreases always add into row 84. Section 145A decreases are
                            ' counted only when positive, and they also set the other-information
                            ' flag at row 7 to "Yes" and record the amount at row 9.
                            sprSchBP_Sheet1.Cells(84, 5).Text = Val(sprSchBP_Sheet1.Cells(84, 5).Value) + Val(dtAddLess.Rows(i)("AddLessAmt").ToString)
                        Case "Decrease in Profit or Increase in Loss because of deviation, method of valuation u/s 145A"
                            If Val(dtAddLess.Rows(i)("AddLessAmt").ToString) > 0 Then
                                sprOI_Sheet1.Cells(7, 4).Text = "Yes"
                                sprOI_Sheet1.Cells(9, 4).Text = Val(dtAddLess.Rows(i)("AddLessAmt").ToString)
                                sprSchBP_Sheet1.Cells(84, 5).Text = Val(sprSchBP_Sheet1.Cells(84, 5).Value) + Val(dtAddLess.Rows(i)("AddLessAmt").ToString)
                            End If
                        Case "Increase in Profit or Decrease in Loss on account of ICDS adjustments"
                            ' Increases mirror the decreases: they go into row 75, and a positive
                            ' 145A increase records "Yes" at row 7 and the amount at row 8 of the
                            ' other-information sheet.
                            sprSchBP_Sheet1.Cells(75, 5).Text = Val(sprSchBP_Sheet1.Cells(75, 5).Value) + Val(dtAddLess.Rows(i)("AddLessAmt").ToString)
                        Case "Increase in Profit or Decrease in Loss because of deviation, method of valuation u/s 145A"
                            If Val(dtAddLess.Rows(i)("AddLessAmt").ToString) > 0 Then
                                sprOI_Sheet1.Cells(7, 4).Text = "Yes"
                                sprOI_Sheet1.Cells(8, 4).Text = Val(dtAddLess.Rows(i)("AddLessAmt").ToString)
                                sprSchBP_Sheet1.Cells(75, 5).Text = Val(sprSchBP_Sheet1.Cells(75, 5).Value) + Val(dtAddLess.Rows(i)("AddLessAmt").ToString)
                            End If
                        Case "Expenses debited to P & L A/c related to exempt income and disallowed u/s 14A"
                            ' The 14A amounts accumulate in row 38, and the running total is
                            ' copied to row 106 of the other-information sheet each time.
                            sprSchBP_Sheet1.Cells(38, 5).Text = Val(sprSchBP_Sheet1.Cells(38, 5).Value) + Val(dtAddLess.Rows(i)("AddLessAmt").ToString)
                            sprOI_Sheet1.Cells(106, 4).Text = Val(sprSchBP_Sheet1.Cells(38, 5).Value)
                        Case "Income of the prior period credited to the profit and loss account"
                            ' Prior-period income counts as an addition and prior-period
                            ' expenditure as a deduction. Both amounts, however, are added into
                            ' the same other-information cell at row 105.
                            Taddcheck1 = Taddcheck1 + Val(dtAddLess.Rows(i)("AddLessAmt").ToString)
                            sprOI_Sheet1.Cells(105, 4).Text = Val(sprOI_Sheet1.Cells(105, 4).Value) + Val(dtAddLess.Rows(i)("AddLessAmt").ToString)
                        Case "Expenditure of the prior period debited to the profit and loss account"
                            Tlesscheck1 = Tlesscheck1 + Val(dtAddLess.Rows(i)("AddLessAmt").ToString)
                            sprOI_Sheet1.Cells(105, 4).Text = Val(sprOI_Sheet1.Cells(105, 4).Value) + Val(dtAddLess.Rows(i)("AddLessAmt").ToString)
                        Case Else
                            ' Any description not listed above is routed by AddLessType into the
                            ' addition or deduction total. A row whose type is neither "Add" nor
                            ' "Less" is not counted at all.
                            If dtAddLess.Rows(i)("AddLessType") = "Add" Then
                                Taddcheck1 = Taddcheck1 + Val(dtAddLess.Rows(i)("AddLessAmt").ToString)
                            ElseIf dtAddLess.Rows(i)("AddLessType") = "Less" Then
                                Tlesscheck1 = Tlesscheck1 + Val(dtAddLess.Rows(i)("AddLessAmt").ToString)
                            End If
                    End Select
                Next
                ' These totals are written only when add/less rows exist; otherwise rows 68 and 83
                ' keep their earlier values.
                sprSchBP_Sheet1.Cells(68, 5).Text = Taddcheck1
                sprSchBP_Sheet1.Cells(83, 5).Text = Tlesscheck1
            End If

            ' For each speculation or specified business, the rows matching its SrNo and two fixed
            ' descriptions are summed with Compute and added on top of rows 109/110 or 114/115.
            ' Specified businesses also add their section 35AD deduction into row 117.
            If Not Speccheck = 0 Or Not Specicheck = 0 Then

                For i = 0 To dtBusiness.Rows.Count - 1

                    If dtBusiness.Rows(i)("BusOrProfNature") = "Speculation Business" Then
                        sprSchBP_Sheet1.Cells(109, 5).Text = Val(sprSchBP_Sheet1.Cells(109, 5).Value) + Val(dtAddLess.Compute("sum(AddLessAmt)", "AddLessDesc = 'Any other item or items of addition u/s 28 to 44DA' AND BussSrNo = " & dtBusiness.Rows(i)("SrNo").ToString & "").ToString)
                        sprSchBP_Sheet1.Cells(110, 5).Text = Val(sprSchBP_Sheet1.Cells(110, 5).Value) + Val(dtAddLess.Compute("sum(AddLessAmt)", "AddLessDesc = 'Deduction in accordance with section 28 to 44DA' AND BussSrNo = " & dtBusiness.Rows(i)("SrNo").ToString & "").ToString)
                    ElseIf dtBusiness.Rows(i)("BusOrProfNature") = "Specified Business" Then
                        sprSchBP_Sheet1.Cells(114, 5).Text = Val(sprSchBP_Sheet1.Cells(114, 5).Value) + Val(dtAddLess.Compute("sum(AddLessAmt)", "AddLessDesc = 'Any other item or items of addition u/s 28 to 44DA' AND BussSrNo = " & dtBusiness.Rows(i)("SrNo").ToString & "").ToString)
                        sprSchBP_Sheet1.Cells(115, 5).Text = Val(sprSchBP_Sheet1.Cells(115, 5).Value) + Val(dtAddLess.Compute("sum(AddLessAmt)", "AddLessDesc = 'Deduction in accordance with section 28 to 44DA' AND BussSrNo = " & dtBusiness.Rows(i)("SrNo").ToString & "").ToString)
                        sprSchBP_Sheet1.Cells(117, 5).Text = Val(sprSchBP_Sheet1.Cells(117, 5).Value) + Val(dtAddLess.Compute("sum(AddLessAmt)", "AddLessDesc = 'Deduction in accordance with section 35AD' AND BussSrNo = " & dtBusiness.Rows(i)("SrNo").ToString & "").ToString)
                    End If
                Next
            End If
            ' The business-schedule change handler is called directly with no sender or arguments
            ' to recompute totals from the filled cells. It is called again at the end, after the
            ' other sheets are loaded.
            sprSchBP_Change(Nothing, Nothing)
        End If


        TPITRMod1.strsql = "SELECT SrNo,Amount FROM BussAdjDetails WHERE AssesseeNo = " & TPITRMod1.intAssesseeNo.ToString & " AND AY = '" & TPITRMod1.strAY & "'  AND SectionName = '37' order by SrNo"
        ' The section 37 rows are taken from the dtCGI rows already loaded at the start, not
        ' fetched again. Each description overwrites its fixed cell in rows 42–51, so with
        ' repeated descriptions the last row wins.
        dr = dtCGI.Select("SectionName = '37'", "")

        For Each drow In dr
            Select Case drow("Description").ToString
                Case "Expenditure of capital nature"
                    sprOI_Sheet1.Cells(42, 4).Value = Val(drow("Amount").ToString)
                Case "Expenditure of personal nature"
                    sprOI_Sheet1.Cells(43, 4).Value = Val(drow("Amount").ToString)
                Case "Expenditure laid out or expended wholly and exclusively NOT for the purpose of business or profession"
                    sprOI_Sheet1.Cells(44, 4).Value = Val(drow("Amount").ToString)
                Case "Expenditure on advertisement in any souvenir etc. published by political party"
                    sprOI_Sheet1.Cells(45, 4).Value = Val(drow("Amount").ToString)
                Case "Expenditure by way of penalty or fine"
                    sprOI_Sheet1.Cells(46, 4).Value = Val(drow("Amount").ToString)
                Case "Any other penalty or fine"
                    sprOI_Sheet1.Cells(47, 4).Value = Val(drow("Amount").ToString)
                Case "Expenditure incurred for any purpose which is an offence or which is provibited by law"
                    sprOI_Sheet1.Cells(48, 4).Value = Val(drow("Amount").ToString)
                Case "Expenditure incurred on corporate social responsibility (CSR)"
                    sprOI_Sheet1.Cells(49, 4).Value = Val(drow("Amount").ToString)
                Case "Amount of any liability of a contingent nature"
                    sprOI_Sheet1.Cells(50, 4).Value = Val(drow("Amount").ToString)
                Case "Any other amount not allowable u/s 37"
                    sprOI_Sheet1.Cells(51, 4).Value = Val(drow("Amount").ToString)
            End Select
        Next

        ' Section 36 amounts accumulate into rows 18–34 by description. Any description not in the
        ' list also accumulates, into the catch-all row 35.
        dr = dtCGI.Select("SectionName = '36'", "")
        For Each drow In dr
            Select Case drow("Description").ToString
                Case "Premium paid for insurance against risk of damage or destruction of stocks or store"
                    sprOI_Sheet1.Cells(18, 4).Value = Val(sprOI_Sheet1.Cells(18, 4).Value) + Val(drow("Amount").ToString)
                Case "Premium paid for insurance on the health of employees"
                    sprOI_Sheet1.Cells(19, 4).Value = Val(sprOI_Sheet1.Cells(19, 4).Value) + Val(drow("Amount").ToString)
                Case "Any sum paid to an employee as bonus or commission where such sum otherwise payable as profits or dividend"
                    sprOI_Sheet1.Cells(20, 4).Value = Val(sprOI_Sheet1.Cells(20, 4).Value) + Val(drow("Amount").ToString)
                Case "Any amount of interest paid in respect of borrowed capital"
                    sprOI_Sheet1.Cells(21, 4).Value = Val(sprOI_Sheet1.Cells(21, 4).Value) + Val(drow("Amount").ToString)
                Case "Amount of discount on zero coupon bond"
                    sprOI_Sheet1.Cells(22, 4).Value = Val(sprOI_Sheet1.Cells(22, 4).Value) + Val(drow("Amount").ToString)
                Case "Amount of contributions to a reconginsed providend fund"
                    sprOI_Sheet1.Cells(23, 4).Value = Val(sprOI_Sheet1.Cells(23, 4).Value) + Val(drow("Amount").ToString)
                Case "Amount of contributions to an approved superannuation fund"
                    sprOI_Sheet1.Cells(24, 4).Value = Val(sprOI_Sheet1.Cells(24, 4).Value) + Val(drow("Amount").ToString)
                Case "Amount of contribution to a pension scheme referred to in section 80CCD"
                    sprOI_Sheet1.Cells(25, 4).Value = Val(sprOI_Sheet1.Cells(25, 4).Value) + Val(drow("Amount").ToString)
                Case "Amount of contributions to an approved graduity"
                    sprOI_Sheet1.Cells(26, 4).Value = Val(sprOI_Sheet1.Cells(26, 4).Value) + Val(drow("Amount").ToString)
                Case "Amount of contributions to any other fund"
                    sprOI_Sheet1.Cells(27, 4).Value = Val(sprOI_Sheet1.Cells(27, 4).Value) + Val(drow("Amount").ToString)
                Case "Any sum received from employee as a contribution to any PF or superannuation fund or any fund setup under ESI act"
                    sprOI_Sheet1.Cells(28, 4).Value = Val(sprOI_Sheet1.Cells(28, 4).Value) + Val(drow("Amount").ToString)
                Case "Amount of bad & doubtful debts"
                    sprOI_Sheet1.Cells(29, 4).Value = Val(sprOI_Sheet1.Cells(29, 4).Value) + Val(drow("Amount").ToString)
                Case "Provision for bad & doubtful debts"
                    sprOI_Sheet1.Cells(30, 4).Value = Val(sprOI_Sheet1.Cells(30, 4).Value) + Val(drow("Amount").ToString)
                Case "Amount transfer to any special reserve"
                    sprOI_Sheet1.Cells(31, 4).Value = Val(sprOI_Sheet1.Cells(31, 4).Value) + Val(drow("Amount").ToString)
                Case "Expenditure for the purpose of promoting family planning amongst employees"
                    sprOI_Sheet1.Cells(32, 4).Value = Val(sprOI_Sheet1.Cells(32, 4).Value) + Val(drow("Amount").ToString)
                Case "Amount of securities transaction paid in respect of transaction in securities if such income is not included in business income"
                    sprOI_Sheet1.Cells(33, 4).Value = Val(sprOI_Sheet1.Cells(33, 4).Value) + Val(drow("Amount").ToString)
                Case "Marked to market loss or other expected loss as computed in accordance with the ICDS notified u/s 145(2)[36(1)(xviii)]"
                    sprOI_Sheet1.Cells(34, 4).Value = Val(sprOI_Sheet1.Cells(34, 4).Value) + Val(drow("Amount").ToString)
                Case Else
                    sprOI_Sheet1.Cells(35, 4).Value = Val(sprOI_Sheet1.Cells(35, 4).Value) + Val(drow("Amount").ToString)


            End Select
        Next

        ' Most section 40 items overwrite their cell in rows 54–62. Only the partner payments at
        ' row 61 accumulate.
        dr = dtCGI.Select("SectionName = '40'", "")
        For Each drow In dr
            Select Case drow("Description").ToString
                Case "Amount disallowable under section 40 (a)(i), on account of non-compliance with the provisions of Chapter XVII-B"
                    sprOI_Sheet1.Cells(54, 4).Value = Val(drow("Amount").ToString)
                Case "Amount disallowable under section 40(a)(ia) on account of non-compliance with the provisions of Chapter XVII-B"
                    sprOI_Sheet1.Cells(55, 4).Value = Val(drow("Amount").ToString)
                Case "Amount disallowable under section 40 (a)(ib), on account of non-compliance with the provisions of Chapter VIII of the Finance Act, 2016"
                    sprOI_Sheet1.Cells(56, 4).Value = Val(drow("Amount").ToString)
                Case "Amount disallowable under section 40(a)(iii) on account of non-compliance with the provisions of Chapter XVII-B"
                    sprOI_Sheet1.Cells(57, 4).Value = Val(drow("Amount").ToString)
                Case "Amount of tax or rate levied on the basis of profits"
                    sprOI_Sheet1.Cells(58, 4).Value = Val(drow("Amount").ToString)
                Case "Amount paid as wealth tax"
                    sprOI_Sheet1.Cells(59, 4).Value = Val(drow("Amount").ToString)
                Case "Amount paid by way of royalty, license fee, service fee etc. as per section 40(a)(iib)"
                    sprOI_Sheet1.Cells(60, 4).Value = Val(drow("Amount").ToString)
                Case "Amount of interest, salary, bonus, commission or remuneration paid to any partner or member"
                    sprOI_Sheet1.Cells(61, 4).Value = Val(sprOI_Sheet1.Cells(61, 4).Value) + Val(drow("Amount").ToString)
                Case "Any other disallowance"
                    sprOI_Sheet1.Cells(62, 4).Value = Val(drow("Amount").ToString)
            End Select
        Next
        ' All section 40A items accumulate into rows 66–70. Unmatched descriptions are ignored.
        dr = dtCGI.Select("SectionName = '40A'", "")
        For Each drow In dr
            Select Case drow("Description").ToString
                Case "Amount paid to persons specified in section 40A(2)(b)"
                    sprOI_Sheet1.Cells(66, 4).Value = Val(sprOI_Sheet1.Cells(66, 4).Value) + Val(drow("Amount").ToString)
                Case "Amount in excess of twenty thousand rupees paid otherwise than by account payee cheque or draft"
                    sprOI_Sheet1.Cells(67, 4).Value = Val(sprOI_Sheet1.Cells(67, 4).Value) + Val(drow("Amount").ToString)
                Case "Provision for payment of gradiuty"
                    sprOI_Sheet1.Cells(68, 4).Value = Val(sprOI_Sheet1.Cells(68, 4).Value) + Val(drow("Amount").ToString)
                Case "Any sum paid as an employer for setting up or as contribution to any fund, trust, company, AOP, or BOI or society or any other institution"
                    sprOI_Sheet1.Cells(69, 4).Value = Val(sprOI_Sheet1.Cells(69, 4).Value) + Val(drow("Amount").ToString)
                Case "Any other disallowance"
                    sprOI_Sheet1.Cells(70, 4).Value = Val(sprOI_Sheet1.Cells(70, 4).Value) + Val(drow("Amount").ToString)
            End Select
        Next
        ' The allowable 43B items go into rows 73–79, and the disallowable ones below fill rows
        ' 82–88 with the same descriptions nine rows lower. Both sets accumulate.
        dr = dtCGI.Select("SectionName = '43B Allowable'", "")
        For Each drow In dr
            Select Case drow("Description").ToString
                Case "Any sum in the nature of tax, duty, cess or fee under any law"
                    sprOI_Sheet1.Cells(73, 4).Value = Val(sprOI_Sheet1.Cells(73, 4).Value) + Val(drow("Amount").ToString)
                Case "Any sum payable by way of contribution to any provident fund or superannuation fund or graduity fund or any other fund for the welfare of employees"
                    sprOI_Sheet1.Cells(74, 4).Value = Val(sprOI_Sheet1.Cells(74, 4).Value) + Val(drow("Amount").ToString)
                Case "Any sum payable to an employee as bonus or commission for services rendered"
                    sprOI_Sheet1.Cells(75, 4).Value = Val(sprOI_Sheet1.Cells(75, 4).Value) + Val(drow("Amount").ToString)
                Case "Any sum payable as interest on any loan or borrowing from any public financial institution or a state financial corporation or a state Industrial investment corporation"
                    sprOI_Sheet1.Cells(76, 4).Value = Val(sprOI_Sheet1.Cells(76, 4).Value) + Val(drow("Amount").ToString)
                Case "Any sum payable as interest on any loan or borrowing from any scheduled bank"
                    sprOI_Sheet1.Cells(77, 4).Value = Val(sprOI_Sheet1.Cells(77, 4).Value) + Val(drow("Amount").ToString)
                Case "Any sum payable towards leave encashment"
                    sprOI_Sheet1.Cells(78, 4).Value = Val(sprOI_Sheet1.Cells(78, 4).Value) + Val(drow("Amount").ToString)
                Case "Any sum payable to the Indian Railways for the use of railway assets"
                    sprOI_Sheet1.Cells(79, 4).Value = Val(sprOI_Sheet1.Cells(79, 4).Value) + Val(drow("Amount").ToString)
            End Select
        Next
        dr = dtCGI.Select("SectionName = '43B disallowable'", "")
        For Each drow In dr
            Select Case drow("Description").ToString
                Case "Any sum in the nature of tax, duty, cess or fee under any law"
                    sprOI_Sheet1.Cells(82, 4).Value = Val(sprOI_Sheet1.Cells(82, 4).Value) + Val(drow("Amount").ToString)
                Case "Any sum payable by way of contribution to any provident fund or superannuation fund or graduity fund or any other fund for the welfare of employees"
                    sprOI_Sheet1.Cells(83, 4).Value = Val(sprOI_Sheet1.Cells(83, 4).Value) + Val(drow("Amount").ToString)
                Case "Any sum payable to an employee as bonus or commission for services rendered"
                    sprOI_Sheet1.Cells(84, 4).Value = Val(sprOI_Sheet1.Cells(84, 4).Value) + Val(drow("Amount").ToString)
                Case "Any sum payable as interest on any loan or borrowing from any public financial institution or a state financial corporation or a state Industrial investment corporation"
                    sprOI_Sheet1.Cells(85, 4).Value = Val(sprOI_Sheet1.Cells(85, 4).Value) + Val(drow("Amount").ToString)
                Case "Any sum payable as interest on any loan or borrowing from any scheduled bank"
                    sprOI_Sheet1.Cells(86, 4).Value = Val(sprOI_Sheet1.Cells(86, 4).Value) + Val(drow("Amount").ToString)
                Case "Any sum payable towards leave encashment"
                    sprOI_Sheet1.Cells(87, 4).Value = Val(sprOI_Sheet1.Cells(87, 4).Value) + Val(drow("Amount").ToString)
                Case "Any sum payable to the Indian Railways for the use of railway assets"
                    sprOI_Sheet1.Cells(88, 4).Value = Val(sprOI_Sheet1.Cells(88, 4).Value) + Val(drow("Amount").ToString)
            End Select
        Next
        dr = dtCGI.Select("SectionName = '10AA'", "")
        ' The row index is reset because it still holds the last value from the business loops.
        ' The 10AA list fills from row 0 and adds a row only when the index reaches RowCount, so
        ' unlike the other lists no spare row is kept.
        i = 0
        For Each drow In dr
            If i >= sprSch10AA_Sheet1.RowCount Then
                sprSch10AA_Sheet1.RowCount += 1
            End If
            sprSch10AA_Sheet1.Cells(i, 0).Text = drow("Description").ToString
            sprSch10AA_Sheet1.Cells(i, 1).Text = Val(drow("Amount").ToString)
            i = i + 1
        Next
        ' The ICDS amounts are grouped and summed per description, so each ICDS description gets
        ' one grid row.
        TPITRMod1.strsql = "select sum(ICDSAmount) as ICDSAmount,ICDSDesc  from ScheduleICDS where AssesseeNo=" & TPITRMod1.intAssesseeNo.ToString & " and AY='" & strAY & "' group by ICDSDesc"
        ' dtCGI is replaced here, and the adjustment-detail rows are no longer available after
        ' this line.
        dtCGI.Clear()
        dtCGI = Connect.GetTable(TPITRMod1.strsql)
        If dtCGI.Rows.Count > 0 Then
            For i = 0 To dtCGI.Rows.Count - 1
                ' As with the activity grid, one spare row is kept after the data. The amount is
                ' written exactly as returned by the query, without passing it through Val.
                If i >= sprSchICDS_Sheet1.RowCount - 1 Then
                    sprSchICDS_Sheet1.RowCount += 1
                End If
                sprSchICDS_Sheet1.Cells(i, 0).Text = dtCGI.Rows(i)("ICDSDesc").ToString
                sprSchICDS_Sheet1.Cells(i, 1).Text = dtCGI.Rows(i)("ICDSAmount").ToString
            Next
        End If
        ' The ICDS handler is called before the business-schedule handler runs for the second
        ' time, and all three recalculations come after every cell has been filled.
        sprSchICDS_Change(Nothing, Nothing)
        ' -----------------------------BP GRID DETAILS AND OTHER HEADS CALCULATION-----------------------------------
        sprSchBP_Change(Nothing, Nothing)
        ' Unlike the other two handlers, the 10AA handler receives a real change-event object
        ' built for row 0, column 0 of a new view over sprSch10AA, instead of Nothing.
        sprSch10AA_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprSch10AA), 0, 0))
    End Sub
End Class
