' Works out the relief recorded under code "89" for an assessee and assessment year, for salary
' arrears and for taxable compensation, and writes it into the relief-details grid. It reads
' salary, arrears and compensation totals from either SQL Server or MySQL, depending on
' blnIsMySql, with the same logic on both paths. For the arrears part, it recomputes slab tax,
' rebate, surcharge and cess on income without arrears, and subtracts that from the tax shown in
' txtTaxPlusCess. The arrears, compensation and income figures are kept in class-level fields that
' this method sets and reads in a fixed order, so the steps cannot be reordered.
Option Strict Off
Option Explicit On

Imports WindowsApplication1.Connect
Imports WindowsApplication1.Module1
Imports WindowsApplication1.BriteRexMain

Partial Public Class frmTaxDetail
  Inherits System.Windows.Forms.Form

  ''' <summary>
  ''' Any runtime error anywhere in the method goes to ErrProc. It is logged and the method returns,
  ''' so fields assigned before the failure keep their partly updated values and the relief grid is
  ''' not touched.
  ''' </summary>
  Private Sub CalcRelief89()
    On Error GoTo ErrProc

    Dim strArrears As String
    Dim dblTaxNet As Double
    ' Only the queries built by concatenation use this escaped copy of the year: quotes are
    ' doubled, and on MySQL backslashes are doubled too. The parameterised @AY queries pass strAY
    ' unchanged.
    Dim strAYSql As String = Replace(strAY, "'", "''")
    If blnIsMySql Then strAYSql = Replace(strAYSql, "\", "\\")
    ' Column 1 of row 1 is taken as dblTaxNet only when column 2 of that row is positive.
    ' Otherwise dblTaxNet stays 0 and every later dblTaxNet adjustment is skipped.
    If Val(sprTaxDetails_Sheet1.Cells(1, 2).Value) > 0 Then
      dblTaxNet = Val(sprTaxDetails_Sheet1.Cells(1, 1).Value)
    End If
    ' This is total income before deductions, built from the heads after set-off. Long-term gains
    ' are left out here and added separately after slab tax.
    dblIncomeBefDed = dblSalaryIncomeAftCurrSetoff + _
                      dblNetHPIncomeAftSetoff + _
                      dblBussIncomeAftSetoff + _
                      dblSpeculationProfitAftSetoff + _
                      dblSTCGIncomeAftSetoff + _
                      dblTotalOthIncomeAftSetoff + _
                      dblCasualIncome + _
                      dblRaceHorsesProfitAftSetoff
    'for salaryformat
    dblSalaryBefStdDed = 0
    ' SQL Server needs an explicit Float conversion before SUM, and MySQL sums the columns
    ' directly. The result is treated the same way on both paths.
    If Not blnIsMySql Then
      StrSql = "Select (sum(convert(Float, SalaryIncome))" & _
              "+sum(convert(Float, ProfTax))+sum(convert(Float, EntertainmentAllow))) from SalaryForm16 where " & _
              "AssesseeNo=" & intAssesseeNo.ToString & " And AY='" & strAYSql & "'"
      dblSalaryBefStdDed = Val(GetSqlvalue(StrSql, Nothing))
    Else
      StrSql = "Select (sum(SalaryIncome)+sum(ProfTax)+sum(EntertainmentAllow)) from SalaryForm16 where " & _
              "AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAYSql & "'"
      dblSalaryBefStdDed = Val(GetSqlvalue(StrSql, Nothing))
    End If
    Dim strSalaryFormat As String
    ' A positive Form 16 total marks the assessee as using the Form 16 layout ("True"). Otherwise
    ' the gross figure is rebuilt from the detailed salary tables and the layout is marked
    ' "False".
    If dblSalaryBefStdDed > 0 Then
      strSalaryFormat = "True"
    Else
      StrSql = "Select sum(NetSalary) from SalBasicAllowances where " & _
             "AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAYSql & "'"
      dblSalaryBefStdDed = Val(GetSqlvalue(StrSql, Nothing))
      If Not blnIsMySql Then
        StrSql = "Select sum(convert(Float,Perquisite)) from SalMain where " & _
               "AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAYSql & "'"
        dblSalaryBefStdDed = dblSalaryBefStdDed + Val(GetSqlvalue(StrSql, Nothing))
      Else
        StrSql = "Select sum(Perquisite) from SalMain where " & _
               "AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAYSql & "'"
        dblSalaryBefStdDed = dblSalaryBefStdDed + Val(GetSqlvalue(StrSql, Nothing))
      End If
      Dim dblSalPension As Double
      ' Pension here is the monthly pension plus half of the commuted pension plus a third of the
      ' gratuity, rounded before it is added. For example, 120000 + 60000/2 + 30000/3 = 160000.
      StrSql = "select sum( MonthlyPension+" & _
               "PenCommutedNGovt/2+PensionGratuity/3) as Pension from SalPerk  where " & _
               " AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAYSql & "'"
      dblSalPension = Val(GetSqlvalue(StrSql, Nothing))
      dblSalaryBefStdDed = dblSalaryBefStdDed + Math.Round(dblSalPension)
      strSalaryFormat = "False"
    End If
    ' The aggregate query returns one row even when nothing matches. In that case the sums are
    ' DBNull, ToString gives "", and Val gives 0, so strArrears is "" exactly when there are no
    ' arrears rows.
    StrSql = "select sum(Arrears)as Arrears,sum(TotalArrears)as DiffArrears" & _
             " from SalArrears  where AssesseeNo=" & intAssesseeNo.ToString & " and AY=@AY "
    OpenConnection()
    If Not blnIsMySql Then
      Dim mscmd As New SqlClient.SqlCommand(StrSql, cnTPIT)
      mscmd.Parameters.AddWithValue("@AY", strAY)
      Dim msdread As SqlClient.SqlDataReader = mscmd.ExecuteReader
      If msdread.HasRows Then
        msdread.Read()
        strArrears = msdread("Arrears").ToString
        dblArrears = Val(msdread("Arrears").ToString)
        dblDiffArrears = Val(msdread("DiffArrears").ToString)
      End If
      msdread.Close()
    Else
      Dim mscmd As New MySql.Data.MySqlClient.MySqlCommand(StrSql, cnTPITMysql)
      mscmd.Parameters.AddWithValue("@AY", strAY)
      Dim msdread As MySql.Data.MySqlClient.MySqlDataReader = mscmd.ExecuteReader
      If msdread.HasRows Then
        msdread.Read()
        strArrears = msdread("Arrears").ToString
        dblArrears = Val(msdread("Arrears").ToString)
        dblDiffArrears = Val(msdread("DiffArrears").ToString)
      End If
      msdread.Close()
    End If
    Dim dr() As DataRow
    ' The arrears relief is computed only for positive arrears. The compensation relief below is
    ' computed whatever the arrears are.
    If dblArrears > 0 Then
      bln89ReliefShow = True
      dblGrossSalaryExcludingArrears = dblSalaryBefStdDed - dblArrears
      ' The components come from SalMain for the detailed layout and from SalaryForm16 for the
      ' Form 16 layout. The columns are aliased so that both paths fill the same four fields.
      If strSalaryFormat = "False" Then
        If Not blnIsMySql Then
          StrSql = "select sum(convert(Float,EntAllowances))as EntAllowances ,sum(convert(Float,ProfTax))as ProfTax," & _
                 "sum(convert(Float,StandardDed))as StandardDed,sum(convert(Float,TotalTaxableSal))as TotalTaxableSal from SalMain where AssesseeNo=" & intAssesseeNo.ToString & " and AY=@AY "

          OpenConnection()
          Dim mscmd As New SqlClient.SqlCommand(StrSql, cnTPIT)

          mscmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
          mscmd.Parameters.AddWithValue("@AY", strAY)
          Dim msdread As SqlClient.SqlDataReader = mscmd.ExecuteReader
          If msdread.HasRows Then
            msdread.Read()
            dblEnter = Val(msdread("EntAllowances").ToString)
            dblPT = Val(msdread("ProfTax").ToString)
            dblSalaryIncome = Val(msdread("TotalTaxableSal").ToString)
            dblSalStdDeduction = Val(msdread("StandardDed").ToString)
          End If
          msdread.Close()
        Else
          StrSql = "select sum(EntAllowances)as EntAllowances ,sum(ProfTax)as ProfTax," & _
               "sum(StandardDed)as StandardDed,sum(TotalTaxableSal)as TotalTaxableSal from SalMain where AssesseeNo=" & intAssesseeNo.ToString & " and AY=@AY "

          OpenConnection()
          Dim mscmd As New MySql.Data.MySqlClient.MySqlCommand(StrSql, cnTPITMysql)

          mscmd = New MySql.Data.MySqlClient.MySqlCommand(StrSql, cnTPITMysql)
          mscmd.Parameters.AddWithValue("@AY", strAY)
          Dim msdread As MySql.Data.MySqlClient.MySqlDataReader = mscmd.ExecuteReader
          If msdread.HasRows Then
            msdread.Read()
            dblEnter = Val(msdread("EntAllowances").ToString)
            dblPT = Val(msdread("ProfTax").ToString)
            dblSalaryIncome = Val(msdread("TotalTaxableSal").ToString)
            dblSalStdDeduction = Val(msdread("StandardDed").ToString)
          End If
          msdread.Close()
        End If
      Else
        ' In this layout, dblSalStdDeduction is loaded from the Relief89 column. It is then capped
        ' by the year rules below, like the SalMain standard deduction.
        If Not blnIsMySql Then
          StrSql = "select sum(convert(Float,EntertainmentAllow))as EntAllowances ,sum(convert(Float,ProfTax))as ProfTax," & _
                 "sum(convert(Float,Relief89))as Relief89,sum(convert(Float,SalaryIncome))as TotalTaxableSal from SalaryForm16 where AssesseeNo=" & intAssesseeNo.ToString & " and AY=@AY "

          OpenConnection()
          Dim mscmd As New SqlClient.SqlCommand(StrSql, cnTPIT)

          mscmd = New SqlClient.SqlCommand(StrSql, cnTPIT)
          mscmd.Parameters.AddWithValue("@AY", strAY)
          Dim msdread As SqlClient.SqlDataReader = mscmd.ExecuteReader
          If msdread.HasRows Then
            msdread.Read()
            dblEnter = Val(msdread("EntAllowances").ToString)
            dblPT = Val(msdread("ProfTax").ToString)
            dblSalStdDeduction = Val(msdread("Relief89").ToString)
            dblSalaryIncome = Val(msdread("TotalTaxableSal").ToString)
          End If
          msdread.Close()
        Else
          StrSql = "select sum(EntertainmentAllow)as EntAllowances ,sum(ProfTax)as ProfTax," & _
                 "sum(Relief89)as Relief89,sum(SalaryIncome)as TotalTaxableSal from SalaryForm16 where AssesseeNo=" & intAssesseeNo.ToString & " and AY=@AY "

          OpenConnection()
          Dim mscmd As New MySql.Data.MySqlClient.MySqlCommand(StrSql, cnTPITMysql)

          mscmd = New MySql.Data.MySqlClient.MySqlCommand(StrSql, cnTPITMysql)
          mscmd.Parameters.AddWithValue("@AY", strAY)
          Dim msdread As MySql.Data.MySqlClient.MySqlDataReader = mscmd.ExecuteReader
          If msdread.HasRows Then
            msdread.Read()
            dblEnter = Val(msdread("EntAllowances").ToString)
            dblPT = Val(msdread("ProfTax").ToString)
            dblSalStdDeduction = Val(msdread("Relief89").ToString)
            dblSalaryIncome = Val(msdread("TotalTaxableSal").ToString)
          End If
          msdread.Close()
        End If
      End If
      ' Year strings of the form "YYYY-YY" compare correctly as text. So "2021-22" falls in the
      ' first case, and "2018-19" falls to Case Else, where the deduction is set to 0.
      Select Case strAY
        Case Is >= "2020-21"
          If dblSalStdDeduction > 50000 Then
            dblSalStdDeduction = 50000
          End If
        Case Is = "2019-20"
          If dblSalStdDeduction > 40000 Then
            dblSalStdDeduction = 40000
          End If
        Case Else
          dblSalStdDeduction = 0
      End Select
      dblSalaryIncome = dblSalaryIncome - dblSalStdDeduction
      dblSalaryExcludingArrears = dblGrossSalaryExcludingArrears - (dblEnter + dblPT + dblSalStdDeduction)
      ' Swaps the salary inside total income for the salary without arrears. For example, 900000 -
      ' 700000 + 550000 = 750000.
      dblIncomeExcludingArrears = dblIncomeBefDed - dblSalaryIncome + dblSalaryExcludingArrears
      ' dblTaxNet is taken out before slab tax and clamped at zero, then added back afterwards and
      ' taxed at a flat 15%.
      If dblTaxNet > 0 Then
        dblIncomeExcludingArrears = dblIncomeExcludingArrears - dblTaxNet
      End If
      dblIncomeExcludingArrears = If(dblIncomeExcludingArrears < 0, 0, dblIncomeExcludingArrears)
      ' Only the first slab row for the year is used. If the table has no row for strAY, dr(0)
      ' raises an error and control goes to ErrProc.
      dr = dtTaxSlabAndRate.Select("AY='" & strAY & "'")
      ' When agricultural income is above 5000, slab tax is worked out on income plus agricultural
      ' income, minus slab tax on dblAgri alone.
      If Val(txtAgriIncome.Text) > 5000 Then
        dblTaxExcludingArrears = CalcIndividualTax(strAY, strResStatus, dblIncomeExcludingArrears - Val(txtDedcution.Text) + IIf(Val(txtAgriIncome.Text) > 5000, Val(txtAgriIncome.Text), 0), dr(0), CategoryCode, strGender) - CalcIndividualTax(strAY, strResStatus, IIf(Val(txtAgriIncome.Text) > 5000, dblAgri, 0), dr(0), CategoryCode, strGender)
      Else
        dblTaxExcludingArrears = CalcIndividualTax(strAY, strResStatus, dblIncomeExcludingArrears - Val(txtDedcution.Text), dr(0), CategoryCode, strGender)
      End If
      If dblTaxNet > 0 Then
        dblIncomeExcludingArrears = dblIncomeExcludingArrears + dblTaxNet
      End If
      dblIncomeExcludingArrears = dblIncomeExcludingArrears + dblLTCGAftSetoff
      ' Long-term gains are added at flat rates of 10% and 20%. For example, 100000 at 10% plus
      ' 50000 at 20% adds 20000.
      dblTaxExcludingArrears = dblTaxExcludingArrears + dblLTCG10AfterSetoff * 0.1 + dblLTCG20AfterSetoff * 0.2
      If dblTaxNet > 0 Then
        dblTaxExcludingArrears = dblTaxExcludingArrears + dblTaxNet * 0.15
      End If

      ' Select Case takes the first case that matches, so years from 2020-21 onward never reach
      ' the 2018-19 case. The rebate is the tax itself, capped at the year's limit, when income
      ' less dblDeductionAmountUsed is within the threshold. For example, tax 9000 on 480000 in
      ' 2021-22 gives a rebate of 9000.
      If strAssesseeStatus = "Individual" And strResStatus <> "NON_RESIDENT" Then
        Select Case strAY
          Case Is >= "2020-21"
            If dblIncomeExcludingArrears - dblDeductionAmountUsed <= 500000 Then
              dblRebate87AExculdingArrears = IIf(dblTaxExcludingArrears >= 12500, 12500, dblTaxExcludingArrears)
            Else
              dblRebate87AExculdingArrears = 0
            End If
          Case Is >= "2018-19"
            If dblIncomeExcludingArrears - dblDeductionAmountUsed <= 350000 Then
              dblRebate87AExculdingArrears = IIf(dblTaxExcludingArrears >= 2500, 2500, dblTaxExcludingArrears)
            Else
              dblRebate87AExculdingArrears = 0
            End If
          ' Inside this case, strAY >= "2017-18" holds only for 2017-18 itself, which gets the
          ' 5000 cap. Earlier years get 2000.
          Case Is <= "2017-18"
            If dblIncomeExcludingArrears - dblDeductionAmountUsed <= 500000 Then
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
      ' Tax after rebate is floored at zero. Surcharge comes from CalcSC, and cess is dblCessRate
      ' applied to tax plus surcharge.
      dblTaxExcludingArrearsAftRebate = dblTaxExcludingArrears - dblRebate87AExculdingArrears
      dblTaxExcludingArrearsAftRebate = IIf(dblTaxExcludingArrearsAftRebate > 0, dblTaxExcludingArrearsAftRebate, 0)
      dblSCExcludingArrearsAftRebate = CalcSC(dblTaxExcludingArrearsAftRebate, dblIncomeExcludingArrears - Val(txtDedcution.Text), dr(0))
      dblTaxExcludingArrearsAftSC = dblTaxExcludingArrearsAftRebate + dblSCExcludingArrearsAftRebate
      dblCessExcludingArrears = dblTaxExcludingArrearsAftSC * dblCessRate
      dblTaxPlusCessExcludingArrears = dblTaxExcludingArrearsAftSC + dblCessExcludingArrears
      ' The relief is the extra tax that the arrears cause, less dblDiffArrears, with both steps
      ' floored at zero. For example, 120000 - 95000 = 25000, and 25000 - 10000 = 15000.
      dblDiffInTaxForRelief = Val(txtTaxPlusCess.Text) - dblTaxPlusCessExcludingArrears
      dblDiffInTaxForRelief = IIf(dblDiffInTaxForRelief > 0, dblDiffInTaxForRelief, 0)
      dblReliefForArrears = dblDiffInTaxForRelief - dblDiffArrears
      dblReliefForArrears = IIf(dblReliefForArrears < 0, 0, dblReliefForArrears)
    End If
    dblReliefForCompensation = 0
    ' The effective rate is total tax plus cess divided by income plus long-term gains, taken from
    ' the form's text boxes.
    Dim dblTaxRate As Double = Val(txtTaxPlusCess.Text) / (Val(txtIncome.Text) + Val(txtLTCG.Text))
    Dim dblCompAmt As Double
    Dim dblTotalCompAmount As Double
    'start
    StrSql = "select TotTaxableComp,TotTaxableCompensation from SalCompensation where " & _
             "AssesseeNo=" & intAssesseeNo.ToString & " and AY=@AY"

    If Not blnIsMySql Then

      If cnTPIT.State = ConnectionState.Open Then
      Else
        cnTPIT.Open()
      End If
      Dim mscmd As New SqlClient.SqlCommand(StrSql, cnTPIT)
      mscmd.Parameters.AddWithValue("@AY", strAY)
      Dim msdread As SqlClient.SqlDataReader = mscmd.ExecuteReader
      If msdread.HasRows Then
        ' dblCompAmt keeps only the last row's TotTaxableCompensation, while TotTaxableComp is
        ' summed over all rows.
        Do While msdread.Read
          dblCompAmt = Val(msdread("TotTaxableCompensation").ToString)
          dblTotalCompAmount += Val(msdread("TotTaxableComp").ToString)
        Loop
      End If
      msdread.Close()
      ' This block opens the connection itself if it is closed, and closes it after reading. The
      ' earlier reads use OpenConnection instead.
      cnTPIT.Close()
    Else
      If cnTPITMysql.State = ConnectionState.Open Then
      Else
        cnTPITMysql.Open()
      End If
      Dim mscmd As New MySql.Data.MySqlClient.MySqlCommand(StrSql, cnTPITMysql)
      mscmd.Parameters.AddWithValue("@AY", strAY)
      Dim msdread As MySql.Data.MySqlClient.MySqlDataReader = mscmd.ExecuteReader
      If msdread.HasRows Then
        Do While msdread.Read
          dblCompAmt = Val(msdread("TotTaxableCompensation").ToString)
          dblTotalCompAmount += Val(msdread("TotTaxableComp").ToString)
        Loop
      End If
      msdread.Close()
      cnTPITMysql.Close()
    End If
    'end
    Dim dblTotalCompAmt As Double
    ' The compensation relief is compensation at the effective rate minus the summed
    ' TotTaxableComp, floored at zero. For example, 300000 × 0.2 - 45000 = 15000.
    dblTotalCompAmt = Val(dblCompAmt * dblTaxRate)
    dblReliefForCompensation = dblTotalCompAmt - dblTotalCompAmount
    dblReliefForCompensation = IIf(dblReliefForCompensation < 0, 0, dblReliefForCompensation)
    Dim bln89ReliefExists As Boolean
    ' The grid is written only when the arrears sum was non-null. Without SalArrears rows, the
    ' compensation relief is computed but not stored.
    If strArrears <> "" Then
      Dim i As Int16
      ' The loop updates the first row whose code column reads "89". Math.Round rounds halves to
      ' the nearest even number, so 2.5 becomes 2.
      For i = 0 To sprReliefDetails_Sheet1.NonEmptyRowCount - 1
        If sprReliefDetails_Sheet1.Cells(i, 0).Text = "89" Then
          bln89ReliefExists = True
          sprReliefDetails_Sheet1.Cells(i, 1).Text = Math.Round(dblReliefForArrears + dblReliefForCompensation)
          Exit For
        End If
      Next
      ' The new row index is read before RowCount grows, so the new row goes just after the last
      ' non-empty row.
      If Not bln89ReliefExists Then
        Dim intNewRow As Int16
        intNewRow = sprReliefDetails_Sheet1.NonEmptyRowCount
        sprReliefDetails_Sheet1.RowCount += 1
        sprReliefDetails_Sheet1.Cells(intNewRow, 0).Text = "89"
        sprReliefDetails_Sheet1.Cells(intNewRow, 1).Text = Math.Round(dblReliefForArrears + dblReliefForCompensation)
      End If
    End If
    ' Calls the grid's change handler directly, with no sender or arguments, on every path that
    ' reaches this line, even when nothing was written.
    sprReliefDetails_Change(Nothing, Nothing)
ExitProc:
    Exit Sub
' Logs the error with the method name, reports it, then resumes at ExitProc so the method returns
' normally.
ErrProc:
    ClsError.LogError("frmTaxDetail - CalcRelief89()")
    ClsError.ReportErrors()
    Resume ExitProc
  End Sub

End Class
