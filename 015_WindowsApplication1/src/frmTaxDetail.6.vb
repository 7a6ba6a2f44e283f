' Works out relief for salary arrears and compensation for the assessee and assessment year held
' by the form, and writes the combined amount to the row coded "89" of the relief grid. It first
' totals salary from the Form 16 table. If that total is not positive, it rebuilds the figure from
' allowance, perquisite and pension records. When arrears exist, tax is computed twice, without
' and with the arrears, through the same chain: capped deduction, slab tax by CalcIndividualTax,
' rebate, surcharge by CalcSC, then cess. The positive difference, less the arrears total already
' on record, becomes the arrears relief. Each query has a SQL Server and a MySQL form chosen by
' blnIsMySql, results land in form-level fields, and the grid's change handler runs last so tax
' liability is recomputed.
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Imports FarPoint.Win
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType

Partial Public Class frmTaxDetail
  Inherits System.Windows.Forms.Form

  ''' <summary>
  ''' Reads and overwrites many form-level fields (arrears, deduction, tax, rebate, surcharge and
  ''' cess figures), so later code that reads them depends on this method having run for the current
  ''' assessee and AY.
  ''' </summary>
  Private Sub CalculateRelief89ExcludeCG()
        dblIncomeBefDed = dblSalaryIncomeAftCurrSetoff
        ' Holds the text "True" or "False", not a Boolean. It selects whether the arrears step
        ' reads its deduction figures from SalMain or from SalaryForm16.
        Dim strExemptionPrevEmployment As String
        '***************************************************************************************************************
        'Taxability of Current  salary (not matter 1st or 2nd employer  in 8-9-10-11 will be here)
        '***************************************************************************************************************
        dblSalaryBefStdDed = 0

        ' The SQL Server form converts each column to Float before summing, while the MySQL form
        ' sums directly. Both return a single aggregate row, and a NULL sum (no matching rows)
        ' becomes 0 through Val.
        If blnIsMySql = False Then
            StrSql = "Select (sum(convert(Float, SalaryIncome))+sum(convert(Float, ProfTax))+sum(convert(Float, EntertainmentAllow))) from SalaryForm16 where AssesseeNo=" & intAssesseeNo.ToString & " And AY='" & strAY & "'"
            dblSalaryBefStdDed = Val(GetSqlvalue(StrSql, Nothing))
        Else
            StrSql = "Select (sum(SalaryIncome)+sum(ProfTax)+sum(EntertainmentAllow)) from SalaryForm16 where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
            dblSalaryBefStdDed = Val(GetSqlvalue(StrSql, Nothing))
        End If
        ' A positive Form 16 total is taken as proof that Form 16 salary exists. Otherwise the
        ' salary is rebuilt from basic allowances, SalMain perquisites and pension records, and
        ' the flag becomes "False".
        If dblSalaryBefStdDed > 0 Then
            strExemptionPrevEmployment = "True"
        Else
            '==================================================================================================================================
            'What if new 16 do not have basic, HRA and Conveynce allowance specified in record 8-9-10-11
            StrSql = "Select sum(NetSalary) from SalBasicAllowances where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'"
            ' These fallback queries quote AssesseeNo as text, unlike the Form 16 query above,
            ' which uses it as a bare number.
            dblSalaryBefStdDed = Val(GetSqlvalue(StrSql, Nothing))
            'consider only perquesites from main salary not from SalaryPerquesites rec-12
            If blnIsMySql = False Then
                StrSql = "Select sum(convert(Float,Perquisite)) from SalMain where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'"
                dblSalaryBefStdDed = dblSalaryBefStdDed + Val(GetSqlvalue(StrSql, Nothing))
            Else
                StrSql = "Select sum(Perquisite) from SalMain where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'"
                dblSalaryBefStdDed = dblSalaryBefStdDed + Val(GetSqlvalue(StrSql, Nothing))
            End If
            'consider only Credit by employer in SalaryPerks of Rec-12
            StrSql = "select sum( MonthlyPension+PenCommutedNGovt/2+PensionGratuity/3) as Pension from SalPerk  where  AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'"
            ' Per row the pension expression is monthly pension plus half the commuted amount plus
            ' a third of gratuity. Example: 120000 + 60000/2 + 30000/3 = 160000, which is rounded
            ' before it is added to the salary.
            Dim dblTotOtherPerks As Double
            dblTotOtherPerks = Val(GetSqlvalue(StrSql, Nothing))
            'Under present rules any Perks other than type E and F is now taxable
            dblSalaryBefStdDed = dblSalaryBefStdDed + Math.Round(dblTotOtherPerks)
            strExemptionPrevEmployment = "False"
        End If
        ' Returns two sums: Arrears, which drives the relief, and TotalArrears, read as
        ' DiffArrears and later subtracted from the tax difference. AY is bound as a parameter,
        ' while the assessee number is concatenated.
        StrSql = "select sum(Arrears)as Arrears,sum(TotalArrears)as DiffArrears from SalArrears  where AssesseeNo=" & intAssesseeNo.ToString & " and AY=@AY "
        ' The shared connection must be open before ExecuteReader on either provider.
        OpenConnection()
        Dim strPrevYear, strArrText As String
        Dim sqlcmd As SqlCommand
        Dim daDaysReader As SqlDataReader
        Dim mySqlcmd As MySqlCommand
        Dim ds As MySqlDataReader

        If blnIsMySql = False Then
            sqlcmd = New SqlCommand(StrSql, cnTPIT)
            sqlcmd.Parameters.AddWithValue("@AY", strAY)
            daDaysReader = sqlcmd.ExecuteReader
            ' An aggregate query yields one row even when nothing matches, and a NULL sum reads
            ' back as DBNull. Its ToString is empty, so strArrText becomes empty and both arrears
            ' figures become 0.
            If daDaysReader.HasRows Then
                daDaysReader.Read()
                strArrText = daDaysReader.Item("Arrears").ToString
                dblArrears = Val(daDaysReader.Item("Arrears").ToString)
                dblDiffArrears = Val(daDaysReader.Item("DiffArrears").ToString)
            End If
            daDaysReader.Close()
        Else
            mySqlcmd = New MySqlCommand(StrSql, cnTPITMysql)
            mySqlcmd.Parameters.AddWithValue("@AY", strAY)
            ds = mySqlcmd.ExecuteReader
            If ds.HasRows Then
                ds.Read()
                strArrText = ds.Item("Arrears").ToString
                dblArrears = Val(ds.Item("Arrears").ToString)
                dblDiffArrears = Val(ds.Item("DiffArrears").ToString)
            End If
            ds.Close()
        End If

        ' The with/without-arrears tax comparison runs only for positive arrears. Otherwise
        ' dblReliefForArrears is not assigned here and keeps whatever value the field already
        ' held.
        If dblArrears > 0 Then
            bln89ReliefShow = True
            ' Example: salary 900000 with arrears 100000 gives gross salary excluding arrears of
            ' 800000.
            dblGrossSalaryExcludingArrears = dblSalaryBefStdDed - dblArrears
            '********************************************************************************************
            'For Individual , recalculate Relief u/s 89 calculation
            '********************************************************************************************

            If strExemptionPrevEmployment = "False" Then
                ' "False" path: entertainment allowance, professional tax, standard deduction and
                ' taxable salary come from SalMain totals for the assessee and AY.
                If blnIsMySql = False Then
                    'for SBDC taxable salary is now 14(I), but for same employer when exemption not taken place (8-9-10-11) and Perquisites taken care in Form16 which is insertion in SalMain.
                    StrSql = "select sum(convert(Float,EntAllowances))as EntAllowances " & _
                    ",sum(convert(Float,ProfTax))as ProfTax" & _
                    ",sum(convert(Float,StandardDed))as StandardDed" & _
                    ",sum(convert(Float,TotalTaxableSal))as TotalTaxableSal" & _
                    " from SalMain where AssesseeNo=" & intAssesseeNo.ToString & " and AY=@AY "
                    OpenConnection()
                    Dim dataadp As SqlCommand
                    dataadp = New SqlCommand(StrSql, cnTPIT)
                    Dim daReader As SqlDataReader
                    dataadp = New SqlCommand(StrSql, cnTPIT)
                    dataadp.Parameters.AddWithValue("@AY", strAY)
                    daReader = dataadp.ExecuteReader
                    If daReader.HasRows Then
                        daReader.Read()
                        dblEnter = Val(daReader.Item("EntAllowances").ToString)
                        dblPT = Val(daReader.Item("ProfTax").ToString)
                        ' The taxable-salary total goes into dblSalaryIncome, and the StandardDed
                        ' total goes into dblSalStdDeduction, which is capped below.
                        dblSalaryIncome = Val(daReader.Item("TotalTaxableSal").ToString)
                        dblSalStdDeduction = Val(daReader.Item("StandardDed").ToString)
                    End If
                    daReader.Close()
                    'Pvt.Comp as per our calculations.
                Else
                    StrSql = "select sum(EntAllowances)as EntAllowances " & _
                    ",sum(ProfTax)as ProfTax" & _
                    ",sum(StandardDed)as StandardDed" & _
                    ",sum(TotalTaxableSal)as TotalTaxableSal" & _
                    " from SalMain where AssesseeNo=" & intAssesseeNo.ToString & " and AY=@AY "
                    OpenConnection()
                    Dim dataadp As MySqlCommand
                    dataadp = New MySqlCommand(StrSql, cnTPITMysql)
                    Dim daReader As MySqlDataReader
                    dataadp = New MySqlCommand(StrSql, cnTPITMysql)
                    dataadp.Parameters.AddWithValue("@AY", strAY)
                    daReader = dataadp.ExecuteReader
                    If daReader.HasRows Then
                        daReader.Read()
                        dblEnter = Val(daReader.Item("EntAllowances").ToString)
                        dblPT = Val(daReader.Item("ProfTax").ToString)
                        dblSalaryIncome = Val(daReader.Item("TotalTaxableSal").ToString)
                        dblSalStdDeduction = Val(daReader.Item("StandardDed").ToString)
                    End If
                    daReader.Close()
                End If
            Else
                ' "True" path: figures come from SalaryForm16 instead, and the Relief89 column
                ' total is what gets stored in dblSalStdDeduction before the cap below.
                If blnIsMySql = False Then
                    StrSql = "select sum(convert(Float,EntertainmentAllow))as EntAllowances " & _
                   ",sum(convert(Float,ProfTax))as ProfTax" & _
                   ",sum(convert(Float,Relief89))as Relief89" & _
                   ",sum(convert(Float,SalaryIncome))as TotalTaxableSal" & _
                   " from SalaryForm16 where AssesseeNo=" & intAssesseeNo.ToString & " and AY=@AY "
                    OpenConnection()
                    Dim dataadp As SqlCommand
                    dataadp = New SqlCommand(StrSql, cnTPIT)
                    Dim daReader As SqlDataReader
                    dataadp = New SqlCommand(StrSql, cnTPIT)
                    dataadp.Parameters.AddWithValue("@AY", strAY)
                    daReader = dataadp.ExecuteReader
                    If daReader.HasRows Then
                        daReader.Read()
                        dblEnter = Val(daReader.Item("EntAllowances").ToString)
                        dblPT = Val(daReader.Item("ProfTax").ToString)
                        dblSalStdDeduction = Val(daReader.Item("Relief89").ToString)
                        dblSalaryIncome = Val(daReader.Item("TotalTaxableSal").ToString)
                    End If
                    daReader.Close()
                Else
                    StrSql = "select sum(EntertainmentAllow)as EntAllowances " & _
                    ",sum(ProfTax)as ProfTax" & _
                    ",sum(Relief89)as Relief89" & _
                    ",sum(SalaryIncome)as TotalTaxableSal" & _
                    " from SalaryForm16 where AssesseeNo=" & intAssesseeNo.ToString & " and AY=@AY "
                    OpenConnection()
                    Dim dataadp As MySqlCommand
                    dataadp = New MySqlCommand(StrSql, cnTPITMysql)
                    Dim daReader As MySqlDataReader
                    dataadp = New MySqlCommand(StrSql, cnTPITMysql)
                    dataadp.Parameters.AddWithValue("@AY", strAY)
                    daReader = dataadp.ExecuteReader
                    If daReader.HasRows Then
                        daReader.Read()
                        dblEnter = Val(daReader.Item("EntAllowances").ToString)
                        dblPT = Val(daReader.Item("ProfTax").ToString)
                        dblSalStdDeduction = Val(daReader.Item("Relief89").ToString)
                        dblSalaryIncome = Val(daReader.Item("TotalTaxableSal").ToString)
                    End If
                    daReader.Close()
                End If
            End If

            strPrevYear = strAY
            ' AY values have the fixed-width form "YYYY-YY", so text comparison orders them the
            ' same as the years. Cases are tested from the top and the first match wins. Example:
            ' "2023-24" fails >= "2025-26" and matches >= "2020-21", so the deduction is capped at
            ' 50000.
            Select Case strPrevYear
                Case Is >= "2025-26"
                    ' From 2025-26 the cap depends on the regime: 75000 under the new regime and
                    ' 50000 otherwise. Smaller amounts pass through unchanged.
                    If blnNewTaxRegime = True And dblSalStdDeduction > 75000 Then
                        dblSalStdDeduction = 75000
                    ElseIf blnNewTaxRegime = False And dblSalStdDeduction > 50000 Then
                        dblSalStdDeduction = 50000
                    End If
                Case Is >= "2020-21"
                    If dblSalStdDeduction > 50000 Then dblSalStdDeduction = 50000
                Case "2019-20"
                    If dblSalStdDeduction > 40000 Then dblSalStdDeduction = 40000
                ' Any AY not caught above (before 2019-20) gets no deduction at all.
                Case Else
                    dblSalStdDeduction = 0
            End Select

            dblSalaryIncome = dblSalaryIncome - dblSalStdDeduction
            ' Example: 800000 − (0 entertainment + 2500 professional tax + 50000 deduction) =
            ' 747500.
            dblSalaryExcludingArrears = dblGrossSalaryExcludingArrears - (dblEnter + dblPT + dblSalStdDeduction)

            dblIncomeExcludingArrears = dblSalaryExcludingArrears
            ' A negative result is clamped to 0 before the arrears are added in full. Example:
            ' 747500 + 100000 = 847500 including arrears.
            dblIncomeExcludingArrears = If(dblIncomeExcludingArrears < 0, 0, dblIncomeExcludingArrears)
            dblIncomeIncludingArrears = dblIncomeExcludingArrears + dblArrears

            'Agricultural Income above 5000 is added to the income after deduction for arriving at the tax rate,
            'but it is excluded from taxable income

            'Salary Arrears excluding current FY
            Dim ArrTaxSlabRate As DataRow()
            ' The first slab row for the AY is passed to every tax and surcharge call below, so
            ' both computations use the same rates.
            ArrTaxSlabRate = (dtTaxSlabAndRate.Select("AY='" & strAY & "'"))
            ' With agricultural income above 5000, tax is taken on income less the deduction text
            ' plus the agricultural income, minus tax on dblAgri alone. The inner IIf tests repeat
            ' this outer condition, so inside this branch they always pick the agricultural
            ' amounts.
            If Val(txtAgriIncome.Text) > 5000 Then
                dblTaxExcludingArrears = CalcIndividualTax(strAY, strResStatus, dblIncomeExcludingArrears - Val(txtDedcution.Text) + IIf(Val(txtAgriIncome.Text) > 5000, Val(txtAgriIncome.Text), 0), ArrTaxSlabRate(0), CategoryCode, strGender) - CalcIndividualTax(strAY, strResStatus, IIf(Val(txtAgriIncome.Text) > 5000, dblAgri, 0), ArrTaxSlabRate(0), CategoryCode, strGender)

                'Salary Arrears including current FY
                dblTaxIncludingArrears = CalcIndividualTax(strAY, strResStatus, dblIncomeIncludingArrears - Val(txtDedcution.Text) + IIf(Val(txtAgriIncome.Text) > 5000, Val(txtAgriIncome.Text), 0), ArrTaxSlabRate(0), CategoryCode, strGender) - CalcIndividualTax(strAY, strResStatus, IIf(Val(txtAgriIncome.Text) > 5000, dblAgri, 0), ArrTaxSlabRate(0), CategoryCode, strGender)

            Else
                ' Without qualifying agricultural income, tax is taken on income less the
                ' deduction text box value.
                dblTaxExcludingArrears = CalcIndividualTax(strAY, strResStatus, dblIncomeExcludingArrears - Val(txtDedcution.Text), ArrTaxSlabRate(0), CategoryCode, strGender)

                'Salary Arrears including current FY
                dblTaxIncludingArrears = CalcIndividualTax(strAY, strResStatus, dblIncomeIncludingArrears - Val(txtDedcution.Text), ArrTaxSlabRate(0), CategoryCode, strGender)

            End If

            ' Only resident individuals get a rebate computed here. For others the rebate field is
            ' not assigned and keeps its prior value, which is still subtracted at the next step.
            If strAssesseeStatus = "Individual" And strResStatus <> "NON_RESIDENT" Then
                Select Case strAY
                    ' The rebate income tests subtract dblDeductionAmountUsed, whereas the tax
                    ' above subtracted the txtDedcution text value.
                    Case Is >= "2026-27"
                        If blnNewTaxRegime = True Then
                            'Rebate limit of 12 lakhs
                            If (dblIncomeExcludingArrears - dblDeductionAmountUsed) <= 1200000 Then
                                ' The rebate is the tax itself, capped at 60000. Example: tax
                                ' 55000 gives rebate 55000, leaving 0 tax.
                                dblRebate87AExculdingArrears = IIf((dblTaxExcludingArrears >= 60000), 60000, dblTaxExcludingArrears)
                            Else
                                dblRebate87AExculdingArrears = 0
                            End If
                            'Marginal relief in tax if NI > 12 lakhs
                            Dim dblIncome As Double = dblIncomeExcludingArrears - dblDeductionAmountUsed
                            ' Marginal relief replaces the 0 set above when tax exceeds 60000 and
                            ' income is within the upper bound. Example: income 1210000 with tax
                            ' 61500 gives rebate 61500 − (1210000 − 1200000) = 51500. That is
                            ' under 60000 and not negative, so the tax left is 10000, equal to the
                            ' income above the limit.
                            If (dblTaxExcludingArrears > 60000) And (dblIncome) <= 1270558 Then
                                dblRebate87AExculdingArrears = dblTaxExcludingArrears - (dblIncome - 1200000)
                                If dblRebate87AExculdingArrears > 60000 Then dblRebate87AExculdingArrears = dblRebate87AExculdingArrears - 60000
                                If dblRebate87AExculdingArrears < 0 Then dblRebate87AExculdingArrears = 0
                            End If
                        Else
                            ' Outside the new regime, the rebate test for these years uses the
                            ' 500000 limit with a 12500 cap.
                            If (dblIncomeExcludingArrears - dblDeductionAmountUsed) <= 500000 Then
                                dblRebate87AExculdingArrears = IIf((dblTaxExcludingArrears >= 12500), 12500, dblTaxExcludingArrears)
                            Else
                                dblRebate87AExculdingArrears = 0
                            End If
                        End If
                    ' Same structure with a 700000 limit and a 25000 cap. Example: income 710000
                    ' with tax 27000 gives rebate 27000 − 10000 = 17000, leaving tax 10000.
                    Case Is >= "2024-25"
                        If blnNewTaxRegime = True Then
                            'Rebate limit of 7 lakhs
                            If (dblIncomeExcludingArrears - dblDeductionAmountUsed) <= 700000 Then
                                dblRebate87AExculdingArrears = IIf((dblTaxExcludingArrears >= 25000), 25000, dblTaxExcludingArrears)
                            Else
                                dblRebate87AExculdingArrears = 0
                            End If
                            'Marginal relief in tax if NI > 7 lakhs
                            Dim dblIncome As Double = dblIncomeExcludingArrears - dblDeductionAmountUsed
                            If (dblTaxExcludingArrears > 25000) And (dblIncome) <= 727778 Then
                                dblRebate87AExculdingArrears = dblTaxExcludingArrears - (dblIncome - 700000)
                                If dblRebate87AExculdingArrears > 25000 Then dblRebate87AExculdingArrears = dblRebate87AExculdingArrears - 25000
                                If dblRebate87AExculdingArrears < 0 Then dblRebate87AExculdingArrears = 0
                            End If
                        Else
                            If (dblIncomeExcludingArrears - dblDeductionAmountUsed) <= 500000 Then
                                dblRebate87AExculdingArrears = IIf((dblTaxExcludingArrears >= 12500), 12500, dblTaxExcludingArrears)
                            Else
                                dblRebate87AExculdingArrears = 0
                            End If
                        End If
                    ' From 2020-21 up to the branches above, a single 500000 limit with a 12500
                    ' cap applies regardless of regime. Example: income 480000 with tax 10000
                    ' gives rebate 10000.
                    Case Is >= "2020-21"
                        'Calculate Assessee's total Rebate allowed
                        If (dblIncomeExcludingArrears - dblDeductionAmountUsed) <= 500000 Then
                            dblRebate87AExculdingArrears = IIf((dblTaxExcludingArrears >= 12500), 12500, dblTaxExcludingArrears)
                        Else
                            dblRebate87AExculdingArrears = 0
                        End If
                    ' For 2018-19 and 2019-20 the limit is 350000 and the cap 2500.
                    Case Is >= "2018-19"
                        If (dblIncomeExcludingArrears - dblDeductionAmountUsed) <= 350000 Then
                            dblRebate87AExculdingArrears = IIf((dblTaxExcludingArrears >= 2500), 2500, dblTaxExcludingArrears)
                        Else
                            dblRebate87AExculdingArrears = 0
                        End If
                    Case Is <= "2017-18"
                        ' The outer case allows only AYs at or below "2017-18", so the inner test
                        ' is true only for "2017-18" itself (cap 5000). Earlier years get a cap of
                        ' 2000.
                        If (dblIncomeExcludingArrears - dblDeductionAmountUsed) <= 500000 Then     ' For FY2016-17 
                            If strAY >= "2017-18" Then
                                ' For FY2017-18
                                dblRebate87AExculdingArrears = IIf((dblTaxExcludingArrears >= 5000), 5000, dblTaxExcludingArrears)
                            Else
                                dblRebate87AExculdingArrears = IIf((dblTaxExcludingArrears >= 2000), 2000, dblTaxExcludingArrears)
                            End If
                        Else
                            dblRebate87AExculdingArrears = 0
                        End If
                End Select
            End If
            dblTaxExcludingArrearsAftRebate = dblTaxExcludingArrears - dblRebate87AExculdingArrears

            ' A rebate larger than the tax would go negative, so the result is floored at 0.
            dblTaxExcludingArrearsAftRebate = IIf(dblTaxExcludingArrearsAftRebate > 0, dblTaxExcludingArrearsAftRebate, 0)
            'Calculate SC and Cess on Tax excluding relief and arrears.
            dblSCExcludingArrearsAftRebate = CalcSC(dblTaxExcludingArrearsAftRebate, dblIncomeExcludingArrears - Val(txtDedcution.Text), ArrTaxSlabRate(0))
            dblTaxExcludingArrearsAftSC = dblTaxExcludingArrearsAftRebate + dblSCExcludingArrearsAftRebate

            ' Cess applies to tax after surcharge. Example: with tax 100000, no surcharge and a
            ' rate of 0.04, cess is 4000 and the total is 104000.
            dblCessExcludingArrears = dblTaxExcludingArrearsAftSC * dblCessRate
            dblTaxPlusCessExcludingArrears = dblTaxExcludingArrearsAftSC + dblCessExcludingArrears
            ' The rebate logic is repeated on the income including arrears. Both totals must go
            ' through identical steps for their difference to measure only the effect of the
            ' arrears.
            If strAssesseeStatus = "Individual" And strResStatus <> "NON_RESIDENT" Then
                Select Case strAY
                    Case Is >= "2026-27"
                        If blnNewTaxRegime = True Then
                            'Rebate limit of 12 lakhs
                            If (dblIncomeIncludingArrears - dblDeductionAmountUsed) <= 1200000 Then
                                dblRebate87AInculdingArrears = IIf((dblTaxIncludingArrears >= 60000), 60000, dblTaxIncludingArrears)
                            Else
                                dblRebate87AInculdingArrears = 0
                            End If
                            'Marginal relief in tax if NI > 12 lakhs
                            Dim dblIncome As Double = dblIncomeIncludingArrears - dblDeductionAmountUsed
                            If (dblTaxIncludingArrears > 60000) And (dblIncome) <= 1270558 Then
                                dblRebate87AInculdingArrears = dblTaxIncludingArrears - (dblIncome - 1200000)
                                If dblRebate87AInculdingArrears > 60000 Then dblRebate87AInculdingArrears = dblRebate87AInculdingArrears - 60000
                                If dblRebate87AInculdingArrears < 0 Then dblRebate87AInculdingArrears = 0
                            End If
                        Else
                            If (dblIncomeIncludingArrears - dblDeductionAmountUsed) <= 500000 Then
                                dblRebate87AInculdingArrears = IIf((dblTaxIncludingArrears >= 12500), 12500, dblTaxIncludingArrears)
                            Else
                                dblRebate87AInculdingArrears = 0
                            End If
                        End If
                    Case Is >= "2024-25"
                        If blnNewTaxRegime = True Then
                            'Rebate limit of 7 lakhs
                            If (dblIncomeIncludingArrears - dblDeductionAmountUsed) <= 700000 Then
                                dblRebate87AInculdingArrears = IIf((dblTaxIncludingArrears >= 25000), 25000, dblTaxIncludingArrears)
                            Else
                                dblRebate87AInculdingArrears = 0
                            End If
                            'Marginal relief in tax if NI > 7 lakhs
                            Dim dblIncome As Double = dblIncomeIncludingArrears - dblDeductionAmountUsed
                            If (dblTaxIncludingArrears > 25000) And (dblIncome) <= 727778 Then
                                dblRebate87AInculdingArrears = dblTaxIncludingArrears - (dblIncome - 700000)
                                If dblRebate87AInculdingArrears > 25000 Then dblRebate87AInculdingArrears = dblRebate87AInculdingArrears - 25000
                                If dblRebate87AInculdingArrears < 0 Then dblRebate87AInculdingArrears = 0
                            End If

                        Else
                            If (dblIncomeIncludingArrears - dblDeductionAmountUsed) <= 500000 Then
                                dblRebate87AInculdingArrears = IIf((dblTaxIncludingArrears >= 12500), 12500, dblTaxIncludingArrears)
                            Else
                                dblRebate87AInculdingArrears = 0
                            End If
                        End If
                    Case Is >= "2020-21"
                        If (dblIncomeIncludingArrears - dblDeductionAmountUsed) <= 500000 Then
                            dblRebate87AInculdingArrears = IIf((dblTaxIncludingArrears >= 12500), 12500, dblTaxIncludingArrears)
                        Else
                            dblRebate87AInculdingArrears = 0
                        End If

                    Case Is >= "2018-19"
                        If (dblIncomeIncludingArrears - dblDeductionAmountUsed) <= 350000 Then
                            dblRebate87AInculdingArrears = IIf((dblTaxIncludingArrears >= 2500), 2500, dblTaxIncludingArrears)
                        Else
                            dblRebate87AInculdingArrears = 0
                        End If

                    Case Is <= "2017-18"
                        If (dblIncomeIncludingArrears - dblDeductionAmountUsed) <= 500000 Then
                            ' As above, only "2017-18" reaches the 5000 cap here, and earlier
                            ' years use 2000.
                            If strAY >= "2017-18" Then
                                'Calculate Assessee's total Rebate allowed
                                dblRebate87AInculdingArrears = IIf((dblTaxIncludingArrears >= 5000), 5000, dblTaxIncludingArrears)
                                'For FY2017-18
                            Else
                                dblRebate87AInculdingArrears = IIf((dblTaxIncludingArrears >= 2000), 2000, dblTaxIncludingArrears)
                            End If
                        Else
                            dblRebate87AInculdingArrears = 0
                        End If
                End Select
            End If
            dblTaxIncludingArrearsAftRebate = dblTaxIncludingArrears - dblRebate87AInculdingArrears
            ' Floored at 0 for the same reason as the excluding-arrears figure.
            dblTaxIncludingArrearsAftRebate = IIf(dblTaxIncludingArrearsAftRebate > 0, dblTaxIncludingArrearsAftRebate, 0)
            'Calculate SC and Cess on Tax including arrears.
            dblSCIncludingArrearsAftRebate = CalcSC(dblTaxIncludingArrearsAftRebate, dblIncomeIncludingArrears - Val(txtDedcution.Text), ArrTaxSlabRate(0))

            dblTaxIncludingArrearsAftSC = dblTaxIncludingArrearsAftRebate + dblSCIncludingArrearsAftRebate

            dblCessIncludingArrears = dblTaxIncludingArrearsAftSC * dblCessRate

            'For current FY
            dblTaxPlusCessIncludingArrears = dblTaxIncludingArrearsAftSC + dblCessIncludingArrears

            'Calculate the differences of tax which is arrears relief.
            dblDiffInTaxForRelief = dblTaxPlusCessIncludingArrears - dblTaxPlusCessExcludingArrears
            ' Example: tax plus cess of 150000 including and 120000 excluding arrears gives a
            ' difference of 30000. With DiffArrears 10000 the relief is 20000. With DiffArrears
            ' 40000 it would be −10000, clamped to 0 below.
            dblDiffInTaxForRelief = IIf(dblDiffInTaxForRelief > 0, dblDiffInTaxForRelief, 0)
            'Calculate Net difference of tax which is Actual arrears relief.
            dblReliefForArrears = dblDiffInTaxForRelief - dblDiffArrears
            dblReliefForArrears = If(dblReliefForArrears < 0, 0, dblReliefForArrears)
        End If

        ' Compensation relief is recomputed on every call, whether or not arrears were found.
        dblReliefForCompensation = 0
        Dim dblAvgRate As Double
        Dim dblARrearOfAvailRelif As Double
        Dim dblExemptedArrear As Double
        Dim dblAvgLast2years As Double

        'calculate average tax rate worked out for all incomes
        dblAvgRate = Val(txtTaxPlusCess.Text) / (Val(txtIncome.Text) + Val(txtLTCG.Text))

        ' Every SalCompensation row for the assessee and AY is read, not just one.
        StrSql = "select TotTaxableComp,TotTaxableCompensation from SalCompensation where AssesseeNo=" & intAssesseeNo.ToString & " and AY=@AY"
        If blnIsMySql = False Then
            If cnTPIT.State <> ConnectionState.Open Then cnTPIT.Open()
            Dim dataadp As SqlCommand
            Dim daReader As SqlDataReader
            dataadp = New SqlCommand(StrSql, cnTPIT)
            dataadp.Parameters.AddWithValue("@AY", strAY)
            daReader = dataadp.ExecuteReader
            If daReader.HasRows Then
                ' Across multiple rows, dblExemptedArrear ends up holding only the last row's
                ' value, while dblAvgLast2years accumulates the sum of every row's TotTaxableComp.
                Do While daReader.Read
                    dblExemptedArrear = Val(daReader.Item("TotTaxableCompensation").ToString)
                    dblAvgLast2years = dblAvgLast2years + Val(daReader.Item("TotTaxableComp").ToString)
                Loop
            End If
            daReader.Close()
            ' The connection is closed here, so any later database work must open it again.
            cnTPIT.Close()
        Else
            If cnTPITMysql.State <> ConnectionState.Open Then cnTPITMysql.Open()
            Dim dataadp As MySqlCommand
            Dim daReader As MySqlDataReader
            dataadp = New MySqlCommand(StrSql, cnTPITMysql)
            dataadp.Parameters.AddWithValue("@AY", strAY)
            daReader = dataadp.ExecuteReader
            If daReader.HasRows Then
                Do While daReader.Read
                    dblExemptedArrear = Val(daReader.Item("TotTaxableCompensation").ToString)
                    dblAvgLast2years = dblAvgLast2years + Val(daReader.Item("TotTaxableComp").ToString)
                Loop
            End If
            daReader.Close()
            cnTPITMysql.Close()
        End If
        ' Example: 300000 × 0.1 = 30000. With 12000 already recorded, compensation relief is
        ' 18000, and a negative result becomes 0 on the next check.
        dblARrearOfAvailRelif = Val(dblExemptedArrear * dblAvgRate)
        dblReliefForCompensation = dblARrearOfAvailRelif - dblAvgLast2years

        If dblReliefForCompensation < 0 Then dblReliefForCompensation = 0
        Dim blnRatefound89 As Boolean
        ' The grid is written only when the arrears query returned a non-empty Arrears text. When
        ' no row was read, the unassigned string compares equal to "" in VB and the grid is left
        ' alone.
        If strArrText <> "" Then
            'Unauthenticate code Addition changes IAR_7C1 shifting code starts
            For intRow As Int16 = 0 To sprReliefDetails_Sheet1.NonEmptyRowCount - 1
                If sprReliefDetails_Sheet1.Cells(intRow, 0).Text = "89" Then
                    blnRatefound89 = True
                    sprReliefDetails_Sheet1.Cells(intRow, 1).Text = Math.Round(dblReliefForArrears + dblReliefForCompensation)
                    ' A NaN from the average rate survives Math.Round and shows as the text "NaN",
                    ' so it is replaced with 0.
                    If sprReliefDetails_Sheet1.Cells(intRow, 1).Text = "NaN" Then
                        sprReliefDetails_Sheet1.Cells(intRow, 1).Text = 0
                    End If
                    Exit For
                End If
            Next
            ' With no existing "89" row, the grid grows by one row and the new entry is written at
            ' index NonEmptyRowCount, which assumes the non-empty rows are packed at the top.
            If blnRatefound89 = False Then
                Dim intNewRow As Int16
                intNewRow = sprReliefDetails_Sheet1.NonEmptyRowCount
                sprReliefDetails_Sheet1.RowCount += 1
                sprReliefDetails_Sheet1.Cells(intNewRow, 0).Text = "89"
                sprReliefDetails_Sheet1.Cells(intNewRow, 1).Text = Math.Round(dblReliefForArrears + dblReliefForCompensation)
                If sprReliefDetails_Sheet1.Cells(intNewRow, 1).Text = "NaN" Then
                    sprReliefDetails_Sheet1.Cells(intNewRow, 1).Text = 0
                End If
            End If
        End If
        ' Runs even when nothing was written, so tax liability always reflects the current relief
        ' rows.
        sprReliefDetails_Change(Nothing, Nothing)   'To consider changes in tax liability
        'Unauthenticate code Addition changes IAR_7C1 shifting code ends
    End Sub

End Class
