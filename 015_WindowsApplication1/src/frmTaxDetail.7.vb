' Works out a relief amount for salary arrears and compensation and writes it into the relief grid
' under code "89". Salary totals come from SalaryForm16, or from SalBasicAllowances, SalMain and
' SalPerk when Form16 holds nothing. When arrears are positive, tax is worked out again on income
' without the arrears through CalcIndividualTax, a rebate and CalcSC. That result is compared with
' the full tax in txtTaxPlusCess. Each query has a SQL Server branch and a MySQL branch, chosen by
' blnIsMySql. All results go into form fields, so the post-setoff income fields must already be
' filled before the call.
Imports System.Data.SqlClient
Imports System
Imports System.Windows.Forms
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports MySql.Data.MySqlClient

Partial Public Class frmTaxDetail
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Leaves its results in form fields such as dblReliefForArrears, dblReliefForCompensation and
    ''' bln89ReliefShow, then pushes the total into sprReliefDetails.
    ''' </summary>
    Private Sub CalcRelief89()
        Dim str As String
        Dim strArrears As String
        Dim dblTurnOverBussProfitAllHeads As Double

        ' Column 2 of row 1 acts as a switch. When it is positive, the amount in column 1 is kept
        ' out of the slab calculation and is taxed at a flat 15% further down.
        If Val(sprTaxDetails_Sheet1.Cells(1, 2).Value) > 0 Then
            dblTurnOverBussProfitAllHeads = Val(sprTaxDetails_Sheet1.Cells(1, 1).Value)
        Else
            dblTurnOverBussProfitAllHeads = 0
        End If

        ' LTCG is not in this sum. It is added to the arrears-free income only after the slab tax
        ' is computed.
        dblIncomeBefDed = dblSalaryIncomeAftCurrSetoff + dblNetHPIncomeAftSetoff + dblBussIncomeAftSetoff + _
            dblSpeculationProfitAftSetoff + dblSTCGIncomeAftSetoff + dblTotalOthIncomeAftSetoff + dblCasualIncome + _
            dblRaceHorsesProfitAftSetoff
        dblSalaryBefStdDed = 0

        ' The SQL Server query converts each column to Float before summing, while the MySQL query
        ' sums the columns directly.
        If blnIsMySql = False Then
            StrSql = "Select (sum(convert(Float, SalaryIncome))+sum(convert(Float, ProfTax))+sum(convert(Float, EntertainmentAllow))) from " _
                     & "SalaryForm16 where AssesseeNo=" & intAssesseeNo.ToString & " And AY='" & strAY & "'"
            ' Val turns a non-numeric result into 0, which sends control to the fallback branch
            ' below.
            dblSalaryBefStdDed = Val(GetSqlvalue(StrSql, Nothing))
        Else
            StrSql = "Select (sum(SalaryIncome)+sum(ProfTax)+sum(EntertainmentAllow)) from " _
                     & "SalaryForm16 where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
            dblSalaryBefStdDed = Val(GetSqlvalue(StrSql, Nothing))
        End If

        ' str records where the salary came from. It decides at the later branch whether the
        ' allowances and deduction are read from SalaryForm16 or from SalMain.
        If dblSalaryBefStdDed > 0 Then
            str = "True"
        Else
            StrSql = "Select sum(NetSalary) from SalBasicAllowances where AssesseeNo='" _
                     & intAssesseeNo.ToString & "' and AY='" & strAY & "'"
            dblSalaryBefStdDed = Val(GetSqlvalue(StrSql, Nothing))
            If blnIsMySql = False Then
                StrSql = "Select sum(convert(Float,Perquisite)) from SalMain where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'"
                dblSalaryBefStdDed = dblSalaryBefStdDed + Val(GetSqlvalue(StrSql, Nothing))
            Else
                StrSql = "Select sum(Perquisite) from SalMain where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'"
                dblSalaryBefStdDed = dblSalaryBefStdDed + Val(GetSqlvalue(StrSql, Nothing))
            End If

            ' The sum is taken row by row. For example, 10000 pension plus 6000/2 plus 9000/3
            ' gives 16000, which is rounded before it is added to salary.
            StrSql = "select sum( MonthlyPension+PenCommutedNGovt/2+PensionGratuity/3) as Pension from SalPerk " _
                & " where  AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'"
            Dim dblPension As Double = Val(GetSqlvalue(StrSql, Nothing))
            dblSalaryBefStdDed = dblSalaryBefStdDed + Math.Round(dblPension)

            str = "False"
        End If
        ' An aggregate without GROUP BY returns one row even when nothing matches. The NULL sums
        ' become empty text through ToString and 0 through Val, so strArrears stays empty unless
        ' some arrears row exists.
        StrSql = "select sum(Arrears)as Arrears,sum(TotalArrears)as DiffArrears from SalArrears " _
                  & " where AssesseeNo=" & intAssesseeNo.ToString & " and AY=@AY "
        ' Both readers run on the shared cnTPIT or cnTPITMysql connection, so it is opened first.
        OpenConnection()
        If blnIsMySql = False Then
            Dim cmdArrears As New SqlClient.SqlCommand(StrSql, cnTPIT)
            cmdArrears.Parameters.AddWithValue("@AY", strAY)
            Dim drdArrears As SqlClient.SqlDataReader
            drdArrears = cmdArrears.ExecuteReader()
            If drdArrears.HasRows Then
                drdArrears.Read()
                strArrears = drdArrears("Arrears").ToString
                dblArrears = Val(drdArrears("Arrears").ToString)
                dblDiffArrears = Val(drdArrears("DiffArrears").ToString)
            End If
            drdArrears.Close()
        Else
            Dim cmdArrears As New MySql.Data.MySqlClient.MySqlCommand(StrSql, cnTPITMysql)
            cmdArrears.Parameters.AddWithValue("@AY", strAY)
            Dim drdArrears As MySql.Data.MySqlClient.MySqlDataReader
            drdArrears = cmdArrears.ExecuteReader
            If drdArrears.HasRows Then
                drdArrears.Read()
                strArrears = drdArrears("Arrears").ToString
                dblArrears = Val(drdArrears("Arrears").ToString)
                dblDiffArrears = Val(drdArrears("DiffArrears").ToString)
            End If
            drdArrears.Close()
        End If

        ' Everything up to dblReliefForArrears runs only when there are positive arrears.
        If dblArrears > 0 Then
            bln89ReliefShow = True
            ' For example, 900000 salary with 100000 arrears gives 800000 gross salary without
            ' arrears.
            dblGrossSalaryExcludingArrears = dblSalaryBefStdDed - dblArrears

            ' For salary built from detailed tables, SalMain supplies the allowances, tax and
            ' standard deduction. For Form16 salary, the Relief89 column is read into
            ' dblSalStdDeduction instead.
            If str = "False" Then

                Dim cmdReturn As SqlCommand
                Dim drReturn As SqlDataReader
                Dim cmdReturnMy As MySqlCommand
                Dim drReturnMy As MySqlDataReader
                If blnIsMySql = False Then
                    StrSql = "select sum(convert(Float,EntAllowances))as EntAllowances ,sum(convert(Float,ProfTax))as ProfTax,sum(convert(Float,StandardDed))as StandardDed,sum(convert(Float,TotalTaxableSal))as TotalTaxableSal from SalMain where AssesseeNo=" & intAssesseeNo.ToString & " and AY=@AY "
                    OpenConnection()
                    cmdReturn = New SqlClient.SqlCommand(StrSql, cnTPIT)
                    cmdReturn = New SqlClient.SqlCommand(StrSql, cnTPIT)
                    cmdReturn.Parameters.AddWithValue("@AY", strAY)
                    drReturn = cmdReturn.ExecuteReader()
                    If drReturn.HasRows Then
                        drReturn.Read()
                        dblEnter = Val(drReturn("EntAllowances").ToString)
                        dblPT = Val(drReturn("ProfTax").ToString)
                        dblSalaryIncome = Val(drReturn("TotalTaxableSal").ToString)
                        dblSalStdDeduction = Val(drReturn("StandardDed").ToString)
                    End If
                    drReturn.Close()
                Else
                    StrSql = "select sum(EntAllowances)as EntAllowances ,sum(ProfTax)as ProfTax,sum(StandardDed)as StandardDed,sum(TotalTaxableSal)as TotalTaxableSal from SalMain where AssesseeNo=" & intAssesseeNo.ToString & " and AY=@AY "
                    OpenConnection()
                    cmdReturnMy = New MySql.Data.MySqlClient.MySqlCommand(StrSql, cnTPITMysql)
                    cmdReturnMy = New MySql.Data.MySqlClient.MySqlCommand(StrSql, cnTPITMysql)
                    cmdReturnMy.Parameters.AddWithValue("@AY", strAY)
                    drReturnMy = cmdReturnMy.ExecuteReader()
                    If drReturnMy.HasRows Then
                        drReturnMy.Read()
                        dblEnter = Val(drReturnMy("EntAllowances").ToString)
                        dblPT = Val(drReturnMy("ProfTax").ToString)
                        dblSalaryIncome = Val(drReturnMy("TotalTaxableSal").ToString)
                        dblSalStdDeduction = Val(drReturnMy("StandardDed").ToString)
                    End If
                    drReturnMy.Close()
                End If

            Else
                Dim cmdReturn As SqlCommand
                Dim drReturn As SqlDataReader
                Dim cmdReturnMy As MySqlCommand
                Dim drReturnMy As MySqlDataReader
                If blnIsMySql = False Then
                    StrSql = "select sum(convert(Float,EntertainmentAllow))as EntAllowances ,sum(convert(Float,ProfTax))as ProfTax,sum(convert(Float,Relief89))as Relief89,sum(convert(Float,SalaryIncome))as TotalTaxableSal from SalaryForm16 where AssesseeNo=" & intAssesseeNo.ToString & " and AY=@AY "
                    OpenConnection()
                    cmdReturn = New SqlClient.SqlCommand(StrSql, cnTPIT)
                    cmdReturn = New SqlClient.SqlCommand(StrSql, cnTPIT)
                    cmdReturn.Parameters.AddWithValue("@AY", strAY)
                    drReturn = cmdReturn.ExecuteReader()
                    If drReturn.HasRows Then
                        drReturn.Read()
                        dblEnter = Val(drReturn("EntAllowances").ToString)
                        dblPT = Val(drReturn("ProfTax").ToString)
                        dblSalStdDeduction = Val(drReturn("Relief89").ToString)
                        dblSalaryIncome = Val(drReturn("TotalTaxableSal").ToString)
                    End If
                    drReturn.Close()
                Else
                    StrSql = "select sum(EntertainmentAllow)as EntAllowances ,sum(ProfTax)as ProfTax,sum(Relief89)as Relief89,sum(SalaryIncome)as TotalTaxableSal from SalaryForm16 where AssesseeNo=" & intAssesseeNo.ToString & " and AY=@AY "
                    OpenConnection()
                    cmdReturnMy = New MySql.Data.MySqlClient.MySqlCommand(StrSql, cnTPITMysql)
                    cmdReturnMy = New MySql.Data.MySqlClient.MySqlCommand(StrSql, cnTPITMysql)
                    cmdReturnMy.Parameters.AddWithValue("@AY", strAY)
                    drReturnMy = cmdReturnMy.ExecuteReader()
                    If drReturnMy.HasRows Then
                        drReturnMy.Read()
                        dblEnter = Val(drReturnMy("EntAllowances").ToString)
                        dblPT = Val(drReturnMy("ProfTax").ToString)
                        dblSalStdDeduction = Val(drReturnMy("Relief89").ToString)
                        dblSalaryIncome = Val(drReturnMy("TotalTaxableSal").ToString)
                    End If
                    drReturnMy.Close()
                End If
            End If
            ' strAY is compared as text. "YYYY-YY" strings sort in year order, and the first
            ' matching Case wins, so the newest thresholds must come first. For example, 2022-23
            ' with 60000 is capped at 50000, and years before 2019-20 get no deduction.
            Select Case strAY
                Case Is >= "2025-26"
                    'New Regime
                    If blnNewTaxRegime = True And dblSalStdDeduction > 75000 Then
                        dblSalStdDeduction = 75000
                    ElseIf blnNewTaxRegime = False And dblSalStdDeduction > 50000 Then
                        dblSalStdDeduction = 50000
                    End If
                Case Is >= "2020-21"
                    If dblSalStdDeduction > 50000 Then
                        dblSalStdDeduction = 50000
                    End If
                Case "2019-20"
                    'Standard deduction is limited to 40000 in 2019-20
                    If dblSalStdDeduction > 40000 Then
                        dblSalStdDeduction = 40000
                    End If
                Case Else
                    dblSalStdDeduction = 0
            End Select

            ' For example, with 900000 taxable salary and a 50000 deduction, salary income becomes
            ' 850000.
            dblSalaryIncome = dblSalaryIncome - dblSalStdDeduction
            ' Continuing the example, 800000 minus (0 entertainment + 2500 tax + 50000 deduction)
            ' gives 747500.
            dblSalaryExcludingArrears = dblGrossSalaryExcludingArrears - (dblEnter + dblPT + dblSalStdDeduction)
            ' The salary inside dblIncomeBefDed is swapped for the arrears-free salary. For
            ' example, 1000000 − 850000 + 747500 gives 897500.
            dblIncomeExcludingArrears = dblIncomeBefDed - dblSalaryIncome + dblSalaryExcludingArrears

            ' The flat-rate business profit is removed before slab tax and added back after it.
            If dblTurnOverBussProfitAllHeads > 0 Then
                dblIncomeExcludingArrears = dblIncomeExcludingArrears - dblTurnOverBussProfitAllHeads
            End If

            ' Clamping keeps a negative income from reaching the slab calculation.
            If dblIncomeExcludingArrears < 0 Then

                dblIncomeExcludingArrears = 0

            End If
            ' The first row for the year supplies the slab rates to CalcIndividualTax and CalcSC.
            Dim foundRows() As DataRow
            foundRows = dtTaxSlabAndRate.Select("AY='" & strAY & "'")

            ' Above 5000 of agricultural income, tax is computed on income plus the agricultural
            ' amount, minus the tax on dblAgri alone. This raises the slab rate without taxing the
            ' agricultural amount itself.
            If Val(txtAgriIncome.Text) > 5000 Then
                dblTaxExcludingArrears = CalcIndividualTax(strAY, strResStatus, dblIncomeExcludingArrears - Val(txtDedcution.Text) + IIf(Val(txtAgriIncome.Text) > 5000, Val(txtAgriIncome.Text), 0), foundRows(0), CategoryCode, strGender) - CalcIndividualTax(strAY, strResStatus, IIf(Val(txtAgriIncome.Text) > 5000, dblAgri, 0), foundRows(0), CategoryCode, strGender)
            Else
                dblTaxExcludingArrears = CalcIndividualTax(strAY, strResStatus, dblIncomeExcludingArrears - Val(txtDedcution.Text), foundRows(0), CategoryCode, strGender)
            End If

            ' Adding back the business profit and LTCG makes dblIncomeExcludingArrears the total
            ' used for the rebate limits and the surcharge.
            If dblTurnOverBussProfitAllHeads > 0 Then
                dblIncomeExcludingArrears = dblIncomeExcludingArrears + dblTurnOverBussProfitAllHeads
            End If
            dblIncomeExcludingArrears = dblIncomeExcludingArrears + dblLTCGAftSetoff

            ' Each LTCG amount is taxed at its flat rate. For example, 200000 at 10% adds 20000.
            If sprLTCG_Sheet1.Cells(0, 2).Value > 0 Or sprLTCG_Sheet1.Cells(1, 2).Value > 0 Then
                dblTaxExcludingArrears = dblTaxExcludingArrears + (dblLTCG10AfterSetoff * 0.1) + (dblLTCG20AfterSetoff * 0.2)
            End If
            ' Capital gain FY 23-24 and onwords
            If Val(sprLTCG_Sheet1.Cells(2, 1).Value) > 0 And sprLTCG_Sheet1.Cells(2, 2).Value > 0 Then
                ' The row 2 amount is taxed at a flat 10% when both its amount cell and its switch
                ' cell are positive.
                dblTaxExcludingArrears = dblTaxExcludingArrears + (sprLTCG_Sheet1.Cells(2, 1).Value * 0.1)
            End If

            If dblTurnOverBussProfitAllHeads > 0 Then
                ' For example, 100000 of flagged business profit adds 15000.
                dblTaxExcludingArrears = dblTaxExcludingArrears + (dblTurnOverBussProfitAllHeads * 0.15)
            End If
            ' The rebate is set only for resident individuals. The year cases again rely on text
            ' order with the newest first.
            If strAssesseeStatus = "Individual" And strResStatus <> "NON_RESIDENT" Then
                Select Case strAY
                    Case Is >= "2026-27"
                        If blnNewTaxRegime = True Then
                            ' For example, under the new regime with 1150000 income and 57500 tax,
                            ' the whole 57500 is rebated.
                            If dblIncomeExcludingArrears - dblDeductionAmountUsed <= 1200000 Then
                                dblRebate87AExculdingArrears = IIf(dblTaxExcludingArrears >= 60000, 60000, dblTaxExcludingArrears)
                            Else
                                dblRebate87AExculdingArrears = 0
                            End If
                            Dim dblTotalIncomeForRebate As Double = dblIncomeExcludingArrears - dblDeductionAmountUsed

                            ' This is a second pass over the limit. For example, with 1210000
                            ' income and 61000 tax, the rebate is 61000 − 10000 = 51000, leaving
                            ' 10000 payable, which equals the income above 1200000.
                            If dblTaxExcludingArrears > 60000 And dblTotalIncomeForRebate <= 1270558 Then
                                dblRebate87AExculdingArrears = dblTaxExcludingArrears - (dblTotalIncomeForRebate - 1200000)
                                If dblRebate87AExculdingArrears > 60000 Then
                                    dblRebate87AExculdingArrears = dblRebate87AExculdingArrears - 60000
                                End If
                                If dblRebate87AExculdingArrears < 0 Then
                                    dblRebate87AExculdingArrears = 0
                                End If
                            End If
                        Else
                            If dblIncomeExcludingArrears - dblDeductionAmountUsed <= 500000 Then
                                dblRebate87AExculdingArrears = IIf(dblTaxExcludingArrears >= 12500, 12500, dblTaxExcludingArrears)
                            Else
                                dblRebate87AExculdingArrears = 0
                            End If
                        End If
                    Case Is >= "2024-25"
                        If blnNewTaxRegime = True Then
                            ' For example, with 650000 income and 20000 tax under the new regime,
                            ' the whole 20000 is rebated.
                            If dblIncomeExcludingArrears - dblDeductionAmountUsed <= 700000 Then
                                dblRebate87AExculdingArrears = IIf(dblTaxExcludingArrears >= 25000, 25000, dblTaxExcludingArrears)
                            Else
                                dblRebate87AExculdingArrears = 0
                            End If
                            Dim dblTotalIncomeForRebate As Double = dblIncomeExcludingArrears - dblDeductionAmountUsed

                            ' For example, with 710000 income and 26000 tax, the rebate is 26000 −
                            ' 10000 = 16000, leaving 10000 payable.
                            If dblTaxExcludingArrears > 25000 And dblTotalIncomeForRebate <= 727778 Then
                                dblRebate87AExculdingArrears = dblTaxExcludingArrears - (dblTotalIncomeForRebate - 700000)
                                If dblRebate87AExculdingArrears > 25000 Then
                                    dblRebate87AExculdingArrears = dblRebate87AExculdingArrears - 25000
                                End If
                                If dblRebate87AExculdingArrears < 0 Then
                                    dblRebate87AExculdingArrears = 0
                                End If
                            End If
                        Else
                            ' Under the old regime, the limit is 500000 income with a rebate of at
                            ' most 12500.
                            If dblIncomeExcludingArrears - dblDeductionAmountUsed <= 500000 Then
                                dblRebate87AExculdingArrears = IIf(dblTaxExcludingArrears >= 12500, 12500, dblTaxExcludingArrears)
                            Else
                                dblRebate87AExculdingArrears = 0
                            End If
                        End If
                    Case Is >= "2020-21"
                        If dblIncomeExcludingArrears - dblDeductionAmountUsed <= 500000 Then
                            dblRebate87AExculdingArrears = IIf(dblTaxExcludingArrears >= 12500, 12500, dblTaxExcludingArrears)
                        Else
                            dblRebate87AExculdingArrears = 0
                        End If
                    Case Is >= "2018-19"

                        ' Years from 2018-19 up to 2019-20 use a 350000 limit and a 2500 ceiling.
                        If dblIncomeExcludingArrears - dblDeductionAmountUsed <= 350000 Then
                            dblRebate87AExculdingArrears = IIf(dblTaxExcludingArrears >= 2500, 2500, dblTaxExcludingArrears)
                        Else
                            dblRebate87AExculdingArrears = 0
                        End If
                    Case Is <= "2017-18"
                        If dblIncomeExcludingArrears - dblDeductionAmountUsed <= 500000 Then
                            ' Inside this case, only 2017-18 itself passes the test and gets 5000.
                            ' Earlier years get 2000.
                            If strAY >= "2017-18" Then
                                dblRebate87AExculdingArrears = IIf(dblTaxExcludingArrears >= 5000, 5000, dblTaxExcludingArrears)
                            Else
                                dblRebate87AExculdingArrears = IIf(dblTaxExcludingArrears >= 2000, 2000, dblTaxExcludingArrears)
                            End If
                        Else
                            dblRebate87AExculdingArrears = 0
                        End If

                End Select
            End If

            'Tax After Rebate,SC & Ces Excluding Arrears
            dblTaxExcludingArrearsAftRebate = dblTaxExcludingArrears - dblRebate87AExculdingArrears
            ' A rebate larger than the tax leaves 0 rather than a negative tax.
            dblTaxExcludingArrearsAftRebate = IIf(dblTaxExcludingArrearsAftRebate > 0, dblTaxExcludingArrearsAftRebate, 0)

            ' The surcharge is based on the rebated tax, with its threshold tested on income minus
            ' the deduction in txtDedcution.
            dblSCExcludingArrearsAftRebate = CalcSC(dblTaxExcludingArrearsAftRebate, dblIncomeExcludingArrears - Val(txtDedcution.Text), foundRows(0))
            dblTaxExcludingArrearsAftSC = dblTaxExcludingArrearsAftRebate + dblSCExcludingArrearsAftRebate
            ' For example, with 10000 tax after surcharge and a cess rate of 0.04, cess is 400.
            dblCessExcludingArrears = dblTaxExcludingArrearsAftSC * dblCessRate
            dblTaxPlusCessExcludingArrears = dblTaxExcludingArrearsAftSC + dblCessExcludingArrears

            ' The relief is the extra tax that the arrears cause, never below 0.
            dblDiffInTaxForRelief = Val(txtTaxPlusCess.Text) - dblTaxPlusCessExcludingArrears
            dblDiffInTaxForRelief = IIf(dblDiffInTaxForRelief > 0, dblDiffInTaxForRelief, 0)

            ' For example, a 30000 difference less 12000 DiffArrears gives 18000 relief. A larger
            ' DiffArrears gives 0.
            dblReliefForArrears = dblDiffInTaxForRelief - dblDiffArrears
            dblReliefForArrears = IIf(dblReliefForArrears < 0, 0, dblReliefForArrears)

        End If
        'compensation
        dblReliefForCompensation = 0
        ' The compensation relief is computed whether or not there are arrears.
        Dim dblAvgTaxRate As Double
        Dim dblTotalCompensation As Double
        Dim dblFinalTotalCompensation As Double

        Dim dblTotalComp As Double
        ' The average rate is total tax plus cess over income plus LTCG. When all three are zero,
        ' 0/0 gives NaN, which the grid code below turns into 0.
        dblAvgTaxRate = Val(txtTaxPlusCess.Text) / (Val(txtIncome.Text) + Val(txtLTCG.Text))
        ' Each row adds its TotTaxableComp to a running total. TotTaxableCompensation is
        ' overwritten on each read, so the last row's value is used.
        StrSql = "select TotTaxableComp,TotTaxableCompensation from SalCompensation" _
                   & " where AssesseeNo=" & intAssesseeNo.ToString & " and AY=@AY"
        If blnIsMySql = False Then
            ' The connection is opened only if closed and is closed again after reading, so later
            ' code cannot rely on it staying open.
            If cnTPIT.State <> ConnectionState.Open Then
                cnTPIT.Open()
            End If
            Dim cmdComp As New SqlCommand(StrSql, cnTPIT)
            cmdComp.Parameters.AddWithValue("@AY", strAY)
            Dim drdComp As SqlDataReader
            drdComp = cmdComp.ExecuteReader
            If drdComp.HasRows Then
                Do While drdComp.Read
                    dblFinalTotalCompensation = Val(drdComp("TotTaxableCompensation").ToString)
                    dblTotalComp = dblTotalComp + Val(drdComp("TotTaxableComp").ToString)
                Loop
            End If
            drdComp.Close()
            cnTPIT.Close()
        Else
            If cnTPITMysql.State <> ConnectionState.Open Then
                cnTPITMysql.Open()
            End If
            Dim cmdComp As New MySqlCommand(StrSql, cnTPITMysql)
            cmdComp.Parameters.AddWithValue("@AY", strAY)
            Dim drdComp As MySqlDataReader
            drdComp = cmdComp.ExecuteReader
            If drdComp.HasRows Then
                Do While drdComp.Read
                    dblFinalTotalCompensation = Val(drdComp("TotTaxableCompensation").ToString)
                    dblTotalComp = dblTotalComp + Val(drdComp("TotTaxableComp").ToString)
                Loop
            End If
            drdComp.Close()
            cnTPITMysql.Close()
        End If
        ' For example, 500000 at a 0.2 average rate gives 100000. Less 80000 of TotTaxableComp,
        ' that leaves 20000 relief.
        dblTotalCompensation = Val(dblFinalTotalCompensation * dblAvgTaxRate)
        dblReliefForCompensation = dblTotalCompensation - dblTotalComp

        dblReliefForCompensation = IIf(dblReliefForCompensation < 0, 0, dblReliefForCompensation)

        'End of compensation code
        If strArrears <> "" Then
            Dim blnReliefFound As Boolean = False

            ' The existing "89" row is looked for among the non-empty rows and overwritten with
            ' the rounded total of both reliefs.
            For i As Int16 = 0 To sprReliefDetails_Sheet1.NonEmptyRowCount - 1

                If sprReliefDetails_Sheet1.Cells(i, 0).Text = "89" Then
                    blnReliefFound = True
                    sprReliefDetails_Sheet1.Cells(i, 1).Text = Math.Round(dblReliefForArrears + dblReliefForCompensation)
                    ' Math.Round passes NaN through, and it shows in the cell as the text "NaN",
                    ' so it is replaced with 0.
                    If sprReliefDetails_Sheet1.Cells(i, 1).Text = "NaN" Then
                        sprReliefDetails_Sheet1.Cells(i, 1).Text = 0
                    End If
                    Exit For
                End If
            Next

            If blnReliefFound <> True Then
                ' A new row is written at index NonEmptyRowCount, and RowCount grows by one so
                ' that index exists.
                Dim rowindex As Int16 = sprReliefDetails_Sheet1.NonEmptyRowCount

                sprReliefDetails_Sheet1.RowCount += 1
                sprReliefDetails_Sheet1.Cells(rowindex, 0).Text = "89"
                sprReliefDetails_Sheet1.Cells(rowindex, 1).Text = Math.Round(dblReliefForArrears + dblReliefForCompensation)
                If sprReliefDetails_Sheet1.Cells(rowindex, 1).Text = "NaN" Then
                    sprReliefDetails_Sheet1.Cells(rowindex, 1).Text = 0
                End If

            End If

        End If

        ' The grid's change handler is called with no sender or event args, so totals that depend
        ' on the relief grid are recalculated.
        sprReliefDetails_Change(Nothing, Nothing)

    End Sub

End Class
