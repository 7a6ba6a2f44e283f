' Replaces the stored salary details of one assessee for the assessment year in strAY, using the
' income-tax return form named by the case value. Each branch deletes the SalaryForm16 rows for
' that assessee and year, then inserts new SalaryForm16 rows from the form's text boxes or salary
' grid, and inserts SalAllow10 rows from the form's allowance grid. Forms 1 and 4 write one
' employer row (SrNo 1), looked up by name. Forms 2 and 3 write one row per grid line, looking
' employers up by PAN and adding missing ones to EmployerDetails first. All statements share the
' class-level connection cnTPITMysql and string strsql.
Imports MySql.Data.MySqlClient

Partial Public Class clsSaveMysqlData

    ''' <summary>
    ''' Any ITRName other than "1", "2", "3" or "4" matches no case, so nothing is deleted or
    ''' written.
    ''' </summary>
    Private Sub SaveSalary(ByVal ITRName As String, ByVal lnAssNo As Long)
        Select Case ITRName
            Case "1"

                ' For forms 1 and 4 the zero check comes before the delete, so a zero or
                ' non-numeric salary income leaves the existing SalaryForm16 rows in place. Val
                ' turns blank or non-numeric text into 0.
                If Val(frmITR1.txtSalIncome.Text) = 0 Then Exit Sub
                ' The delete must run before the insert below; otherwise saving twice would leave
                ' two SrNo 1 rows for the same assessee and year.
                strsql = "Delete from SalaryForm16 where AssesseeNo=" & lnAssNo.ToString & " and AY='" & strAY & "'"
                RunSql(strsql)

                Dim lnEmpId As Integer
                Dim strEmployerName As String = ""
                ' Only the first grid row with a non-empty first cell supplies the employer name.
                ' Later rows are ignored. If NonEmptyRowCount is 0 the loop does not run and the
                ' name stays empty.
                For i As Integer = 0 To frmITR1.sprTDS16AB_Sheet1.NonEmptyRowCount - 1
                    If frmITR1.sprTDS16AB_Sheet1.Cells(i, 0).Text <> "" Then
                        strEmployerName = frmITR1.sprTDS16AB_Sheet1.Cells(i, 0).Text

                        Exit For
                    End If
                Next

                ' With no name, lnEmpId keeps its default of 0, and that 0 is stored as
                ' EmployerId.
                If strEmployerName <> "" Then
                    strsql = "select EmpId from EmployerDetails where EmpName=@EmpName"
                    If cnTPITMysql.State <> ConnectionState.Open Then cnTPITMysql.Open()
                    Dim cmdEmp As New MySql.Data.MySqlClient.MySqlCommand(strsql, cnTPITMysql)
                    cmdEmp.Parameters.AddWithValue("EmpName", strEmployerName)
                    ' ExecuteScalar returns Nothing when no employer has this name.
                    ' Convert.ToString turns that into an empty string and Val turns it into 0, so
                    ' an unknown name also gives EmployerId 0 instead of an error.
                    lnEmpId = Val(Convert.ToString(cmdEmp.ExecuteScalar()))
                End If

                ' The column list and the parameter names must stay in step. The parameters are
                ' added by name below, so the order of the AddWithValue calls does not matter.
                strsql = "Insert into SalaryForm16 (AssesseeNo,AY,EmployerName,EmployerId,SalaryProvision,ValuePerk,ProfitLieo,TotalSalary,AllowanceExempt,SalaryIncome,ProfTax,SalFromForm16,SrNo)" &
                "Values(@AssesseeNo,@AY,@EmployerName,@EmployerId,@SalaryProvision,@ValuePerk,@ProfitLieo,@TotalSalary,@AllowanceExempt,@SalaryIncome,@ProfTax,@SalFromForm16,@SrNo)"

                If cnTPITMysql.State <> ConnectionState.Open Then cnTPITMysql.Open()
                Dim cmd As New MySql.Data.MySqlClient.MySqlCommand(strsql, cnTPITMysql)

                cmd.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                cmd.Parameters.AddWithValue("AY", strAY)
                ' The id and the assessee number are passed as strings, so the conversion to the
                ' column types happens on the database side.
                cmd.Parameters.AddWithValue("EmployerId", lnEmpId.ToString)
                cmd.Parameters.AddWithValue("EmployerName", strEmployerName)

                ''''salary uls 15
                cmd.Parameters.AddWithValue("SalaryProvision", Val(frmITR1.txtSal.Text) + Val(frmITR1.txtExemptOth.Text))
                cmd.Parameters.AddWithValue("ValuePerk", Val(frmITR1.txtSalPer.Text))
                cmd.Parameters.AddWithValue("ProfitLieo", Val(frmITR1.txtSalLieu.Text))
                ' TotalSalary is the sum of the four boxes. For example, txtSal 100000,
                ' txtExemptOth 5000, txtSalPer 2000 and txtSalLieu 0 give SalaryProvision 105000
                ' and TotalSalary 107000.
                cmd.Parameters.AddWithValue("TotalSalary", Val(frmITR1.txtSal.Text) + Val(frmITR1.txtExemptOth.Text) + Val(frmITR1.txtSalPer.Text) + Val(frmITR1.txtSalLieu.Text))

                cmd.Parameters.AddWithValue("AllowanceExempt", Val(frmITR1.txtExemptOth.Text))
                cmd.Parameters.AddWithValue("SalaryIncome", Val(frmITR1.txtSalIncome.Text))
                cmd.Parameters.AddWithValue("ProfTax", Val(frmITR1.txtSalDed.Text))
                ' Forms 1 and 4 always write a single employer row, so SrNo is fixed at 1.
                cmd.Parameters.AddWithValue("SalFromForm16", "Yes")
                cmd.Parameters.AddWithValue("SrNo", 1)
                cmd.ExecuteNonQuery()

                ' Each non-empty row of the exempt-income grid becomes one SalAllow10 row, with
                ' the description from column 0 and the amount from column 2.
                For j As Int16 = 0 To frmITR1.sprExemptIncome_Sheet1.NonEmptyRowCount - 1
                    ' EmployerId is written as the literal 1, matching SrNo 1 of the single
                    ' SalaryForm16 row above, and not the EmployerDetails key. Only the
                    ' description is a parameter; the amount goes into the text through Val, so it
                    ' is always numeric.
                    strsql = "insert into SalAllow10 (AssesseeNo,AY,EmployerId,AllowDesc,AllowAmount)" &
                    "values(" & lnAssNo.ToString & ",'" & strAY & "',1,@AllowDesc,'" & Val(frmITR1.sprExemptIncome_Sheet1.Cells(j, 2).Value).ToString & "')"

                    If cnTPITMysql.State <> ConnectionState.Open Then cnTPITMysql.Open()
                    cmd = New MySql.Data.MySqlClient.MySqlCommand(strsql, cnTPITMysql)
                    cmd.Parameters.AddWithValue("AllowDesc", frmITR1.sprExemptIncome_Sheet1.Cells(j, 0).Text)
                    cmd.ExecuteNonQuery()
                Next
            ' Follows the same steps as case "1", but reads frmITR4 and takes the employer name
            ' from its TDS-on-salary grid.
            Case "4"
                'ready to update theinformation in database
                If Val(frmITR4.txtSalIncome.Text) = 0 Then Exit Sub
                ' The zero check just before this line returns first, so as in case "1" a zero
                ' salary income keeps the old rows.
                strsql = "Delete from SalaryForm16 where AssesseeNo=" & lnAssNo.ToString & " and AY='" & strAY & "'"
                RunSql(strsql)

                Dim lnEmpId As Integer
                Dim strEmployerName As String = ""
                ' As in case "1", only the first non-empty name in column 0 is used.
                For i As Integer = 0 To frmITR4.sprTDSOnSalary_Sheet1.NonEmptyRowCount - 1
                    If frmITR4.sprTDSOnSalary_Sheet1.Cells(i, 0).Text <> "" Then
                        strEmployerName = frmITR4.sprTDSOnSalary_Sheet1.Cells(i, 0).Text

                        Exit For
                    End If
                Next

                If strEmployerName <> "" Then
                    strsql = "select EmpId from EmployerDetails where EmpName=@EmpName"
                    If cnTPITMysql.State <> ConnectionState.Open Then cnTPITMysql.Open()
                    Dim cmdEmp As New MySql.Data.MySqlClient.MySqlCommand(strsql, cnTPITMysql)
                    cmdEmp.Parameters.AddWithValue("EmpName", strEmployerName)
                    ' A name that is not found, or a missing name, leaves EmployerId as 0.
                    lnEmpId = Val(Convert.ToString(cmdEmp.ExecuteScalar()))
                End If

                strsql = "Insert into SalaryForm16 (AssesseeNo,AY,EmployerName,EmployerId,SalaryProvision,ValuePerk,ProfitLieo,TotalSalary,AllowanceExempt,SalaryIncome,ProfTax,SalFromForm16,SrNo)" &
                "Values(@AssesseeNo,@AY,@EmployerName,@EmployerId,@SalaryProvision,@ValuePerk,@ProfitLieo,@TotalSalary,@AllowanceExempt,@SalaryIncome,@ProfTax,@SalFromForm16,@SrNo)"

                If cnTPITMysql.State <> ConnectionState.Open Then cnTPITMysql.Open()
                Dim cmd As New MySql.Data.MySqlClient.MySqlCommand(strsql, cnTPITMysql)

                cmd.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                cmd.Parameters.AddWithValue("AY", strAY)
                cmd.Parameters.AddWithValue("EmployerId", lnEmpId.ToString)
                cmd.Parameters.AddWithValue("EmployerName", strEmployerName)

                ''''salary uls 15
                cmd.Parameters.AddWithValue("SalaryProvision", Val(frmITR4.txtSal.Text) + Val(frmITR4.txtSalAllow.Text) + Val(frmITR4.txtExemptOth.Text))
                cmd.Parameters.AddWithValue("ValuePerk", Val(frmITR4.txtSalPer.Text))
                cmd.Parameters.AddWithValue("ProfitLieo", Val(frmITR4.txtSalLieu.Text))
                ' For form 4, SalaryProvision on the line above adds txtSalAllow to txtSal and
                ' txtExemptOth. TotalSalary is the sum of the four boxes listed on this line.
                cmd.Parameters.AddWithValue("TotalSalary", Val(frmITR4.txtSal.Text) + Val(frmITR4.txtExemptOth.Text) + Val(frmITR4.txtSalPer.Text) + Val(frmITR4.txtSalLieu.Text))

                cmd.Parameters.AddWithValue("AllowanceExempt", Val(frmITR4.txtExemptOth.Text))
                cmd.Parameters.AddWithValue("SalaryIncome", Val(frmITR4.txtSalIncome.Text))
                cmd.Parameters.AddWithValue("ProfTax", Val(frmITR4.txtSalDed.Text))
                cmd.Parameters.AddWithValue("SalFromForm16", "Yes")
                cmd.Parameters.AddWithValue("SrNo", 1)
                cmd.ExecuteNonQuery()

                ' SalAllow10 rows use EmployerId 1, the same as SrNo 1 of the form-4 SalaryForm16
                ' row.
                For j As Int16 = 0 To frmITR4.sprExemptIncome_Sheet1.NonEmptyRowCount - 1
                    strsql = "insert into SalAllow10 (AssesseeNo,AY,EmployerId,AllowDesc,AllowAmount)" &
                    "values(" & lnAssNo.ToString & ",'" & strAY & "',1,@AllowDesc,'" & Val(frmITR4.sprExemptIncome_Sheet1.Cells(j, 2).Value).ToString & "')"

                    If cnTPITMysql.State <> ConnectionState.Open Then cnTPITMysql.Open()
                    cmd = New MySql.Data.MySqlClient.MySqlCommand(strsql, cnTPITMysql)
                    cmd.Parameters.AddWithValue("AllowDesc", frmITR4.sprExemptIncome_Sheet1.Cells(j, 0).Text)
                    cmd.ExecuteNonQuery()
                Next
            ' Forms 2 and 3 hold one salary grid row per employer. Each row becomes one
            ' SalaryForm16 row, with SrNo taken from its 1-based position.
            Case "2"
                ' Here the delete runs before the zero check, so a zero salary income clears the
                ' stored rows and writes none.
                strsql = "Delete from SalaryForm16 where AssesseeNo=" & lnAssNo.ToString & " and AY='" & strAY & "'"
                RunSql(strsql)
                If Val(frmITR2.txtSalaryIncome.Text) = 0 Then Exit Sub

                Dim lnEmpId As Integer
                Dim dbAllow As Double = 0
                Dim cmd As MySql.Data.MySqlClient.MySqlCommand
                Dim strId As String

                ' NonEmptyRowCount - 1 is the last index. With an empty grid the loop does not run
                ' and the table stays empty after the delete.
                For j As Int16 = 0 To frmITR2.sprSalary_Sheet1.NonEmptyRowCount - 1

                    ' Employers are matched on PAN, from grid column 1, and not on name. Two rows
                    ' with the same PAN therefore share one EmployerDetails record.
                    strsql = "select EmpId from EmployerDetails where PAN=@PAN"
                    If cnTPITMysql.State <> ConnectionState.Open Then cnTPITMysql.Open()
                    cmd = New MySql.Data.MySqlClient.MySqlCommand(strsql, cnTPITMysql)
                    cmd.Parameters.AddWithValue("PAN", frmITR2.sprSalary_Sheet1.Cells(j, 1).Text)
                    ' As in case "1", a PAN that is not found gives 0 through Convert.ToString and
                    ' Val, and that 0 triggers the insert below.
                    lnEmpId = Val(Convert.ToString(cmd.ExecuteScalar()))

                    ' A new employer record is built from grid columns 0 to 5: name, PAN, address,
                    ' city, state and PIN.
                    If lnEmpId = 0 Then
                        strsql = "Insert into EmployerDetails(EmpName,EmpAddress,EmpCity,EmpState,PIN,PAN) values(@EmpName,@EmpAddress,@EmpCity,@EmpState,@PIN,@PAN)"
                        ' @@Identity gives the id generated by the last insert on this connection.
                        ' It must run on the same cnTPITMysql connection, straight after the
                        ' insert, to return the new EmpId.
                        strId = "Select @@Identity"
                        If cnTPITMysql.State <> ConnectionState.Open Then cnTPITMysql.Open()
                        cmd = New MySql.Data.MySqlClient.MySqlCommand(strsql, cnTPITMysql)
                        cmd.Parameters.AddWithValue("EmpName", frmITR2.sprSalary_Sheet1.Cells(j, 0).Text)
                        cmd.Parameters.AddWithValue("PAN", frmITR2.sprSalary_Sheet1.Cells(j, 1).Text)
                        cmd.Parameters.AddWithValue("EmpAddress", frmITR2.sprSalary_Sheet1.Cells(j, 2).Text)
                        cmd.Parameters.AddWithValue("EmpCity", frmITR2.sprSalary_Sheet1.Cells(j, 3).Text)
                        cmd.Parameters.AddWithValue("EmpState", frmITR2.sprSalary_Sheet1.Cells(j, 4).Text)
                        cmd.Parameters.AddWithValue("PIN", frmITR2.sprSalary_Sheet1.Cells(j, 5).Text)

                        cmd.ExecuteNonQuery()

                        ' The same command object is reused with new text. The old parameters stay
                        ' attached, but the identity query has no placeholders and so does not use
                        ' them.
                        cmd.CommandText = strId

                        ' ExecuteScalar returns an Object, and it is converted to Integer here
                        ' through implicit conversion.
                        lnEmpId = cmd.ExecuteScalar
                    End If


                    strsql = "Insert into SalaryForm16 (AssesseeNo,AY,EmployerName,EmployerId,SalaryProvision,ValuePerk,ProfitLieo,TotalSalary,AllowanceExempt,SalaryIncome,ProfTax,SalFromForm16,SrNo)" &
                    "Values(@AssesseeNo,@AY,@EmployerName,@EmployerId,@SalaryProvision,@ValuePerk,@ProfitLieo,@TotalSalary,@AllowanceExempt,@SalaryIncome,@ProfTax,@SalFromForm16,@SrNo)"

                    If cnTPITMysql.State <> ConnectionState.Open Then cnTPITMysql.Open()
                    cmd = New MySql.Data.MySqlClient.MySqlCommand(strsql, cnTPITMysql)


                    cmd.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                    cmd.Parameters.AddWithValue("AY", strAY)
                    ' The EmpId that was found or just created links this salary row to its
                    ' EmployerDetails record.
                    cmd.Parameters.AddWithValue("EmployerId", lnEmpId.ToString)
                    cmd.Parameters.AddWithValue("EmployerName", frmITR2.sprSalary_Sheet1.Cells(j, 0).Text)

                    ''''salary uls 15
                    cmd.Parameters.AddWithValue("SalaryProvision", Val(frmITR2.sprSalary_Sheet1.Cells(j, 6).Value) + Val(frmITR2.sprSalary_Sheet1.Cells(j, 10).Value))
                    cmd.Parameters.AddWithValue("ValuePerk", Val(frmITR2.sprSalary_Sheet1.Cells(j, 12).Value))
                    cmd.Parameters.AddWithValue("ProfitLieo", Val(frmITR2.sprSalary_Sheet1.Cells(j, 13).Value))
                    ' Grid columns 6 and 10 form SalaryProvision, and columns 12 and 13 hold
                    ' perquisites and profits in lieu. For example, 50000, 4000, 1000 and 0 give
                    ' SalaryProvision 54000 and TotalSalary 55000.
                    cmd.Parameters.AddWithValue("TotalSalary", Val(frmITR2.sprSalary_Sheet1.Cells(j, 6).Value) + Val(frmITR2.sprSalary_Sheet1.Cells(j, 10).Value) + Val(frmITR2.sprSalary_Sheet1.Cells(j, 12).Value) + Val(frmITR2.sprSalary_Sheet1.Cells(j, 13).Value))

                    ' dbAllow is reset for each employer, so that amounts from earlier rows are
                    ' not carried into this row's AllowanceExempt.
                    dbAllow = 0
                    For k As Int16 = 0 To frmITR2.sprOtherAllowanceDetails_Sheet1.NonEmptyRowCount - 1
                        ' Column 0 of the allowance grid holds the 1-based serial number of the
                        ' employer row it belongs to. Salary row j matches the value j + 1.
                        If Val(frmITR2.sprOtherAllowanceDetails_Sheet1.Cells(k, 0).Value) = j + 1 Then
                            dbAllow += Val(frmITR2.sprOtherAllowanceDetails_Sheet1.Cells(k, 2).Value)
                        End If
                    Next

                    ' AllowanceExempt is the sum of the matching allowance amounts. For example,
                    ' two lines tagged 1, with 500 and 300, give 800 for the first salary row.
                    cmd.Parameters.AddWithValue("AllowanceExempt", dbAllow)
                    ' The column positions are particular to the form-2 grid: salary income comes
                    ' from column 16 and professional tax from column 15.
                    cmd.Parameters.AddWithValue("SalaryIncome", Val(frmITR2.sprSalary_Sheet1.Cells(j, 16).Value))
                    cmd.Parameters.AddWithValue("ProfTax", Val(frmITR2.sprSalary_Sheet1.Cells(j, 15).Value))
                    cmd.Parameters.AddWithValue("SalFromForm16", "Yes")
                    ' SrNo j + 1 is the same serial number that the allowance rows refer to in
                    ' column 0.
                    cmd.Parameters.AddWithValue("SrNo", j + 1)
                    cmd.ExecuteNonQuery()

                    'save salary alloancde

                    For k As Int16 = 0 To frmITR2.sprOtherAllowanceDetails_Sheet1.NonEmptyRowCount - 1
                        ' Every allowance line is checked against each salary row. Lines whose
                        ' serial number matches no salary row are never saved.
                        If Val(frmITR2.sprOtherAllowanceDetails_Sheet1.Cells(k, 0).Value) = j + 1 Then
                            ' Here SalAllow10.EmployerId receives the serial number from allowance
                            ' column 0, which equals this row's SrNo, and not the EmployerDetails
                            ' EmpId. Column 1 supplies the description and column 2 the amount.
                            strsql = "insert into SalAllow10 (AssesseeNo,AY,EmployerId,AllowDesc,AllowAmount)" &
                            "values(" & lnAssNo.ToString & ",'" & strAY & "'," & Val(frmITR2.sprOtherAllowanceDetails_Sheet1.Cells(k, 0).Value).ToString & ",@AllowDesc,'" & Val(frmITR2.sprOtherAllowanceDetails_Sheet1.Cells(k, 2).Value).ToString & "')"

                            If cnTPITMysql.State <> ConnectionState.Open Then cnTPITMysql.Open()
                            cmd = New MySql.Data.MySqlClient.MySqlCommand(strsql, cnTPITMysql)
                            cmd.Parameters.AddWithValue("AllowDesc", frmITR2.sprOtherAllowanceDetails_Sheet1.Cells(k, 1).Text)
                            cmd.ExecuteNonQuery()
                            dbAllow += Val(frmITR2.sprOtherAllowanceDetails_Sheet1.Cells(k, 2).Value)
                        End If

                    Next
                Next


            ' Follows the same steps as case "2", using frmITR3 and its own grid columns.
            Case "3"   '''
                strsql = "Delete from SalaryForm16 where AssesseeNo=" & lnAssNo.ToString & " and AY='" & strAY & "'"
                RunSql(strsql)
                ' The delete runs before the zero check, so as in case "2" a zero salary income
                ' leaves no SalaryForm16 rows for this assessee and year.
                If Val(frmITR3.txtSalaryIncome.Text) = 0 Then Exit Sub

                Dim lnEmpId As Integer
                Dim dbAllow As Double = 0
                Dim cmd As MySql.Data.MySqlClient.MySqlCommand
                Dim strId As String

                ' Each salary grid row is looked up by the PAN in column 1, and a new
                ' EmployerDetails record is inserted when no match is found.
                For j As Int16 = 0 To frmITR3.sprSalary_Sheet1.NonEmptyRowCount - 1
                    strsql = "select EmpId from EmployerDetails where PAN=@PAN"
                    If cnTPITMysql.State <> ConnectionState.Open Then cnTPITMysql.Open()
                    cmd = New MySql.Data.MySqlClient.MySqlCommand(strsql, cnTPITMysql)
                    cmd.Parameters.AddWithValue("PAN", frmITR3.sprSalary_Sheet1.Cells(j, 1).Text)
                    lnEmpId = Val(Convert.ToString(cmd.ExecuteScalar()))

                    If lnEmpId = 0 Then
                        strsql = "Insert into EmployerDetails(EmpName,EmpAddress,EmpCity,EmpState,PIN,PAN) values(@EmpName,@EmpAddress,@EmpCity,@EmpState,@PIN,@PAN)"
                        strId = "Select @@Identity"
                        If cnTPITMysql.State <> ConnectionState.Open Then cnTPITMysql.Open()
                        cmd = New MySql.Data.MySqlClient.MySqlCommand(strsql, cnTPITMysql)
                        cmd.Parameters.AddWithValue("EmpName", frmITR3.sprSalary_Sheet1.Cells(j, 0).Text)
                        cmd.Parameters.AddWithValue("PAN", frmITR3.sprSalary_Sheet1.Cells(j, 1).Text)
                        cmd.Parameters.AddWithValue("EmpAddress", frmITR3.sprSalary_Sheet1.Cells(j, 2).Text)
                        cmd.Parameters.AddWithValue("EmpCity", frmITR3.sprSalary_Sheet1.Cells(j, 3).Text)
                        cmd.Parameters.AddWithValue("EmpState", frmITR3.sprSalary_Sheet1.Cells(j, 4).Text)
                        cmd.Parameters.AddWithValue("PIN", frmITR3.sprSalary_Sheet1.Cells(j, 5).Text)

                        cmd.ExecuteNonQuery()

                        cmd.CommandText = strId

                        lnEmpId = cmd.ExecuteScalar
                    End If

                    strsql = "Insert into SalaryForm16 (AssesseeNo,AY,EmployerName,EmployerId,SalaryProvision,ValuePerk,ProfitLieo,TotalSalary,AllowanceExempt,SalaryIncome,ProfTax,SalFromForm16,SrNo)" &
                    "Values(@AssesseeNo,@AY,@EmployerName,@EmployerId,@SalaryProvision,@ValuePerk,@ProfitLieo,@TotalSalary,@AllowanceExempt,@SalaryIncome,@ProfTax,@SalFromForm16,@SrNo)"

                    If cnTPITMysql.State <> ConnectionState.Open Then cnTPITMysql.Open()
                    cmd = New MySql.Data.MySqlClient.MySqlCommand(strsql, cnTPITMysql)


                    cmd.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                    cmd.Parameters.AddWithValue("AY", strAY)
                    cmd.Parameters.AddWithValue("EmployerId", lnEmpId.ToString)
                    cmd.Parameters.AddWithValue("EmployerName", frmITR3.sprSalary_Sheet1.Cells(j, 0).Text)

                    ''''salary uls 15
                    cmd.Parameters.AddWithValue("SalaryProvision", Val(frmITR3.sprSalary_Sheet1.Cells(j, 6).Value) + Val(frmITR3.sprSalary_Sheet1.Cells(j, 10).Value))
                    cmd.Parameters.AddWithValue("ValuePerk", Val(frmITR3.sprSalary_Sheet1.Cells(j, 12).Value))
                    cmd.Parameters.AddWithValue("ProfitLieo", Val(frmITR3.sprSalary_Sheet1.Cells(j, 13).Value))
                    cmd.Parameters.AddWithValue("TotalSalary", Val(frmITR3.sprSalary_Sheet1.Cells(j, 6).Value) + Val(frmITR3.sprSalary_Sheet1.Cells(j, 10).Value) + Val(frmITR3.sprSalary_Sheet1.Cells(j, 12).Value) + Val(frmITR3.sprSalary_Sheet1.Cells(j, 13).Value))

                    dbAllow = 0
                    For k As Int16 = 0 To frmITR3.sprOtherAllowanceDetails_Sheet1.NonEmptyRowCount - 1
                        If Val(frmITR3.sprOtherAllowanceDetails_Sheet1.Cells(k, 0).Value) = j + 1 Then
                            dbAllow += Val(frmITR3.sprOtherAllowanceDetails_Sheet1.Cells(k, 2).Value)
                        End If
                    Next

                    cmd.Parameters.AddWithValue("AllowanceExempt", dbAllow)
                    ' The form-3 grid keeps salary income in column 15 and professional tax in
                    ' column 14, one column earlier than form 2. The column indices cannot be
                    ' shared between the two branches.
                    cmd.Parameters.AddWithValue("SalaryIncome", Val(frmITR3.sprSalary_Sheet1.Cells(j, 15).Value))
                    cmd.Parameters.AddWithValue("ProfTax", Val(frmITR3.sprSalary_Sheet1.Cells(j, 14).Value))
                    cmd.Parameters.AddWithValue("SalFromForm16", "Yes")
                    cmd.Parameters.AddWithValue("SrNo", j + 1)
                    cmd.ExecuteNonQuery()

                    'save salary alloancde

                    For k As Int16 = 0 To frmITR3.sprOtherAllowanceDetails_Sheet1.NonEmptyRowCount - 1
                        ' Allowance lines are matched to the salary row by serial number j + 1,
                        ' and that number is stored as SalAllow10.EmployerId.
                        If Val(frmITR3.sprOtherAllowanceDetails_Sheet1.Cells(k, 0).Value) = j + 1 Then
                            strsql = "insert into SalAllow10 (AssesseeNo,AY,EmployerId,AllowDesc,AllowAmount)" &
                            "values(" & lnAssNo.ToString & ",'" & strAY & "'," & Val(frmITR3.sprOtherAllowanceDetails_Sheet1.Cells(k, 0).Value).ToString & ",@AllowDesc,'" & Val(frmITR3.sprOtherAllowanceDetails_Sheet1.Cells(k, 2).Value).ToString & "')"

                            If cnTPITMysql.State <> ConnectionState.Open Then cnTPITMysql.Open()
                            cmd = New MySql.Data.MySqlClient.MySqlCommand(strsql, cnTPITMysql)
                            cmd.Parameters.AddWithValue("AllowDesc", frmITR3.sprOtherAllowanceDetails_Sheet1.Cells(k, 1).Text)
                            cmd.ExecuteNonQuery()
                            dbAllow += Val(frmITR3.sprOtherAllowanceDetails_Sheet1.Cells(k, 2).Value)
                        End If

                    Next
                Next

        End Select

    End Sub


End Class
