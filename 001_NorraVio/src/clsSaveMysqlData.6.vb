' Saves the salary section of a return form into MySQL, picking the form by ITRName. Cases "1" and
' "4" read one employer's figures from text boxes, while "2" and "3" walk a grid with one row per
' employer. Each branch deletes the rows already stored for the assessee and the AY held in strAY,
' then inserts fresh SalaryForm16 rows through parameterised commands on the shared cnTPITMysql
' connection, and writes detail rows to Sal_17desc and SalAllow10 through RunSql. Every step
' overwrites the class-level strsql, so each statement is built just before it runs. The grid
' branches find or create employers in EmployerDetails by PAN, then pass the last employer id to
' Sal_17Type.
Imports MySql.Data.MySqlClient

Partial Public Class clsSaveMysqlData

    ''' <summary>
    ''' ITRName is compared as text, so only "1", "2", "3" and "4" match a Case; any other value
    ''' writes nothing. Amounts come from Val, which reads the leading number of a string and gives
    ''' 0 for blank or non-numeric text.
    ''' </summary>
    Private Sub SaveSalary2019(ITRName As String, lnAssNoNew As Long)
        Select Case ITRName
            Case "1"
                ' Exits before any delete, so when salary income is blank or zero the rows saved
                ' earlier for this assessee and AY stay untouched. Cases "2" and "3" delete first
                ' and then test, so there a zero clears the old SalaryForm16 rows.
                If Val(frmITR1_19.txtSalIncome.Text) = 0 Then Exit Sub
                ' Clearing the assessee/AY rows before inserting makes a repeated save replace the
                ' stored employer row instead of adding a duplicate.
                strsql = "Delete from SalaryForm16 where AssesseeNo=" & lnAssNoNew.ToString & " and AY='" & strAY & "'"
                RunSql(strsql)
                Dim EmpName As String = ""
                ' Takes the first non-blank name in column 0 of the TDS grid as the single
                ' employer. An empty grid makes the upper bound -1, so the loop does not run and
                ' EmpName stays "".
                For i As Integer = 0 To frmITR1_19.sprTDS16AB_Sheet1.NonEmptyRowCount - 1
                    If frmITR1_19.sprTDS16AB_Sheet1.Cells(i, 0).Text <> "" Then
                        EmpName = frmITR1_19.sprTDS16AB_Sheet1.Cells(i, 0).Text
                        Exit For
                    End If
                Next
                ' Stays at the Integer default of 0 when no employer name was found, and that 0 is
                ' what gets stored as EmployerId.
                Dim lnEmpNo As Integer
                If EmpName <> "" Then
                    strsql = "select EmpId from EmployerDetails where EmpName='" & MySqlHelper.EscapeString(EmpName) & "'"
                    lnEmpNo = Val(Getsqlvalue(strsql, Nothing).ToString)
                End If
                strsql = "Insert into SalaryForm16 " &
                "(AssesseeNo,AY,EmployerName,EmployerId,SalaryProvision,ValuePerk,ProfitLieo,TotalSalary,AllowanceExempt,SalaryIncome,ProfTax,SalFromForm16,EntertainmentAllow,EmplomentType,SrNo)" &
                "Values(@AssesseeNo,@AY,@EmployerName,@EmployerId,@SalaryProvision,@ValuePerk,@ProfitLieo,@TotalSalary,@AllowanceExempt,@SalaryIncome,@ProfTax,@SalFromForm16,@EntertainmentAllow,@EmplomentType,@SrNo)"
                ' Opens the shared connection only when it is not already open, because calling
                ' Open on an open ADO.NET connection throws.
                If cnTPITMysql.State = ConnectionState.Open Then
                Else
                    cnTPITMysql.Open()
                End If
                Dim cmd As New MySqlCommand(strsql, cnTPITMysql)
                cmd.Parameters.AddWithValue("AssesseeNo", lnAssNoNew.ToString)
                cmd.Parameters.AddWithValue("AY", strAY)
                cmd.Parameters.AddWithValue("EmployerId", lnEmpNo.ToString)
                cmd.Parameters.AddWithValue("EmployerName", EmpName)
                cmd.Parameters.AddWithValue("SalaryProvision", Val(frmITR1_19.txtSal.Text))
                cmd.Parameters.AddWithValue("ValuePerk", Val(frmITR1_19.txtSalPer.Text))
                cmd.Parameters.AddWithValue("ProfitLieo", Val(frmITR1_19.txtSalLieu.Text))
                ' TotalSalary is the sum of the three salary heads, each parsed on its own. For
                ' example, "500000", "20000" and "" give 500000 + 20000 + 0 = 520000.
                cmd.Parameters.AddWithValue("TotalSalary", Val(frmITR1_19.txtSal.Text) + Val(frmITR1_19.txtSalPer.Text) + Val(frmITR1_19.txtSalLieu.Text))
                cmd.Parameters.AddWithValue("AllowanceExempt", Val(frmITR1_19.txtSalAllow.Text))
                ' SalaryIncome adds txtSal16iaDed back onto txtSalIncome. For example, 470000 +
                ' 50000 stores 520000.
                cmd.Parameters.AddWithValue("SalaryIncome", Val(frmITR1_19.txtSalIncome.Text) + Val(frmITR1_19.txtSal16iaDed.Text))
                cmd.Parameters.AddWithValue("ProfTax", Val(frmITR1_19.txtSal16iiiDed.Text))
                cmd.Parameters.AddWithValue("EntertainmentAllow", Val(frmITR1_19.txtSal16iiDed.Text))
                cmd.Parameters.AddWithValue("SalFromForm16", "Yes")
                cmd.Parameters.AddWithValue("EmplomentType", frmITR1_19.cboEmployerCategory.Text)
                ' Always 1 here, because this form holds exactly one employer.
                cmd.Parameters.AddWithValue("SrNo", 1)
                cmd.ExecuteNonQuery()

                ' Both detail tables are cleared for the assessee and AY before the rows below are
                ' written, so a later save replaces these rows instead of adding to them.
                strsql = "Delete From Sal_17desc where AssesseeNo=" & lnAssNoNew.ToString & " and AY='" & strAY & "' "
                RunSql(strsql)
                strsql = "Delete From SalAllow10 where AssesseeNo=" & lnAssNoNew.ToString & " and AY='" & strAY & "' "
                RunSql(strsql)
                ' Each of the three heads is stored only when it is non-zero, tagged 17(1), 17(2)
                ' or 17(3), with EmployerId fixed at 1. Only the 17(1) row gets a description.
                If Val(frmITR1_19.txtSal.Text) <> 0 Then
                    strsql = "insert into Sal_17desc (AssesseeNo,AY,EmployerId,AllowDesc,AllowAmount,SalType)values(" & lnAssNoNew.ToString & ",'" & strAY &
                        "',1,'Basic Salary','" & Val(frmITR1_19.txtSal.Text).ToString & "','17(1)')"
                    RunSql(strsql)
                End If
                If Val(frmITR1_19.txtSalPer.Text) <> 0 Then
                    strsql = "insert into Sal_17desc (AssesseeNo,AY,EmployerId,AllowDesc,AllowAmount,SalType)values(" & lnAssNoNew.ToString & ",'" & strAY &
                    "',1,'','" & Val(frmITR1_19.txtSalPer.Text).ToString & "','17(2)')"
                    RunSql(strsql)
                End If
                If Val(frmITR1_19.txtSalLieu.Text) <> 0 Then
                    strsql = "insert into Sal_17desc (AssesseeNo,AY,EmployerId,AllowDesc,AllowAmount,SalType)values(" & lnAssNoNew.ToString & ",'" & strAY &
                    "',1,'','" & Val(frmITR1_19.txtSalLieu.Text).ToString & "','17(3)')"
                    RunSql(strsql)
                End If
                ' Short limits the row index to 32767. With an empty allowance grid this is -1 and
                ' no SalAllow10 rows are written.
                Dim intRows As Short = frmITR1_19.sprSalAllowance_Sheet1.NonEmptyRowCount - 1
                For intcount As Short = 0 To intRows
                    ' Column 0 gives the allowance description, escaped because it is concatenated
                    ' into the SQL text. Column 2 gives the amount, read as the cell value through
                    ' Val.
                    strsql = "insert into SalAllow10 (AssesseeNo,AY,EmployerId,AllowDesc,AllowAmount)values(" & lnAssNoNew.ToString & ",'" & strAY &
                    "',1,'" & MySqlHelper.EscapeString(frmITR1_19.sprSalAllowance_Sheet1.Cells(intcount, 0).Text) & "','" & Val(frmITR1_19.sprSalAllowance_Sheet1.Cells(intcount, 2).Value).ToString & "')"
                    RunSql(strsql)
                Next
            Case "4"
                ' Same flow as case "1", reading the ITR4 form's controls and its sprTDSOnSalary
                ' grid for the employer name.
                If Val(frmITR4_19.txtSalIncome.Text) = 0 Then Exit Sub
                strsql = "Delete from SalaryForm16 where AssesseeNo=" & lnAssNoNew.ToString & " and AY='" & strAY & "'"
                RunSql(strsql)
                Dim EmpName As String = ""
                ' The first non-blank name in column 0 of sprTDSOnSalary becomes the single
                ' employer. If none is found, the lookup is skipped and EmployerId stays 0.
                For i As Integer = 0 To frmITR4_19.sprTDSOnSalary_Sheet1.NonEmptyRowCount - 1
                    If frmITR4_19.sprTDSOnSalary_Sheet1.Cells(i, 0).Text <> "" Then
                        EmpName = frmITR4_19.sprTDSOnSalary_Sheet1.Cells(i, 0).Text
                        Exit For
                    End If
                Next
                Dim lnEmpNo As Integer
                If EmpName <> "" Then
                    strsql = "select EmpId from EmployerDetails where EmpName='" & MySqlHelper.EscapeString(EmpName) & "'"
                    lnEmpNo = Val(Getsqlvalue(strsql, Nothing).ToString)
                End If
                strsql = "Insert into SalaryForm16 " &
                "(AssesseeNo,AY,EmployerName,EmployerId,SalaryProvision,ValuePerk,ProfitLieo,TotalSalary,AllowanceExempt,SalaryIncome,ProfTax,SalFromForm16,EntertainmentAllow,EmplomentType,SrNo)" &
                "Values(@AssesseeNo,@AY,@EmployerName,@EmployerId,@SalaryProvision,@ValuePerk,@ProfitLieo,@TotalSalary,@AllowanceExempt,@SalaryIncome,@ProfTax,@SalFromForm16,@EntertainmentAllow,@EmplomentType,@SrNo)"
                If cnTPITMysql.State = ConnectionState.Open Then
                Else
                    cnTPITMysql.Open()
                End If
                Dim cmd As New MySqlCommand(strsql, cnTPITMysql)
                cmd.Parameters.AddWithValue("AssesseeNo", lnAssNoNew.ToString)
                cmd.Parameters.AddWithValue("AY", strAY)
                cmd.Parameters.AddWithValue("EmployerId", lnEmpNo.ToString)
                cmd.Parameters.AddWithValue("EmployerName", EmpName)
                cmd.Parameters.AddWithValue("SalaryProvision", Val(frmITR4_19.txtSal.Text))
                cmd.Parameters.AddWithValue("ValuePerk", Val(frmITR4_19.txtSalPer.Text))
                cmd.Parameters.AddWithValue("ProfitLieo", Val(frmITR4_19.txtSalLieu.Text))
                ' Same three-head sum as case "1". For example, 300000 + 0 + 15000 = 315000.
                cmd.Parameters.AddWithValue("TotalSalary", Val(frmITR4_19.txtSal.Text) + Val(frmITR4_19.txtSalPer.Text) + Val(frmITR4_19.txtSalLieu.Text))
                cmd.Parameters.AddWithValue("AllowanceExempt", Val(frmITR4_19.txtSalAllow.Text))
                ' Adds txtSal16iaDed back onto txtSalIncome, as in case "1".
                cmd.Parameters.AddWithValue("SalaryIncome", Val(frmITR4_19.txtSalIncome.Text) + Val(frmITR4_19.txtSal16iaDed.Text))
                cmd.Parameters.AddWithValue("ProfTax", Val(frmITR4_19.txtSal16iiiDed.Text))
                cmd.Parameters.AddWithValue("EntertainmentAllow", Val(frmITR4_19.txtSal16iiDed.Text))
                cmd.Parameters.AddWithValue("SalFromForm16", "Yes")
                cmd.Parameters.AddWithValue("EmplomentType", frmITR4_19.cboEmployerCategory.Text)
                cmd.Parameters.AddWithValue("SrNo", 1)
                cmd.ExecuteNonQuery()

                strsql = "Delete From Sal_17desc where AssesseeNo=" & lnAssNoNew.ToString & " and AY='" & strAY & "' "
                RunSql(strsql)
                strsql = "Delete From SalAllow10 where AssesseeNo=" & lnAssNoNew.ToString & " and AY='" & strAY & "' "
                RunSql(strsql)
                ' Only non-zero heads produce Sal_17desc rows, with EmployerId 1 and SalType
                ' 17(1), 17(2) or 17(3).
                If Val(frmITR4_19.txtSal.Text) <> 0 Then
                    strsql = "insert into Sal_17desc (AssesseeNo,AY,EmployerId,AllowDesc,AllowAmount,SalType)values(" & lnAssNoNew.ToString & ",'" & strAY &
                        "',1,'Basic Salary','" & Val(frmITR4_19.txtSal.Text).ToString & "','17(1)')"
                    RunSql(strsql)
                End If
                If Val(frmITR4_19.txtSalPer.Text) <> 0 Then
                    strsql = "insert into Sal_17desc (AssesseeNo,AY,EmployerId,AllowDesc,AllowAmount,SalType)values(" & lnAssNoNew.ToString & ",'" & strAY &
                    "',1,'','" & Val(frmITR4_19.txtSalPer.Text).ToString & "','17(2)')"
                    RunSql(strsql)
                End If
                If Val(frmITR4_19.txtSalLieu.Text) <> 0 Then
                    strsql = "insert into Sal_17desc (AssesseeNo,AY,EmployerId,AllowDesc,AllowAmount,SalType)values(" & lnAssNoNew.ToString & ",'" & strAY &
                    "',1,'','" & Val(frmITR4_19.txtSalLieu.Text).ToString & "','17(3)')"
                    RunSql(strsql)
                End If
                ' An empty grid gives -1 and the allowance loop runs zero times.
                Dim intRows As Short = frmITR4_19.sprSalAllowance_Sheet1.NonEmptyRowCount - 1
                For intcount As Short = 0 To intRows
                    strsql = "insert into SalAllow10 (AssesseeNo,AY,EmployerId,AllowDesc,AllowAmount)values(" & lnAssNoNew.ToString & ",'" & strAY &
                    "',1,'" & MySqlHelper.EscapeString(frmITR4_19.sprSalAllowance_Sheet1.Cells(intcount, 0).Text) & "','" & Val(frmITR4_19.sprSalAllowance_Sheet1.Cells(intcount, 2).Value).ToString & "')"
                    RunSql(strsql)
                Next
            Case "2"
                strsql = "Delete from SalaryForm16 where AssesseeNo=" & lnAssNoNew.ToString & " and AY='" & strAY & "'"
                RunSql(strsql)
                ' Read as raw text before the zero test, then passed unchanged into every employer
                ' row below.
                Dim EntertainmentAllow As String = frmITR2_19.txtSal16ii.Text
                If Val(frmITR2_19.txtSalaryIncome.Text) = 0 Then Exit Sub
                Dim AllowanceExe As Double = 0
                Dim EmpID As Integer
                ' One SalaryForm16 row per non-empty grid row. Column 0 is the employer name and
                ' column 1 the PAN that links the row to EmployerDetails.
                For i As Short = 0 To frmITR2_19.sprSalary_Sheet1.NonEmptyRowCount - 1
                    Dim cmd As MySqlCommand
                    strsql = "select EmpId from EmployerDetails where PAN='" & MySqlHelper.EscapeString(frmITR2_19.sprSalary_Sheet1.Cells(i, 1).Text) & "'"
                    ' Val turns the looked-up id into a number, and 0 is taken to mean no employer
                    ' with this PAN is stored yet.
                    EmpID = Val(Getsqlvalue(strsql, Nothing).ToString)
                    If EmpID = 0 Then
                        ' The new employer row takes grid columns 0 to 5 as name, PAN, address,
                        ' city, state and PIN.
                        strsql = "Insert into EmployerDetails(EmpName,EmpAddress,EmpCity,EmpState,PIN,PAN) values(@EmpName,@EmpAddress,@EmpCity,@EmpState,@PIN,@PAN)"
                        ' @@Identity is kept per connection, so it is read through the same
                        ' command and connection right after the insert to get the new EmpId.
                        Dim strEmp As String = "Select @@Identity"
                        If cnTPITMysql.State = ConnectionState.Open Then
                        Else
                            cnTPITMysql.Open()
                        End If
                        cmd = New MySqlCommand(strsql, cnTPITMysql)
                        cmd.Parameters.AddWithValue("EmpName", frmITR2_19.sprSalary_Sheet1.Cells(i, 0).Text)
                        cmd.Parameters.AddWithValue("PAN", frmITR2_19.sprSalary_Sheet1.Cells(i, 1).Text)
                        cmd.Parameters.AddWithValue("EmpAddress", frmITR2_19.sprSalary_Sheet1.Cells(i, 2).Text)
                        cmd.Parameters.AddWithValue("EmpCity", frmITR2_19.sprSalary_Sheet1.Cells(i, 3).Text)
                        cmd.Parameters.AddWithValue("EmpState", frmITR2_19.sprSalary_Sheet1.Cells(i, 4).Text)
                        cmd.Parameters.AddWithValue("PIN", frmITR2_19.sprSalary_Sheet1.Cells(i, 5).Text)
                        cmd.ExecuteNonQuery()
                        cmd.CommandText = strEmp
                        EmpID = cmd.ExecuteScalar
                    End If
                    strsql = "Insert into SalaryForm16 " &
                    "(AssesseeNo,AY,EmployerName,EmployerId,SalaryProvision,ValuePerk,ProfitLieo,TotalSalary,AllowanceExempt,EntertainmentAllow,SalaryIncome,ProfTax,SalFromForm16,EmplomentType,SrNo)" &
                    "Values(@AssesseeNo,@AY,@EmployerName,@EmployerId,@SalaryProvision,@ValuePerk,@ProfitLieo,@TotalSalary,@AllowanceExempt,@EntertainmentAllow,@SalaryIncome,@ProfTax,@SalFromForm16,@EmplomentType,@SrNo)"
                    ' This check matters because the previous iteration closed the connection
                    ' after its insert.
                    If cnTPITMysql.State = ConnectionState.Open Then
                    Else
                        cnTPITMysql.Open()
                    End If
                    ' Salary heads come from grid columns 2, 4 and 6, and the total from column 8.
                    ' The total is taken as entered, not recomputed from the heads.
                    cmd = New MySqlCommand(strsql, cnTPITMysql)
                    cmd.Parameters.AddWithValue("AssesseeNo", lnAssNoNew.ToString)
                    cmd.Parameters.AddWithValue("AY", strAY)
                    cmd.Parameters.AddWithValue("EmployerId", EmpID.ToString)
                    cmd.Parameters.AddWithValue("EmployerName", frmITR2_19.sprSalary_Sheet1.Cells(i, 0).Text)
                    cmd.Parameters.AddWithValue("SalaryProvision", Val(frmITR2_19.sprSalary_Sheet1.Cells(i, 2).Value))
                    cmd.Parameters.AddWithValue("ValuePerk", Val(frmITR2_19.sprSalary_Sheet1.Cells(i, 4).Value))
                    cmd.Parameters.AddWithValue("ProfitLieo", Val(frmITR2_19.sprSalary_Sheet1.Cells(i, 6).Value))
                    cmd.Parameters.AddWithValue("TotalSalary", Val(frmITR2_19.sprSalary_Sheet1.Cells(i, 8).Value))
                    AllowanceExe = 0
                    For k As Short = 0 To frmITR2_19.sprOtherAllowanceDetails_Sheet1.NonEmptyRowCount - 1
                        ' Allowance rows belong to an employer when their column 0 equals that
                        ' employer's 1-based serial. For example, the second salary row (i = 1)
                        ' matches allowance rows whose column 0 is 2.
                        If Val(frmITR2_19.sprOtherAllowanceDetails_Sheet1.Cells(k, 0).Value) = i + 1 Then
                            AllowanceExe += Val(frmITR2_19.sprOtherAllowanceDetails_Sheet1.Cells(k, 2).Value)
                        End If
                    Next
                    ' AllowanceExempt, like ProfTax below, is the form-level total text, so every
                    ' employer row gets the same value.
                    cmd.Parameters.AddWithValue("AllowanceExempt", frmITR2_19.txtTotalOtherAllowance.Text)
                    cmd.Parameters.AddWithValue("EntertainmentAllow", EntertainmentAllow)
                    ' SalaryIncome is read from grid column 12 of this employer's row.
                    cmd.Parameters.AddWithValue("SalaryIncome", Val(frmITR2_19.sprSalary_Sheet1.Cells(i, 12).Value))
                    cmd.Parameters.AddWithValue("ProfTax", frmITR2_19.txtSal16iii.Text)
                    cmd.Parameters.AddWithValue("EmplomentType", frmITR2_19.sprSalary_Sheet1.Cells(i, 9).Text)
                    cmd.Parameters.AddWithValue("SalFromForm16", "Yes")
                    ' SrNo numbers the employers 1, 2, 3 in grid order, and the allowance grid
                    ' uses the same numbers to refer to them.
                    cmd.Parameters.AddWithValue("SrNo", i + 1)
                    cmd.ExecuteNonQuery()
                    ' The connection is closed after each employer's insert, so the next step that
                    ' needs it has to reopen it.
                    cmd.Connection.Close()
                    For j As Short = 0 To frmITR2_19.sprOtherAllowanceDetails_Sheet1.NonEmptyRowCount - 1
                        If Val(frmITR2_19.sprOtherAllowanceDetails_Sheet1.Cells(j, 0).Value) = i + 1 Then
                            ' The EmployerId column gets the serial number from allowance column 0
                            ' (such as 2), not the EmpId. The description in column 1 is escaped
                            ' and the amount in column 2 goes through Val.
                            strsql = "insert into SalAllow10 (AssesseeNo,AY,EmployerId,AllowDesc,AllowAmount)values(" & lnAssNoNew.ToString & ",'" & strAY &
                                "'," & Val(frmITR2_19.sprOtherAllowanceDetails_Sheet1.Cells(j, 0).Value).ToString & ",'" & MySqlHelper.EscapeString(frmITR2_19.sprOtherAllowanceDetails_Sheet1.Cells(j, 1).Text) & "','" & Val(frmITR2_19.sprOtherAllowanceDetails_Sheet1.Cells(j, 2).Value).ToString & "')"
                            RunSql(strsql)
                            AllowanceExe += Val(frmITR2_19.sprOtherAllowanceDetails_Sheet1.Cells(j, 2).Value)
                        End If
                    Next
                Next
                If cnTPITMysql.State = ConnectionState.Open Then
                Else
                    cnTPITMysql.Open()
                End If
                Dim cmd1 As New MySqlCommand(strsql, cnTPITMysql)
                ' All SalAllow10 rows for the assessee and AY are deleted at this point, including
                ' those written inside the employer loop, and the loop below then rewrites the
                ' table from the allowance grid.
                strsql = "Delete from SalAllow10 where AssesseeNo=" & lnAssNoNew.ToString & " and AY='" & strAY & "'"
                RunSql(strsql)
                ' The parameter names are fixed, while each grid row supplies column 0 as
                ' AllowDesc and column 1 as AllowAmount. EmployerId is the EmpID left over from
                ' the last employer processed.
                strsql = "Insert into SalAllow10 (AssesseeNo,AY,EmployerId,AllowDesc,AllowAmount)Values(@AssesseeNo,@AY,@EmployerId,@AllowDesc,@AllowAmount)"
                If cnTPITMysql.State = ConnectionState.Open Then
                Else
                    cnTPITMysql.Open()
                End If
                Dim cmd2 As New MySqlCommand(strsql, cnTPITMysql)
                For k As Short = 0 To frmITR2_19.sprOtherAllowanceDetails_Sheet1.NonEmptyRowCount - 1
                    cmd2.Parameters.AddWithValue("AssesseeNo", lnAssNoNew.ToString)
                    cmd2.Parameters.AddWithValue("AY", strAY)
                    cmd2.Parameters.AddWithValue("EmployerId", EmpID.ToString)
                    cmd2.Parameters.AddWithValue("AllowDesc", frmITR2_19.sprOtherAllowanceDetails_Sheet1.Cells(k, 0).Text)
                    cmd2.Parameters.AddWithValue("AllowAmount", Val(frmITR2_19.sprOtherAllowanceDetails_Sheet1.Cells(k, 1).Value))
                    cmd2.ExecuteNonQuery()
                    ' Clearing the parameters is required because one command is reused. Without
                    ' it, the next AddWithValue would add a second parameter with the same name.
                    cmd2.Parameters.Clear()
                Next
                ' Passes the EmpID of the last grid row processed. It is 0 if the salary grid had
                ' no rows.
                Sal_17Type(lnAssNoNew, EmpID, ITRName)
            Case "3"
                ' The delete runs before the zero test, so an empty or zero salary income still
                ' removes the assessee's stored SalaryForm16 rows for this AY.
                strsql = "Delete from SalaryForm16 where AssesseeNo=" & lnAssNoNew.ToString & " and AY='" & strAY & "'"
                RunSql(strsql)
                If Val(frmITR3_19.txtSalaryIncome.Text) = 0 Then Exit Sub
                Dim AllowanceExe As Double = 0
                Dim EmpID As Integer
                Dim cmd As MySqlCommand
                ' Same per-employer flow as case "2", but the connection is not closed between
                ' iterations, so the open checks find it already open.
                For i As Short = 0 To frmITR3_19.sprSalary_Sheet1.NonEmptyRowCount - 1
                    strsql = "select EmpId from EmployerDetails where PAN='" & MySqlHelper.EscapeString(frmITR3_19.sprSalary_Sheet1.Cells(i, 1).Text) & "'"
                    ' A PAN with no stored employer gives 0, which triggers the insert below.
                    EmpID = Val(Getsqlvalue(strsql, Nothing).ToString)
                    If EmpID = 0 Then
                        strsql = "Insert into EmployerDetails(EmpName,EmpAddress,EmpCity,EmpState,PIN,PAN) values(@EmpName,@EmpAddress,@EmpCity,@EmpState,@PIN,@PAN)"
                        ' Read on the same connection as the insert, since @@Identity only reports
                        ' ids created on that connection.
                        Dim strEmp As String = "Select @@Identity"
                        If cnTPITMysql.State = ConnectionState.Open Then
                        Else
                            cnTPITMysql.Open()
                        End If
                        cmd = New MySqlCommand(strsql, cnTPITMysql)
                        cmd.Parameters.AddWithValue("EmpName", frmITR3_19.sprSalary_Sheet1.Cells(i, 0).Text)
                        cmd.Parameters.AddWithValue("PAN", frmITR3_19.sprSalary_Sheet1.Cells(i, 1).Text)
                        cmd.Parameters.AddWithValue("EmpAddress", frmITR3_19.sprSalary_Sheet1.Cells(i, 2).Text)
                        cmd.Parameters.AddWithValue("EmpCity", frmITR3_19.sprSalary_Sheet1.Cells(i, 3).Text)
                        cmd.Parameters.AddWithValue("EmpState", frmITR3_19.sprSalary_Sheet1.Cells(i, 4).Text)
                        cmd.Parameters.AddWithValue("PIN", frmITR3_19.sprSalary_Sheet1.Cells(i, 5).Text)
                        cmd.ExecuteNonQuery()
                        cmd.CommandText = strEmp
                        EmpID = cmd.ExecuteScalar
                    End If
                    strsql = "Insert into SalaryForm16 " &
                    "(AssesseeNo,AY,EmployerName,EmployerId,SalaryProvision,ValuePerk,ProfitLieo,TotalSalary,AllowanceExempt,EntertainmentAllow,SalaryIncome,ProfTax,SalFromForm16,EmplomentType,SrNo)" &
                    "Values(@AssesseeNo,@AY,@EmployerName,@EmployerId,@SalaryProvision,@ValuePerk,@ProfitLieo,@TotalSalary,@AllowanceExempt,@EntertainmentAllow,@SalaryIncome,@ProfTax,@SalFromForm16,@EmplomentType,@SrNo)"
                    If cnTPITMysql.State = ConnectionState.Open Then
                    Else
                        cnTPITMysql.Open()
                    End If
                    ' Columns 2, 4, 6 and 8 give the three salary heads and the total, column 9
                    ' the employment type and column 12 the salary income.
                    cmd = New MySqlCommand(strsql, cnTPITMysql)
                    cmd.Parameters.AddWithValue("AssesseeNo", lnAssNoNew.ToString)
                    cmd.Parameters.AddWithValue("AY", strAY)
                    cmd.Parameters.AddWithValue("EmployerId", EmpID.ToString)
                    cmd.Parameters.AddWithValue("EmployerName", frmITR3_19.sprSalary_Sheet1.Cells(i, 0).Text)
                    cmd.Parameters.AddWithValue("SalaryProvision", Val(frmITR3_19.sprSalary_Sheet1.Cells(i, 2).Value))
                    cmd.Parameters.AddWithValue("ValuePerk", Val(frmITR3_19.sprSalary_Sheet1.Cells(i, 4).Value))
                    cmd.Parameters.AddWithValue("ProfitLieo", Val(frmITR3_19.sprSalary_Sheet1.Cells(i, 6).Value))
                    cmd.Parameters.AddWithValue("TotalSalary", Val(frmITR3_19.sprSalary_Sheet1.Cells(i, 8).Value))
                    AllowanceExe = 0
                    For k As Short = 0 To frmITR3_19.sprOtherAllowanceDetails_Sheet1.NonEmptyRowCount - 1
                        ' Matches allowance rows to this employer by the 1-based serial in
                        ' allowance column 0.
                        If Val(frmITR3_19.sprOtherAllowanceDetails_Sheet1.Cells(k, 0).Value) = i + 1 Then
                            AllowanceExe += Val(frmITR3_19.sprOtherAllowanceDetails_Sheet1.Cells(k, 2).Value)
                        End If
                    Next
                    cmd.Parameters.AddWithValue("AllowanceExempt", frmITR3_19.txtTotalOtherAllowance.Text)
                    ' Entertainment allowance and professional tax are form-level text boxes, so
                    ' each employer row stores the same figures.
                    cmd.Parameters.AddWithValue("EntertainmentAllow", frmITR3_19.txtSal16ii.Text)
                    cmd.Parameters.AddWithValue("SalaryIncome", Val(frmITR3_19.sprSalary_Sheet1.Cells(i, 12).Value))
                    cmd.Parameters.AddWithValue("ProfTax", frmITR3_19.txtSal16iii.Text)
                    cmd.Parameters.AddWithValue("SalFromForm16", "Yes")
                    cmd.Parameters.AddWithValue("EmplomentType", frmITR3_19.sprSalary_Sheet1.Cells(i, 9).Text)
                    ' i + 1 keeps SrNo in step with the serials used in the allowance grid.
                    cmd.Parameters.AddWithValue("SrNo", i + 1)
                    cmd.ExecuteNonQuery()
                    ' Here the SalAllow10 rows written per employer are the final ones, with the
                    ' serial number in EmployerId. No later delete-and-rewrite follows as in case
                    ' "2".
                    For j As Short = 0 To frmITR3_19.sprOtherAllowanceDetails_Sheet1.NonEmptyRowCount - 1
                        If Val(frmITR3_19.sprOtherAllowanceDetails_Sheet1.Cells(j, 0).Value) = i + 1 Then
                            strsql = "insert into SalAllow10 (AssesseeNo,AY,EmployerId,AllowDesc,AllowAmount)values(" & lnAssNoNew.ToString & ",'" & strAY &
                                "'," & Val(frmITR3_19.sprOtherAllowanceDetails_Sheet1.Cells(j, 0).Value).ToString & ",'" & MySqlHelper.EscapeString(frmITR3_19.sprOtherAllowanceDetails_Sheet1.Cells(j, 1).Text) & "','" & Val(frmITR3_19.sprOtherAllowanceDetails_Sheet1.Cells(j, 2).Value).ToString & "')"
                            RunSql(strsql)
                            AllowanceExe += Val(frmITR3_19.sprOtherAllowanceDetails_Sheet1.Cells(j, 2).Value)
                        End If
                    Next
                Next
                ' Gets the EmpID of the last salary row processed, or 0 when the grid had no rows.
                Sal_17Type(lnAssNoNew, EmpID, ITRName)
        End Select
    End Sub

End Class
