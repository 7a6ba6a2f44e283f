' Saves the salary section of an income-tax return form to MySQL for one assessee and the
' assessment year held in the shared strAY value, picking the source form from the ITR name. Every
' branch deletes that assessee's SalaryForm16 rows for the year and inserts fresh ones. ITR 1 and
' 4 do this only when salary income is nonzero. ITR 1 and 4 write a single employer row plus
' breakdown rows in Sal_17desc and SalAllow10. ITR 2 and 3 walk a salary grid, find or create an
' EmployerDetails record per row by PAN, insert that employer's SalaryForm16 and allowance rows,
' and then call Sal_17Type. Statements run either as parameterised commands on the shared
' connection cnTPITMysql, which is opened on demand before each one, or through RunSql using the
' shared strsql buffer.
Imports MySql.Data.MySqlClient
Imports Microsoft.Office.Interop
Partial Public Class clsSaveMysqlData

    ''' <summary>
    ''' Reads the open ITR form named by ITRName ("1", "2", "3" or "4") and rewrites its salary rows
    ''' for assessee lnAssNoNew. Any other ITRName matches no Case, so nothing is read or written.
    ''' </summary>
    Private Sub SaveSalary2020(ITRName As String, ByVal lnAssNoNew As Long)
        ' lnEmployerId is an Integer field that starts at 0, so ITR 1 and 4 store EmployerId 0
        ' when no employer name is found. lnMainEmployerid is reused as a grid row index.
        Dim lnEmployerId As Integer, lnEmployerId2 As Integer, cmd As MySqlCommand, strEmpName As String, lnTotalotherAllowance As Double, i As Short, lnMainEmployerid As Integer
        Dim cmdEmpName As MySqlCommand
        ' Holds the raw text of the ITR 2 form's txtSal16ii box, which is later stored as
        ' EntertainmentAllow.
        Dim lncboindex As String

        ' ITR 1 and 4 share one layout (a single employer), and ITR 2 and 3 share another (one
        ' SalaryForm16 row per salary-grid row).
        Select Case ITRName
            Case "1"
                With frmITR1_20
                    ' This exit comes before any delete, so with zero salary income the rows saved
                    ' earlier for this assessee and year stay as they were. Val of empty text is
                    ' 0.
                    If Val(.txtSalIncome.Text) = 0 Then Exit Sub

                    ' Deleting and then inserting makes a repeated save replace the row instead of
                    ' adding a second one for the same assessee and year.
                    strsql = "Delete from SalaryForm16 where AssesseeNo=" & lnAssNoNew.ToString & " and AY='" & strAY & "'"
                    RunSql((strsql))
                    strEmpName = ""
                    ' Takes the first row whose column 0 is non-blank as the employer name. Later
                    ' rows are ignored because only one SalaryForm16 row is written in this
                    ' branch.
                    For lnMainEmployerid = 0 To .sprTDS16AB_Sheet1.NonEmptyRowCount - 1
                        If .sprTDS16AB_Sheet1.Cells(lnMainEmployerid, 0).Text <> "" Then
                            strEmpName = .sprTDS16AB_Sheet1.Cells(lnMainEmployerid, 0).Text
                            Exit For
                        End If
                    Next

                    ' Looks the employer up by exact name. When no row matches, ExecuteScalar
                    ' gives Nothing, Convert.ToString turns it into an empty string, and Val gives
                    ' 0.
                    If strEmpName <> "" Then
                        strsql = "select EmpId from EmployerDetails where EmpName=@EmpName"
                        ' Opens the shared connection only if it is not already open, so commands
                        ' can run whatever state earlier code left it in.
                        If cnTPITMysql.State = ConnectionState.Open Then Else cnTPITMysql.Open()
                        cmdEmpName = New MySqlCommand(strsql, cnTPITMysql)
                        cmdEmpName.Parameters.AddWithValue("EmpName", strEmpName)
                        lnEmployerId = Val(Convert.ToString(cmdEmpName.ExecuteScalar))
                    End If

                    ' Writes one SalaryForm16 row for the single employer. SrNo is fixed at 1
                    ' below, and the breakdown rows inserted later use EmployerId 1 to point back
                    ' to it.
                    strsql = "Insert into SalaryForm16 (AssesseeNo,AY,EmployerName,EmployerId,SalaryProvision,ValuePerk,ProfitLieo,TotalSalary,AllowanceExempt,SalaryIncome,ProfTax,SalFromForm16,EntertainmentAllow,EmplomentType,SrNo)Values(@AssesseeNo,@AY,@EmployerName,@EmployerId,@SalaryProvision,@ValuePerk,@ProfitLieo,@TotalSalary,@AllowanceExempt,@SalaryIncome,@ProfTax,@SalFromForm16,@EntertainmentAllow,@EmplomentType,@SrNo)"
                    If cnTPITMysql.State = ConnectionState.Open Then Else cnTPITMysql.Open()
                    cmd = New MySqlCommand(strsql, cnTPITMysql)

                    cmd.Parameters.AddWithValue("AssesseeNo", lnAssNoNew.ToString)
                    cmd.Parameters.AddWithValue("AY", strAY)
                    cmd.Parameters.AddWithValue("EmployerId", lnEmployerId.ToString)
                    cmd.Parameters.AddWithValue("EmployerName", strEmpName)
                    cmd.Parameters.AddWithValue("SalaryProvision", Val(.txtSal.Text))
                    cmd.Parameters.AddWithValue("ValuePerk", Val(.txtSalPer.Text))
                    cmd.Parameters.AddWithValue("ProfitLieo", Val(.txtSalLieu.Text))
                    ' Sums the three salary components. For example, 500000 basic, 20000
                    ' perquisites and 0 in lieu give a TotalSalary of 520000.
                    cmd.Parameters.AddWithValue("TotalSalary", Val(.txtSal.Text) + Val(.txtSalPer.Text) + Val(.txtSalLieu.Text))
                    cmd.Parameters.AddWithValue("AllowanceExempt", Val(.txtSalAllow.Text))
                    ' Adds the 16(ia) deduction back onto the income box. For example, an income
                    ' of 450000 with a deduction of 50000 stores 500000 as SalaryIncome.
                    cmd.Parameters.AddWithValue("SalaryIncome", Val(.txtSalIncome.Text) + Val(.txtSal16iaDed.Text))
                    cmd.Parameters.AddWithValue("ProfTax", Val(.txtSal16iiiDed.Text))
                    cmd.Parameters.AddWithValue("EntertainmentAllow", Val(.txtSal16iiDed.Text))
                    ' Every row written by this method is marked as coming from Form 16.
                    cmd.Parameters.AddWithValue("SalFromForm16", "Yes")
                    cmd.Parameters.AddWithValue("EmplomentType", .cboEmployerCategory.Text)
                    cmd.Parameters.AddWithValue("SrNo", 1)
                    cmd.ExecuteNonQuery()

                    ' Clears both breakdown tables for this assessee and year before re-inserting,
                    ' so rows removed on the form do not survive the save.
                    strsql = "Delete From Sal_17desc where AssesseeNo=" & lnAssNoNew.ToString & " and AY='" & strAY & "' "
                    RunSql(strsql)

                    strsql = "Delete From SalAllow10 where AssesseeNo=" & lnAssNoNew.ToString & " and AY='" & strAY & "' "
                    RunSql(strsql)


                    ' Writes a Sal_17desc row only for nonzero components. Each row is tagged with
                    ' its section label: 17(1) for salary, 17(2) for perquisites, 17(3) for profit
                    ' in lieu. EmployerId 1 matches the SrNo of the single SalaryForm16 row.
                    If Val(.txtSal.Text) <> 0 Then
                        strsql = "insert into Sal_17desc (AssesseeNo,AY,EmployerId,AllowDesc,AllowAmount,SalType)values(" & lnAssNoNew.ToString & ",'" & strAY & "',1,'Basic Salary','" & Val(.txtSal.Text).ToString & "','17(1)')"
                        RunSql(strsql)
                    End If

                    If Val(.txtSalPer.Text) <> 0 Then
                        strsql = "insert into Sal_17desc (AssesseeNo,AY,EmployerId,AllowDesc,AllowAmount,SalType)values(" & lnAssNoNew.ToString & ",'" & strAY & "',1,'','" & Val(.txtSalPer.Text).ToString & "','17(2)')"
                        RunSql(strsql)
                    End If

                    If Val(.txtSalLieu.Text) <> 0 Then
                        strsql = "insert into Sal_17desc (AssesseeNo,AY,EmployerId,AllowDesc,AllowAmount,SalType)values(" & lnAssNoNew.ToString & ",'" & strAY & "',1,'','" & Val(.txtSalLieu.Text).ToString & "','17(3)')"
                        RunSql(strsql)
                    End If

                    ' Inserts one SalAllow10 row for each allowance-grid row up to
                    ' NonEmptyRowCount, taking the description from column 0 and the amount from
                    ' column 2. A new command is built on each pass so parameters do not pile up
                    ' on one command.
                    For i = 0 To .sprSalAllowance_Sheet1.NonEmptyRowCount - 1
                        strsql = "insert into SalAllow10 (AssesseeNo,AY,EmployerId,AllowDesc,AllowAmount)values(@AssesseeNo,@AY,1,@AllowDesc,@AllowAmount)"
                        If cnTPITMysql.State = ConnectionState.Open Then Else cnTPITMysql.Open()
                        cmdEmpName = New MySqlCommand(strsql, cnTPITMysql)
                        cmdEmpName.Parameters.AddWithValue("AssesseeNo", lnAssNoNew.ToString)
                        cmdEmpName.Parameters.AddWithValue("AY", strAY)
                        cmdEmpName.Parameters.AddWithValue("AllowDesc", .sprSalAllowance_Sheet1.Cells(i, 0).Text)
                        ' The amount is stored as the text form of Val of the cell, so an empty
                        ' cell is stored as 0.
                        cmdEmpName.Parameters.AddWithValue("AllowAmount", Val(.sprSalAllowance_Sheet1.Cells(i, 2).Value).ToString)
                        cmdEmpName.ExecuteNonQuery()

                    Next
                End With
            ' Same steps as ITR 1. The only difference is that the employer name comes from the
            ' ITR 4 form's sprTDSOnSalary grid.
            Case "4"
                With frmITR4_20
                    ' The early exit again comes before the deletes, so a zero salary leaves the
                    ' stored rows untouched.
                    If Val(.txtSalIncome.Text) = 0 Then Exit Sub

                    strsql = "Delete from SalaryForm16 where AssesseeNo=" & lnAssNoNew.ToString & " and AY='" & strAY & "'"
                    RunSql((strsql))
                    strEmpName = ""
                    ' Takes the first non-blank name in column 0 of the TDS-on-salary grid as the
                    ' one employer.
                    For lnMainEmployerid = 0 To .sprTDSOnSalary_Sheet1.NonEmptyRowCount - 1
                        If .sprTDSOnSalary_Sheet1.Cells(lnMainEmployerid, 0).Text <> "" Then
                            strEmpName = .sprTDSOnSalary_Sheet1.Cells(lnMainEmployerid, 0).Text
                            Exit For
                        End If
                    Next

                    If strEmpName <> "" Then
                        ' An unknown name yields EmployerId 0, by the same
                        ' Nothing-to-empty-string-to-0 path as ITR 1.
                        strsql = "select EmpId from EmployerDetails where EmpName=@EmpName"
                        If cnTPITMysql.State = ConnectionState.Open Then Else cnTPITMysql.Open()
                        cmdEmpName = New MySqlCommand(strsql, cnTPITMysql)
                        cmdEmpName.Parameters.AddWithValue("EmpName", strEmpName)
                        lnEmployerId = Val(Convert.ToString(cmdEmpName.ExecuteScalar))
                    End If


                    ' One SalaryForm16 row with SrNo 1, built from the same text boxes as ITR 1.
                    strsql = "Insert into SalaryForm16 (AssesseeNo,AY,EmployerName,EmployerId,SalaryProvision,ValuePerk,ProfitLieo,TotalSalary,AllowanceExempt,SalaryIncome,ProfTax,SalFromForm16,EntertainmentAllow,EmplomentType,SrNo)Values(@AssesseeNo,@AY,@EmployerName,@EmployerId,@SalaryProvision,@ValuePerk,@ProfitLieo,@TotalSalary,@AllowanceExempt,@SalaryIncome,@ProfTax,@SalFromForm16,@EntertainmentAllow,@EmplomentType,@SrNo)"
                    If cnTPITMysql.State = ConnectionState.Open Then Else cnTPITMysql.Open()
                    cmd = New MySqlCommand(strsql, cnTPITMysql)

                    cmd.Parameters.AddWithValue("AssesseeNo", lnAssNoNew.ToString)
                    cmd.Parameters.AddWithValue("AY", strAY)
                    cmd.Parameters.AddWithValue("EmployerId", lnEmployerId.ToString)
                    cmd.Parameters.AddWithValue("EmployerName", strEmpName)
                    cmd.Parameters.AddWithValue("SalaryProvision", Val(.txtSal.Text))
                    cmd.Parameters.AddWithValue("ValuePerk", Val(.txtSalPer.Text))
                    cmd.Parameters.AddWithValue("ProfitLieo", Val(.txtSalLieu.Text))
                    cmd.Parameters.AddWithValue("TotalSalary", Val(.txtSal.Text) + Val(.txtSalPer.Text) + Val(.txtSalLieu.Text))
                    cmd.Parameters.AddWithValue("AllowanceExempt", Val(.txtSalAllow.Text))
                    cmd.Parameters.AddWithValue("SalaryIncome", Val(.txtSalIncome.Text) + Val(.txtSal16iaDed.Text))
                    cmd.Parameters.AddWithValue("ProfTax", Val(.txtSal16iiiDed.Text))
                    cmd.Parameters.AddWithValue("EntertainmentAllow", Val(.txtSal16iiDed.Text))
                    cmd.Parameters.AddWithValue("SalFromForm16", "Yes")
                    cmd.Parameters.AddWithValue("EmplomentType", .cboEmployerCategory.Text)
                    cmd.Parameters.AddWithValue("SrNo", 1)
                    cmd.ExecuteNonQuery()

                    ' Clears both breakdown tables so the inserts below fully replace them.
                    strsql = "Delete From Sal_17desc where AssesseeNo=" & lnAssNoNew.ToString & " and AY='" & strAY & "' "
                    RunSql(strsql)

                    strsql = "Delete From SalAllow10 where AssesseeNo=" & lnAssNoNew.ToString & " and AY='" & strAY & "' "
                    RunSql(strsql)


                    ' Only nonzero components get a Sal_17desc row, each tied to EmployerId 1.
                    If Val(.txtSal.Text) <> 0 Then
                        strsql = "insert into Sal_17desc (AssesseeNo,AY,EmployerId,AllowDesc,AllowAmount,SalType)values(" & lnAssNoNew.ToString & ",'" & strAY & "',1,'Basic Salary','" & Val(.txtSal.Text).ToString & "','17(1)')"
                        RunSql(strsql)
                    End If

                    If Val(.txtSalPer.Text) <> 0 Then
                        strsql = "insert into Sal_17desc (AssesseeNo,AY,EmployerId,AllowDesc,AllowAmount,SalType)values(" & lnAssNoNew.ToString & ",'" & strAY & "',1,'','" & Val(.txtSalPer.Text).ToString & "','17(2)')"
                        RunSql(strsql)
                    End If

                    If Val(.txtSalLieu.Text) <> 0 Then
                        strsql = "insert into Sal_17desc (AssesseeNo,AY,EmployerId,AllowDesc,AllowAmount,SalType)values(" & lnAssNoNew.ToString & ",'" & strAY & "',1,'','" & Val(.txtSalLieu.Text).ToString & "','17(3)')"
                        RunSql(strsql)
                    End If

                    ' One SalAllow10 row per allowance-grid row, with the description from column
                    ' 0 and the amount from column 2.
                    For i = 0 To .sprSalAllowance_Sheet1.NonEmptyRowCount - 1
                        strsql = "insert into SalAllow10 (AssesseeNo,AY,EmployerId,AllowDesc,AllowAmount)values(@AssesseeNo,@AY,1,@AllowDesc,@AllowAmount)"
                        If cnTPITMysql.State = ConnectionState.Open Then Else cnTPITMysql.Open()
                        cmdEmpName = New MySqlCommand(strsql, cnTPITMysql)
                        cmdEmpName.Parameters.AddWithValue("AssesseeNo", lnAssNoNew.ToString)
                        cmdEmpName.Parameters.AddWithValue("AY", strAY)
                        cmdEmpName.Parameters.AddWithValue("AllowDesc", .sprSalAllowance_Sheet1.Cells(i, 0).Text)
                        cmdEmpName.Parameters.AddWithValue("AllowAmount", Val(.sprSalAllowance_Sheet1.Cells(i, 2).Value).ToString)
                        cmdEmpName.ExecuteNonQuery()
                    Next
                End With
            ' ITR 2 supports several employers, one per row of sprSalary, and each gets its own
            ' SalaryForm16 row.
            Case "2"
                With frmITR2_19
                    ' Unlike ITR 1 and 4, the delete runs before the zero-salary check, so a zero
                    ' salary clears the saved SalaryForm16 rows for this assessee and year.
                    strsql = "Delete from SalaryForm16 where AssesseeNo=" & lnAssNoNew.ToString & " and AY='" & strAY & "'"
                    RunSql((strsql))
                    ' The text is captured before the exit and passed unchanged as
                    ' EntertainmentAllow for every employer row.
                    lncboindex = .txtSal16ii.Text

                    If Val(.txtSalaryIncome.Text) = 0 Then Exit Sub

                    lnTotalotherAllowance = 0
                    ' Each salary-grid row is one employer. The loop resolves the employer's id
                    ' and then writes its SalaryForm16 row and its allowance rows.
                    For lnMainEmployerid = 0 To .sprSalary_Sheet1.NonEmptyRowCount - 1
                        ' Employers are matched by the PAN in column 1. A missing match reads as 0
                        ' through the same Val and Convert.ToString path.
                        strsql = "select EmpId from EmployerDetails where PAN=@PAN"
                        If cnTPITMysql.State = ConnectionState.Open Then Else cnTPITMysql.Open()
                        cmdEmpName = New MySqlCommand(strsql, cnTPITMysql)
                        cmdEmpName.Parameters.AddWithValue("PAN", .sprSalary_Sheet1.Cells(lnMainEmployerid, 1).Text)
                        lnEmployerId2 = Val(Convert.ToString(cmdEmpName.ExecuteScalar))

                        ' Creates the employer when the PAN is unknown. The grid columns are read
                        ' as 0 name, 1 PAN, 2 address, 3 city, 4 state, 5 PIN.
                        If lnEmployerId2 = 0 Then
                            strsql = "Insert into EmployerDetails(EmpName,EmpAddress,EmpCity,EmpState,PIN,PAN) values(@EmpName,@EmpAddress,@EmpCity,@EmpState,@PIN,@PAN)"
                            Dim strSql3 As String = "Select @@Identity"
                            If cnTPITMysql.State = ConnectionState.Open Then Else cnTPITMysql.Open()
                            cmdEmpName = New MySqlCommand(strsql, cnTPITMysql)

                            cmdEmpName.Parameters.AddWithValue("EmpName", .sprSalary_Sheet1.Cells(lnMainEmployerid, 0).Text)
                            cmdEmpName.Parameters.AddWithValue("PAN", .sprSalary_Sheet1.Cells(lnMainEmployerid, 1).Text)
                            cmdEmpName.Parameters.AddWithValue("EmpAddress", .sprSalary_Sheet1.Cells(lnMainEmployerid, 2).Text)
                            cmdEmpName.Parameters.AddWithValue("EmpCity", .sprSalary_Sheet1.Cells(lnMainEmployerid, 3).Text)
                            cmdEmpName.Parameters.AddWithValue("EmpState", .sprSalary_Sheet1.Cells(lnMainEmployerid, 4).Text)
                            cmdEmpName.Parameters.AddWithValue("PIN", .sprSalary_Sheet1.Cells(lnMainEmployerid, 5).Text)
                            cmdEmpName.ExecuteNonQuery()
                            ' Reuses the same command, and so the same open connection, to read
                            ' the generated key. In MySQL, @@IDENTITY is tracked per connection,
                            ' so it has to run straight after the insert on that connection.
                            cmdEmpName.CommandText = strSql3
                            lnEmployerId2 = CInt(cmdEmpName.ExecuteScalar)
                        End If

                        ' Salary-grid columns feed the row as follows: 2 salary, 4 perquisites, 6
                        ' profit in lieu, 8 total, 9 employment type, 12 salary income.
                        strsql = "Insert into SalaryForm16 (AssesseeNo,AY,EmployerName,EmployerId,SalaryProvision,ValuePerk,ProfitLieo,TotalSalary,AllowanceExempt,EntertainmentAllow,SalaryIncome,ProfTax,SalFromForm16,EmplomentType,SrNo)Values(@AssesseeNo,@AY,@EmployerName,@EmployerId,@SalaryProvision,@ValuePerk,@ProfitLieo,@TotalSalary,@AllowanceExempt,@EntertainmentAllow,@SalaryIncome,@ProfTax,@SalFromForm16,@EmplomentType,@SrNo)"


                        If cnTPITMysql.State = ConnectionState.Open Then Else cnTPITMysql.Open()
                        cmdEmpName = New MySqlCommand(strsql, cnTPITMysql)
                        cmdEmpName.Parameters.AddWithValue("AssesseeNo", lnAssNoNew.ToString)
                        cmdEmpName.Parameters.AddWithValue("AY", strAY)
                        cmdEmpName.Parameters.AddWithValue("EmployerId", lnEmployerId2.ToString)
                        cmdEmpName.Parameters.AddWithValue("EmployerName", .sprSalary_Sheet1.Cells(lnMainEmployerid, 0).Text)
                        cmdEmpName.Parameters.AddWithValue("SalaryProvision", Val(.sprSalary_Sheet1.Cells(lnMainEmployerid, 2).Value))
                        cmdEmpName.Parameters.AddWithValue("ValuePerk", Val(.sprSalary_Sheet1.Cells(lnMainEmployerid, 4).Value))
                        cmdEmpName.Parameters.AddWithValue("ProfitLieo", Val(.sprSalary_Sheet1.Cells(lnMainEmployerid, 6).Value))
                        cmdEmpName.Parameters.AddWithValue("TotalSalary", Val(.sprSalary_Sheet1.Cells(lnMainEmployerid, 8).Value))
                        ' Sums the column-2 amounts of the allowance rows whose column 0 equals
                        ' this employer's serial. For example, for the second grid row (index 1,
                        ' serial 2), allowance rows tagged 2 with 3000 and 2000 give 5000.
                        lnTotalotherAllowance = 0
                        Dim j As Short
                        For j = 0 To .sprOtherAllowanceDetails_Sheet1.NonEmptyRowCount - 1
                            If Val(.sprOtherAllowanceDetails_Sheet1.Cells(j, 0).Value) = lnMainEmployerid + 1 Then
                                lnTotalotherAllowance = lnTotalotherAllowance + Val(.sprOtherAllowanceDetails_Sheet1.Cells(j, 2).Value)
                            End If
                        Next
                        ' AllowanceExempt and ProfTax come from the form-level text boxes, so
                        ' every employer row gets the same values.
                        cmdEmpName.Parameters.AddWithValue("AllowanceExempt", .txtTotalOtherAllowance.Text)
                        cmdEmpName.Parameters.AddWithValue("EntertainmentAllow", lncboindex)
                        cmdEmpName.Parameters.AddWithValue("SalaryIncome", Val(.sprSalary_Sheet1.Cells(lnMainEmployerid, 12).Value))
                        cmdEmpName.Parameters.AddWithValue("ProfTax", .txtSal16iii.Text)
                        cmdEmpName.Parameters.AddWithValue("EmplomentType", .sprSalary_Sheet1.Cells(lnMainEmployerid, 9).Text)
                        cmdEmpName.Parameters.AddWithValue("SalFromForm16", "Yes")
                        ' SrNo is the 1-based grid position, and it is the number that allowance
                        ' rows carry in their column 0.
                        cmdEmpName.Parameters.AddWithValue("SrNo", lnMainEmployerid + 1)
                        cmdEmpName.ExecuteNonQuery()
                        ' Closes the shared connection after the insert. The open-if-closed guard
                        ' before the next command reopens it.
                        cmdEmpName.Connection.Close()
                        ' Writes an SalAllow10 row for each allowance row tagged with this
                        ' employer's serial. EmployerId stores that serial, not the
                        ' EmployerDetails id.
                        For iCnt As Short = 0 To .sprOtherAllowanceDetails_Sheet1.NonEmptyRowCount - 1
                            If Val(.sprOtherAllowanceDetails_Sheet1.Cells(iCnt, 0).Value) = lnMainEmployerid + 1 Then
                                strsql = "insert into SalAllow10 (AssesseeNo,AY,EmployerId,AllowDesc,AllowAmount)values(@AssesseeNo,@AY,@EmployerId,@AllowDesc,@AllowAmount)"
                                If cnTPITMysql.State = ConnectionState.Open Then Else cnTPITMysql.Open()
                                cmdEmpName = New MySqlCommand(strsql, cnTPITMysql)
                                cmdEmpName.Parameters.AddWithValue("AssesseeNo", lnAssNoNew.ToString)
                                cmdEmpName.Parameters.AddWithValue("AY", strAY)
                                cmdEmpName.Parameters.AddWithValue("EmployerId", Val(.sprOtherAllowanceDetails_Sheet1.Cells(iCnt, 0).Value).ToString)
                                cmdEmpName.Parameters.AddWithValue("AllowDesc", .sprOtherAllowanceDetails_Sheet1.Cells(iCnt, 1).Text)
                                cmdEmpName.Parameters.AddWithValue("AllowAmount", Val(.sprOtherAllowanceDetails_Sheet1.Cells(iCnt, 2).Value).ToString)
                                cmdEmpName.ExecuteNonQuery()
                                lnTotalotherAllowance = lnTotalotherAllowance + Val(.sprOtherAllowanceDetails_Sheet1.Cells(iCnt, 2).Value)
                            End If
                        Next
                    Next
                    If cnTPITMysql.State = ConnectionState.Open Then Else cnTPITMysql.Open()
                    cmdEmpName = New MySqlCommand(strsql, cnTPITMysql)

                    ' This delete runs after the employer loop, so it also removes the SalAllow10
                    ' rows the loop just inserted for this assessee and year.
                    strsql = "Delete from SalAllow10 where AssesseeNo=" & lnAssNoNew.ToString & " and AY='" & strAY & "'"
                    RunSql((strsql))

                    ' One command is reused for every row. Parameters.Clear after each execution
                    ' stops names being added twice on the next pass.
                    strsql = "Insert into SalAllow10 (AssesseeNo,AY,EmployerId,AllowDesc,AllowAmount)Values(@AssesseeNo,@AY,@EmployerId,@AllowDesc,@AllowAmount)"
                    If cnTPITMysql.State = ConnectionState.Open Then Else cnTPITMysql.Open()
                    Dim cmd3 As New MySqlCommand(strsql, cnTPITMysql)
                    For lnMainEmployerid = 0 To .sprOtherAllowanceDetails_Sheet1.NonEmptyRowCount - 1
                        cmd3.Parameters.AddWithValue("AssesseeNo", lnAssNoNew.ToString)
                        cmd3.Parameters.AddWithValue("AY", strAY)
                        ' Every row gets lnEmployerId2, which at this point holds the id of the
                        ' last salary-grid row processed. Here the description is read from column
                        ' 0 and the amount from column 1.
                        cmd3.Parameters.AddWithValue("EmployerId", lnEmployerId2.ToString)
                        cmd3.Parameters.AddWithValue("AllowDesc", .sprOtherAllowanceDetails_Sheet1.Cells(lnMainEmployerid, 0).Text)
                        cmd3.Parameters.AddWithValue("AllowAmount", Val(.sprOtherAllowanceDetails_Sheet1.Cells(lnMainEmployerid, 1).Value))
                        cmd3.ExecuteNonQuery()
                        cmd3.Parameters.Clear()
                    Next
                    ' Passes the last employer's id on to Sal_17Type. If the salary grid has no
                    ' rows, lnEmployerId2 is still 0.
                    Call Sal_17Type(lnAssNoNew, lnEmployerId2, ITRName)
                End With
            ' Same multi-employer flow as ITR 2, read from frmITR3_19, without the connection
            ' close and without the final SalAllow10 rewrite.
            Case "3"
                With frmITR3_19
                    ' The delete runs before the zero-salary exit, so a zero salary still clears
                    ' the saved SalaryForm16 rows.
                    strsql = "Delete from SalaryForm16 where AssesseeNo=" & lnAssNoNew.ToString & " and AY='" & strAY & "'"
                    RunSql((strsql))
                    If Val(.txtSalaryIncome.Text) = 0 Then Exit Sub

                    lnTotalotherAllowance = 0
                    ' One pass per salary-grid row: resolve the employer by PAN, create it if
                    ' needed, then write its SalaryForm16 and allowance rows.
                    For lnMainEmployerid = 0 To .sprSalary_Sheet1.NonEmptyRowCount - 1
                        strsql = "select EmpId from EmployerDetails where PAN=@PAN"
                        If cnTPITMysql.State = ConnectionState.Open Then Else cnTPITMysql.Open()
                        cmdEmpName = New MySqlCommand(strsql, cnTPITMysql)
                        cmdEmpName.Parameters.AddWithValue("PAN", .sprSalary_Sheet1.Cells(lnMainEmployerid, 1).Text)
                        lnEmployerId2 = Val(Convert.ToString(cmdEmpName.ExecuteScalar))

                        ' Adds an EmployerDetails record from grid columns 0 to 5 when no employer
                        ' has this PAN.
                        If lnEmployerId2 = 0 Then
                            strsql = "Insert into EmployerDetails(EmpName,EmpAddress,EmpCity,EmpState,PIN,PAN) values(@EmpName,@EmpAddress,@EmpCity,@EmpState,@PIN,@PAN)"
                            Dim strSql3 As String = "Select @@Identity"
                            If cnTPITMysql.State = ConnectionState.Open Then Else cnTPITMysql.Open()
                            cmdEmpName = New MySqlCommand(strsql, cnTPITMysql)

                            cmdEmpName.Parameters.AddWithValue("EmpName", .sprSalary_Sheet1.Cells(lnMainEmployerid, 0).Text)
                            cmdEmpName.Parameters.AddWithValue("PAN", .sprSalary_Sheet1.Cells(lnMainEmployerid, 1).Text)
                            cmdEmpName.Parameters.AddWithValue("EmpAddress", .sprSalary_Sheet1.Cells(lnMainEmployerid, 2).Text)
                            cmdEmpName.Parameters.AddWithValue("EmpCity", .sprSalary_Sheet1.Cells(lnMainEmployerid, 3).Text)
                            cmdEmpName.Parameters.AddWithValue("EmpState", .sprSalary_Sheet1.Cells(lnMainEmployerid, 4).Text)
                            cmdEmpName.Parameters.AddWithValue("PIN", .sprSalary_Sheet1.Cells(lnMainEmployerid, 5).Text)
                            cmdEmpName.ExecuteNonQuery()
                            ' Runs on the same command and connection as the insert, so @@IDENTITY
                            ' returns the key that insert generated.
                            cmdEmpName.CommandText = strSql3

                            lnEmployerId2 = CInt(cmdEmpName.ExecuteScalar)

                        End If

                        ' Same column mapping as ITR 2: 2 salary, 4 perquisites, 6 in lieu, 8
                        ' total, 9 employment type, 12 income.
                        strsql = "Insert into SalaryForm16 (AssesseeNo,AY,EmployerName,EmployerId,SalaryProvision,ValuePerk,ProfitLieo,TotalSalary,AllowanceExempt,EntertainmentAllow,SalaryIncome,ProfTax,SalFromForm16,EmplomentType,SrNo)Values(@AssesseeNo,@AY,@EmployerName,@EmployerId,@SalaryProvision,@ValuePerk,@ProfitLieo,@TotalSalary,@AllowanceExempt,@EntertainmentAllow,@SalaryIncome,@ProfTax,@SalFromForm16,@EmplomentType,@SrNo)"

                        If cnTPITMysql.State = ConnectionState.Open Then Else cnTPITMysql.Open()
                        cmdEmpName = New MySqlCommand(strsql, cnTPITMysql)
                        cmdEmpName.Parameters.AddWithValue("AssesseeNo", lnAssNoNew.ToString)
                        cmdEmpName.Parameters.AddWithValue("AY", strAY)
                        cmdEmpName.Parameters.AddWithValue("EmployerId", lnEmployerId2.ToString)
                        cmdEmpName.Parameters.AddWithValue("EmployerName", .sprSalary_Sheet1.Cells(lnMainEmployerid, 0).Text)
                        cmdEmpName.Parameters.AddWithValue("SalaryProvision", Val(.sprSalary_Sheet1.Cells(lnMainEmployerid, 2).Value))
                        cmdEmpName.Parameters.AddWithValue("ValuePerk", Val(.sprSalary_Sheet1.Cells(lnMainEmployerid, 4).Value))
                        cmdEmpName.Parameters.AddWithValue("ProfitLieo", Val(.sprSalary_Sheet1.Cells(lnMainEmployerid, 6).Value))
                        cmdEmpName.Parameters.AddWithValue("TotalSalary", Val(.sprSalary_Sheet1.Cells(lnMainEmployerid, 8).Value))
                        ' Totals the column-2 amounts of allowance rows tagged with serial
                        ' lnMainEmployerid + 1.
                        lnTotalotherAllowance = 0
                        Dim j As Short
                        For j = 0 To .sprOtherAllowanceDetails_Sheet1.NonEmptyRowCount - 1
                            If Val(.sprOtherAllowanceDetails_Sheet1.Cells(j, 0).Value) = lnMainEmployerid + 1 Then
                                lnTotalotherAllowance = lnTotalotherAllowance + Val(.sprOtherAllowanceDetails_Sheet1.Cells(j, 2).Value)
                            End If
                        Next
                        cmdEmpName.Parameters.AddWithValue("AllowanceExempt", .txtTotalOtherAllowance.Text)
                        ' Reads txtSal16ii directly instead of through a captured copy. Like
                        ' AllowanceExempt and ProfTax, it is the same for every employer row.
                        cmdEmpName.Parameters.AddWithValue("EntertainmentAllow", .txtSal16ii.Text)

                        cmdEmpName.Parameters.AddWithValue("SalaryIncome", Val(.sprSalary_Sheet1.Cells(lnMainEmployerid, 12).Value))
                        cmdEmpName.Parameters.AddWithValue("ProfTax", .txtSal16iii.Text)
                        cmdEmpName.Parameters.AddWithValue("SalFromForm16", "Yes")
                        cmdEmpName.Parameters.AddWithValue("EmplomentType", .sprSalary_Sheet1.Cells(lnMainEmployerid, 9).Text)
                        ' SrNo is the 1-based grid position that allowance rows use to point at
                        ' this employer.
                        cmdEmpName.Parameters.AddWithValue("SrNo", lnMainEmployerid + 1)
                        cmdEmpName.ExecuteNonQuery()


                        ' Inserts the allowance rows tagged with this employer's serial, storing
                        ' that serial as EmployerId. The connection stays open between passes in
                        ' this branch.
                        For iCnt As Short = 0 To .sprOtherAllowanceDetails_Sheet1.NonEmptyRowCount - 1
                            If Val(.sprOtherAllowanceDetails_Sheet1.Cells(iCnt, 0).Value) = lnMainEmployerid + 1 Then
                                strsql = "insert into SalAllow10 (AssesseeNo,AY,EmployerId,AllowDesc,AllowAmount)values(@AssesseeNo,@AY,@EmployerId,@AllowDesc,@AllowAmount)"
                                If cnTPITMysql.State = ConnectionState.Open Then Else cnTPITMysql.Open()
                                cmdEmpName = New MySqlCommand(strsql, cnTPITMysql)
                                cmdEmpName.Parameters.AddWithValue("AssesseeNo", lnAssNoNew.ToString)
                                cmdEmpName.Parameters.AddWithValue("AY", strAY)
                                cmdEmpName.Parameters.AddWithValue("EmployerId", Val(.sprOtherAllowanceDetails_Sheet1.Cells(iCnt, 0).Value).ToString)
                                cmdEmpName.Parameters.AddWithValue("AllowDesc", .sprOtherAllowanceDetails_Sheet1.Cells(iCnt, 1).Text)
                                cmdEmpName.Parameters.AddWithValue("AllowAmount", Val(.sprOtherAllowanceDetails_Sheet1.Cells(iCnt, 2).Value).ToString)
                                cmdEmpName.ExecuteNonQuery()
                                lnTotalotherAllowance = lnTotalotherAllowance + Val(.sprOtherAllowanceDetails_Sheet1.Cells(iCnt, 2).Value)
                            End If
                        Next


                    Next
                    ' Hands Sal_17Type the id left by the last salary-grid row, or 0 when the grid
                    ' had no rows.
                    Call Sal_17Type(lnAssNoNew, lnEmployerId2, ITRName)
                End With


        End Select


    End Sub

End Class
