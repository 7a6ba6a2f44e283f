' Saves the salary part of an income tax return from the open return form into the SalaryForm16
' and SalAllow10 tables, and for some return types into EmployerDetails too. SaveSalary picks the
' form by return type, clears the assessee's SalaryForm16 rows for the year held in strAY, then
' writes new rows from that form's text boxes or grid. Inserts into SalaryForm16 and
' EmployerDetails use parameterised commands on cnTPIT. Deletes, employer lookups and SalAllow10
' inserts build SQL text and go through Connect. The shared strsql field is overwritten by every
' statement in turn.
Imports System.Data.SqlClient
Imports DITWebLib
Partial Public Class clsSaveData


    ''' <summary>
    ''' ITRName is the return type as text ("1", "2", "3" or "4") and lnAssNo is the assessee key
    ''' used in every WHERE clause and insert. Any other ITRName matches no Case, so nothing is
    ''' deleted or written.
    ''' </summary>
    Private Sub SaveSalary(ByVal ITRName As String, ByVal lnAssNo As Long)
        ' Types 1 and 4 take a single salary from text boxes and write one SalaryForm16 row. Types
        ' 2 and 3 loop over a salary grid and write one row per employer.
        Select Case ITRName
            Case "1"
                ' Val returns 0 for blank or non-numeric text, so an empty salary box ends the
                ' save here, before the delete. Rows saved earlier for this assessee and year are
                ' left untouched.
                If Val(frmITR1.txtSalIncome.Text) = 0 Then Exit Sub
                ' Old rows are removed first so that the insert below replaces them rather than
                ' adding a second row for the same assessee and year.
                strsql = "Delete from SalaryForm16 where AssesseeNo=" & lnAssNo.ToString & " and AY='" & strAY & "'"
                Connect.RunSql(strsql)
                Dim strEmpName As String = ""
                ' The employer name comes from the first non-blank cell in column 0 of the TDS
                ' grid. If every cell is blank, strEmpName stays empty.
                For i As Integer = 0 To frmITR1.sprTDS16AB_Sheet1.NonEmptyRowCount - 1
                    If frmITR1.sprTDS16AB_Sheet1.Cells(i, 0).Text <> "" Then
                        strEmpName = frmITR1.sprTDS16AB_Sheet1.Cells(i, 0).Text
                        Exit For
                    End If
                Next
                ' An Integer starts at 0, so when no employer name was found the row is saved with
                ' EmployerId "0".
                Dim iEmpID As Integer
                If strEmpName <> "" Then
                    ' Single quotes are doubled so that a name containing an apostrophe stays
                    ' inside the SQL string literal.
                    strsql = "select EmpId from EmployerDetails where EmpName='" & strEmpName.Replace("'", "''") & "'"
                    iEmpID = CInt(Val(Connect.Getsqlvalue(strsql, Nothing).ToString))
                End If

                strsql = "Insert into SalaryForm16 (AssesseeNo,AY,EmployerName,EmployerId,SalaryProvision,ValuePerk,ProfitLieo,TotalSalary,AllowanceExempt,SalaryIncome,ProfTax,SalFromForm16,SrNo)Values(@AssesseeNo,@AY,@EmployerName,@EmployerId,@SalaryProvision,@ValuePerk,@ProfitLieo,@TotalSalary,@AllowanceExempt,@SalaryIncome,@ProfTax,@SalFromForm16,@SrNo)"
                ' Because of precedence this reads as (State = Open) = False, so the connection is
                ' opened only when it is not already open.
                If cnTPIT.State = ConnectionState.Open = False Then cnTPIT.Open()

                Dim cmd As New SqlCommand(strsql, cnTPIT)
                cmd.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                cmd.Parameters.AddWithValue("AY", strAY)

                cmd.Parameters.AddWithValue("EmployerId", iEmpID.ToString)
                cmd.Parameters.AddWithValue("EmployerName", strEmpName)
                ' SalaryProvision adds the exempt-allowance box back onto the salary box. For
                ' example, salary 500000 and exempt allowances 20000 give 520000.
                cmd.Parameters.AddWithValue("SalaryProvision", Val(frmITR1.txtSal.Text) + Val(frmITR1.txtExemptOth.Text))
                cmd.Parameters.AddWithValue("ValuePerk", Val(frmITR1.txtSalPer.Text))

                cmd.Parameters.AddWithValue("ProfitLieo", Val(frmITR1.txtSalLieu.Text))
                ' TotalSalary is salary plus exempt allowances plus perquisites plus profits in
                ' lieu. With the numbers above, perquisites 10000 and lieu 0, this gives 530000.
                cmd.Parameters.AddWithValue("TotalSalary", Val(frmITR1.txtSal.Text) + Val(frmITR1.txtExemptOth.Text) + Val(frmITR1.txtSalPer.Text) + Val(frmITR1.txtSalLieu.Text))
                cmd.Parameters.AddWithValue("AllowanceExempt", Val(frmITR1.txtExemptOth.Text))
                cmd.Parameters.AddWithValue("SalaryIncome", Val(frmITR1.txtSalIncome.Text))
                cmd.Parameters.AddWithValue("ProfTax", Val(frmITR1.txtSalDed.Text))
                cmd.Parameters.AddWithValue("SalFromForm16", "Yes")
                ' The single-employer returns always store serial number 1.
                cmd.Parameters.AddWithValue("SrNo", 1)
                cmd.ExecuteNonQuery()

                ' Each non-empty row of the exempt-income grid becomes one SalAllow10 row, with
                ' the description from column 0 and the amount from column 2. The EmployerId
                ' column is written as the literal 1, which matches SrNo above.
                For x As Int16 = 0 To frmITR1.sprExemptIncome_Sheet1.NonEmptyRowCount - 1
                    strsql = "insert into SalAllow10 (AssesseeNo,AY,EmployerId,AllowDesc,AllowAmount)values(" & lnAssNo.ToString & ",'" & strAY & "',1,'" & frmITR1.sprExemptIncome_Sheet1.Cells(x, 0).Text.Replace("'", "''") & "','" & Val(frmITR1.sprExemptIncome_Sheet1.Cells(x, 2).Value).ToString + "')"
                    Connect.RunSql(strsql)
                Next
            Case "4"
                ' Same early exit as for type 1: a zero salary leaves existing rows in place.
                If Val(frmITR4.txtSalIncome.Text) = 0 Then Exit Sub
                strsql = "Delete from SalaryForm16 where AssesseeNo=" & lnAssNo.ToString & " and AY='" & strAY & "'"
                Connect.RunSql(strsql)
                Dim strEmpName As String = ""
                ' The employer name here comes from the TDS-on-salary grid instead of the 16A/B
                ' grid. The first non-blank name wins.
                For i As Integer = 0 To frmITR4.sprTDSOnSalary_Sheet1.NonEmptyRowCount - 1
                    If frmITR4.sprTDSOnSalary_Sheet1.Cells(i, 0).Text <> "" Then
                        strEmpName = frmITR4.sprTDSOnSalary_Sheet1.Cells(i, 0).Text
                        Exit For
                    End If
                Next
                Dim iEmpID As Integer
                If strEmpName <> "" Then
                    strsql = "select EmpId from EmployerDetails where EmpName='" & strEmpName.Replace("'", "''") & "'"
                    iEmpID = CInt(Val(Connect.Getsqlvalue(strsql, Nothing).ToString))
                End If

                strsql = "Insert into SalaryForm16 (AssesseeNo,AY,EmployerName,EmployerId,SalaryProvision,ValuePerk,ProfitLieo,TotalSalary,AllowanceExempt,SalaryIncome,ProfTax,SalFromForm16,SrNo)Values(@AssesseeNo,@AY,@EmployerName,@EmployerId,@SalaryProvision,@ValuePerk,@ProfitLieo,@TotalSalary,@AllowanceExempt,@SalaryIncome,@ProfTax,@SalFromForm16,@SrNo)"
                If cnTPIT.State = ConnectionState.Open = False Then cnTPIT.Open()

                Dim cmd As New SqlCommand(strsql, cnTPIT)
                cmd.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                cmd.Parameters.AddWithValue("AY", strAY)
                cmd.Parameters.AddWithValue("EmployerId", iEmpID.ToString)
                cmd.Parameters.AddWithValue("EmployerName", strEmpName)
                ' Unlike type 1, SalaryProvision also adds the separate allowance box txtSalAllow.
                ' TotalSalary, computed just below, does not add it.
                cmd.Parameters.AddWithValue("SalaryProvision", Val(frmITR4.txtSal.Text) + Val(frmITR4.txtSalAllow.Text) + Val(frmITR4.txtExemptOth.Text))
                cmd.Parameters.AddWithValue("ValuePerk", Val(frmITR4.txtSalPer.Text))

                cmd.Parameters.AddWithValue("ProfitLieo", Val(frmITR4.txtSalLieu.Text))
                cmd.Parameters.AddWithValue("TotalSalary", Val(frmITR4.txtSal.Text) + Val(frmITR4.txtExemptOth.Text) + Val(frmITR4.txtSalPer.Text) + Val(frmITR4.txtSalLieu.Text))
                cmd.Parameters.AddWithValue("AllowanceExempt", Val(frmITR4.txtExemptOth.Text))
                cmd.Parameters.AddWithValue("SalaryIncome", Val(frmITR4.txtSalIncome.Text))
                cmd.Parameters.AddWithValue("ProfTax", Val(frmITR4.txtSalDed.Text))
                cmd.Parameters.AddWithValue("SalFromForm16", "Yes")
                cmd.Parameters.AddWithValue("SrNo", 1)
                cmd.ExecuteNonQuery()

                ' Exempt-income rows are written the same way as for type 1, with EmployerId fixed
                ' at 1.
                For x As Int16 = 0 To frmITR4.sprExemptIncome_Sheet1.NonEmptyRowCount - 1
                    strsql = "insert into SalAllow10 (AssesseeNo,AY,EmployerId,AllowDesc,AllowAmount)values(" & lnAssNo.ToString & ",'" & strAY & "',1,'" & frmITR4.sprExemptIncome_Sheet1.Cells(x, 0).Text.Replace("'", "''") & "','" & Val(frmITR4.sprExemptIncome_Sheet1.Cells(x, 2).Value).ToString + "')"
                    Connect.RunSql(strsql)
                Next
            Case "2"
                ' For types 2 and 3 the delete runs before the zero-salary check. A zero salary
                ' therefore still clears the earlier SalaryForm16 rows and then stops.
                strsql = "Delete from SalaryForm16 where AssesseeNo=" & lnAssNo.ToString & " and AY='" & strAY & "'"
                Connect.RunSql(strsql)
                If Val(frmITR2.txtSalaryIncome.Text) = 0 Then Exit Sub
                Dim iEmpID As Integer
                Dim dblOthAllow As Double = 0.0
                Dim cmd As SqlCommand
                ' Each non-empty row of the salary grid is one employer. Grid row ct is saved with
                ' SrNo ct + 1, and allowance rows refer to that number.
                For ct As Int16 = 0 To frmITR2.sprSalary_Sheet1.NonEmptyRowCount - 1
                    ' Employers are matched by the PAN in column 1. Val turns the lookup text into
                    ' a number, so non-numeric text gives 0 and leads to the insert branch.
                    strsql = "select EmpId from EmployerDetails where PAN='" & frmITR2.sprSalary_Sheet1.Cells(ct, 1).Text.Replace("'", "''") & "'"
                    iEmpID = CInt(Val(Connect.Getsqlvalue(strsql, Nothing).ToString))
                    ' An unknown PAN adds a new EmployerDetails row from grid columns 0 to 5:
                    ' name, PAN, address, city, state, PIN.
                    If iEmpID = 0 Then
                        strsql = "Insert into EmployerDetails(EmpName,EmpAddress,EmpCity,EmpState,PIN,PAN) values(@EmpName,@EmpAddress,@EmpCity,@EmpState,@PIN,@PAN)"
                        Dim strGetId As String = "Select @@Identity"
                        If cnTPIT.State = ConnectionState.Open = False Then cnTPIT.Open()

                        cmd = New SqlCommand(strsql, cnTPIT)
                        cmd.Parameters.AddWithValue("EmpName", frmITR2.sprSalary_Sheet1.Cells(ct, 0).Text)
                        cmd.Parameters.AddWithValue("PAN", frmITR2.sprSalary_Sheet1.Cells(ct, 1).Text)
                        cmd.Parameters.AddWithValue("EmpAddress", frmITR2.sprSalary_Sheet1.Cells(ct, 2).Text)
                        cmd.Parameters.AddWithValue("EmpCity", frmITR2.sprSalary_Sheet1.Cells(ct, 3).Text)
                        cmd.Parameters.AddWithValue("EmpState", frmITR2.sprSalary_Sheet1.Cells(ct, 4).Text)
                        cmd.Parameters.AddWithValue("PIN", frmITR2.sprSalary_Sheet1.Cells(ct, 5).Text)
                        cmd.ExecuteNonQuery()
                        ' The same command object then runs SELECT @@IDENTITY on the same
                        ' connection, which returns the identity value just generated. That value
                        ' becomes iEmpID.
                        cmd.CommandText = strGetId
                        iEmpID = cmd.ExecuteScalar

                    End If
                    ' The cmd variable is replaced with a fresh command, so the employer
                    ' parameters above are not carried into this insert.
                    strsql = "Insert into SalaryForm16 (AssesseeNo,AY,EmployerName,EmployerId,SalaryProvision,ValuePerk,ProfitLieo,TotalSalary,AllowanceExempt,SalaryIncome,ProfTax,SalFromForm16,SrNo)Values(@AssesseeNo,@AY,@EmployerName,@EmployerId,@SalaryProvision,@ValuePerk,@ProfitLieo,@TotalSalary,@AllowanceExempt,@SalaryIncome,@ProfTax,@SalFromForm16,@SrNo)"
                    If cnTPIT.State = ConnectionState.Open = False Then cnTPIT.Open()

                    cmd = New SqlCommand(strsql, cnTPIT)
                    cmd.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                    cmd.Parameters.AddWithValue("AY", strAY)
                    cmd.Parameters.AddWithValue("EmployerId", iEmpID.ToString)
                    cmd.Parameters.AddWithValue("EmployerName", frmITR2.sprSalary_Sheet1.Cells(ct, 0).Text)

                    ' Per-employer figures come from fixed grid columns. Column 6 plus column 10
                    ' is SalaryProvision, column 12 is perquisites and column 13 is profits in
                    ' lieu.
                    cmd.Parameters.AddWithValue("SalaryProvision", Val(frmITR2.sprSalary_Sheet1.Cells(ct, 6).Value) + Val(frmITR2.sprSalary_Sheet1.Cells(ct, 10).Value))
                    cmd.Parameters.AddWithValue("ValuePerk", Val(frmITR2.sprSalary_Sheet1.Cells(ct, 12).Value))

                    cmd.Parameters.AddWithValue("ProfitLieo", Val(frmITR2.sprSalary_Sheet1.Cells(ct, 13).Value))

                    ' TotalSalary is the sum of columns 6, 10, 12 and 13. For example, 400000,
                    ' 30000, 15000 and 5000 give 450000.
                    cmd.Parameters.AddWithValue("TotalSalary", Val(frmITR2.sprSalary_Sheet1.Cells(ct, 6).Value) + Val(frmITR2.sprSalary_Sheet1.Cells(ct, 10).Value) + Val(frmITR2.sprSalary_Sheet1.Cells(ct, 12).Value) + Val(frmITR2.sprSalary_Sheet1.Cells(ct, 13).Value))
                    ' The total is reset for each employer so that allowances are never carried
                    ' over from the previous grid row.
                    dblOthAllow = 0.0
                    For y As Int16 = 0 To (frmITR2.sprOtherAllowanceDetails_Sheet1.NonEmptyRowCount) - 1
                        ' Allowance rows are tied to an employer by the serial number in column 0.
                        ' For the rows (1, 12000), (2, 5000) and (1, 3000), employer ct = 0 gets
                        ' 12000 + 3000 = 15000.
                        If Val(frmITR2.sprOtherAllowanceDetails_Sheet1.Cells(y, 0).Value) = ct + 1 Then dblOthAllow = dblOthAllow + Val(frmITR2.sprOtherAllowanceDetails_Sheet1.Cells(y, 2).Value)
                    Next
                    cmd.Parameters.AddWithValue("AllowanceExempt", dblOthAllow)
                    ' For type 2, taxable salary is read from column 16 and professional tax from
                    ' column 15. Type 3 reads these one column to the left.
                    cmd.Parameters.AddWithValue("SalaryIncome", Val(frmITR2.sprSalary_Sheet1.Cells(ct, 16).Value))
                    cmd.Parameters.AddWithValue("ProfTax", Val(frmITR2.sprSalary_Sheet1.Cells(ct, 15).Value))
                    cmd.Parameters.AddWithValue("SalFromForm16", "Yes")
                    cmd.Parameters.AddWithValue("SrNo", ct + 1)
                    cmd.ExecuteNonQuery()
                    ' The allowance grid is scanned again and each row for this employer becomes
                    ' one SalAllow10 row. The EmployerId column receives the column-0 serial
                    ' number, which matches SrNo, not the EmployerDetails key.
                    For x As Int16 = 0 To frmITR2.sprOtherAllowanceDetails_Sheet1.NonEmptyRowCount - 1
                        If Val(frmITR2.sprOtherAllowanceDetails_Sheet1.Cells(x, 0).Value) = ct + 1 Then
                            strsql = "insert into SalAllow10 (AssesseeNo,AY,EmployerId,AllowDesc,AllowAmount)values(" & lnAssNo.ToString & ",'" & strAY & "'," & Val(frmITR2.sprOtherAllowanceDetails_Sheet1.Cells(x, 0).Value).ToString & ",'" & frmITR2.sprOtherAllowanceDetails_Sheet1.Cells(x, 1).Text.Replace("'", "''") & "','" & Val(frmITR2.sprOtherAllowanceDetails_Sheet1.Cells(x, 2).Value).ToString + "')"
                            Connect.RunSql(strsql)
                            dblOthAllow = dblOthAllow + Val(frmITR2.sprOtherAllowanceDetails_Sheet1.Cells(x, 2).Value)

                        End If

                    Next
                Next
            Case "3"
                ' As for type 2, the old rows are cleared before the zero-salary check.
                strsql = "Delete from SalaryForm16 where AssesseeNo=" & lnAssNo.ToString & " and AY='" & strAY & "'"
                Connect.RunSql(strsql)
                If Val(frmITR3.txtSalaryIncome.Text) = 0 Then Exit Sub

                Dim iEmpID As Integer
                Dim dblOthAllow As Double = 0.0
                Dim cmd As SqlCommand
                ' Mirrors the type 2 loop: each salary grid row is matched or added by PAN, then
                ' saved with SrNo ct + 1.
                For ct As Int16 = 0 To frmITR3.sprSalary_Sheet1.NonEmptyRowCount - 1
                    strsql = "select EmpId from EmployerDetails where PAN='" & frmITR3.sprSalary_Sheet1.Cells(ct, 1).Text.Replace("'", "''") & "'"
                    iEmpID = CInt(Val(Connect.Getsqlvalue(strsql, Nothing).ToString))
                    If iEmpID = 0 Then
                        strsql = "Insert into EmployerDetails(EmpName,EmpAddress,EmpCity,EmpState,PIN,PAN) values(@EmpName,@EmpAddress,@EmpCity,@EmpState,@PIN,@PAN)"
                        Dim strGetId As String = "Select @@Identity"
                        If cnTPIT.State = ConnectionState.Open = False Then cnTPIT.Open()

                        cmd = New SqlCommand(strsql, cnTPIT)
                        cmd.Parameters.AddWithValue("EmpName", frmITR3.sprSalary_Sheet1.Cells(ct, 0).Text)
                        cmd.Parameters.AddWithValue("PAN", frmITR3.sprSalary_Sheet1.Cells(ct, 1).Text)
                        cmd.Parameters.AddWithValue("EmpAddress", frmITR3.sprSalary_Sheet1.Cells(ct, 2).Text)
                        cmd.Parameters.AddWithValue("EmpCity", frmITR3.sprSalary_Sheet1.Cells(ct, 3).Text)
                        cmd.Parameters.AddWithValue("EmpState", frmITR3.sprSalary_Sheet1.Cells(ct, 4).Text)
                        cmd.Parameters.AddWithValue("PIN", frmITR3.sprSalary_Sheet1.Cells(ct, 5).Text)
                        cmd.ExecuteNonQuery()
                        cmd.CommandText = strGetId
                        ' The identity value from the EmployerDetails insert becomes this
                        ' employer's EmployerId.
                        iEmpID = cmd.ExecuteScalar
                    End If
                    strsql = "Insert into SalaryForm16 (AssesseeNo,AY,EmployerName,EmployerId,SalaryProvision,ValuePerk,ProfitLieo,TotalSalary,AllowanceExempt,SalaryIncome,ProfTax,SalFromForm16,SrNo)Values(@AssesseeNo,@AY,@EmployerName,@EmployerId,@SalaryProvision,@ValuePerk,@ProfitLieo,@TotalSalary,@AllowanceExempt,@SalaryIncome,@ProfTax,@SalFromForm16,@SrNo)"
                    If cnTPIT.State = ConnectionState.Open = False Then cnTPIT.Open()

                    cmd = New SqlCommand(strsql, cnTPIT)
                    cmd.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                    cmd.Parameters.AddWithValue("AY", strAY)
                    cmd.Parameters.AddWithValue("EmployerId", iEmpID.ToString)
                    cmd.Parameters.AddWithValue("EmployerName", frmITR3.sprSalary_Sheet1.Cells(ct, 0).Text)

                    cmd.Parameters.AddWithValue("SalaryProvision", Val(frmITR3.sprSalary_Sheet1.Cells(ct, 6).Value) + Val(frmITR3.sprSalary_Sheet1.Cells(ct, 10).Value))
                    cmd.Parameters.AddWithValue("ValuePerk", Val(frmITR3.sprSalary_Sheet1.Cells(ct, 12).Value))

                    cmd.Parameters.AddWithValue("ProfitLieo", Val(frmITR3.sprSalary_Sheet1.Cells(ct, 13).Value))

                    cmd.Parameters.AddWithValue("TotalSalary", Val(frmITR3.sprSalary_Sheet1.Cells(ct, 6).Value) + Val(frmITR3.sprSalary_Sheet1.Cells(ct, 10).Value) + Val(frmITR3.sprSalary_Sheet1.Cells(ct, 12).Value) + Val(frmITR3.sprSalary_Sheet1.Cells(ct, 13).Value))
                    dblOthAllow = 0.0
                    For y As Int16 = 0 To (frmITR3.sprOtherAllowanceDetails_Sheet1.NonEmptyRowCount) - 1
                        If Val(frmITR3.sprOtherAllowanceDetails_Sheet1.Cells(y, 0).Value) = ct + 1 Then dblOthAllow = dblOthAllow + Val(frmITR3.sprOtherAllowanceDetails_Sheet1.Cells(y, 2).Value)
                    Next
                    cmd.Parameters.AddWithValue("AllowanceExempt", dblOthAllow)
                    ' For type 3, taxable salary comes from column 15 and professional tax from
                    ' column 14.
                    cmd.Parameters.AddWithValue("SalaryIncome", Val(frmITR3.sprSalary_Sheet1.Cells(ct, 15).Value))
                    cmd.Parameters.AddWithValue("ProfTax", Val(frmITR3.sprSalary_Sheet1.Cells(ct, 14).Value))
                    cmd.Parameters.AddWithValue("SalFromForm16", "Yes")
                    cmd.Parameters.AddWithValue("SrNo", ct + 1)
                    cmd.ExecuteNonQuery()

                    For x As Int16 = 0 To frmITR3.sprOtherAllowanceDetails_Sheet1.NonEmptyRowCount - 1
                        If Val(frmITR3.sprOtherAllowanceDetails_Sheet1.Cells(x, 0).Value) = ct + 1 Then
                            ' The description comes from column 1 and the amount from column 2.
                            ' Quotes in the description are doubled before it is placed in the SQL
                            ' text.
                            strsql = "insert into SalAllow10 (AssesseeNo,AY,EmployerId,AllowDesc,AllowAmount)values(" & lnAssNo.ToString & ",'" & strAY & "'," & Val(frmITR3.sprOtherAllowanceDetails_Sheet1.Cells(x, 0).Value).ToString & ",'" & frmITR3.sprOtherAllowanceDetails_Sheet1.Cells(x, 1).Text.Replace("'", "''") & "','" & Val(frmITR3.sprOtherAllowanceDetails_Sheet1.Cells(x, 2).Value).ToString + "')"
                            Connect.RunSql(strsql)
                            dblOthAllow = dblOthAllow + Val(frmITR3.sprOtherAllowanceDetails_Sheet1.Cells(x, 2).Value)
                        End If

                    Next
                Next
        End Select

    End Sub


End Class
