' Saves the salary section of a 2020 income-tax return by reading values straight from the open
' form named by ITRName and writing them to the salary tables. Forms 1 and 4 hold one employer:
' the method replaces that assessee's SalaryForm16 row for the year, then rebuilds the Sal_17desc
' component rows and the SalAllow10 allowance rows. Forms 2 and 3 hold several employers: it walks
' the salary grid, finds or creates each employer in EmployerDetails by PAN, and writes one
' SalaryForm16 row per employer plus its allowances, then calls Sal_17Type2020. Each statement
' goes to the SQL Server connection or the MySQL connection depending on blnIsMySql, and the two
' branches issue the same statements in the same order. Every branch that writes SalaryForm16
' first deletes the existing rows for that assessee number and assessment year, so saving the same
' return again replaces its salary rows.
Imports NorraVio.TPITRMod1
Imports System.Security.Cryptography
Imports System.Data.SqlClient

Partial Public Class clsSaveData

    ''' <summary>
    ''' ITRName selects the form ("1", "2", "3" or "4"); any other value matches no Case, and the
    ''' method returns without touching the database. lnAssNoNew goes into AssesseeNo on every row.
    ''' Together with the shared strAY assessment year it is the key that every delete uses, so both
    ''' must already be set when this is called.
    ''' </summary>
    Private Sub SaveSalary2020(ByVal ITRName As String, ByVal lnAssNoNew As Long)
        ' This is the employer key written to SalaryForm16.EmployerId. It starts at 0 and stays 0
        ' in forms 1 and 4 when no employer name is found. In forms 2 and 3 it is reassigned for
        ' each salary row, so after the loop it holds the employer of the last row processed.
        Dim lnEmpId As Integer

        Select Case ITRName
            Case "1"
                ' Val returns 0 for blank or non-numeric text. An empty salary-income box
                ' therefore returns here, before the delete below, and any SalaryForm16 row saved
                ' earlier for this assessee and year is left untouched.
                If Val(frmITR1_20.txtSalIncome.Text) = 0 Then Exit Sub

                ' The previous salary row for this assessee and year is removed so that the single
                ' insert below leaves one form-1 row, with SrNo 1, instead of adding to the old
                ' one.
                strsql = "Delete from SalaryForm16 where AssesseeNo=" & lnAssNoNew.ToString & " and AY='" & strAY & "'"
                RunSql(strsql)

                ' Only the first TDS row whose name column is non-blank counts. Later rows have no
                ' effect on the employer name or the employer id saved with the salary.
                Dim strEmpName As String = ""
                For k As Integer = 0 To frmITR1_20.sprTDS16AB_Sheet1.NonEmptyRowCount() - 1
                    If (frmITR1_20.sprTDS16AB_Sheet1.Cells(k, 0).Text <> "") Then
                        strEmpName = frmITR1_20.sprTDS16AB_Sheet1.Cells(k, 0).Text
                        Exit For
                    End If
                Next
                ' With no name in the TDS grid, no lookup is made and the row is saved with an
                ' empty EmployerName and EmployerId 0.
                If strEmpName <> "" Then
                    ' The employer is matched on its exact name. Apostrophes are doubled so that a
                    ' name containing one stays inside the SQL string literal.
                    strsql = "select EmpId from EmployerDetails where EmpName='" & Replace(strEmpName, "'", "''") & "'"
                    lnEmpId = Val(Getsqlvalue(strsql, Nothing).ToString)
                End If
                ' The SQL Server and MySQL branches differ only in connection and command type. A
                ' change to the column list or to a value in one branch has to be repeated in the
                ' other, or the two databases will hold different data for the same return.
                If blnIsMySql = False Then
                    strsql = "Insert into SalaryForm16 (AssesseeNo,AY,EmployerName,EmployerId,SalaryProvision,ValuePerk,ProfitLieo,TotalSalary,AllowanceExempt,SalaryIncome,ProfTax,SalFromForm16,EntertainmentAllow,EmplomentType,SrNo)Values(@AssesseeNo,@AY,@EmployerName,@EmployerId,@SalaryProvision,@ValuePerk,@ProfitLieo,@TotalSalary,@AllowanceExempt,@SalaryIncome,@ProfTax,@SalFromForm16,@EntertainmentAllow,@EmplomentType,@SrNo)"
                    ' The shared connection may still be open from an earlier statement, so it is
                    ' opened only when its state is not Open.
                    If cnTPIT.State = ConnectionState.Open Then
                    Else
                        cnTPIT.Open()
                    End If
                    Dim cmd As New SqlCommand(strsql, cnTPIT)
                    ' AddWithValue infers each parameter's type from the .NET value. AssesseeNo
                    ' and EmployerId are sent as strings, and the Val results are sent as Double.
                    ' Parameters are matched to the @ placeholders by name, so the order in which
                    ' they are added does not matter.
                    cmd.Parameters.AddWithValue("AssesseeNo", lnAssNoNew.ToString)
                    cmd.Parameters.AddWithValue("AY", strAY)
                    cmd.Parameters.AddWithValue("EmployerId", lnEmpId.ToString)
                    cmd.Parameters.AddWithValue("EmployerName", strEmpName)
                    cmd.Parameters.AddWithValue("SalaryProvision", Val(frmITR1_20.txtSal.Text))
                    cmd.Parameters.AddWithValue("ValuePerk", Val(frmITR1_20.txtSalPer.Text))
                    cmd.Parameters.AddWithValue("ProfitLieo", Val(frmITR1_20.txtSalLieu.Text))
                    ' TotalSalary is the sum of the three salary components. For example, 500000
                    ' salary plus 20000 perquisites plus 0 profits in lieu stores 520000.
                    cmd.Parameters.AddWithValue("TotalSalary", Val(frmITR1_20.txtSal.Text) + Val(frmITR1_20.txtSalPer.Text) + Val(frmITR1_20.txtSalLieu.Text))
                    cmd.Parameters.AddWithValue("AllowanceExempt", Val(frmITR1_20.txtSalAllow.Text))
                    ' SalaryIncome adds txtSal16iaDed back onto txtSalIncome. For example, 450000
                    ' in the income box and 50000 in the 16(ia) box stores 500000.
                    cmd.Parameters.AddWithValue("SalaryIncome", Val(frmITR1_20.txtSalIncome.Text) + Val(frmITR1_20.txtSal16iaDed.Text))
                    cmd.Parameters.AddWithValue("ProfTax", Val(frmITR1_20.txtSal16iiiDed.Text))
                    cmd.Parameters.AddWithValue("EntertainmentAllow", Val(frmITR1_20.txtSal16iiDed.Text))
                    ' SalFromForm16 is always "Yes" for rows written by this method.
                    cmd.Parameters.AddWithValue("SalFromForm16", "Yes")
                    cmd.Parameters.AddWithValue("EmplomentType", frmITR1_20.cboEmployerCategory.Text)
                    ' Forms 1 and 4 save a single employer, so the serial number is fixed at 1.
                    cmd.Parameters.AddWithValue("SrNo", 1)
                    cmd.ExecuteNonQuery()
                    ' The component and allowance tables are cleared after the main row is written
                    ' and then rebuilt from the form. A component removed since the last save
                    ' therefore disappears from the database.
                    strsql = "Delete From Sal_17desc where AssesseeNo=" & lnAssNoNew.ToString & " and AY='" & strAY & "' "
                    RunSql(strsql)

                    strsql = "Delete From SalAllow10 where AssesseeNo=" & lnAssNoNew.ToString & " and AY='" & strAY & "' "
                    RunSql(strsql)

                    ' One Sal_17desc row is written for each non-zero component, with SalType
                    ' 17(1), 17(2) or 17(3); a zero amount writes no row. Only the 17(1) row gets
                    ' a description. EmployerId is the literal 1, matching SrNo, not the looked-up
                    ' lnEmpId.
                    If Not Val(frmITR1_20.txtSal.Text) = 0 Then
                        strsql = "insert into Sal_17desc (AssesseeNo,AY,EmployerId,AllowDesc,AllowAmount,SalType)values(" & lnAssNoNew.ToString & ",'" & strAY & "',1,'Basic Salary','" & Val(frmITR1_20.txtSal.Text).ToString & "','17(1)')"
                        RunSql(strsql)
                    End If
                    If Not Val(frmITR1_20.txtSalPer.Text) = 0 Then
                        strsql = "insert into Sal_17desc (AssesseeNo,AY,EmployerId,AllowDesc,AllowAmount,SalType)values(" & lnAssNoNew.ToString & ",'" & strAY & "',1,'','" & Val(frmITR1_20.txtSalPer.Text).ToString & "','17(2)')"
                        RunSql(strsql)
                    End If
                    If Not Val(frmITR1_20.txtSalLieu.Text) = 0 Then
                        strsql = "insert into Sal_17desc (AssesseeNo,AY,EmployerId,AllowDesc,AllowAmount,SalType)values(" & lnAssNoNew.ToString & ",'" & strAY & "',1,'','" & Val(frmITR1_20.txtSalLieu.Text).ToString & "','17(3)')"
                        RunSql(strsql)
                    End If
                    ' Each non-empty row of the allowance grid becomes one SalAllow10 row. Column
                    ' 0 gives the description, with apostrophes doubled, and column 2 gives the
                    ' amount, passed through Val.
                    For j As Int16 = 0 To frmITR1_20.sprSalAllowance_Sheet1.NonEmptyRowCount() - 1
                        strsql = "insert into SalAllow10 (AssesseeNo,AY,EmployerId,AllowDesc,AllowAmount)values(" & lnAssNoNew.ToString & ",'" & strAY & "',1,'" & Replace(frmITR1_20.sprSalAllowance_Sheet1.Cells(j, 0).Text, "'", "''") & "','" & Val(frmITR1_20.sprSalAllowance_Sheet1.Cells(j, 2).Value).ToString & "')"
                        RunSql(strsql)
                    Next
                Else
                    ' The MySQL branch issues the same insert, deletes and rebuild as the SQL
                    ' Server branch above, through cnTPITMysql and MySqlCommand.
                    strsql = "Insert into SalaryForm16 (AssesseeNo,AY,EmployerName,EmployerId,SalaryProvision,ValuePerk,ProfitLieo,TotalSalary,AllowanceExempt,SalaryIncome,ProfTax,SalFromForm16,EntertainmentAllow,EmplomentType,SrNo)Values(@AssesseeNo,@AY,@EmployerName,@EmployerId,@SalaryProvision,@ValuePerk,@ProfitLieo,@TotalSalary,@AllowanceExempt,@SalaryIncome,@ProfTax,@SalFromForm16,@EntertainmentAllow,@EmplomentType,@SrNo)"
                    If cnTPITMysql.State = ConnectionState.Open Then
                    Else
                        cnTPITMysql.Open()
                    End If
                    ' MySqlCommand also binds the @-named placeholders by parameter name, so the
                    ' parameter list is the same as in the SQL Server branch.
                    Dim cmd As New MySql.Data.MySqlClient.MySqlCommand(strsql, cnTPITMysql)
                    cmd.Parameters.AddWithValue("AssesseeNo", lnAssNoNew.ToString)
                    cmd.Parameters.AddWithValue("AY", strAY)
                    cmd.Parameters.AddWithValue("EmployerId", lnEmpId.ToString)
                    cmd.Parameters.AddWithValue("EmployerName", strEmpName)
                    cmd.Parameters.AddWithValue("SalaryProvision", Val(frmITR1_20.txtSal.Text))
                    cmd.Parameters.AddWithValue("ValuePerk", Val(frmITR1_20.txtSalPer.Text))
                    cmd.Parameters.AddWithValue("ProfitLieo", Val(frmITR1_20.txtSalLieu.Text))
                    cmd.Parameters.AddWithValue("TotalSalary", Val(frmITR1_20.txtSal.Text) + Val(frmITR1_20.txtSalPer.Text) + Val(frmITR1_20.txtSalLieu.Text))
                    cmd.Parameters.AddWithValue("AllowanceExempt", Val(frmITR1_20.txtSalAllow.Text))
                    cmd.Parameters.AddWithValue("SalaryIncome", Val(frmITR1_20.txtSalIncome.Text) + Val(frmITR1_20.txtSal16iaDed.Text))
                    cmd.Parameters.AddWithValue("ProfTax", Val(frmITR1_20.txtSal16iiiDed.Text))
                    cmd.Parameters.AddWithValue("EntertainmentAllow", Val(frmITR1_20.txtSal16iiDed.Text))
                    cmd.Parameters.AddWithValue("SalFromForm16", "Yes")
                    cmd.Parameters.AddWithValue("EmplomentType", frmITR1_20.cboEmployerCategory.Text)
                    cmd.Parameters.AddWithValue("SrNo", 1)
                    cmd.ExecuteNonQuery()
                    strsql = "Delete From Sal_17desc where AssesseeNo=" & lnAssNoNew.ToString & " and AY='" & strAY & "' "
                    RunSql(strsql)

                    strsql = "Delete From SalAllow10 where AssesseeNo=" & lnAssNoNew.ToString & " and AY='" & strAY & "' "
                    RunSql(strsql)

                    ' These rows are built as literal SQL strings and sent through RunSql, the
                    ' same as in the SQL Server branch.
                    If Not Val(frmITR1_20.txtSal.Text) = 0 Then
                        strsql = "insert into Sal_17desc (AssesseeNo,AY,EmployerId,AllowDesc,AllowAmount,SalType)values(" & lnAssNoNew.ToString & ",'" & strAY & "',1,'Basic Salary','" & Val(frmITR1_20.txtSal.Text).ToString & "','17(1)')"
                        RunSql(strsql)
                    End If
                    If Not Val(frmITR1_20.txtSalPer.Text) = 0 Then
                        strsql = "insert into Sal_17desc (AssesseeNo,AY,EmployerId,AllowDesc,AllowAmount,SalType)values(" & lnAssNoNew.ToString & ",'" & strAY & "',1,'','" & Val(frmITR1_20.txtSalPer.Text).ToString & "','17(2)')"
                        RunSql(strsql)
                    End If
                    If Not Val(frmITR1_20.txtSalLieu.Text) = 0 Then
                        strsql = "insert into Sal_17desc (AssesseeNo,AY,EmployerId,AllowDesc,AllowAmount,SalType)values(" & lnAssNoNew.ToString & ",'" & strAY & "',1,'','" & Val(frmITR1_20.txtSalLieu.Text).ToString & "','17(3)')"
                        RunSql(strsql)
                    End If
                    ' Allowance rows are written with EmployerId 1, as in the SQL Server branch,
                    ' so both databases receive identical rows.
                    For j As Int16 = 0 To frmITR1_20.sprSalAllowance_Sheet1.NonEmptyRowCount() - 1
                        strsql = "insert into SalAllow10 (AssesseeNo,AY,EmployerId,AllowDesc,AllowAmount)values(" & lnAssNoNew.ToString & ",'" & strAY & "',1,'" & Replace(frmITR1_20.sprSalAllowance_Sheet1.Cells(j, 0).Text, "'", "''") & "','" & Val(frmITR1_20.sprSalAllowance_Sheet1.Cells(j, 2).Value).ToString & "')"
                        RunSql(strsql)
                    Next
                End If
            ' Form 4 follows the same steps as form 1 but reads from frmITR4_20, and it takes the
            ' employer name from the TDS-on-salary grid.
            Case "4"
                ' As in form 1, a zero or blank salary income returns before anything is deleted.
                If Val(frmITR4_20.txtSalIncome.Text) = 0 Then Exit Sub

                ' The old form-4 salary row for this assessee and year is cleared before the
                ' single new row is written.
                strsql = "Delete from SalaryForm16 where AssesseeNo=" & lnAssNoNew.ToString & " and AY='" & strAY & "'"
                RunSql(strsql)

                Dim strEmpName As String = ""
                ' Only the first named row of the TDS-on-salary grid supplies the employer.
                For k As Integer = 0 To frmITR4_20.sprTDSOnSalary_Sheet1.NonEmptyRowCount() - 1
                    If (frmITR4_20.sprTDSOnSalary_Sheet1.Cells(k, 0).Text <> "") Then
                        strEmpName = frmITR4_20.sprTDSOnSalary_Sheet1.Cells(k, 0).Text
                        Exit For
                    End If
                Next
                If strEmpName <> "" Then
                    ' The lookup is by exact employer name. If the grid had no name, lnEmpId keeps
                    ' its initial 0.
                    strsql = "select EmpId from EmployerDetails where EmpName='" & Replace(strEmpName, "'", "''") & "'"
                    lnEmpId = Val(Getsqlvalue(strsql, Nothing).ToString)
                End If
                ' The SQL Server path uses the same column list, parameter values and child-row
                ' rebuild as form 1.
                If blnIsMySql = False Then
                    strsql = "Insert into SalaryForm16 (AssesseeNo,AY,EmployerName,EmployerId,SalaryProvision,ValuePerk,ProfitLieo,TotalSalary,AllowanceExempt,SalaryIncome,ProfTax,SalFromForm16,EntertainmentAllow,EmplomentType,SrNo)Values(@AssesseeNo,@AY,@EmployerName,@EmployerId,@SalaryProvision,@ValuePerk,@ProfitLieo,@TotalSalary,@AllowanceExempt,@SalaryIncome,@ProfTax,@SalFromForm16,@EntertainmentAllow,@EmplomentType,@SrNo)"
                    If cnTPIT.State = ConnectionState.Open Then
                    Else
                        cnTPIT.Open()
                    End If
                    Dim cmd As New SqlCommand(strsql, cnTPIT)
                    cmd.Parameters.AddWithValue("AssesseeNo", lnAssNoNew.ToString)
                    cmd.Parameters.AddWithValue("AY", strAY)
                    cmd.Parameters.AddWithValue("EmployerId", lnEmpId.ToString)
                    cmd.Parameters.AddWithValue("EmployerName", strEmpName)
                    cmd.Parameters.AddWithValue("SalaryProvision", Val(frmITR4_20.txtSal.Text))
                    cmd.Parameters.AddWithValue("ValuePerk", Val(frmITR4_20.txtSalPer.Text))
                    cmd.Parameters.AddWithValue("ProfitLieo", Val(frmITR4_20.txtSalLieu.Text))
                    ' The worked example above applies here too: TotalSalary is txtSal + txtSalPer
                    ' + txtSalLieu from the form-4 screen.
                    cmd.Parameters.AddWithValue("TotalSalary", Val(frmITR4_20.txtSal.Text) + Val(frmITR4_20.txtSalPer.Text) + Val(frmITR4_20.txtSalLieu.Text))
                    cmd.Parameters.AddWithValue("AllowanceExempt", Val(frmITR4_20.txtSalAllow.Text))
                    ' SalaryIncome again adds the 16(ia) box onto the income box before it is
                    ' stored.
                    cmd.Parameters.AddWithValue("SalaryIncome", Val(frmITR4_20.txtSalIncome.Text) + Val(frmITR4_20.txtSal16iaDed.Text))
                    cmd.Parameters.AddWithValue("ProfTax", Val(frmITR4_20.txtSal16iiiDed.Text))
                    cmd.Parameters.AddWithValue("EntertainmentAllow", Val(frmITR4_20.txtSal16iiDed.Text))
                    cmd.Parameters.AddWithValue("SalFromForm16", "Yes")
                    cmd.Parameters.AddWithValue("EmplomentType", frmITR4_20.cboEmployerCategory.Text)
                    cmd.Parameters.AddWithValue("SrNo", 1)
                    cmd.ExecuteNonQuery()
                    ' Sal_17desc and SalAllow10 are emptied for this assessee and year before the
                    ' component and allowance rows are written again.
                    strsql = "Delete From Sal_17desc where AssesseeNo=" & lnAssNoNew.ToString & " and AY='" & strAY & "' "
                    RunSql(strsql)

                    strsql = "Delete From SalAllow10 where AssesseeNo=" & lnAssNoNew.ToString & " and AY='" & strAY & "' "
                    RunSql(strsql)

                    ' A component box that is zero or blank writes no Sal_17desc row; the others
                    ' are tagged 17(1), 17(2) and 17(3).
                    If Not Val(frmITR4_20.txtSal.Text) = 0 Then
                        strsql = "insert into Sal_17desc (AssesseeNo,AY,EmployerId,AllowDesc,AllowAmount,SalType)values(" & lnAssNoNew.ToString & ",'" & strAY & "',1,'Basic Salary','" & Val(frmITR4_20.txtSal.Text).ToString & "','17(1)')"
                        RunSql(strsql)
                    End If
                    If Not Val(frmITR4_20.txtSalPer.Text) = 0 Then
                        strsql = "insert into Sal_17desc (AssesseeNo,AY,EmployerId,AllowDesc,AllowAmount,SalType)values(" & lnAssNoNew.ToString & ",'" & strAY & "',1,'','" & Val(frmITR4_20.txtSalPer.Text).ToString & "','17(2)')"
                        RunSql(strsql)
                    End If
                    If Not Val(frmITR4_20.txtSalLieu.Text) = 0 Then
                        strsql = "insert into Sal_17desc (AssesseeNo,AY,EmployerId,AllowDesc,AllowAmount,SalType)values(" & lnAssNoNew.ToString & ",'" & strAY & "',1,'','" & Val(frmITR4_20.txtSalLieu.Text).ToString & "','17(3)')"
                        RunSql(strsql)
                    End If
                    ' Every non-empty allowance-grid row is written with EmployerId 1, to match
                    ' the single salary row.
                    For j As Int16 = 0 To frmITR4_20.sprSalAllowance_Sheet1.NonEmptyRowCount() - 1
                        strsql = "insert into SalAllow10 (AssesseeNo,AY,EmployerId,AllowDesc,AllowAmount)values(" & lnAssNoNew.ToString & ",'" & strAY & "',1,'" & Replace(frmITR4_20.sprSalAllowance_Sheet1.Cells(j, 0).Text, "'", "''") & "','" & Val(frmITR4_20.sprSalAllowance_Sheet1.Cells(j, 2).Value).ToString & "')"
                        RunSql(strsql)
                    Next
                Else
                    ' This MySQL path for form 4 mirrors the SQL Server path just above.
                    strsql = "Insert into SalaryForm16 (AssesseeNo,AY,EmployerName,EmployerId,SalaryProvision,ValuePerk,ProfitLieo,TotalSalary,AllowanceExempt,SalaryIncome,ProfTax,SalFromForm16,EntertainmentAllow,EmplomentType,SrNo)Values(@AssesseeNo,@AY,@EmployerName,@EmployerId,@SalaryProvision,@ValuePerk,@ProfitLieo,@TotalSalary,@AllowanceExempt,@SalaryIncome,@ProfTax,@SalFromForm16,@EntertainmentAllow,@EmplomentType,@SrNo)"
                    If cnTPITMysql.State = ConnectionState.Open Then
                    Else
                        cnTPITMysql.Open()
                    End If
                    Dim cmd As New MySql.Data.MySqlClient.MySqlCommand(strsql, cnTPITMysql)
                    cmd.Parameters.AddWithValue("AssesseeNo", lnAssNoNew.ToString)
                    cmd.Parameters.AddWithValue("AY", strAY)
                    cmd.Parameters.AddWithValue("EmployerId", lnEmpId.ToString)
                    cmd.Parameters.AddWithValue("EmployerName", strEmpName)
                    cmd.Parameters.AddWithValue("SalaryProvision", Val(frmITR4_20.txtSal.Text))
                    cmd.Parameters.AddWithValue("ValuePerk", Val(frmITR4_20.txtSalPer.Text))
                    cmd.Parameters.AddWithValue("ProfitLieo", Val(frmITR4_20.txtSalLieu.Text))
                    cmd.Parameters.AddWithValue("TotalSalary", Val(frmITR4_20.txtSal.Text) + Val(frmITR4_20.txtSalPer.Text) + Val(frmITR4_20.txtSalLieu.Text))
                    cmd.Parameters.AddWithValue("AllowanceExempt", Val(frmITR4_20.txtSalAllow.Text))
                    cmd.Parameters.AddWithValue("SalaryIncome", Val(frmITR4_20.txtSalIncome.Text) + Val(frmITR4_20.txtSal16iaDed.Text))
                    cmd.Parameters.AddWithValue("ProfTax", Val(frmITR4_20.txtSal16iiiDed.Text))
                    cmd.Parameters.AddWithValue("EntertainmentAllow", Val(frmITR4_20.txtSal16iiDed.Text))
                    cmd.Parameters.AddWithValue("SalFromForm16", "Yes")
                    cmd.Parameters.AddWithValue("EmplomentType", frmITR4_20.cboEmployerCategory.Text)
                    cmd.Parameters.AddWithValue("SrNo", 1)
                    ' The MySQL insert of the single form-4 salary row must come before the child
                    ' rows that share its assessee and year.
                    cmd.ExecuteNonQuery()
                    strsql = "Delete From Sal_17desc where AssesseeNo=" & lnAssNoNew.ToString & " and AY='" & strAY & "' "
                    RunSql(strsql)

                    strsql = "Delete From SalAllow10 where AssesseeNo=" & lnAssNoNew.ToString & " and AY='" & strAY & "' "
                    RunSql(strsql)

                    ' The components are written only when non-zero, in the same order as the SQL
                    ' Server branch.
                    If Not Val(frmITR4_20.txtSal.Text) = 0 Then
                        strsql = "insert into Sal_17desc (AssesseeNo,AY,EmployerId,AllowDesc,AllowAmount,SalType)values(" & lnAssNoNew.ToString & ",'" & strAY & "',1,'Basic Salary','" & Val(frmITR4_20.txtSal.Text).ToString & "','17(1)')"
                        RunSql(strsql)
                    End If
                    If Not Val(frmITR4_20.txtSalPer.Text) = 0 Then
                        strsql = "insert into Sal_17desc (AssesseeNo,AY,EmployerId,AllowDesc,AllowAmount,SalType)values(" & lnAssNoNew.ToString & ",'" & strAY & "',1,'','" & Val(frmITR4_20.txtSalPer.Text).ToString & "','17(2)')"
                        RunSql(strsql)
                    End If
                    If Not Val(frmITR4_20.txtSalLieu.Text) = 0 Then
                        strsql = "insert into Sal_17desc (AssesseeNo,AY,EmployerId,AllowDesc,AllowAmount,SalType)values(" & lnAssNoNew.ToString & ",'" & strAY & "',1,'','" & Val(frmITR4_20.txtSalLieu.Text).ToString & "','17(3)')"
                        RunSql(strsql)
                    End If
                    ' Allowance rows again take their description from column 0 and their amount
                    ' from column 2.
                    For j As Int16 = 0 To frmITR4_20.sprSalAllowance_Sheet1.NonEmptyRowCount() - 1
                        strsql = "insert into SalAllow10 (AssesseeNo,AY,EmployerId,AllowDesc,AllowAmount)values(" & lnAssNoNew.ToString & ",'" & strAY & "',1,'" & Replace(frmITR4_20.sprSalAllowance_Sheet1.Cells(j, 0).Text, "'", "''") & "','" & Val(frmITR4_20.sprSalAllowance_Sheet1.Cells(j, 2).Value).ToString & "')"
                        RunSql(strsql)
                    Next
                End If

            ' Form 2 allows several employers. Each non-empty row of sprSalary becomes one
            ' SalaryForm16 row whose SrNo is its 1-based grid position, and allowance rows are
            ' tied to an employer by that number.
            Case "2"
                ' Here the delete runs before the zero check. A return whose total gross salary is
                ' 0 therefore ends with no SalaryForm16 rows for this assessee and year.
                strsql = "Delete from SalaryForm16 where AssesseeNo=" & lnAssNoNew.ToString & " and AY='" & strAY & "'"
                RunSql(strsql)
                ' Val turns the entertainment box into a number, and the assignment stores that
                ' number back as text. This one value is used for every employer row written
                ' below.
                Dim strEnterTainment As String = Val(frmITR2_20.txtSal16ii.Text)
                If Val(frmITR2_20.txtTotalGrossSalary.Text) = 0 Then Exit Sub
                Dim lnOtherAllowance As Double = 0.0
                ' A grid with no non-empty rows writes no SalaryForm16 rows, even though the
                ' gross-salary box was non-zero.
                For i As Int16 = 0 To frmITR2_20.sprSalary_Sheet1.NonEmptyRowCount() - 1
                    ' Employers are looked up by the PAN in column 1, with apostrophes doubled.
                    ' When the lookup yields 0, a new EmployerDetails row is created from the
                    ' grid's name, PAN, address, city, state and PIN columns.
                    strsql = "select EmpId from EmployerDetails where PAN='" & Replace(frmITR2_20.sprSalary_Sheet1.Cells(i, 1).Text, "'", "''") & "'"
                    lnEmpId = Val(Getsqlvalue(strsql, Nothing).ToString)
                    If lnEmpId = 0 Then
                        If blnIsMySql = False Then
                            strsql = "Insert into EmployerDetails(EmpName,EmpAddress,EmpCity,EmpState,PIN,PAN) values(@EmpName,@EmpAddress,@EmpCity,@EmpState,@PIN,@PAN)"
                            ' The identity query runs on the same command and connection right
                            ' after the insert. @@Identity reports the last identity value
                            ' generated on that connection, so the new EmpId is read back without
                            ' a second lookup.
                            Dim SqlID As String = "Select @@Identity"
                            If cnTPIT.State = ConnectionState.Open Then
                            Else
                                cnTPIT.Open()
                            End If
                            Dim cmd As New SqlCommand(strsql, cnTPIT)
                            cmd.Parameters.AddWithValue("EmpName", frmITR2_20.sprSalary_Sheet1.Cells(i, 0).Text)
                            cmd.Parameters.AddWithValue("PAN", frmITR2_20.sprSalary_Sheet1.Cells(i, 1).Text)
                            cmd.Parameters.AddWithValue("EmpAddress", frmITR2_20.sprSalary_Sheet1.Cells(i, 2).Text)
                            cmd.Parameters.AddWithValue("EmpCity", frmITR2_20.sprSalary_Sheet1.Cells(i, 3).Text)
                            cmd.Parameters.AddWithValue("EmpState", frmITR2_20.sprSalary_Sheet1.Cells(i, 4).Text)
                            cmd.Parameters.AddWithValue("PIN", frmITR2_20.sprSalary_Sheet1.Cells(i, 5).Text)
                            cmd.ExecuteNonQuery()
                            cmd.CommandText = SqlID
                            ' ExecuteScalar returns an Object, which is converted implicitly to
                            ' Integer to become this row's employer id.
                            lnEmpId = cmd.ExecuteScalar()

                        Else
                            strsql = "Insert into EmployerDetails(EmpName,EmpAddress,EmpCity,EmpState,PIN,PAN) values(@EmpName,@EmpAddress,@EmpCity,@EmpState,@PIN,@PAN)"
                            ' MySQL accepts @@Identity as a synonym for its last-insert id, so the
                            ' same read-back works on cnTPITMysql.
                            Dim SqlID As String = "Select @@Identity"
                            If cnTPITMysql.State = ConnectionState.Open Then
                            Else
                                cnTPITMysql.Open()
                            End If
                            Dim cmd As New MySql.Data.MySqlClient.MySqlCommand(strsql, cnTPITMysql)
                            cmd.Parameters.AddWithValue("EmpName", frmITR2_20.sprSalary_Sheet1.Cells(i, 0).Text)
                            cmd.Parameters.AddWithValue("PAN", frmITR2_20.sprSalary_Sheet1.Cells(i, 1).Text)
                            cmd.Parameters.AddWithValue("EmpAddress", frmITR2_20.sprSalary_Sheet1.Cells(i, 2).Text)
                            cmd.Parameters.AddWithValue("EmpCity", frmITR2_20.sprSalary_Sheet1.Cells(i, 3).Text)
                            cmd.Parameters.AddWithValue("EmpState", frmITR2_20.sprSalary_Sheet1.Cells(i, 4).Text)
                            cmd.Parameters.AddWithValue("PIN", frmITR2_20.sprSalary_Sheet1.Cells(i, 5).Text)
                            cmd.ExecuteNonQuery()
                            cmd.CommandText = SqlID
                            lnEmpId = cmd.ExecuteScalar()
                        End If
                    End If
                    ' This is the per-employer SalaryForm16 insert, with EmployerId set from the
                    ' lookup or the freshly created EmployerDetails row.
                    If blnIsMySql = False Then
                        strsql = "Insert into SalaryForm16 (AssesseeNo,AY,EmployerName,EmployerId,SalaryProvision,ValuePerk,ProfitLieo,TotalSalary,AllowanceExempt,EntertainmentAllow,SalaryIncome,ProfTax,SalFromForm16,EmplomentType,SrNo)Values(@AssesseeNo,@AY,@EmployerName,@EmployerId,@SalaryProvision,@ValuePerk,@ProfitLieo,@TotalSalary,@AllowanceExempt,@EntertainmentAllow,@SalaryIncome,@ProfTax,@SalFromForm16,@EmplomentType,@SrNo)"
                        If cnTPIT.State = ConnectionState.Open Then
                        Else
                            cnTPIT.Open()
                        End If
                        Dim cmd As New SqlCommand(strsql, cnTPIT)
                        cmd.Parameters.AddWithValue("AssesseeNo", lnAssNoNew.ToString)
                        cmd.Parameters.AddWithValue("AY", strAY)
                        cmd.Parameters.AddWithValue("EmployerId", lnEmpId.ToString)
                        cmd.Parameters.AddWithValue("EmployerName", frmITR2_20.sprSalary_Sheet1.Cells(i, 0).Text)
                        ' The amounts come from fixed grid columns: Val of columns 2, 4, 6 and 8
                        ' feeds the three components and the total, column 12 the salary income,
                        ' and column 9 the employment-type text.
                        cmd.Parameters.AddWithValue("SalaryProvision", Val(frmITR2_20.sprSalary_Sheet1.Cells(i, 2).Value))
                        cmd.Parameters.AddWithValue("ValuePerk", Val(frmITR2_20.sprSalary_Sheet1.Cells(i, 4).Value))
                        cmd.Parameters.AddWithValue("ProfitLieo", Val(frmITR2_20.sprSalary_Sheet1.Cells(i, 6).Value))
                        cmd.Parameters.AddWithValue("TotalSalary", Val(frmITR2_20.sprSalary_Sheet1.Cells(i, 8).Value))
                        lnOtherAllowance = 0.0
                        For j As Int16 = 0 To frmITR2_20.sprOtherAllowanceDetails_Sheet1.NonEmptyRowCount() - 1
                            ' An allowance row belongs to this employer when its column 0 equals
                            ' the salary row's 1-based number. For example, a value of 2 ties the
                            ' allowance to grid row i = 1.
                            If Val(frmITR2_20.sprOtherAllowanceDetails_Sheet1.Cells(j, 0).Value) = i + 1 Then
                                lnOtherAllowance = lnOtherAllowance + Val(frmITR2_20.sprOtherAllowanceDetails_Sheet1.Cells(j, 2).Value)
                            End If
                        Next
                        ' AllowanceExempt, EntertainmentAllow and ProfTax come from form-wide
                        ' boxes, so every employer row of the return carries the same three
                        ' values. AllowanceExempt and ProfTax are passed as raw text.
                        cmd.Parameters.AddWithValue("AllowanceExempt", frmITR2_20.txtTotalOtherAllowance.Text)
                        cmd.Parameters.AddWithValue("EntertainmentAllow", strEnterTainment)
                        cmd.Parameters.AddWithValue("SalaryIncome", Val(frmITR2_20.sprSalary_Sheet1.Cells(i, 12).Value))
                        cmd.Parameters.AddWithValue("ProfTax", frmITR2_20.txtSal16iii.Text)
                        cmd.Parameters.AddWithValue("EmplomentType", frmITR2_20.sprSalary_Sheet1.Cells(i, 9).Text)
                        cmd.Parameters.AddWithValue("SalFromForm16", "Yes")
                        ' SrNo numbers the employers 1, 2, 3 and so on, in grid order.
                        cmd.Parameters.AddWithValue("SrNo", i + 1)
                        cmd.ExecuteNonQuery()
                        ' The connection is closed after each employer insert. The State check at
                        ' the top of the next insert reopens it.
                        cmd.Connection.Close()
                        For j As Int16 = 0 To frmITR2_20.sprOtherAllowanceDetails_Sheet1.NonEmptyRowCount() - 1
                            If Val(frmITR2_20.sprOtherAllowanceDetails_Sheet1.Cells(j, 0).Value) = i + 1 Then
                                ' Here SalAllow10.EmployerId holds the salary-grid row number from
                                ' column 0, not the EmpId from EmployerDetails. It is the same
                                ' number used to match the allowance to its employer.
                                strsql = "insert into SalAllow10 (AssesseeNo,AY,EmployerId,AllowDesc,AllowAmount)values(" & lnAssNoNew.ToString & ",'" & strAY & "'," & Val(frmITR2_20.sprOtherAllowanceDetails_Sheet1.Cells(j, 0).Value).ToString & ",'" & Replace(frmITR2_20.sprOtherAllowanceDetails_Sheet1.Cells(j, 1).Text, "'", "''") & "','" & Val(frmITR2_20.sprOtherAllowanceDetails_Sheet1.Cells(j, 2).Value).ToString & "')"
                                RunSql(strsql)
                                lnOtherAllowance = lnOtherAllowance + Val(frmITR2_20.sprOtherAllowanceDetails_Sheet1.Cells(j, 2).Value)
                            End If
                        Next
                    Else
                        ' The MySQL per-employer insert mirrors the SQL Server one, including the
                        ' close after execution.
                        strsql = "Insert into SalaryForm16 (AssesseeNo,AY,EmployerName,EmployerId,SalaryProvision,ValuePerk,ProfitLieo,TotalSalary,AllowanceExempt,EntertainmentAllow,SalaryIncome,ProfTax,SalFromForm16,EmplomentType,SrNo)Values(@AssesseeNo,@AY,@EmployerName,@EmployerId,@SalaryProvision,@ValuePerk,@ProfitLieo,@TotalSalary,@AllowanceExempt,@EntertainmentAllow,@SalaryIncome,@ProfTax,@SalFromForm16,@EmplomentType,@SrNo)"
                        If cnTPITMysql.State = ConnectionState.Open Then
                        Else
                            cnTPITMysql.Open()
                        End If
                        Dim cmd As New MySql.Data.MySqlClient.MySqlCommand(strsql, cnTPITMysql)
                        cmd.Parameters.AddWithValue("AssesseeNo", lnAssNoNew.ToString)
                        cmd.Parameters.AddWithValue("AY", strAY)
                        cmd.Parameters.AddWithValue("EmployerId", lnEmpId.ToString)
                        cmd.Parameters.AddWithValue("EmployerName", frmITR2_20.sprSalary_Sheet1.Cells(i, 0).Text)
                        cmd.Parameters.AddWithValue("SalaryProvision", Val(frmITR2_20.sprSalary_Sheet1.Cells(i, 2).Value))
                        cmd.Parameters.AddWithValue("ValuePerk", Val(frmITR2_20.sprSalary_Sheet1.Cells(i, 4).Value))
                        cmd.Parameters.AddWithValue("ProfitLieo", Val(frmITR2_20.sprSalary_Sheet1.Cells(i, 6).Value))
                        cmd.Parameters.AddWithValue("TotalSalary", Val(frmITR2_20.sprSalary_Sheet1.Cells(i, 8).Value))
                        lnOtherAllowance = 0.0
                        For j As Int16 = 0 To frmITR2_20.sprOtherAllowanceDetails_Sheet1.NonEmptyRowCount() - 1
                            If Val(frmITR2_20.sprOtherAllowanceDetails_Sheet1.Cells(j, 0).Value) = i + 1 Then
                                lnOtherAllowance = lnOtherAllowance + Val(frmITR2_20.sprOtherAllowanceDetails_Sheet1.Cells(j, 2).Value)
                            End If
                        Next
                        cmd.Parameters.AddWithValue("AllowanceExempt", frmITR2_20.txtTotalOtherAllowance.Text)
                        cmd.Parameters.AddWithValue("EntertainmentAllow", strEnterTainment)
                        ' Column 12 of the salary grid is stored as the income for this employer
                        ' only.
                        cmd.Parameters.AddWithValue("SalaryIncome", Val(frmITR2_20.sprSalary_Sheet1.Cells(i, 12).Value))
                        cmd.Parameters.AddWithValue("ProfTax", frmITR2_20.txtSal16iii.Text)
                        cmd.Parameters.AddWithValue("EmplomentType", frmITR2_20.sprSalary_Sheet1.Cells(i, 9).Text)
                        cmd.Parameters.AddWithValue("SalFromForm16", "Yes")
                        cmd.Parameters.AddWithValue("SrNo", i + 1)
                        cmd.ExecuteNonQuery()
                        cmd.Connection.Close()
                        For j As Int16 = 0 To frmITR2_20.sprOtherAllowanceDetails_Sheet1.NonEmptyRowCount() - 1
                            If Val(frmITR2_20.sprOtherAllowanceDetails_Sheet1.Cells(j, 0).Value) = i + 1 Then
                                ' Allowance rows for this employer are written with the grid row
                                ' number as EmployerId.
                                strsql = "insert into SalAllow10 (AssesseeNo,AY,EmployerId,AllowDesc,AllowAmount)values(" & lnAssNoNew.ToString & ",'" & strAY & "'," & Val(frmITR2_20.sprOtherAllowanceDetails_Sheet1.Cells(j, 0).Value).ToString & ",'" & Replace(frmITR2_20.sprOtherAllowanceDetails_Sheet1.Cells(j, 1).Text, "'", "''") & "','" & Val(frmITR2_20.sprOtherAllowanceDetails_Sheet1.Cells(j, 2).Value).ToString & "')"
                                RunSql(strsql)
                                lnOtherAllowance = lnOtherAllowance + Val(frmITR2_20.sprOtherAllowanceDetails_Sheet1.Cells(j, 2).Value)
                            End If
                        Next
                    End If
                Next
                ' After every employer has been saved, SalAllow10 for this assessee and year is
                ' cleared and rewritten in one pass from every non-empty row of the allowance
                ' grid. Its final contents therefore follow the grid row by row.
                If blnIsMySql = False Then
                    If cnTPIT.State = ConnectionState.Open Then
                    Else
                        cnTPIT.Open()
                    End If
                    Dim cmd As New SqlCommand(strsql, cnTPIT)
                    strsql = "Delete from SalAllow10 where AssesseeNo=" & lnAssNoNew.ToString & " and AY='" & strAY & "'"
                    RunSql(strsql)
                    ' The parameterised insert takes the description text as a parameter value, so
                    ' apostrophes need no doubling here.
                    strsql = "Insert into SalAllow10 (AssesseeNo,AY,EmployerId,AllowDesc,AllowAmount)Values(@AssesseeNo,@AY,@EmployerId,@AllowDesc,@AllowAmount)"
                    If cnTPIT.State = ConnectionState.Open Then
                    Else
                        cnTPIT.Open()
                    End If
                    Dim cmd1 As New SqlCommand(strsql, cnTPIT)
                    ' Parameters are added afresh for each row and cleared after execution.
                    ' Without Clear, the next AddWithValue calls would add duplicate names to the
                    ' same command.
                    For h As Int16 = 0 To frmITR2_20.sprOtherAllowanceDetails_Sheet1.NonEmptyRowCount - 1
                        cmd1.Parameters.AddWithValue("AssesseeNo", lnAssNoNew.ToString)
                        cmd1.Parameters.AddWithValue("AY", strAY)
                        ' EmployerId is again the 1-based salary-row number taken from column 0 of
                        ' the allowance grid.
                        cmd1.Parameters.AddWithValue("EmployerId", Val(frmITR2_20.sprOtherAllowanceDetails_Sheet1.Cells(h, 0).Value).ToString)
                        cmd1.Parameters.AddWithValue("AllowDesc", frmITR2_20.sprOtherAllowanceDetails_Sheet1.Cells(h, 1).Text)
                        cmd1.Parameters.AddWithValue("AllowAmount", Val(frmITR2_20.sprOtherAllowanceDetails_Sheet1.Cells(h, 2).Value))
                        cmd1.ExecuteNonQuery()
                        cmd1.Parameters.Clear()
                    Next
                    ' Sal_17Type2020 runs only after all SalaryForm16 and SalAllow10 rows exist.
                    ' It receives the assessee, the employer id left from the last salary row, and
                    ' the form name.
                    Sal_17Type2020(lnAssNoNew, lnEmpId, ITRName)
                Else
                    ' This MySQL rewrite of SalAllow10 follows the same delete-then-insert order
                    ' as the SQL Server branch.
                    strsql = "Delete from SalAllow10 where AssesseeNo=" & lnAssNoNew.ToString & " and AY='" & strAY & "'"
                    RunSql(strsql)
                    strsql = "Insert into SalAllow10 (AssesseeNo,AY,EmployerId,AllowDesc,AllowAmount)Values(@AssesseeNo,@AY,@EmployerId,@AllowDesc,@AllowAmount)"
                    If cnTPITMysql.State = ConnectionState.Open Then
                    Else
                        cnTPITMysql.Open()
                    End If
                    Dim cmd As New MySql.Data.MySqlClient.MySqlCommand(strsql, cnTPITMysql)
                    ' One MySqlCommand is reused for every row, with its parameters cleared after
                    ' each execution.
                    For h As Int16 = 0 To frmITR2_20.sprOtherAllowanceDetails_Sheet1.NonEmptyRowCount - 1
                        cmd.Parameters.AddWithValue("AssesseeNo", lnAssNoNew.ToString)
                        cmd.Parameters.AddWithValue("AY", strAY)
                        cmd.Parameters.AddWithValue("EmployerId", Val(frmITR2_20.sprOtherAllowanceDetails_Sheet1.Cells(h, 0).Value).ToString)
                        cmd.Parameters.AddWithValue("AllowDesc", frmITR2_20.sprOtherAllowanceDetails_Sheet1.Cells(h, 1).Text)
                        cmd.Parameters.AddWithValue("AllowAmount", Val(frmITR2_20.sprOtherAllowanceDetails_Sheet1.Cells(h, 2).Value))
                        cmd.ExecuteNonQuery()
                        cmd.Parameters.Clear()
                    Next
                    ' As in the SQL Server branch, the follow-up call comes last and gets the last
                    ' row's employer id.
                    Sal_17Type2020(lnAssNoNew, lnEmpId, ITRName)
                End If
            ' Form 3 uses form 2's per-employer scheme but reads frmITR3_20. It gates on
            ' txtSalaryIncome rather than gross salary, reads the entertainment allowance straight
            ' from the txtSal16ii text, leaves the connection open between rows, and writes
            ' SalAllow10 only inside the employer loop.
            Case "3"
                ' The delete precedes the zero check, so a zero salary income clears this
                ' assessee's SalaryForm16 rows for the year and writes none.
                strsql = "Delete from SalaryForm16 where AssesseeNo=" & lnAssNoNew.ToString & " and AY='" & strAY & "'"
                RunSql(strsql)
                If Val(frmITR3_20.txtSalaryIncome.Text) = 0 Then Exit Sub
                Dim lnOtherAllowance As Double = 0.0
                ' Each non-empty salary-grid row is saved as one employer; SrNo is i + 1.
                For i As Int16 = 0 To frmITR3_20.sprSalary_Sheet1.NonEmptyRowCount() - 1
                    ' The employer is found by the PAN in column 1, and a new EmployerDetails row
                    ' is created when the lookup yields 0.
                    strsql = "select EmpId from EmployerDetails where PAN='" & Replace(frmITR3_20.sprSalary_Sheet1.Cells(i, 1).Text, "'", "''") & "'"
                    lnEmpId = Val(Getsqlvalue(strsql, Nothing).ToString)
                    If lnEmpId = 0 Then
                        If blnIsMySql = False Then
                            strsql = "Insert into EmployerDetails(EmpName,EmpAddress,EmpCity,EmpState,PIN,PAN) values(@EmpName,@EmpAddress,@EmpCity,@EmpState,@PIN,@PAN)"
                            ' The new EmpId is read back with @@Identity on the same command,
                            ' straight after the insert.
                            Dim SqlID As String = "Select @@Identity"
                            If cnTPIT.State = ConnectionState.Open Then
                            Else
                                cnTPIT.Open()
                            End If
                            Dim cmd As New SqlCommand(strsql, cnTPIT)
                            cmd.Parameters.AddWithValue("EmpName", frmITR3_20.sprSalary_Sheet1.Cells(i, 0).Text)
                            cmd.Parameters.AddWithValue("PAN", frmITR3_20.sprSalary_Sheet1.Cells(i, 1).Text)
                            cmd.Parameters.AddWithValue("EmpAddress", frmITR3_20.sprSalary_Sheet1.Cells(i, 2).Text)
                            cmd.Parameters.AddWithValue("EmpCity", frmITR3_20.sprSalary_Sheet1.Cells(i, 3).Text)
                            cmd.Parameters.AddWithValue("EmpState", frmITR3_20.sprSalary_Sheet1.Cells(i, 4).Text)
                            cmd.Parameters.AddWithValue("PIN", frmITR3_20.sprSalary_Sheet1.Cells(i, 5).Text)
                            cmd.ExecuteNonQuery()
                            cmd.CommandText = SqlID
                            ' The identity returned by ExecuteScalar becomes this row's employer
                            ' id through an implicit conversion.
                            lnEmpId = cmd.ExecuteScalar()

                        Else
                            strsql = "Insert into EmployerDetails(EmpName,EmpAddress,EmpCity,EmpState,PIN,PAN) values(@EmpName,@EmpAddress,@EmpCity,@EmpState,@PIN,@PAN)"
                            ' The MySQL path creates the employer and reads back its id the same
                            ' way.
                            Dim SqlID As String = "Select @@Identity"
                            If cnTPITMysql.State = ConnectionState.Open Then
                            Else
                                cnTPITMysql.Open()
                            End If
                            Dim cmd As New MySql.Data.MySqlClient.MySqlCommand(strsql, cnTPITMysql)
                            cmd.Parameters.AddWithValue("EmpName", frmITR3_20.sprSalary_Sheet1.Cells(i, 0).Text)
                            cmd.Parameters.AddWithValue("PAN", frmITR3_20.sprSalary_Sheet1.Cells(i, 1).Text)
                            cmd.Parameters.AddWithValue("EmpAddress", frmITR3_20.sprSalary_Sheet1.Cells(i, 2).Text)
                            cmd.Parameters.AddWithValue("EmpCity", frmITR3_20.sprSalary_Sheet1.Cells(i, 3).Text)
                            cmd.Parameters.AddWithValue("EmpState", frmITR3_20.sprSalary_Sheet1.Cells(i, 4).Text)
                            cmd.Parameters.AddWithValue("PIN", frmITR3_20.sprSalary_Sheet1.Cells(i, 5).Text)
                            cmd.ExecuteNonQuery()
                            cmd.CommandText = SqlID
                            lnEmpId = cmd.ExecuteScalar()
                        End If
                    End If
                    ' The form-3 SalaryForm16 row uses the same column positions as form 2: 2, 4,
                    ' 6 and 8 for amounts, 12 for income and 9 for employment type.
                    If blnIsMySql = False Then
                        strsql = "Insert into SalaryForm16 (AssesseeNo,AY,EmployerName,EmployerId,SalaryProvision,ValuePerk,ProfitLieo,TotalSalary,AllowanceExempt,EntertainmentAllow,SalaryIncome,ProfTax,SalFromForm16,EmplomentType,SrNo)Values(@AssesseeNo,@AY,@EmployerName,@EmployerId,@SalaryProvision,@ValuePerk,@ProfitLieo,@TotalSalary,@AllowanceExempt,@EntertainmentAllow,@SalaryIncome,@ProfTax,@SalFromForm16,@EmplomentType,@SrNo)"
                        If cnTPIT.State = ConnectionState.Open Then
                        Else
                            cnTPIT.Open()
                        End If
                        Dim cmd As New SqlCommand(strsql, cnTPIT)
                        cmd.Parameters.AddWithValue("AssesseeNo", lnAssNoNew.ToString)
                        cmd.Parameters.AddWithValue("AY", strAY)
                        cmd.Parameters.AddWithValue("EmployerId", lnEmpId.ToString)
                        cmd.Parameters.AddWithValue("EmployerName", frmITR3_20.sprSalary_Sheet1.Cells(i, 0).Text)
                        cmd.Parameters.AddWithValue("SalaryProvision", Val(frmITR3_20.sprSalary_Sheet1.Cells(i, 2).Value))
                        cmd.Parameters.AddWithValue("ValuePerk", Val(frmITR3_20.sprSalary_Sheet1.Cells(i, 4).Value))
                        cmd.Parameters.AddWithValue("ProfitLieo", Val(frmITR3_20.sprSalary_Sheet1.Cells(i, 6).Value))
                        cmd.Parameters.AddWithValue("TotalSalary", Val(frmITR3_20.sprSalary_Sheet1.Cells(i, 8).Value))
                        lnOtherAllowance = 0.0
                        For j As Int16 = 0 To frmITR3_20.sprOtherAllowanceDetails_Sheet1.NonEmptyRowCount() - 1
                            ' Allowance rows are matched to this employer when column 0 equals i +
                            ' 1.
                            If Val(frmITR3_20.sprOtherAllowanceDetails_Sheet1.Cells(j, 0).Value) = i + 1 Then
                                lnOtherAllowance = lnOtherAllowance + Val(frmITR3_20.sprOtherAllowanceDetails_Sheet1.Cells(j, 2).Value)
                            End If
                        Next
                        ' The three form-wide boxes are repeated on every employer row, and are
                        ' passed as text.
                        cmd.Parameters.AddWithValue("AllowanceExempt", frmITR3_20.txtTotalOtherAllowance.Text)
                        cmd.Parameters.AddWithValue("EntertainmentAllow", frmITR3_20.txtSal16ii.Text)
                        cmd.Parameters.AddWithValue("SalaryIncome", Val(frmITR3_20.sprSalary_Sheet1.Cells(i, 12).Value))
                        cmd.Parameters.AddWithValue("ProfTax", frmITR3_20.txtSal16iii.Text)
                        cmd.Parameters.AddWithValue("SalFromForm16", "Yes")
                        cmd.Parameters.AddWithValue("EmplomentType", frmITR3_20.sprSalary_Sheet1.Cells(i, 9).Text)
                        cmd.Parameters.AddWithValue("SrNo", i + 1)
                        ' Unlike form 2, the connection is not closed after this insert, so it
                        ' stays open for the next row and for the later calls.
                        cmd.ExecuteNonQuery()
                        For j As Int16 = 0 To frmITR3_20.sprOtherAllowanceDetails_Sheet1.NonEmptyRowCount() - 1
                            If Val(frmITR3_20.sprOtherAllowanceDetails_Sheet1.Cells(j, 0).Value) = i + 1 Then
                                ' Each matching allowance row is written with the salary-grid row
                                ' number as EmployerId and its description's apostrophes doubled.
                                strsql = "insert into SalAllow10 (AssesseeNo,AY,EmployerId,AllowDesc,AllowAmount)values(" & lnAssNoNew.ToString & ",'" & strAY & "'," & Val(frmITR3_20.sprOtherAllowanceDetails_Sheet1.Cells(j, 0).Value).ToString & ",'" & Replace(frmITR3_20.sprOtherAllowanceDetails_Sheet1.Cells(j, 1).Text, "'", "''") & "','" & Val(frmITR3_20.sprOtherAllowanceDetails_Sheet1.Cells(j, 2).Value).ToString & "')"
                                RunSql(strsql)
                                lnOtherAllowance = lnOtherAllowance + Val(frmITR3_20.sprOtherAllowanceDetails_Sheet1.Cells(j, 2).Value)
                            End If
                        Next
                    Else
                        ' The MySQL form-3 insert mirrors the SQL Server one, with the connection
                        ' left open afterwards.
                        strsql = "Insert into SalaryForm16 (AssesseeNo,AY,EmployerName,EmployerId,SalaryProvision,ValuePerk,ProfitLieo,TotalSalary,AllowanceExempt,EntertainmentAllow,SalaryIncome,ProfTax,SalFromForm16,EmplomentType,SrNo)Values(@AssesseeNo,@AY,@EmployerName,@EmployerId,@SalaryProvision,@ValuePerk,@ProfitLieo,@TotalSalary,@AllowanceExempt,@EntertainmentAllow,@SalaryIncome,@ProfTax,@SalFromForm16,@EmplomentType,@SrNo)"
                        If cnTPITMysql.State = ConnectionState.Open Then
                        Else
                            cnTPITMysql.Open()
                        End If
                        Dim cmd As New MySql.Data.MySqlClient.MySqlCommand(strsql, cnTPITMysql)
                        cmd.Parameters.AddWithValue("AssesseeNo", lnAssNoNew.ToString)
                        cmd.Parameters.AddWithValue("AY", strAY)
                        cmd.Parameters.AddWithValue("EmployerId", lnEmpId.ToString)
                        cmd.Parameters.AddWithValue("EmployerName", frmITR3_20.sprSalary_Sheet1.Cells(i, 0).Text)
                        cmd.Parameters.AddWithValue("SalaryProvision", Val(frmITR3_20.sprSalary_Sheet1.Cells(i, 2).Value))
                        cmd.Parameters.AddWithValue("ValuePerk", Val(frmITR3_20.sprSalary_Sheet1.Cells(i, 4).Value))
                        cmd.Parameters.AddWithValue("ProfitLieo", Val(frmITR3_20.sprSalary_Sheet1.Cells(i, 6).Value))
                        cmd.Parameters.AddWithValue("TotalSalary", Val(frmITR3_20.sprSalary_Sheet1.Cells(i, 8).Value))
                        lnOtherAllowance = 0.0
                        For j As Int16 = 0 To frmITR3_20.sprOtherAllowanceDetails_Sheet1.NonEmptyRowCount() - 1
                            If Val(frmITR3_20.sprOtherAllowanceDetails_Sheet1.Cells(j, 0).Value) = i + 1 Then
                                lnOtherAllowance = lnOtherAllowance + Val(frmITR3_20.sprOtherAllowanceDetails_Sheet1.Cells(j, 2).Value)
                            End If
                        Next
                        cmd.Parameters.AddWithValue("AllowanceExempt", frmITR3_20.txtTotalOtherAllowance.Text)
                        cmd.Parameters.AddWithValue("EntertainmentAllow", frmITR3_20.txtSal16ii.Text)
                        cmd.Parameters.AddWithValue("SalaryIncome", Val(frmITR3_20.sprSalary_Sheet1.Cells(i, 12).Value))
                        cmd.Parameters.AddWithValue("ProfTax", frmITR3_20.txtSal16iii.Text)
                        cmd.Parameters.AddWithValue("SalFromForm16", "Yes")
                        cmd.Parameters.AddWithValue("EmplomentType", frmITR3_20.sprSalary_Sheet1.Cells(i, 9).Text)
                        cmd.Parameters.AddWithValue("SrNo", i + 1)
                        ' The employer row is inserted before its allowance rows, which carry the
                        ' same assessee and year.
                        cmd.ExecuteNonQuery()
                        For j As Int16 = 0 To frmITR3_20.sprOtherAllowanceDetails_Sheet1.NonEmptyRowCount() - 1
                            If Val(frmITR3_20.sprOtherAllowanceDetails_Sheet1.Cells(j, 0).Value) = i + 1 Then
                                ' Matching allowance rows go to SalAllow10 through RunSql as
                                ' literal SQL.
                                strsql = "insert into SalAllow10 (AssesseeNo,AY,EmployerId,AllowDesc,AllowAmount)values(" & lnAssNoNew.ToString & ",'" & strAY & "'," & Val(frmITR3_20.sprOtherAllowanceDetails_Sheet1.Cells(j, 0).Value).ToString & ",'" & Replace(frmITR3_20.sprOtherAllowanceDetails_Sheet1.Cells(j, 1).Text, "'", "''") & "','" & Val(frmITR3_20.sprOtherAllowanceDetails_Sheet1.Cells(j, 2).Value).ToString & "')"
                                RunSql(strsql)
                                lnOtherAllowance = lnOtherAllowance + Val(frmITR3_20.sprOtherAllowanceDetails_Sheet1.Cells(j, 2).Value)
                            End If
                        Next
                    End If
                Next
                ' This is called once after the loop. If the salary grid has no non-empty rows,
                ' lnEmpId is still 0; otherwise it is the employer of the last row.
                Sal_17Type2020(lnAssNoNew, lnEmpId, ITRName)
        End Select
    End Sub
End Class
