' Fills the tax detail form for the assessee in intAssesseeNo and the year in strAY, and sets the
' form-level totals that the tax computation reads. Sources are the first row of dtTaxDetails, the
' per-head rows of dtIncomeAfterSetoff, and tables read through GetTable, GetSqlvalue or direct
' SQL Server and MySQL readers, chosen by blnIsMySql. Amounts go into text boxes, into grid sheets
' whose rows are summed into total boxes, and into shared Double fields such as dblTotSI,
' dblDiv2021 and the relief and special-rate accumulators. Several branches depend on strAY,
' compared as text. ReCalculateTaxDetails runs only after everything is loaded.
Imports ElvaTec
Imports Syncfusion.Pdf
Imports Syncfusion.Pdf.Parsing
Imports Syncfusion.Pdf.Security
Imports DocManager.Constants

Partial Public Class frmTaxDetail
    Inherits System.Windows.Forms.Form

#Region "DataEntry"


    ''' <summary>
    ''' Reads every input before computing. Each amount goes through Val(...ToString), so a DBNull
    ''' or empty column becomes 0 instead of raising an error.
    ''' </summary>
    Private Sub LoadData()
        ' These four interest accumulators are only ever added to in the other-income loop below,
        ' so they must start at zero on each load.
        dblInterestIncome115A1A2 = 0
        dblInterestIncome115A1A2A = 0
        dblInterestIncome194LC = 0
        dblInterestIncome194LD = 0
        '----------------------------------'

        dblVDA = Val(dtTaxDetails.Rows(0)("TaxBeforeDet").ToString) ' only for AY 24-25
        If Val(dtTaxDetails.Rows(0)("TaxBeforeDet").ToString) < 0.0 Then
            dblVDA = 0.0
        End If
        ' This adds to the running value of dblGrossTotalIncome rather than replacing it.
        dblGrossTotalIncome += dblVDA

        ' Each head box receives a number, not the raw column text. For example, a DBNull
        ' SalIncome gives "" and then 0.
        txtSalIncome.Text = Val(dtTaxDetails.Rows(0)("SalIncome").ToString)
        txtHPIncome.Text = Val(dtTaxDetails.Rows(0)("HPIncome").ToString)
        txtBussIncome.Text = Val(dtTaxDetails.Rows(0)("BussIncome").ToString)
        txtSpeculationProfit.Text = Val(dtTaxDetails.Rows(0)("SpeculationProfit").ToString)
        txtSpecifiedBuss.Text = Val(dtTaxDetails.Rows(0)("SpecifiedProfit").ToString)
        txtCasualIncome.Text = Val(dtTaxDetails.Rows(0)("CasualIncome").ToString)
        txtRaceHorsesProfit.Text = Val(dtTaxDetails.Rows(0)("RaceHorsesProfit").ToString)
        txtOthIncome.Text = Val(dtTaxDetails.Rows(0)("OthIncome").ToString)

        txtClubbingIncome.Text = Val(dtTaxDetails.Rows(0)("ClubbingIncome").ToString)


        txtSTCG111A.Text = Val(dtTaxDetails.Rows(0)("STCG111A").ToString)

        'From AY 2025-26, STCG at 20% is considered as 111A rate
        If strAY >= "2025-26" Then
            If Val(dtTaxDetails.Rows(0)("STCG20").ToString) <> 0 Then
                ' From 2025-26 the STCG20 amount is merged into the 111A box. For example,
                ' STCG111A 40000 with STCG20 10000 shows 50000.
                txtSTCG111A.Text = Val(txtSTCG111A.Text) + Val(dtTaxDetails.Rows(0)("STCG20").ToString)
            End If
        End If

        ' With a VDA of 5000 and STCG30 of 20000, this box shows 25000.
        txtSTCG30.Text = Val(dtTaxDetails.Rows(0)("STCG30").ToString) + dblVDA
        'VDA transaction added to STCG 30%

        txtSTCGNormal.Text = Val(dtTaxDetails.Rows(0)("STCGOther").ToString)

        txtAgriReceipts.Text = Val(dtTaxDetails.Rows(0)("AgriReceipts").ToString)
        txtAgriExpenses.Text = Val(dtTaxDetails.Rows(0)("AgriExpenses").ToString)
        txtUnabAgriLoss.Text = Val(dtTaxDetails.Rows(0)("UnabAgriLoss").ToString)


        ' dblDeduction is kept as a field as well as shown, so later calculations can use it
        ' without parsing the box.
        dblDeduction = Val(dtTaxDetails.Rows(0)("Deduction").ToString)
        txtDedcution.Text = dblDeduction
        txtTaxCredit.Text = Val(dtTaxDetails.Rows(0)("TaxCredit").ToString)


        ' Salary after current-year set-off comes from CurrSetOff on its own, because the row loop
        ' below has no "Salaries" case.
        StrSql = "select CurrYearIncome from CurrSetOff where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "' and SourceOfIncome='Salaries'"
        dblSalaryIncomeAftCurrSetoff = Val(GetSqlvalue(StrSql, Nothing).ToString)
        Dim dblLossSetOff As Double

        ' When dtIncomeAfterSetoff is empty, the after-set-off fields keep their earlier values
        ' and dblLossSetOff stays 0.
        If dtIncomeAfterSetoff.Rows.Count > 0 Then
            For i As Int16 = 0 To dtIncomeAfterSetoff.Rows.Count - 1
                ' Each recognised head label assigns its CurrYearIncome to one field. If a label
                ' appears twice, the later row wins. Unknown labels fall to Case Else and are
                ' ignored.
                Select Case dtIncomeAfterSetoff.Rows(i)("SourceOfIncome").ToString
                    Case "House Property"
                        dblNetHPIncomeAftSetoff = Val(dtIncomeAfterSetoff.Rows(i)("CurrYearIncome").ToString)

                    Case "Business/Profession"
                        dblBussIncomeAftSetoff = Val(dtIncomeAfterSetoff.Rows(i)("CurrYearIncome").ToString)

                    Case "Speculation Business"
                        dblSpeculationProfitAftSetoff = Val(dtIncomeAfterSetoff.Rows(i)("CurrYearIncome").ToString)

                    Case "Specified Business"
                        dblSpecifiedProfitAftSetoff = Val(dtIncomeAfterSetoff.Rows(i)("CurrYearIncome").ToString)

                    Case "STCG Taxable @ 15 %"
                        dblSTCGIncomeAftSetoff111A = Val(dtIncomeAfterSetoff.Rows(i)("CurrYearIncome").ToString)
                    Case "STCG Taxable @ 30%"
                        dblSTCGIncomeAftSetoff30 = Val(dtIncomeAfterSetoff.Rows(i)("CurrYearIncome").ToString)

                    Case "STCG Taxable @ Normal Rates"
                        dblSTCGIncomeAftSetoffOther = Val(dtIncomeAfterSetoff.Rows(i)("CurrYearIncome").ToString)

                    Case "LTCG Taxable @10%"
                        dblLTCG10AfterSetoff = Val(dtIncomeAfterSetoff.Rows(i)("CurrYearIncome").ToString)

                    Case "LTCG Taxable @20%"
                        dblLTCG20AfterSetoff = Val(dtIncomeAfterSetoff.Rows(i)("CurrYearIncome").ToString)

                    Case "Other Source"
                        dblOthSrcAftIntHeadSetOff = Val(dtIncomeAfterSetoff.Rows(i)("CurrYearIncome").ToString)

                    Case "Owning Race Horses"
                        dblRaceHorsesProfitAftSetoff = Val(dtIncomeAfterSetoff.Rows(i)("CurrYearIncome").ToString)

                    Case "STCG Taxable @ 20%"
                        dblSTCG20IncomeAftSetoff111A = Val(dtIncomeAfterSetoff.Rows(i)("CurrYearIncome").ToString)

                    Case "LTCG Taxable @12.5%"
                        dblLTCG125AfterSetoff = Val(dtIncomeAfterSetoff.Rows(i)("CurrYearIncome").ToString)

                    Case Else

                End Select
            Next

            ' The combined after-set-off STCG counts the 20% bucket only from 2025-26, matching
            ' the merge into the 111A box above. The 30% bucket is never part of this total.
            If strAY >= "2025-26" Then
                dblSTCGIncomeAftSetoff = dblSTCG20IncomeAftSetoff111A + dblSTCGIncomeAftSetoff111A + dblSTCGIncomeAftSetoffOther
            Else
                dblSTCGIncomeAftSetoff = dblSTCGIncomeAftSetoff111A + dblSTCGIncomeAftSetoffOther
            End If
            dblLossSetOff = 0

            ' DataTable.Compute returns DBNull when no row matches the filter. ToString then gives
            ' "" and Val gives 0, so each missing brought-forward column adds nothing.
            dblLossSetOff = Val(dtIncomeAfterSetoff.Compute("sum(BFLoss)", "AssesseeNo=" & intAssesseeNo.ToString).ToString)
            dblLossSetOff += Val(dtIncomeAfterSetoff.Compute("sum(BFDepriciation)", "AssesseeNo=" & intAssesseeNo.ToString).ToString)
            dblLossSetOff += Val(dtIncomeAfterSetoff.Compute("sum(BFAllowance)", "AssesseeNo=" & intAssesseeNo.ToString).ToString)
        End If

        ' The box shows the sum of brought-forward loss, depreciation and allowance across the
        ' assessee's rows.
        txtTotalLossSetOff.Text = dblLossSetOff

        StrSql = "select strOthIncomeSource,OthIncTaxable,OthIncExpenses from OthIncome where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'"
        Dim dtOtherIncome As DataTable = GetTable(StrSql)

        ' These special-rate accumulators are zeroed because the loop adds to them.
        ' dbl115BBEIncome, dbl115BBFIncome, dblDiv2021, dblTotSI and dblOthIncExpenses are not
        ' reset here, so they add onto whatever they already held.
        dbl115BBDIncome = 0
        dbl115BBDAIncome = 0
        dbl115A1bA = 0
        dbl115EAIncome = 0
        dbl115BBGIncome = 0
        dblincDTAA = 0
        dblincDTAATax = 0
        dblDividendIncomeNonRes = 0
        dblDividendIncome115A1AA = 0
        dblDividendIncome115AD1I = 0
        dblDividendIncome115AC1B = 0
        dblDividendIncome115ACA1A = 0


        ' Each OthIncome row is matched by its exact source label. Special-rate sources usually
        ' accumulate into their own field, then add that field's running total to dblTotSI and to
        ' the Other Income box. Labels that match no branch contribute only their expenses.
        For i As Int16 = 0 To dtOtherIncome.Rows.Count - 1
            If dtOtherIncome.Rows(i)("strOthIncomeSource").ToString = "Tax on Dividend of an Indian Company from specified foreign Company-115BBD" Then
                dbl115BBDIncome += Val(dtOtherIncome.Rows(i)("OthIncTaxable").ToString)
                ' dblTotSI gets the same amount added as the box, keeping the special-income total
                ' in step with the displayed other income.
                txtOthIncome.Text = Val(txtOthIncome.Text) + dbl115BBDIncome
                dblTotSI += dbl115BBDIncome
            ElseIf dtOtherIncome.Rows(i)("strOthIncomeSource").ToString = "Dividend Income from Domestic Company u/s115BBDA" Then
                ' From 2021-22 this dividend is handled as an ordinary dividend in dblDiv2021 and
                ' is not added to the Other Income box. For earlier years it goes into the box but
                ' not into dblTotSI.
                If strAY >= "2021-22" Then
                    dbl115BBDAIncome = 0
                    dblDiv2021 += Val(dtOtherIncome.Rows(i)("OthIncTaxable").ToString)
                Else
                    dbl115BBDAIncome += Val(dtOtherIncome.Rows(i)("OthIncTaxable").ToString)
                    txtOthIncome.Text = Val(txtOthIncome.Text) + dbl115BBDAIncome
                End If
            ElseIf (dtOtherIncome.Rows(i)("strOthIncomeSource").ToString = "Dividend") Or (dtOtherIncome.Rows(i)("strOthIncomeSource").ToString = "Other Dividend") Or (dtOtherIncome.Rows(i)("strOthIncomeSource").ToString = "Dividend income u/s 2(22)(f)") Then
                ' Ordinary dividend labels go only into dblDiv2021 and leave the Other Income box
                ' and dblTotSI unchanged.
                dblDiv2021 += Val(dtOtherIncome.Rows(i)("OthIncTaxable").ToString)
            ElseIf dtOtherIncome.Rows(i)("strOthIncomeSource").ToString = "Deemed Income u/s 115BBE" Then
                dbl115BBEIncome += Val(dtOtherIncome.Rows(i)("OthIncTaxable").ToString)
                dblTotSI += dbl115BBEIncome
                txtOthIncome.Text = Val(txtOthIncome.Text) + dbl115BBEIncome
            ElseIf (dtOtherIncome.Rows(i)("strOthIncomeSource").ToString = "Income from Royalty And Technical Services [u/s 115A(1)(b)(A)]") Or (dtOtherIncome.Rows(i)("strOthIncomeSource").ToString = "Income from Royalty And Technical Services [u/s 115A(1)(b)(B)]") Then
                dbl115A1bA += Val(dtOtherIncome.Rows(i)("OthIncTaxable").ToString)
                dblTotSI += dbl115A1bA
                txtOthIncome.Text = Val(txtOthIncome.Text) + dbl115A1bA
            ElseIf dtOtherIncome.Rows(i)("strOthIncomeSource").ToString = "Income from Patent u/s 115BBF" Then
                dbl115BBFIncome += Val(dtOtherIncome.Rows(i)("OthIncTaxable").ToString)
                dblTotSI += dbl115BBFIncome
                txtOthIncome.Text = Val(txtOthIncome.Text) + dbl115BBFIncome
            ElseIf dtOtherIncome.Rows(i)("strOthIncomeSource").ToString = "Investment Income u/s 115E" & "(a)" Then
                dbl115EAIncome += Val(dtOtherIncome.Rows(i)("OthIncTaxable").ToString)
                dblTotSI += dbl115EAIncome
                txtOthIncome.Text = Val(txtOthIncome.Text) + dbl115EAIncome

            ElseIf dtOtherIncome.Rows(i)("strOthIncomeSource").ToString = "Income from Transfer of Carbon Credits u/s 115BBG" Then
                dbl115BBGIncome += Val(dtOtherIncome.Rows(i)("OthIncTaxable").ToString)
                dblTotSI += dbl115BBGIncome
                txtOthIncome.Text = Val(txtOthIncome.Text) + dbl115BBGIncome

            ElseIf (dtOtherIncome.Rows(i)("strOthIncomeSource").ToString = "Dividends in case of non-residents u/s 115A(1)" & "(a)(i)") Then
                dblDividendIncomeNonRes += Val(dtOtherIncome.Rows(i)("OthIncTaxable").ToString)
                dblTotSI += dblDividendIncomeNonRes
                txtOthIncome.Text = Val(txtOthIncome.Text) + dblDividendIncomeNonRes
            ElseIf (dtOtherIncome.Rows(i)("strOthIncomeSource").ToString = "Dividend in the case of non-resident received from a unit in an International Financial Services Centre u/s 115A(1)" & "(a)(A)") Then
                dblDividendIncome115A1AA += Val(dtOtherIncome.Rows(i)("OthIncTaxable").ToString)
                dblTotSI += dblDividendIncome115A1AA
                txtOthIncome.Text = Val(txtOthIncome.Text) + dblDividendIncome115A1AA

            ElseIf (dtOtherIncome.Rows(i)("strOthIncomeSource").ToString = "Income (being dividend) received by an FII in respect of securities (other than units referred to in section 115AB) u/s 115AD(1)(i)") Then
                dblDividendIncome115AD1I += Val(dtOtherIncome.Rows(i)("OthIncTaxable").ToString)
                dblTotSI += dblDividendIncome115AD1I
                txtOthIncome.Text = Val(txtOthIncome.Text) + dblDividendIncome115AD1I

            ElseIf (dtOtherIncome.Rows(i)("strOthIncomeSource").ToString = "Income by way of Dividend on GDRs purchased in foreign currency - non-resident u/s 115AC(1)" & "(b)") Then
                dblDividendIncome115AC1B += Val(dtOtherIncome.Rows(i)("OthIncTaxable").ToString)
                dblTotSI += dblDividendIncome115AC1B
                txtOthIncome.Text = Val(txtOthIncome.Text) + dblDividendIncome115AC1B

            ElseIf (dtOtherIncome.Rows(i)("strOthIncomeSource").ToString = "Dividend Income from GDR purchased in foreign currency-resident u/s 115ACA(1)" & "(a)") Then
                dblDividendIncome115ACA1A += Val(dtOtherIncome.Rows(i)("OthIncTaxable").ToString)
                dblTotSI += dblDividendIncome115ACA1A
                txtOthIncome.Text = Val(txtOthIncome.Text) + dblDividendIncome115ACA1A

            ElseIf (dtOtherIncome.Rows(i)("strOthIncomeSource").ToString = "Interest received from Government or Indian concern on foreign currency debts chargeable u/s 115A(1)" & "(a)(ii)") Then
                dblInterestIncome115A1A2 += Val(dtOtherIncome.Rows(i)("OthIncTaxable").ToString)
                dblTotSI += dblInterestIncome115A1A2
                txtOthIncome.Text = Val(txtOthIncome.Text) + dblInterestIncome115A1A2

            ElseIf (dtOtherIncome.Rows(i)("strOthIncomeSource").ToString = "Interest received from Infrastructure Debt Fund chargeable u/s 115A(1)" & "(a)(iia)") Then
                dblInterestIncome115A1A2A += Val(dtOtherIncome.Rows(i)("OthIncTaxable").ToString)
                dblTotSI += dblInterestIncome115A1A2A
                txtOthIncome.Text = Val(txtOthIncome.Text) + dblInterestIncome115A1A2A

            ElseIf (dtOtherIncome.Rows(i)("strOthIncomeSource").ToString = "Interest referred to in section 194LD" & "-chargeable u/s 115A(1)(a)" & "(iiab)") Then
                dblInterestIncome194LD += Val(dtOtherIncome.Rows(i)("OthIncTaxable").ToString)
                dblTotSI += dblInterestIncome194LD
                txtOthIncome.Text = Val(txtOthIncome.Text) + dblInterestIncome194LD

            ElseIf (dtOtherIncome.Rows(i)("strOthIncomeSource").ToString = "Interest referred to in section 194LC (1)-chargeable u/s 115A(1)(a)" & "(iiaa)") Then
                dblInterestIncome194LC += Val(dtOtherIncome.Rows(i)("OthIncTaxable").ToString)
                dblTotSI += dblInterestIncome194LC
                txtOthIncome.Text = Val(txtOthIncome.Text) + dblInterestIncome194LC

            ElseIf dtOtherIncome.Rows(i)("strOthIncomeSource").ToString = "Income Chargeable to special rates in India as per DTAA" Then
                ' DTAA income first takes the total TotTax from OS_SPI as its tax.
                dblincDTAA += Val(dtOtherIncome.Rows(i)("OthIncTaxable").ToString)
                dblTotSI += dblincDTAA
                txtOthIncome.Text = Val(txtOthIncome.Text) + dblincDTAA
                StrSql = "select sum(TotTax) from OS_SPI where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
                dblincDTAATax = Val(GetSqlvalue(StrSql, Nothing).ToString)
                ' With the flag set, the tax is rescaled to this income at the average OS_SPI
                ' rate. For example, TotTax 1500 over OSIncome 10000 gives 0.15, and a DTAA income
                ' of 8000 then gives 1200.
                If blnDoNotCalSCandCessOnDTAAIncome Then
                    Dim dblDTAATotOSI As Double
                    Dim dbDTATaxOSInc As Double
                    StrSql = "select sum(OSIncome) from OS_SPI where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
                    dblDTAATotOSI = Val(GetSqlvalue(StrSql, Nothing).ToString)
                    StrSql = "select sum(TotTax) from OS_SPI where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
                    dblincDTAATax = Val(GetSqlvalue(StrSql, Nothing).ToString)
                    dbDTATaxOSInc = dblincDTAATax / dblDTAATotOSI
                    dblincDTAATax = dblincDTAA * dbDTATaxOSInc
                Else
                    ' Without the flag, the raw TotTax sum stays as the DTAA tax. OS_SPI dividend
                    ' rows that bear tax are then added to dblDiv2021.
                    StrSql = "select sum(OSIncome) from OS_SPI where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' And IncType Like '%Dividend%' And TotTax > 0"
                    dblDiv2021 += Val(GetSqlvalue(StrSql, Nothing).ToString)
                End If
            End If

            ' Expenses are summed for every row, whatever its source label, including rows that
            ' match no branch.
            dblOthIncExpenses += Val(dtOtherIncome.Rows(i)("OthIncExpenses").ToString)

        Next

        ' The other-income table is no longer needed once the loop has finished.
        dtOtherIncome.Dispose()

        ' LTCG grid rows 0 and 1 hold the 10% and 20% amounts, and row 4 holds the 12.5% amount
        ' only from 2025-26. For earlier years row 4 keeps what it already had.
        sprLTCG_Sheet1.Cells(0, 1).Text = dblLTCG10AfterSetoff
        sprLTCG_Sheet1.Cells(1, 1).Text = dblLTCG20AfterSetoff
        If strAY >= "2025-26" Then
            sprLTCG_Sheet1.Cells(4, 1).Text = dblLTCG125AfterSetoff
        End If
        ' The LTCG total adds grid rows 0, 1, 4 and 5. Row 5 is not written here, so its current
        ' content is included as it stands.
        txtLTCG.Text = Val(sprLTCG_Sheet1.Cells(0, 1).Value) + Val(sprLTCG_Sheet1.Cells(1, 1).Value) + Val(sprLTCG_Sheet1.Cells(4, 1).Value) + Val(sprLTCG_Sheet1.Cells(5, 1).Value)

        ' TDS is the sum of AmountClaimed. With no rows, the sum is null and shows as 0.
        StrSql = "select sum(AmountClaimed) from TDSDetails where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'"
        txtTDS.Text = Val(GetSqlvalue(StrSql, Nothing).ToString)
        txtAdvTax.Text = Val(dtTaxDetails.Rows(0)("AdvTaxPaid").ToString)
        ' The amounts paid before self-assessment and the self-assessment tax set here are later
        ' replaced by the totals of their grids.
        txtTaxPaidBeforeSA.Text = Val(dtTaxDetails.Rows(0)("TaxPaidBeforeSA").ToString)
        txtSAPaid.Text = Val(dtTaxDetails.Rows(0)("SAPaid").ToString)


        'loading rebate
        StrSql = "Select Section,Amount FROM RebateDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' ;"
        Dim dtRebate As DataTable = GetTable(StrSql)
        ' The rebate total starts at 0 and is rebuilt row by row from the grid.
        txtRebate88.Text = 0


        For i As Int16 = 0 To dtRebate.Rows.Count - 1
            ' One blank row is kept at the end of the grid. When i reaches RowCount-1, for example
            ' i=2 with RowCount 3, the sheet grows to 4 rows before writing.
            If i >= sprRebate_Sheet1.RowCount - 1 Then
                sprRebate_Sheet1.RowCount += 1
            End If
            sprRebate_Sheet1.Cells(i, 0).Text = dtRebate.Rows(i)("Section").ToString
            sprRebate_Sheet1.Cells(i, 1).Value = dtRebate.Rows(i)("Amount").ToString

            txtRebate88.Text = Val(txtRebate88.Text) + Val(sprRebate_Sheet1.Cells(i, 1).Value)
        Next


        StrSql = "Select Section,Amount FROM ReliefDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' ;"
        dtRebate.Clear()
        ' The New DataTable is replaced at once by GetTable. Only the relief query result is used
        ' from here on.
        dtRebate = New DataTable
        dtRebate = GetTable(StrSql)
        txtRelief.Text = Val(0)


        For i As Int16 = 0 To dtRebate.Rows.Count - 1
            ' Only section 89 reliefs are shown. Grid row i follows the row's position in the
            ' query, so a skipped non-89 row leaves its grid row untouched.
            If dtRebate.Rows(i)("Section").ToString = "89" Then
                If i >= sprReliefDetails_Sheet1.RowCount - 1 Then
                    sprReliefDetails_Sheet1.RowCount += 1
                End If
                sprReliefDetails_Sheet1.Cells(i, 0).Text = dtRebate.Rows(i)("Section").ToString
                sprReliefDetails_Sheet1.Cells(i, 1).Value = dtRebate.Rows(i)("Amount").ToString

                txtRelief.Text = Val(txtRelief.Text) + Val(sprReliefDetails_Sheet1.Cells(i, 1).Value)
            End If
        Next


        Dim CmdTR As System.Data.SqlClient.SqlCommand
        Dim drTR As System.Data.SqlClient.SqlDataReader
        Dim CmdTRMySql As MySql.Data.MySqlClient.MySqlCommand
        Dim dataRdTR As MySql.Data.MySqlClient.MySqlDataReader


        ' Tax relief is summed per TaxRelevantArticle. The loops below add articles 90 and 90A
        ' into dbl90Relief and article 91 into dbl91Relief, and ignore other articles.
        StrSql = "select sum(TaxReliefClaimed90)as TaxReliefClaimed90,TaxRelevantArticle from ScheduleTR where AssesseeNo=" & intAssesseeNo.ToString + " and AY='" & strAY & "' group by TaxRelevantArticle "

        If Not blnIsMySql Then
            ' This reads as (State = Open) = False, so the connection is opened only when it is
            ' not already open. It then stays open for the trust query further down.
            If cnTPIT.State = ConnectionState.Open = False Then
                cnTPIT.Open()
            End If
            CmdTR = New System.Data.SqlClient.SqlCommand(StrSql, cnTPIT)
            drTR = CmdTR.ExecuteReader()

            If drTR.HasRows Then
                Do While drTR.Read()
                    If drTR.Item("TaxRelevantArticle").ToString = "90" Or drTR.Item("TaxRelevantArticle").ToString = "90A" Then

                        ' dbl90Relief and dbl91Relief are added to, not assigned, so they build on
                        ' any value they held before this call.
                        dbl90Relief += Val(drTR.Item("TaxReliefClaimed90").ToString)
                    ElseIf drTR.Item("TaxRelevantArticle").ToString = "91" Then
                        dbl91Relief += Val(drTR.Item("TaxReliefClaimed90").ToString)
                    End If
                Loop

            End If
            drTR.Close()
        Else


            ' The MySQL branch repeats the SQL Server logic against cnTPITMysql so that both back
            ' ends give the same relief totals.
            If cnTPITMysql.State = ConnectionState.Open = False Then
                cnTPITMysql.Open()
            End If
            CmdTRMySql = New MySql.Data.MySqlClient.MySqlCommand(StrSql, cnTPITMysql)
            dataRdTR = CmdTRMySql.ExecuteReader()

            If dataRdTR.HasRows Then
                Do While dataRdTR.Read()
                    If dataRdTR.Item("TaxRelevantArticle").ToString = "90" Or dataRdTR.Item("TaxRelevantArticle").ToString = "90A" Then

                        dbl90Relief += Val(dataRdTR.Item("TaxReliefClaimed90").ToString)
                    ElseIf dataRdTR.Item("TaxRelevantArticle").ToString = "91" Then
                        dbl91Relief += Val(dataRdTR.Item("TaxReliefClaimed90").ToString)
                    End If
                Loop


            End If
            dataRdTR.Close()


        End If


        Dim intCount As Integer = 0

        ' When there is foreign tax relief, the relief grid is rebuilt: non-89 rows are cleared,
        ' then the 90 and 91 entries are appended after the remaining rows.
        If dbl90Relief > 0 Or dbl91Relief > 0 Then

            For i As Int16 = 0 To sprReliefDetails_Sheet1.NonEmptyRowCount - 1
                If sprReliefDetails_Sheet1.Cells(i, 0).Text <> "89" Then
                    sprReliefDetails_Sheet1.Cells(i, 0).Text = ""
                    sprReliefDetails_Sheet1.Cells(i, 1).Text = ""
                End If
            Next

            ' intCount was just set to NonEmptyRowCount, so the test that follows holds and one
            ' row is appended before the 90 or 91 entries are written.
            intCount = sprReliefDetails_Sheet1.NonEmptyRowCount
            If intCount >= sprReliefDetails_Sheet1.NonEmptyRowCount - 1 Then

                sprReliefDetails_Sheet1.RowCount += 1
            End If

            If dbl90Relief <> 0 Then
                sprReliefDetails_Sheet1.Cells(intCount, 0).Value = "90"
                sprReliefDetails_Sheet1.Cells(intCount, 1).Value = dbl90Relief
                ' Moving intCount on means the 91 entry goes in the row after the 90 entry, or
                ' into the first free row when there is no 90 relief.
                intCount += 1
            End If

            If dbl91Relief <> 0 Then
                If intCount >= sprReliefDetails_Sheet1.RowCount Then
                    sprReliefDetails_Sheet1.RowCount += 1
                End If
                sprReliefDetails_Sheet1.Cells(intCount, 0).Value = "91"
                sprReliefDetails_Sheet1.Cells(intCount, 1).Value = dbl91Relief
            End If

            txtRelief.Text = Val(0.0) 'To reset to 0 so that multiplications are not done
            ' The relief box is recomputed as the sum of column 1 over the non-empty rows, which
            ' covers the kept 89 rows together with the new 90 and 91 rows.
            For i As Int16 = 0 To sprReliefDetails_Sheet1.NonEmptyRowCount - 1
                txtRelief.Text = Val(txtRelief.Text) + Val(sprReliefDetails_Sheet1.Cells(i, 1).Value)
            Next

        End If

        ' The advance tax grid skips its first row unless the assessee is a company or the year is
        ' 2017-18 or later.
        Dim intFromRow As Integer = 1
        If strAssesseeStatus = "Private Company" Or strAssesseeStatus = "Public Company" Or strAssesseeStatus = "Foreign Company" Or strAY >= "2017-18" Then
            intFromRow = 0
        End If

        StrSql = "Select ChallanAmount,InstallmentNo From AdvTaxDetails where AssesseeNo='" & intAssesseeNo.ToString & "'  and AY='" & strAY.ToString & "'"
        dtRebate.Clear()
        dtRebate = New DataTable
        dtRebate = GetTable(StrSql)
        For i As Int16 = intFromRow To sprAdvanceTax_Sheet1.Rows.Count - 1
            ' Grid row i shows the challan total for installment i+1. For example, row 2 sums
            ' InstallmentNo=3. An installment with no challans gives DBNull and then 0.
            sprAdvanceTax_Sheet1.Cells(i, 3).Value = Val(dtRebate.Compute("sum(ChallanAmount)", "InstallmentNo=" & (i + 1).ToString).ToString)
        Next

        ' The sheet total is recomputed only after all installment cells are filled.
        Me.CalculateAdvTaxSheetTotal()

        StrSql = "Select * FROM InterestDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' ;"
        dtRebate.Clear()
        dtRebate = New DataTable
        dtRebate = GetTable(StrSql)
        ' Only the first InterestDetails row is used. When there is none, the interest boxes and
        ' check boxes keep their current state.
        If Not dtRebate.Rows.Count < 1 Then
            txt234AUser.Text = dtRebate.Rows(0)("Int234AUser").ToString
            txt234BUser.Text = dtRebate.Rows(0)("Int234BUser").ToString
            txt234CUser.Text = dtRebate.Rows(0)("Int234CUser").ToString
            txt234FUser.Text = dtRebate.Rows(0)("Int234FUser").ToString
            txt234IUser.Text = dtRebate.Rows(0)("Int234IUser").ToString
            ' The stored text is converted implicitly to Boolean. The 234F and 234I flags fall
            ' back to False when null.
            chk234A.Checked = dtRebate.Rows(0)("Int234ATic").ToString
            chk234B.Checked = dtRebate.Rows(0)("Int234BTic").ToString
            chk234C.Checked = dtRebate.Rows(0)("Int234CTic").ToString
            chk234F.Checked = IIf(IsDBNull(dtRebate.Rows(0)("Int234FTic")), False, dtRebate.Rows(0)("Int234FTic").ToString)
            chk234I.Checked = IIf(IsDBNull(dtRebate.Rows(0)("Int234ITic")), False, dtRebate.Rows(0)("Int234ITic").ToString)
            ' ChkBasicLimit is ticked only when the stored text is exactly "True". Null or any
            ' other text clears it.
            If IIf(IsDBNull(dtRebate.Rows(0)("ChkBasicLimit")), "", dtRebate.Rows(0)("ChkBasicLimit").ToString) = "True" Then
                ChkBasicLimit.Checked = True
            Else
                ChkBasicLimit.Checked = False
            End If
            mskDueDate.Text = dtRebate.Rows(0)("DueDate").ToString
            mskReturnDate.Text = dtRebate.Rows(0)("ReturnFileOn").ToString
        End If

        StrSql = "Select * FROM TaxPaidbeforeSelfAssessment WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' ;"
        dtRebate.Clear()
        dtRebate = New DataTable
        dtRebate = GetTable(StrSql)
        ' The box is reset and rebuilt from the grid rows, replacing the value loaded from
        ' dtTaxDetails above.
        txtTaxPaidBeforeSA.Text = Val(0)

        For i As Int16 = 0 To dtRebate.Rows.Count - 1
            If i >= sprTaxPaidBeforeSA_Sheet1.RowCount - 1 Then
                ' Rows.Add inserts the new row before the last one, so the trailing blank row of
                ' the grid stays at the end.
                sprTaxPaidBeforeSA_Sheet1.Rows.Add(sprTaxPaidBeforeSA_Sheet1.RowCount - 1, 1)
            End If
            '-- below code added on 4th Jan 2022 when the taxes paid record not having bank name, the bank name assigned as per from bsr code

            If dtRebate.Rows(i).Item("BankName").ToString = "" And Len(dtRebate.Rows(i).Item("BSRCode").ToString) > 5 Then
                ' The BSR-to-bank dictionary is filled on first need by GetBankFromBSR and then
                ' reused for later rows and grids.
                If DicBank_BSR.Count <= 0 Then
                    GetBankFromBSR()
                End If

                ' The bank is looked up by the first three characters of the BSR code. When that
                ' prefix is not in the dictionary, the bank cell is left as it was.
                If DicBank_BSR.ContainsKey(dtRebate.Rows(i).Item("BSRCode").ToString.Substring(0, 3)) Then
                    sprTaxPaidBeforeSA_Sheet1.Cells(i, 0).Text = DicBank_BSR.Item(dtRebate.Rows(i).Item("BSRCode").ToString.Substring(0, 3))
                End If
            Else
                sprTaxPaidBeforeSA_Sheet1.Cells(i, 0).Text = dtRebate.Rows(i)("BankName").ToString
            End If
            ' -- Till above code added on 4th Jan 2022

            sprTaxPaidBeforeSA_Sheet1.Cells(i, 1).Text = dtRebate.Rows(i)("BSRCode").ToString
            sprTaxPaidBeforeSA_Sheet1.Cells(i, 2).Text = dtRebate.Rows(i)("DateOfPayment").ToString
            sprTaxPaidBeforeSA_Sheet1.Cells(i, 3).Text = dtRebate.Rows(i)("ChallanSrNo").ToString
            sprTaxPaidBeforeSA_Sheet1.Cells(i, 4).Value = dtRebate.Rows(i)("Amount").ToString

            ' Each challan amount is summed into the total box as its row is written.
            txtTaxPaidBeforeSA.Text = Val(txtTaxPaidBeforeSA.Text) + Val(sprTaxPaidBeforeSA_Sheet1.Cells(i, 4).Value)
        Next


        StrSql = "Select * FROM SATax WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' ;"
        dtRebate.Clear()
        dtRebate = New DataTable
        dtRebate = GetTable(StrSql)
        ' Self-assessment tax works like the grid above, with one extra column for UpdatedSec. Its
        ' box total likewise replaces the value from dtTaxDetails.
        txtSAPaid.Text = Val(0)

        For i As Int16 = 0 To dtRebate.Rows.Count - 1
            If i >= sprSATax_Sheet1.RowCount - 1 Then
                sprSATax_Sheet1.Rows.Add(sprSATax_Sheet1.RowCount - 1, 1)
            End If
            '-- below code added on 4th Jan 2022 when the taxes paid record not having bank name, the bank name assigned as per from bsr code

            If dtRebate.Rows(i).Item("BankName").ToString = "" And Len(dtRebate.Rows(i).Item("BSRCode").ToString) > 5 Then
                If DicBank_BSR.Count <= 0 Then
                    GetBankFromBSR()
                End If

                If DicBank_BSR.ContainsKey(dtRebate.Rows(i).Item("BSRCode").ToString.Substring(0, 3)) Then
                    sprSATax_Sheet1.Cells(i, 0).Text = DicBank_BSR.Item(dtRebate.Rows(i).Item("BSRCode").ToString.Substring(0, 3))
                End If
            Else
                sprSATax_Sheet1.Cells(i, 0).Text = dtRebate.Rows(i)("BankName").ToString
            End If
            ' -- Till above code added on 4th Jan 2022

            sprSATax_Sheet1.Cells(i, 1).Text = dtRebate.Rows(i)("BSRCode").ToString
            sprSATax_Sheet1.Cells(i, 2).Text = dtRebate.Rows(i)("DateOfPayment").ToString
            sprSATax_Sheet1.Cells(i, 3).Text = dtRebate.Rows(i)("ChallanSrNo").ToString
            sprSATax_Sheet1.Cells(i, 4).Value = dtRebate.Rows(i)("Amount").ToString
            sprSATax_Sheet1.Cells(i, 5).Value = dtRebate.Rows(i)("UpdatedSec").ToString
            txtSAPaid.Text = Val(txtSAPaid.Text) + Val(sprSATax_Sheet1.Cells(i, 4).Value)
        Next

        ' The handler is attached only after the 115JAA credit data is loaded, so loading does not
        ' raise the check-box event.
        LoadTaxCredit115JAACreditLapsed()
        AddHandler chk115JAAAutoCalc.CheckedChanged, AddressOf chk115JAAAutoCalc_CheckedChanged 'Bcoz of Auto Entry

        ' Trust-type assessees also load their totals from AOPTrustDetails into the
        ' total-adjustment and maximum-marginal-income boxes.
        If strAssesseeStatus = "AOP(Trust)" Or strAssesseeStatus = "Trust/Institution Regd u/s 12A" Then
            'Addition and deduction read separately, as default ITR was wrong when the deduction is greater than total addition
            StrSql = "Select (Total)As DeductionAmount, (TotalAddition) as AdditionAmount,IncomeChargableUs114 as Buss,IncomeClaimed as Exemptus13,Us10ExemptAmtTotal as Exemptus10,Us10ExemptAmt1 as TotalInc From AOPTrustDetails Where AssesseeNo =" & intAssesseeNo & " And AY ='" & strAY & "'"

            Dim AdditionBefMMR, DeductionTotal, dblBuss, dblExcemptus10, dblExcemptus13, dblTotalInc As Double

            Dim CmdTPI As System.Data.SqlClient.SqlCommand
            Dim drTPI As System.Data.SqlClient.SqlDataReader
            Dim CmdTPIMySql As MySql.Data.MySqlClient.MySqlCommand
            Dim dataRDTPI As MySql.Data.MySqlClient.MySqlDataReader
            If Not blnIsMySql Then

                ' The SQL Server command uses cnTPIT as opened earlier in this method for the
                ' ScheduleTR query.
                CmdTPI = New System.Data.SqlClient.SqlCommand(StrSql, cnTPIT)
                drTPI = CmdTPI.ExecuteReader()
                If drTPI.HasRows Then
                    ' Only the first AOPTrustDetails row is read. With no row, every amount stays
                    ' 0.
                    drTPI.Read()
                    AdditionBefMMR = Val(drTPI.Item("AdditionAmount").ToString) 'added on 30-Oct-2023
                    DeductionTotal = Val(drTPI.Item("DeductionAmount").ToString) 'added on 30-Oct-2023
                    dblBuss = Val(drTPI.Item("Buss").ToString) 'added on 27-nov-2023
                    dblExcemptus10 = Val(drTPI.Item("Exemptus10").ToString) 'added on 27-nov-2023
                    dblExcemptus13 = Val(drTPI.Item("Exemptus13").ToString) 'added on 27-nov-2023
                    dblTotalInc = Val(drTPI.Item("TotalInc").ToString) 'added on 07-Dec-2024

                End If
                drTPI.Close()
            Else
                CmdTPIMySql = New MySql.Data.MySqlClient.MySqlCommand(StrSql, cnTPITMysql)
                dataRDTPI = CmdTPIMySql.ExecuteReader()
                If dataRDTPI.HasRows Then
                    dataRDTPI.Read()
                    AdditionBefMMR = Val(dataRDTPI.Item("AdditionAmount").ToString) 'added on 30-Oct-2023
                    DeductionTotal = Val(dataRDTPI.Item("DeductionAmount").ToString) 'added on 30-Oct-2023
                    dblBuss = Val(dataRDTPI.Item("Buss").ToString) 'added on 27-nov-2023
                    dblExcemptus10 = Val(dataRDTPI.Item("Exemptus10").ToString) 'added on 27-nov-2023
                    dblExcemptus13 = Val(dataRDTPI.Item("Exemptus13").ToString) 'added on 27-nov-2023
                    dblTotalInc = Val(dataRDTPI.Item("TotalInc").ToString) 'added on 07-Dec-2024

                End If
                dataRDTPI.Close()
            End If
            'Assessment order uses lower of the default ITR or income return amount of MMR
            Select Case strAY
                ' Select Case takes the first matching Is clause, so the newest year band must
                ' come first. From 2020-21 the stored TotalInc is shown as it is.
                Case Is >= "2020-21"
                    txtAOPTrustTotalAdjustment.Text = dblTotalInc
                Case Is >= "2017-18"
                    ' For 2017-18 to 2019-20, additions minus deductions plus business income is
                    ' floored at zero. For example, 50000 - 70000 + 5000 = -15000 shows 0, while
                    ' years before 2017-18 would show -15000.
                    txtAOPTrustTotalAdjustment.Text = If(AdditionBefMMR - DeductionTotal + dblBuss < 0.0, 0.0, AdditionBefMMR - DeductionTotal + dblBuss)
                Case Else
                    txtAOPTrustTotalAdjustment.Text = AdditionBefMMR - DeductionTotal + dblBuss 'Added dbBuss on 27-nov-2023
            End Select


            txtMaxMarginalIncome.Text = Val(dtTaxDetails.Rows(0)("AOPMaxMarginalIncome").ToString)

            ' The MMR check box mirrors the setting on frmAssesseeIndex rather than a value stored
            ' for this record.
            If frmAssesseeIndex.chkMMR.Checked Then
                chkAOPMaxMarginalRate.Checked = True
            Else
                chkAOPMaxMarginalRate.Checked = False
            End If

        End If
        ' The 112A long-term gain is capped at the matching after-set-off LTCG. For example, 112A
        ' of 300000 against 100000 at 10% and 150000 at 12.5% gives 250000. Before 2019-20
        ' dblLTCG112AInc is not changed here.
        If strAY >= "2025-26" Then
            StrSql = "Select sum(LTCG112A) as CGIncome From CGOther Where  AssesseeNo = '" & intAssesseeNo.ToString & "' and AY = '" & strAY & "'"
            dblLTCG112AInc = Val(GetSqlvalue(StrSql, Nothing).ToString) 'Added on 25-Jan-2025
            If dblLTCG112AInc > dblLTCG10AfterSetoff + dblLTCG125AfterSetoff Then
                dblLTCG112AInc = dblLTCG10AfterSetoff + dblLTCG125AfterSetoff
            End If
        ElseIf strAY >= "2019-20" Then
            StrSql = "Select sum(LTCG112A) as CGIncome From CGOther Where  AssesseeNo = '" & intAssesseeNo.ToString & "' and AY = '" & strAY & "'"
            dblLTCG112AInc = Val(GetSqlvalue(StrSql, Nothing).ToString) 'Added on 23-Jul-2019 We will remove restriction of Holding Period, as user will enter it manually. Earlier more than 12 months Holding period transactions have been entered automatically
            ' For 2019-20 to 2024-25 the cap is the 10% bucket alone.
            If dblLTCG112AInc > dblLTCG10AfterSetoff Then
                dblLTCG112AInc = dblLTCG10AfterSetoff
            End If
        End If
        ' The recalculation runs last because it reads the boxes, grids and fields filled above.
        ReCalculateTaxDetails()
        ' Reset clears both rows and columns of the reused table after the final query.
        dtRebate.Reset()
    End Sub


#End Region

End Class
