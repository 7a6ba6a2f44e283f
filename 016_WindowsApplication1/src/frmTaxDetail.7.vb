' Loads one assessee's tax figures for the year in strAY into this form. It reads row 0 of
' dtTaxDetails into the income boxes and overlays post-set-off amounts from dtIncomeAfterSetoff.
' It then sorts other-income rows into special-rate buckets and fills the rebate, relief,
' advance-tax, interest and tax-payment grids from the database. Queries go through GetSqlvalue
' and GetTable, or through a SqlClient or MySqlClient reader picked by blnIsMySql. Several
' form-level totals (dblTotSI, dblDiv2021, dbl90Relief, dbl91Relief, dblOthIncExpenses and others)
' are added to without being reset here, so their values before the call carry into the result.
' ReCalculateTaxDetails runs last, using everything set here.
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient

Partial Public Class frmTaxDetail
    Inherits Form

    ''' <summary>
    ''' Expects dtTaxDetails to hold at least one row and dtIncomeAfterSetoff to be non-null, since
    ''' row 0 and the table's Rows are read without a check. It also relies on intAssesseeNo and
    ''' strAY naming the assessee and year being shown.
    ''' </summary>
    Private Sub LoadData()
        ' Any runtime error jumps to ErrHandler. Controls filled before the failure keep their new
        ' values, and the remaining steps, including ReCalculateTaxDetails, are skipped.
        On Error GoTo ErrHandler

        Dim i As Short
        Dim j As Short
        Dim dblTotalLoss As Double = 0

        ' TaxBeforeDet is floored at zero before use. A stored -500 becomes 0, while 1200 stays
        ' 1200 and is added both to dblGrossTotalIncome and to the STCG @30% box below.
        dblVDA = Val(dtTaxDetails.Rows(0).Item("TaxBeforeDet").ToString)
        If (Val(dtTaxDetails.Rows(0).Item("TaxBeforeDet").ToString) < 0) Then dblVDA = 0
        dblGrossTotalIncome = dblGrossTotalIncome + dblVDA
        ' Val parses the leading number of the text and yields 0 when there is none, so null or
        ' non-numeric columns show as 0 in these boxes.
        txtSalIncome.Text = Val(dtTaxDetails.Rows(0).Item("SalIncome").ToString)
        txtHPIncome.Text = Val(dtTaxDetails.Rows(0).Item("HPIncome").ToString)
        txtBussIncome.Text = Val(dtTaxDetails.Rows(0).Item("BussIncome").ToString)
        txtSpeculationProfit.Text = Val(dtTaxDetails.Rows(0).Item("SpeculationProfit").ToString)
        txtSpecifiedBuss.Text = Val(dtTaxDetails.Rows(0).Item("SpecifiedProfit").ToString)
        txtCasualIncome.Text = Val(dtTaxDetails.Rows(0).Item("CasualIncome").ToString)
        txtRaceHorsesProfit.Text = Val(dtTaxDetails.Rows(0).Item("RaceHorsesProfit").ToString)
        txtOthIncome.Text = Val(dtTaxDetails.Rows(0).Item("OthIncome").ToString)
        txtClubbingIncome.Text = Val(dtTaxDetails.Rows(0).Item("ClubbingIncome").ToString)
        txtSTCG111A.Text = Val(dtTaxDetails.Rows(0).Item("STCG111A").ToString)
        ' The @30% short-term gain box shows the stored STCG30 plus the floored dblVDA, so a
        ' stored 2000 with dblVDA 1200 displays 3200.
        txtSTCG30.Text = Val(dtTaxDetails.Rows(0).Item("STCG30").ToString) + Val(dblVDA)
        txtSTCGNormal.Text = Val(dtTaxDetails.Rows(0).Item("STCGOther").ToString)
        txtAgriReceipts.Text = Val(dtTaxDetails.Rows(0).Item("AgriReceipts").ToString)
        txtAgriExpenses.Text = Val(dtTaxDetails.Rows(0).Item("AgriExpenses").ToString)
        txtUnabAgriLoss.Text = Val(dtTaxDetails.Rows(0).Item("UnabAgriLoss").ToString)
        ' Kept in the form-level field as well as in the box, so later calculations can use the
        ' deduction without reparsing the text.
        dblDeduction = Val(dtTaxDetails.Rows(0).Item("Deduction").ToString)
        txtDedcution.Text = dblDeduction
        txtTaxCredit.Text = Val(dtTaxDetails.Rows(0).Item("TaxCredit").ToString)

        ' Salary income after current-year set-off comes from CurrSetOff rather than from
        ' dtIncomeAfterSetoff, whose loop below has no Salaries case.
        StrSql = "select CurrYearIncome from CurrSetOff where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "' and SourceOfIncome='Salaries'"
        dblSalaryIncomeAftCurrSetoff = Val(GetSqlvalue(StrSql, Nothing).ToString)

        ' With no set-off rows, the after-set-off fields keep whatever values they already had and
        ' the total brought-forward loss shown stays 0.
        If dtIncomeAfterSetoff.Rows.Count > 0 Then
            For i = 0 To dtIncomeAfterSetoff.Rows.Count - 1
                ' Each SourceOfIncome label maps to one field by exact text match. Unmatched
                ' labels are ignored, and if a label repeats, the last row's amount is the one
                ' kept, because these are assignments, not sums.
                Select Case dtIncomeAfterSetoff.Rows(i).Item("SourceOfIncome").ToString
                    Case "House Property"
                        dblNetHPIncomeAftSetoff = Val(dtIncomeAfterSetoff.Rows(i).Item("CurrYearIncome").ToString)
                    Case "Business/Profession"
                        dblBussIncomeAftSetoff = Val(dtIncomeAfterSetoff.Rows(i).Item("CurrYearIncome").ToString)
                    Case "Speculation Business"
                        dblSpeculationProfitAftSetoff = Val(dtIncomeAfterSetoff.Rows(i).Item("CurrYearIncome").ToString)
                    Case "Specified Business"
                        dblSpecifiedProfitAftSetoff = Val(dtIncomeAfterSetoff.Rows(i).Item("CurrYearIncome").ToString)
                    Case "STCG Taxable @ 15 %"
                        dblSTCGIncomeAftSetoff111A = Val(dtIncomeAfterSetoff.Rows(i).Item("CurrYearIncome").ToString)
                    Case "STCG Taxable @ 30%"
                        dblSTCGIncomeAftSetoff30 = Val(dtIncomeAfterSetoff.Rows(i).Item("CurrYearIncome").ToString)
                    Case "STCG Taxable @ Normal Rates"
                        dblSTCGIncomeAftSetoffOther = Val(dtIncomeAfterSetoff.Rows(i).Item("CurrYearIncome").ToString)
                    Case "LTCG Taxable @10%"
                        dblLTCG10AfterSetoff = Val(dtIncomeAfterSetoff.Rows(i).Item("CurrYearIncome").ToString)
                    Case "LTCG Taxable @20%"
                        dblLTCG20AfterSetoff = Val(dtIncomeAfterSetoff.Rows(i).Item("CurrYearIncome").ToString)
                    Case "Other Source"
                        dblOthSrcAftIntHeadSetOff = Val(dtIncomeAfterSetoff.Rows(i).Item("CurrYearIncome").ToString)
                    Case "Owning Race Horses"
                        dblRaceHorsesProfitAftSetoff = Val(dtIncomeAfterSetoff.Rows(i).Item("CurrYearIncome").ToString)
                End Select
            Next
            ' The combined short-term figure adds only the @15% and normal-rate buckets; with 5000
            ' and 2000 it is 7000, and the @30% amount is left out.
            dblSTCGIncomeAftSetoff = dblSTCGIncomeAftSetoff111A + dblSTCGIncomeAftSetoffOther

            dblTotalLoss = 0
            ' DataTable.Compute sums each brought-forward column over rows with this AssesseeNo.
            ' When no row matches, Compute returns DBNull and Val turns it into 0. BFLoss 1000,
            ' BFDepriciation 200 and BFAllowance 50 give 1250.
            dblTotalLoss = Val(dtIncomeAfterSetoff.Compute("sum(BFLoss)", "AssesseeNo=" & intAssesseeNo.ToString).ToString)           '*** Correction as on 18-10-19
            dblTotalLoss = dblTotalLoss + Val(dtIncomeAfterSetoff.Compute("sum(BFDepriciation)", "AssesseeNo=" & intAssesseeNo.ToString).ToString)   '*** Correction as on 18-10-19
            dblTotalLoss = dblTotalLoss + Val(dtIncomeAfterSetoff.Compute("sum(BFAllowance)", "AssesseeNo=" & intAssesseeNo.ToString).ToString)      '*** Correction as on 18-10-19

        End If

        txtTotalLossSetOff.Text = dblTotalLoss

        ' Reads every other-income row for the assessee and year; the label in strOthIncomeSource
        ' decides which bucket each row's taxable amount joins.
        StrSql = "select strOthIncomeSource,OthIncTaxable,OthIncExpenses from OthIncome where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'"
        Dim dtOthCheck As DataTable = GetTable(StrSql)

        ' Only these buckets are zeroed before the loop. dbl115BBEIncome, dbl115BBFIncome,
        ' dblTotSI, dblDiv2021 and dblOthIncExpenses are added to below without being reset in
        ' this method.
        dbl115BBDIncome = 0
        dbl115BBDAIncome = 0
        dbl115A1bA = 0       '*** [u/s 115A(1)(b)(A)] OR [ u/s 115A(1)(b)(B)]
        dbl115EAIncome = 0
        dbl115BBGIncome = 0
        dblincDTAA = 0
        dblincDTAATax = 0
        dblDividendIncomeNonRes = 0
        For j = 0 To dtOthCheck.Rows.Count - 1
            ' The nested Ifs test the labels in a fixed order and act on the first exact match.
            ' Special-rate labels add to their bucket, to dblTotSI and to the Other Income box.
            If dtOthCheck.Rows(j).Item("strOthIncomeSource").ToString = "Tax on Dividend of an Indian Company from specified foreign Company-115BBD" Then            '*** Correction as on 18-10-19
                dbl115BBDIncome = dbl115BBDIncome + Val(dtOthCheck.Rows(j).Item("OthIncTaxable").ToString)
                txtOthIncome.Text = Val(txtOthIncome.Text) + dbl115BBDIncome            '*** Correction as on 18-10-19
                dblTotSI = dblTotSI + dbl115BBDIncome          '*** Correction as on 18-10-19
            Else
                If dtOthCheck.Rows(j).Item("strOthIncomeSource").ToString = "Dividend Income from Domestic Company u/s115BBDA" Then                       '*** Correction as on 18-10-19
                    ' Year strings in the fixed "YYYY-YY" form compare as text in the same order
                    ' as the years, so "2021-22" and later take this branch. There, 115BBDA
                    ' dividends go to dblDiv2021 instead of the Other Income box.
                    If strAY >= "2021-22" Then
                        dbl115BBDAIncome = 0
                        dblDiv2021 = dblDiv2021 + Val(dtOthCheck.Rows(j).Item("OthIncTaxable").ToString)
                    Else
                        dbl115BBDAIncome = dbl115BBDAIncome + Val(dtOthCheck.Rows(j).Item("OthIncTaxable").ToString)
                        txtOthIncome.Text = Val(txtOthIncome.Text) + dbl115BBDAIncome            '*** Correction as on 18-10-19    
                    End If
                Else
                    ' Plain "Dividend" and "Other Dividend" rows only add to dblDiv2021. They
                    ' change neither the Other Income box nor dblTotSI.
                    If dtOthCheck.Rows(j).Item("strOthIncomeSource").ToString = "Dividend" Or dtOthCheck.Rows(j).Item("strOthIncomeSource").ToString = "Other Dividend" Then
                        dblDiv2021 = dblDiv2021 + Val(dtOthCheck.Rows(j).Item("OthIncTaxable").ToString)
                    Else
                        If dtOthCheck.Rows(j).Item("strOthIncomeSource").ToString = "Deemed Income u/s 115BBE" Then                       '*** Correction as on 18-10-19
                            dbl115BBEIncome = dbl115BBEIncome + Val(dtOthCheck.Rows(j).Item("OthIncTaxable").ToString)
                            dblTotSI = dblTotSI + dbl115BBEIncome                       '*** Correction as on 18-10-19
                            txtOthIncome.Text = Val(txtOthIncome.Text) + dbl115BBEIncome                                  '*** Correction as on 18-10-19
                        Else
                            If (dtOthCheck.Rows(j).Item("strOthIncomeSource").ToString = "Income from Royalty and Technical Services [u/s 115A(1)(b)(A)]") Or (dtOthCheck.Rows(j).Item("strOthIncomeSource").ToString = "Income from Royalty and Technical Services [u/s 115A(1)(b)(B)]") Then      '*** Correction as on 18-10-19
                                dbl115A1bA = dbl115A1bA + Val(dtOthCheck.Rows(j).Item("OthIncTaxable").ToString)
                                dblTotSI = dblTotSI + dbl115A1bA                           '*** Correction as on 18-10-19
                                txtOthIncome.Text = Val(txtOthIncome.Text) + dbl115A1bA
                            Else
                                If dtOthCheck.Rows(j).Item("strOthIncomeSource").ToString = "Income from Patent u/s 115BBF" Then           '*** Correction as on 18-10-19
                                    dbl115BBFIncome = dbl115BBFIncome + Val(dtOthCheck.Rows(j).Item("OthIncTaxable").ToString)
                                    dblTotSI = dblTotSI + dbl115BBFIncome
                                    txtOthIncome.Text = Val(txtOthIncome.Text) + dbl115BBFIncome
                                Else
                                    If dtOthCheck.Rows(j).Item("strOthIncomeSource").ToString = "Investment Income u/s 115E(a)" Then
                                        dbl115EAIncome = dbl115EAIncome + Val(dtOthCheck.Rows(j).Item("OthIncTaxable").ToString)
                                        dblTotSI = dblTotSI + dbl115EAIncome
                                        txtOthIncome.Text = Val(txtOthIncome.Text) + dbl115EAIncome
                                    Else
                                        If dtOthCheck.Rows(j).Item("strOthIncomeSource").ToString = "Income from Transfer of Carbon Credits u/s 115BBG" Then           '*** Correction as on 18-10-19
                                            dbl115BBGIncome = dbl115BBGIncome + Val(dtOthCheck.Rows(j).Item("OthIncTaxable").ToString)
                                            dblTotSI = dblTotSI + dbl115BBGIncome
                                            txtOthIncome.Text = Val(txtOthIncome.Text) + dbl115BBGIncome
                                        Else
                                            If dtOthCheck.Rows(j).Item("strOthIncomeSource").ToString = "Dividends in case of non-residents u/s 115A(1)(a)(i)" Then
                                                dblDividendIncomeNonRes = dblDividendIncomeNonRes + Val(dtOthCheck.Rows(j).Item("OthIncTaxable").ToString)
                                                dblTotSI = dblTotSI + dblDividendIncomeNonRes
                                                txtOthIncome.Text = Val(txtOthIncome.Text) + dblDividendIncomeNonRes
                                            Else
                                                If dtOthCheck.Rows(j).Item("strOthIncomeSource").ToString = "Income Chargeable to special rates in India as per DTAA" Then
                                                    dblincDTAA = dblincDTAA + Val(dtOthCheck.Rows(j).Item("OthIncTaxable").ToString)
                                                    dblTotSI = dblTotSI + dblincDTAA
                                                    txtOthIncome.Text = Val(txtOthIncome.Text) + dblincDTAA
                                                    ' Each DTAA row re-runs this query, so dblincDTAATax
                                                    ' ends up as the OS_SPI total for the assessee and
                                                    ' year no matter how many such rows exist.
                                                    StrSql = "select sum(TotTax) from OS_SPI where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
                                                    dblincDTAATax = Val(GetSqlvalue(StrSql, Nothing).ToString)
                                                End If
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If
            ' Expenses are summed for every other-income row, whatever its label, including rows
            ' that match none of the cases above.
            dblOthIncExpenses = dblOthIncExpenses + Val(dtOthCheck.Rows(j).Item("OthIncExpenses").ToString)
        Next
        dtOthCheck.Dispose()

        ' Column 1 of the LTCG grid holds the @10% amount in row 0 and the @20% amount in row 1.
        ' The box shows their sum read back from the grid, so 3000 and 4000 display 7000.
        sprLTCG_Sheet1.Cells(0, 1).Text = dblLTCG10AfterSetoff
        sprLTCG_Sheet1.Cells(1, 1).Text = dblLTCG20AfterSetoff
        txtLTCG.Text = Val(sprLTCG_Sheet1.Cells(0, 1).Value) + Val(sprLTCG_Sheet1.Cells(1, 1).Value)

        ' The TDS box shows the total AmountClaimed over all TDSDetails rows for the assessee and
        ' year; no rows gives 0.
        StrSql = "select sum(AmountClaimed) from TDSDetails where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'"
        txtTDS.Text = Val(GetSqlvalue(StrSql, Nothing).ToString)

        txtAdvTax.Text = Val(dtTaxDetails.Rows(0).Item("AdvTaxPaid").ToString)

        ' These two boxes are placeholders. Later in this method each is reset to 0 and rebuilt
        ' from its payment grid's rows.
        txtTaxPaidBeforeSA.Text = Val(dtTaxDetails.Rows(0).Item("TaxPaidBeforeSA").ToString)
        txtSAPaid.Text = Val(dtTaxDetails.Rows(0).Item("SAPaid").ToString)

        '*** Rebate 87A
        StrSql = "Select Section,Amount FROM RebateDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' ;"
        ' The dtRebate87 variable is reused for the rebate, relief, advance-tax, interest and both
        ' payment queries, with each new table replacing the previous one.
        Dim dtRebate87 As DataTable = GetTable(StrSql)
        Dim r As Short
        txtRebate88.Text = 0

        For r = 0 To dtRebate87.Rows.Count - 1
            ' The grid grows one row at a time so a spare row stays at the bottom. With RowCount
            ' 3, rows 0 and 1 fit, and r = 2 raises RowCount to 4 before writing.
            If (r >= sprRebate_Sheet1.RowCount - 1) Then
                sprRebate_Sheet1.RowCount = sprRebate_Sheet1.RowCount + 1
            End If
            sprRebate_Sheet1.Cells(r, 0).Text = dtRebate87.Rows(r).Item("Section").ToString
            sprRebate_Sheet1.Cells(r, 1).Value = dtRebate87.Rows(r).Item("Amount").ToString
            ' txtRebate88 is rebuilt as the running sum of column 1, starting from the 0 set
            ' above.
            txtRebate88.Text = Val(txtRebate88.Text) + Val(sprRebate_Sheet1.Cells(r, 1).Value)
        Next


        '*** Relief
        StrSql = "Select Section,Amount FROM ReliefDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' ;"
        dtRebate87.Clear()
        dtRebate87 = New DataTable
        dtRebate87 = GetTable(StrSql)
        txtRelief.Text = 0
        For r = 0 To dtRebate87.Rows.Count - 1
            ' Only section "89" rows are written to the relief grid, each at the same index r it
            ' has in the query result. Other sections are handled through ScheduleTR below.
            If dtRebate87.Rows(r).Item("Section").ToString = "89" Then
                If (r >= sprReliefDetails_Sheet1.RowCount - 1) Then
                    sprReliefDetails_Sheet1.RowCount = sprReliefDetails_Sheet1.RowCount + 1
                End If
                sprReliefDetails_Sheet1.Cells(r, 0).Text = dtRebate87.Rows(r).Item("Section").ToString
                sprReliefDetails_Sheet1.Cells(r, 1).Value = dtRebate87.Rows(r).Item("Amount").ToString
                txtRelief.Text = Val(txtRelief.Text) + Val(sprReliefDetails_Sheet1.Cells(r, 1).Value)
            End If
        Next
        ' Groups ScheduleTR by article, so each reader row carries the summed relief for one
        ' article value.
        StrSql = "select sum(TaxReliefClaimed90)as TaxReliefClaimed90,TaxRelevantArticle from ScheduleTR where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' group by TaxRelevantArticle "

        ' The open connection for the configured database is reused if already open. It is opened
        ' only when closed and is left open for the trust query further down.
        If (blnIsMySql = False) Then
            If (cnTPIT.State = ConnectionState.Open) = False Then
                cnTPIT.Open()
            End If
            Dim cmd As New SqlCommand(StrSql, cnTPIT)
            cmd = New SqlCommand(StrSql, cnTPIT)
            Dim dr As SqlDataReader = cmd.ExecuteReader()
            If dr.HasRows Then
                Do While dr.Read
                    ' Articles "90" and "90A" both add to dbl90Relief, "91" adds to dbl91Relief,
                    ' and any other article is ignored. Both fields are added to, not reset, in
                    ' this method.
                    If dr("TaxRelevantArticle").ToString = "90" Or dr("TaxRelevantArticle").ToString = "90A" Then
                        dbl90Relief = dbl90Relief + Val(dr("TaxReliefClaimed90").ToString)
                    Else
                        If dr("TaxRelevantArticle").ToString = "91" Then
                            dbl91Relief = dbl91Relief + Val(dr("TaxReliefClaimed90").ToString)
                        End If
                    End If
                Loop
            End If
            dr.Close()
        ElseIf (blnIsMySql = True) Then
            If (cnTPITMysql.State = ConnectionState.Open) = False Then
                cnTPITMysql.Open()
            End If
            Dim cmd As New MySqlCommand(StrSql, cnTPITMysql)
            cmd = New MySqlCommand(StrSql, cnTPITMysql)
            Dim dr As MySqlDataReader = cmd.ExecuteReader()
            If dr.HasRows Then
                Do While dr.Read
                    If dr("TaxRelevantArticle").ToString = "90" Or dr("TaxRelevantArticle").ToString = "90A" Then
                        dbl90Relief = dbl90Relief + Val(dr("TaxReliefClaimed90").ToString)
                    Else
                        If dr("TaxRelevantArticle").ToString = "91" Then
                            dbl91Relief = dbl91Relief + Val(dr("TaxReliefClaimed90").ToString)
                        End If
                    End If
                Loop
            End If
            dr.Close()
        End If

        Dim c As Integer = 0
        ' The relief grid is rebuilt only when some article 90 or 91 relief exists; otherwise it
        ' keeps just the section 89 rows and the total above.
        If dbl90Relief > 0 Or dbl91Relief > 0 Then
            For r = 0 To sprReliefDetails_Sheet1.NonEmptyRowCount - 1
                ' Blanks every row not marked "89", so the 90 and 91 entries written next are not
                ' stacked on stale rows from an earlier load.
                If sprReliefDetails_Sheet1.Cells(r, 0).Text <> "89" Then
                    sprReliefDetails_Sheet1.Cells(r, 0).Text = ""
                    sprReliefDetails_Sheet1.Cells(r, 1).Text = ""
                End If
            Next

            ' c starts at the grid's non-empty row count, so the 90 and 91 rows are placed after
            ' the retained 89 rows.
            c = sprReliefDetails_Sheet1.NonEmptyRowCount ' Counter

            ' Adds a row before the article 90 entry is written, leaving room at position c.
            If c >= sprReliefDetails_Sheet1.NonEmptyRowCount - 1 Then
                sprReliefDetails_Sheet1.RowCount += 1
            End If

            If dbl90Relief <> 0 Then
                sprReliefDetails_Sheet1.Cells(c, 0).Value = "90"
                sprReliefDetails_Sheet1.Cells(c, 1).Value = dbl90Relief
                c = c + 1
            End If

            If dbl91Relief <> 0 Then
                ' A second row is added only if the article 91 entry would fall past the grid's
                ' current last row.
                If c >= sprReliefDetails_Sheet1.RowCount Then
                    sprReliefDetails_Sheet1.RowCount += 1
                End If

                sprReliefDetails_Sheet1.Cells(c, 0).Value = "91"
                sprReliefDetails_Sheet1.Cells(c, 1).Value = dbl91Relief
            End If


            ' The relief total is recomputed from every non-empty grid row. Section 89 of 500,
            ' article 90 of 1200 and article 91 of 300 give 2000.
            txtRelief.Text = 0
            For r = 0 To sprReliefDetails_Sheet1.NonEmptyRowCount - 1
                txtRelief.Text = Val(txtRelief.Text) + Val(sprReliefDetails_Sheet1.Cells(r, 1).Value)
            Next
        End If


        Dim k1 As Short = 1
        ' k1 is the first advance-tax grid row to fill. It is 0 for the three company statuses or
        ' for years from "2017-18" onward; otherwise it is 1, so row 0 is not written.
        If strAssesseeStatus = "Private Company" Or strAssesseeStatus = "Public Company" Or strAssesseeStatus = "Foreign Company" Or strAY >= "2017-18" Then k1 = 0

        StrSql = "Select ChallanAmount,InstallmentNo From AdvTaxDetails where AssesseeNo='" & intAssesseeNo.ToString & "'  and AY='" & strAY.ToString & "'"
        dtRebate87.Clear()
        dtRebate87 = New DataTable
        dtRebate87 = GetTable(StrSql)

        For r = k1 To sprAdvanceTax_Sheet1.Rows.Count - 1
            ' Grid row r shows the ChallanAmount total for installment r + 1, so row 0 holds
            ' installment 1. An installment with no challans yields DBNull from Compute, which Val
            ' turns into 0.
            sprAdvanceTax_Sheet1.Cells(r, 3).Value = Val(dtRebate87.Compute("sum(ChallanAmount)", "InstallmentNo=" & (r + 1).ToString & "").ToString)
        Next

        ' Runs after the installment cells are written, so the grid total reflects the amounts
        ' just loaded.
        CalculateAdvTaxSheetTotal()

        '*** Interest 234A
        StrSql = "Select * FROM InterestDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' ;"

        dtRebate87.Clear()
        dtRebate87 = New DataTable
        dtRebate87 = GetTable(StrSql)

        ' Only the first InterestDetails row is used. With none, the interest boxes, check boxes
        ' and dates keep their current values.
        If dtRebate87.Rows.Count >= 1 Then
            txt234AUser.Text = dtRebate87.Rows(0).Item("Int234AUser").ToString
            txt234BUser.Text = dtRebate87.Rows(0).Item("Int234BUser").ToString
            txt234CUser.Text = dtRebate87.Rows(0).Item("Int234CUser").ToString
            txt234FUser.Text = dtRebate87.Rows(0).Item("Int234FUser").ToString
            ' These Checked values are converted from the column text. Only the 234F flag goes
            ' through IsDBNull, so a null there gives False.
            chk234A.Checked = dtRebate87.Rows(0).Item("Int234ATic").ToString
            chk234B.Checked = dtRebate87.Rows(0).Item("Int234BTic").ToString
            chk234C.Checked = dtRebate87.Rows(0).Item("Int234CTic").ToString
            chk234F.Checked = IIf(IsDBNull(dtRebate87.Rows(0).Item("Int234FTic")) = True, False, dtRebate87.Rows(0).Item("Int234FTic").ToString)
            mskDueDate.Text = dtRebate87.Rows(0).Item("DueDate").ToString
            mskReturnDate.Text = dtRebate87.Rows(0).Item("ReturnFileOn").ToString
        End If

        '*** Tax Paid Before Self Assessment
        StrSql = "Select * FROM TaxPaidbeforeSelfAssessment WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' ;"

        dtRebate87.Clear()
        dtRebate87 = New DataTable
        dtRebate87 = GetTable(StrSql)

        txtTaxPaidBeforeSA.Text = 0
        For r = 0 To dtRebate87.Rows.Count - 1
            ' Rows.Add inserts one row just above the last row, keeping a spare row at the bottom.
            ' With RowCount 2, r = 1 inserts at index 1.
            If (r >= sprTaxPaidBeforeSA_Sheet1.RowCount - 1) Then

                sprTaxPaidBeforeSA_Sheet1.Rows.Add(sprTaxPaidBeforeSA_Sheet1.RowCount - 1, 1)
            End If
            ' When no bank name is stored and the BSR code is longer than 5 characters, the bank
            ' is looked up by the code's first 3 characters. DicBank_BSR is filled by
            ' GetBankFromBSR the first time it is found empty. An unknown prefix leaves the cell
            ' as it was.
            If dtRebate87.Rows(r).Item("BankName").ToString = "" And Len(dtRebate87.Rows(r).Item("BSRCode").ToString) > 5 Then
                If DicBank_BSR.Count <= 0 Then
                    GetBankFromBSR()
                End If
                If DicBank_BSR.ContainsKey(dtRebate87.Rows(r).Item("BSRCode").ToString.Substring(0, 3)) Then
                    sprTaxPaidBeforeSA_Sheet1.Cells(r, 0).Text = DicBank_BSR(dtRebate87.Rows(r).Item("BSRCode").ToString.Substring(0, 3))
                End If
            Else
                sprTaxPaidBeforeSA_Sheet1.Cells(r, 0).Text = dtRebate87.Rows(r).Item("BankName").ToString
            End If

            sprTaxPaidBeforeSA_Sheet1.Cells(r, 1).Text = dtRebate87.Rows(r).Item("BSRCode").ToString
            sprTaxPaidBeforeSA_Sheet1.Cells(r, 2).Text = dtRebate87.Rows(r).Item("DateOfPayment").ToString
            sprTaxPaidBeforeSA_Sheet1.Cells(r, 3).Text = dtRebate87.Rows(r).Item("ChallanSrNo").ToString
            sprTaxPaidBeforeSA_Sheet1.Cells(r, 4).Value = dtRebate87.Rows(r).Item("Amount").ToString
            ' The box total is rebuilt from column 4 of each loaded row, starting from the 0 set
            ' above.
            txtTaxPaidBeforeSA.Text = Val(txtTaxPaidBeforeSA.Text) + Val(sprTaxPaidBeforeSA_Sheet1.Cells(r, 4).Value)
        Next

        '*** Self Assessment Tax Paid
        StrSql = "Select * FROM SATax WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' ;"
        ' The self-assessment grid follows the same row-growth and bank-lookup rules as the
        ' payments grid above.
        dtRebate87.Clear()
        dtRebate87 = New DataTable
        dtRebate87 = GetTable(StrSql)

        txtSAPaid.Text = 0
        For r = 0 To dtRebate87.Rows.Count - 1
            If (r >= sprSATax_Sheet1.RowCount - 1) Then
                sprSATax_Sheet1.Rows.Add(sprSATax_Sheet1.RowCount - 1, 1)
            End If
            If dtRebate87.Rows(r).Item("BankName").ToString = "" And Len(dtRebate87.Rows(r).Item("BSRCode").ToString) > 5 Then
                If DicBank_BSR.Count <= 0 Then
                    GetBankFromBSR()
                End If
                If DicBank_BSR.ContainsKey(dtRebate87.Rows(r).Item("BSRCode").ToString.Substring(0, 3)) Then
                    sprSATax_Sheet1.Cells(r, 0).Text = DicBank_BSR(dtRebate87.Rows(r).Item("BSRCode").ToString.Substring(0, 3))
                End If
            Else
                sprSATax_Sheet1.Cells(r, 0).Text = dtRebate87.Rows(r).Item("BankName").ToString
            End If

            sprSATax_Sheet1.Cells(r, 1).Text = dtRebate87.Rows(r).Item("BSRCode").ToString
            sprSATax_Sheet1.Cells(r, 2).Text = dtRebate87.Rows(r).Item("DateOfPayment").ToString
            sprSATax_Sheet1.Cells(r, 3).Text = dtRebate87.Rows(r).Item("ChallanSrNo").ToString
            sprSATax_Sheet1.Cells(r, 4).Value = dtRebate87.Rows(r).Item("Amount").ToString
            ' Column 5 of the self-assessment grid also carries UpdatedSec for each challan.
            sprSATax_Sheet1.Cells(r, 5).Value = dtRebate87.Rows(r).Item("UpdatedSec").ToString
            txtSAPaid.Text = Val(txtSAPaid.Text) + Val(sprSATax_Sheet1.Cells(r, 4).Value)
        Next

        LoadTaxCredit115JAACreditLapsed()

        ' AddHandler subscribes chk115JAAAutoCalc_CheckedChanged once more on each call to
        ' LoadData.
        AddHandler chk115JAAAutoCalc.CheckedChanged, AddressOf chk115JAAAutoCalc_CheckedChanged

        '***For Trust and AOP
        If strAssesseeStatus = "AOP(Trust)" Or strAssesseeStatus = "Trust/Institution Regd u/s 12A" Then

            ' This block-local dblDeduction hides the form-level field, so the trust deduction
            ' read below leaves the field set from dtTaxDetails unchanged.
            Dim dblBussAmount As Double
            Dim dblAddition As Double
            Dim dblDeduction As Double
            Dim dblUs10Amount As Double
            Dim dblUs13Amount As Double
            Dim totalAmount As Double

            ' The aliases give the trust row's columns the names read below. If no row exists, all
            ' six locals stay 0.
            StrSql = "Select (Total)As DeductionAmount, (TotalAddition) as AdditionAmount,IncomeChargableUs114 as Buss,IncomeClaimed as Exemptus13,Us10ExemptAmtTotal as Exemptus10,Us10ExemptAmt1 as TotalInc From AOPTrustDetails Where AssesseeNo =" & intAssesseeNo & " And AY ='" & strAY & "'"

            ' The command reuses the connection opened for the ScheduleTR relief query earlier in
            ' this method.
            If blnIsMySql = False Then
                Dim cmd As New SqlCommand(StrSql, cnTPIT)
                Dim dr As SqlDataReader = cmd.ExecuteReader()
                If dr.HasRows Then
                    dr.Read()
                    dblAddition = Val(dr("AdditionAmount").ToString)
                    dblDeduction = Val(dr("DeductionAmount").ToString)
                    dblBussAmount = Val(dr("Buss").ToString)
                    dblUs10Amount = Val(dr("Exemptus10").ToString())
                    dblUs13Amount = Val(dr("Exemptus13").ToString())
                    totalAmount = Val(dr("TotalInc").ToString())
                End If
                dr.Close()
            ElseIf blnIsMySql = True Then
                Dim cmdm As MySqlCommand = New MySqlCommand(StrSql, cnTPITMysql)
                Dim dr As MySqlDataReader = cmdm.ExecuteReader()
                If dr.HasRows Then
                    dr.Read()
                    dblAddition = Val(dr("AdditionAmount").ToString)
                    dblDeduction = Val(dr("DeductionAmount").ToString)
                    dblBussAmount = Val(dr("Buss").ToString)
                    dblUs10Amount = Val(dr("Exemptus10").ToString())
                    dblUs13Amount = Val(dr("Exemptus13").ToString())
                    totalAmount = Val(dr("TotalInc").ToString())
                End If
                dr.Close()
            End If

            ' Cases are tested top-down and the first true one applies. From "2020-21" the stored
            ' TotalInc is shown. From "2017-18" to "2019-20", addition minus deduction plus
            ' business income is floored at 0. Earlier years show it unfloored. Addition 1000,
            ' deduction 3000 and business 500 give 0 for "2018-19" but -1500 for "2016-17".
            Select Case strAY
                Case >= "2020-21"
                    txtAOPTrustTotalAdjustment.Text = totalAmount
                Case >= "2017-18"
                    txtAOPTrustTotalAdjustment.Text = If(dblAddition - dblDeduction + dblBussAmount < 0, 0, dblAddition - dblDeduction + dblBussAmount)
                Case Else
                    txtAOPTrustTotalAdjustment.Text = dblAddition - dblDeduction + dblBussAmount
            End Select

            txtMaxMarginalIncome.Text = Val(dtTaxDetails.Rows(0).Item("AOPMaxMarginalIncome").ToString)

            ' The maximum-marginal-rate box mirrors chkMMR on frmAssesseeIndex at the moment this
            ' runs.
            If frmAssesseeIndex.chkMMR.Checked = True Then
                chkAOPMaxMarginalRate.Checked = True
            Else
                chkAOPMaxMarginalRate.Checked = False
            End If
        End If

        ' From "2019-20", the 112A long-term gain is capped at the @10% amount after set-off; a
        ' 112A sum of 8000 against an after-set-off figure of 5000 stores 5000.
        If strAY >= "2019-20" Then
            StrSql = "Select sum(LTCG112A) as CGIncome From CGOther Where  AssesseeNo = '" & intAssesseeNo.ToString & "' and AY = '" & strAY & "'"
            dblLTCG112AInc = Val(GetSqlvalue(StrSql, Nothing).ToString)
            If dblLTCG112AInc > dblLTCG10AfterSetoff Then dblLTCG112AInc = dblLTCG10AfterSetoff
        End If
        ' Recalculation runs only after every box, grid and field above is filled, because it
        ' works from those values.
        ReCalculateTaxDetails()
        ' Reset clears the rows and columns of whichever table the variable last held.
        dtRebate87.Reset()
ExitHere:
        Exit Sub
' The error is logged under this method's name and reported, and then execution resumes at
' ExitHere, leaving the sub with the remaining steps undone.
ErrHandler:       ' Error-handling routine.
        Call LogError("frmTaxDetail - LoadData()")
        Call ReportErrors()
        Resume ExitHere
    End Sub

End Class
