' Saves the salary section of an ITR return for assessee lnAssNoNew and assessment year strAY,
' reading from the form selected by ITRName ("1", "4", "2" or "3"); any other value does nothing.
' Each branch deletes the assessee's existing SalaryForm16 rows for that year and writes new ones,
' so saving twice replaces the rows instead of adding to them. Branches 1 and 4 read text boxes
' and write one SalaryForm16 row plus Sal_17desc and SalAllow10 detail rows under EmployerId 1.
' Branches 2 and 3 walk a salary grid, create EmployerDetails rows for unknown PANs and finish
' with Sal_17Type2019. Every statement uses the class-level connection cnTPIT and the strsql
' buffer, and each command reopens cnTPIT if it is not open, because one path closes it.
Imports System.Data.SqlClient
Imports ElvaTec
Partial Public Class clsSaveData
    ''' <summary>
    ''' Val returns 0 for blank or non-numeric text and reads only the leading number, e.g. "" and
    ''' "abc" both give 0, and "12abc" gives 12. So a blank salary income box counts as zero.
    ''' </summary>
    Private Sub SaveSalary2019(ByVal ITRName As String, ByVal lnAssNoNew As Long)
        Select Case ITRName
            Case "1"
                ' The zero check comes before any delete, so a zero salary income leaves
                ' previously saved salary rows untouched in this branch.
                If Val(frmITR1_19.txtSalIncome.Text) = 0 Then Exit Sub
                ' Clearing the assessee's rows for this year first keeps one set per assessee and
                ' year; the insert below recreates the single row with SrNo 1.
                strsql = "Delete from SalaryForm16 where AssesseeNo=" & lnAssNoNew.ToString & " and AY='" & strAY & "'"
                RunSql(strsql)
                Dim strEmployername As String = ""
                ' The employer name comes from the first TDS grid row whose column 0 is non-empty.
                ' If no row qualifies, the name stays empty and the lookup is skipped.
                For IntCnt As Integer = 0 To frmITR1_19.sprTDS16AB_Sheet1.NonEmptyRowCount - 1
                    If frmITR1_19.sprTDS16AB_Sheet1.Cells(IntCnt, 0).Text <> "" Then
                        strEmployername = frmITR1_19.sprTDS16AB_Sheet1.Cells(IntCnt, 0).Text
                        Exit For
                    End If
                Next
                ' intEmpId stays 0 when there is no name. When no EmployerDetails row matches,
                ' ExecuteScalar returns Nothing, Convert.ToString turns it into an empty string
                ' and Val gives 0, so an unknown employer is stored with EmployerId 0 and the save
                ' does not fail.
                Dim intEmpId As Integer
                If Not strEmployername = "" Then
                    strsql = "select EmpId from EmployerDetails where EmpName=@EmpName"
                    If Not cnTPIT.State = ConnectionState.Open Then cnTPIT.Open()
                    Dim cmdFind As New SqlCommand(strsql, cnTPIT)
                    cmdFind.Parameters.AddWithValue("EmpName", strEmployername)
                    intEmpId = Val(Convert.ToString(cmdFind.ExecuteScalar()))
                End If
                ' Parameters are bound by name, so the order of the AddWithValue calls need not
                ' match the column list. SqlClient accepts parameter names given without the @
                ' prefix.
                strsql = "Insert into SalaryForm16 (AssesseeNo,AY,EmployerName,EmployerId,SalaryProvision,ValuePerk,ProfitLieo,TotalSalary,AllowanceExempt,SalaryIncome,ProfTax,SalFromForm16,EntertainmentAllow,EmplomentType,SrNo)" & _
                          "Values(@AssesseeNo,@AY,@EmployerName,@EmployerId,@SalaryProvision,@ValuePerk,@ProfitLieo,@TotalSalary,@AllowanceExempt,@SalaryIncome,@ProfTax,@SalFromForm16,@EntertainmentAllow,@EmplomentType,@SrNo)"
                If Not cnTPIT.State = ConnectionState.Open Then cnTPIT.Open()
                Dim cmd As New SqlCommand(strsql, cnTPIT)
                cmd.Parameters.AddWithValue("AssesseeNo", lnAssNoNew.ToString)
                cmd.Parameters.AddWithValue("AY", strAY)
                cmd.Parameters.AddWithValue("EmployerId", intEmpId.ToString)
                cmd.Parameters.AddWithValue("EmployerName", strEmployername)
                cmd.Parameters.AddWithValue("SalaryProvision", Val(frmITR1_19.txtSal.Text))
                cmd.Parameters.AddWithValue("ValuePerk", Val(frmITR1_19.txtSalPer.Text))
                cmd.Parameters.AddWithValue("ProfitLieo", Val(frmITR1_19.txtSalLieu.Text))
                ' TotalSalary is computed here from the three salary parts, not read from the
                ' form. For example, 50000 basic + 2000 perquisites + 1000 profits in lieu gives
                ' 53000.
                cmd.Parameters.AddWithValue("TotalSalary", Val(frmITR1_19.txtSal.Text) + Val(frmITR1_19.txtSalPer.Text) + Val(frmITR1_19.txtSalLieu.Text))
                cmd.Parameters.AddWithValue("AllowanceExempt", Val(frmITR1_19.txtSalAllow.Text))
                ' SalaryIncome adds the txtSal16iaDed amount back onto the income box. For
                ' example, an income of 45000 with 5000 in that box is stored as 50000.
                cmd.Parameters.AddWithValue("SalaryIncome", Val(frmITR1_19.txtSalIncome.Text) + Val(frmITR1_19.txtSal16iaDed.Text))

                cmd.Parameters.AddWithValue("ProfTax", Val(frmITR1_19.txtSal16iiiDed.Text))
                cmd.Parameters.AddWithValue("EntertainmentAllow", Val(frmITR1_19.txtSal16iiDed.Text))
                ' These are fixed markers: every row saved by this branch is flagged "Yes" for
                ' Form 16 and numbered 1, because only one employer is stored here.
                cmd.Parameters.AddWithValue("SalFromForm16", "Yes")
                cmd.Parameters.AddWithValue("EmplomentType", frmITR1_19.cboEmployerCategory.Text)
                cmd.Parameters.AddWithValue("SrNo", 1)
                cmd.ExecuteNonQuery()
                ' Both detail tables are cleared before anything is re-inserted, so rows from an
                ' earlier save never mix with the new ones.
                strsql = "Delete From Sal_17desc where AssesseeNo=" & lnAssNoNew.ToString & " and AY='" & strAY & "' "
                RunSql(strsql)
                strsql = "Delete From SalAllow10 where AssesseeNo=" & lnAssNoNew.ToString & " and AY='" & strAY & "' "
                RunSql(strsql)
                ' Sal_17desc gets up to three rows, one for each non-zero salary part, tagged with
                ' SalType 17(1), 17(2) and 17(3) and tied to EmployerId 1. For example, basic
                ' 50000 with perquisites and profits at 0 yields only the 17(1) row.
                If Not Val(frmITR1_19.txtSal.Text) = 0 Then
                    strsql = "insert into Sal_17desc (AssesseeNo,AY,EmployerId,AllowDesc,AllowAmount,SalType)" & _
                            "values(" & lnAssNoNew.ToString & ",'" & strAY & "',1,'Basic Salary','" & Val(frmITR1_19.txtSal.Text).ToString & "','17(1)')"
                    RunSql(strsql)
                End If
                If Not Val(frmITR1_19.txtSalPer.Text) = 0 Then
                    strsql = "insert into Sal_17desc (AssesseeNo,AY,EmployerId,AllowDesc,AllowAmount,SalType)" & _
                         "values(" & lnAssNoNew.ToString & ",'" & strAY & "',1,'','" & Val(frmITR1_19.txtSalPer.Text).ToString & "','17(2)')"
                    RunSql(strsql)
                End If
                If Not Val(frmITR1_19.txtSalLieu.Text) = 0 Then
                    strsql = "insert into Sal_17desc (AssesseeNo,AY,EmployerId,AllowDesc,AllowAmount,SalType)" & _
                         "values(" & lnAssNoNew.ToString & ",'" & strAY & "',1,'','" & Val(frmITR1_19.txtSalLieu.Text).ToString & "','17(3)')"
                    RunSql(strsql)
                End If
                ' Writes one SalAllow10 row per grid row up to NonEmptyRowCount, taking the
                ' description from column 0 and the amount from column 2. The description is
                ' passed as a parameter; the amount is placed into the text.
                For i As Int16 = 0 To frmITR1_19.sprSalAllowance_Sheet1.NonEmptyRowCount - 1
                    strsql = "insert into SalAllow10 (AssesseeNo,AY,EmployerId,AllowDesc,AllowAmount)" & _
                    "values(" & lnAssNoNew.ToString & ",'" & strAY & "',1,@AllowDesc,'" & Val(frmITR1_19.sprSalAllowance_Sheet1.Cells(i, 2).Value).ToString & "')"
                    If Not cnTPIT.State = ConnectionState.Open Then cnTPIT.Open()
                    Dim cmdAllow As New SqlCommand(strsql, cnTPIT)
                    cmdAllow.Parameters.AddWithValue("AllowDesc", frmITR1_19.sprSalAllowance_Sheet1.Cells(i, 0).Text)
                    cmdAllow.ExecuteNonQuery()
                Next
            Case "4"
                ' Follows branch "1" field for field, but reads frmITR4_19 and takes the employer
                ' name from its sprTDSOnSalary grid.
                If Val(frmITR4_19.txtSalIncome.Text) = 0 Then Exit Sub
                strsql = "Delete from SalaryForm16 where AssesseeNo=" & lnAssNoNew.ToString & " and AY='" & strAY & "'"
                RunSql(strsql)
                Dim strEmployername As String = ""
                For IntCnt As Integer = 0 To frmITR4_19.sprTDSOnSalary_Sheet1.NonEmptyRowCount - 1
                    If frmITR4_19.sprTDSOnSalary_Sheet1.Cells(IntCnt, 0).Text <> "" Then
                        strEmployername = frmITR4_19.sprTDSOnSalary_Sheet1.Cells(IntCnt, 0).Text
                        Exit For
                    End If
                Next
                Dim intEmpId As Integer
                ' Same name lookup as branch "1": an empty name or a name with no match leaves
                ' intEmpId at 0.
                If Not strEmployername = "" Then
                    strsql = "select EmpId from EmployerDetails where EmpName=@EmpName"
                    If Not cnTPIT.State = ConnectionState.Open Then cnTPIT.Open()
                    Dim cmdFind As New SqlCommand(strsql, cnTPIT)
                    cmdFind.Parameters.AddWithValue("EmpName", strEmployername)
                    intEmpId = Val(Convert.ToString(cmdFind.ExecuteScalar()))
                End If
                strsql = "Insert into SalaryForm16 (AssesseeNo,AY,EmployerName,EmployerId,SalaryProvision,ValuePerk,ProfitLieo,TotalSalary,AllowanceExempt,SalaryIncome,ProfTax,SalFromForm16,EntertainmentAllow,EmplomentType,SrNo)" & _
                          "Values(@AssesseeNo,@AY,@EmployerName,@EmployerId,@SalaryProvision,@ValuePerk,@ProfitLieo,@TotalSalary,@AllowanceExempt,@SalaryIncome,@ProfTax,@SalFromForm16,@EntertainmentAllow,@EmplomentType,@SrNo)"
                If Not cnTPIT.State = ConnectionState.Open Then cnTPIT.Open()
                Dim cmd As New SqlCommand(strsql, cnTPIT)
                cmd.Parameters.AddWithValue("AssesseeNo", lnAssNoNew.ToString)
                cmd.Parameters.AddWithValue("AY", strAY)
                cmd.Parameters.AddWithValue("EmployerId", intEmpId.ToString)
                cmd.Parameters.AddWithValue("EmployerName", strEmployername)
                cmd.Parameters.AddWithValue("SalaryProvision", Val(frmITR4_19.txtSal.Text))
                cmd.Parameters.AddWithValue("ValuePerk", Val(frmITR4_19.txtSalPer.Text))
                cmd.Parameters.AddWithValue("ProfitLieo", Val(frmITR4_19.txtSalLieu.Text))
                ' TotalSalary is again the sum of the three parts, e.g. 30000 + 0 + 500 gives
                ' 30500.
                cmd.Parameters.AddWithValue("TotalSalary", Val(frmITR4_19.txtSal.Text) + Val(frmITR4_19.txtSalPer.Text) + Val(frmITR4_19.txtSalLieu.Text))
                cmd.Parameters.AddWithValue("AllowanceExempt", Val(frmITR4_19.txtSalAllow.Text))
                ' Same add-back as branch "1": the stored SalaryIncome is the income box plus
                ' txtSal16iaDed.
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
                ' Sal_17desc rows are written only for non-zero parts, with the same SalType tags
                ' and EmployerId 1 as branch "1".
                If Not Val(frmITR4_19.txtSal.Text) = 0 Then
                    strsql = "insert into Sal_17desc (AssesseeNo,AY,EmployerId,AllowDesc,AllowAmount,SalType)" & _
                            "values(" & lnAssNoNew.ToString & ",'" & strAY & "',1,'Basic Salary','" & Val(frmITR4_19.txtSal.Text).ToString & "','17(1)')"
                    RunSql(strsql)
                End If
                If Not Val(frmITR4_19.txtSalPer.Text) = 0 Then
                    strsql = "insert into Sal_17desc (AssesseeNo,AY,EmployerId,AllowDesc,AllowAmount,SalType)" & _
                         "values(" & lnAssNoNew.ToString & ",'" & strAY & "',1,'','" & Val(frmITR4_19.txtSalPer.Text).ToString & "','17(2)')"
                    RunSql(strsql)
                End If
                If Not Val(frmITR4_19.txtSalLieu.Text) = 0 Then
                    strsql = "insert into Sal_17desc (AssesseeNo,AY,EmployerId,AllowDesc,AllowAmount,SalType)" & _
                         "values(" & lnAssNoNew.ToString & ",'" & strAY & "',1,'','" & Val(frmITR4_19.txtSalLieu.Text).ToString & "','17(3)')"
                    RunSql(strsql)
                End If
                ' The allowance grid uses the same layout as branch "1": description in column 0,
                ' amount in column 2.
                For i As Int16 = 0 To frmITR4_19.sprSalAllowance_Sheet1.NonEmptyRowCount - 1
                    strsql = "insert into SalAllow10 (AssesseeNo,AY,EmployerId,AllowDesc,AllowAmount)" & _
                    "values(" & lnAssNoNew.ToString & ",'" & strAY & "',1,@AllowDesc,'" & Val(frmITR4_19.sprSalAllowance_Sheet1.Cells(i, 2).Value).ToString & "')"
                    If Not cnTPIT.State = ConnectionState.Open Then cnTPIT.Open()
                    Dim cmdAllow As New SqlCommand(strsql, cnTPIT)
                    cmdAllow.Parameters.AddWithValue("AllowDesc", frmITR4_19.sprSalAllowance_Sheet1.Cells(i, 0).Text)
                    cmdAllow.ExecuteNonQuery()
                Next
            ' In this branch each row of sprSalary becomes its own SalaryForm16 row, so one save
            ' can store several employers.
            Case "2"
                ' Unlike branches 1 and 4, the delete runs before the zero-income check. Saving
                ' with zero salary income therefore clears the stored SalaryForm16 rows and then
                ' stops.
                strsql = "Delete from SalaryForm16 where AssesseeNo=" & lnAssNoNew.ToString & " and AY='" & strAY & "'"
                RunSql(strsql)
                ' Read once and passed as EntertainmentAllow on every employer row. It is passed
                ' as the raw text, without Val.
                Dim lnIIOthPerquisites As String
                lnIIOthPerquisites = frmITR2_19.txtSal16ii.Text
                If Val(frmITR2_19.txtSalaryIncome.Text) = 0 Then Exit Sub
                Dim lnTotalOtherAllow As Double = 0
                Dim intEmp As Int32
                ' The row index inti sets SrNo (inti + 1) and also links the row to the allowance
                ' grid, whose column 0 holds the same 1-based number.
                For inti As Int16 = 0 To frmITR2_19.sprSalary_Sheet1.NonEmptyRowCount - 1
                    ' Employers are matched by the PAN in column 1, not by name. A missing match
                    ' gives 0 through the same Convert.ToString and Val chain used in branch "1".
                    strsql = "select EmpId from EmployerDetails where PAN=@PAN"
                    If Not cnTPIT.State = ConnectionState.Open Then cnTPIT.Open()
                    Dim cmdFind As New SqlCommand(strsql, cnTPIT)
                    cmdFind.Parameters.AddWithValue("PAN", frmITR2_19.sprSalary_Sheet1.Cells(inti, 1).Text)
                    intEmp = Val(Convert.ToString(cmdFind.ExecuteScalar()))
                    Dim strSqlEmp As String
                    ' For an unknown PAN, a new EmployerDetails row is built from grid columns 0
                    ' to 5 (name, PAN, address, city, state, PIN). The same command is then rerun
                    ' as Select @@Identity on the same connection to read back the generated
                    ' EmpId.
                    If intEmp = 0 Then
                        strsql = "Insert into EmployerDetails(EmpName,EmpAddress,EmpCity,EmpState,PIN,PAN) values(@EmpName,@EmpAddress,@EmpCity,@EmpState,@PIN,@PAN)"
                        strSqlEmp = "Select @@Identity"
                        If Not cnTPIT.State = ConnectionState.Open Then cnTPIT.Open()
                        Dim cmdEmp As New SqlCommand(strsql, cnTPIT)
                        cmdEmp.Parameters.AddWithValue("EmpName", frmITR2_19.sprSalary_Sheet1.Cells(inti, 0).Text)
                        cmdEmp.Parameters.AddWithValue("PAN", frmITR2_19.sprSalary_Sheet1.Cells(inti, 1).Text)
                        cmdEmp.Parameters.AddWithValue("EmpAddress", frmITR2_19.sprSalary_Sheet1.Cells(inti, 2).Text)
                        cmdEmp.Parameters.AddWithValue("EmpCity", frmITR2_19.sprSalary_Sheet1.Cells(inti, 3).Text)
                        cmdEmp.Parameters.AddWithValue("EmpState", frmITR2_19.sprSalary_Sheet1.Cells(inti, 4).Text)
                        cmdEmp.Parameters.AddWithValue("PIN", frmITR2_19.sprSalary_Sheet1.Cells(inti, 5).Text)
                        cmdEmp.ExecuteNonQuery()
                        cmdEmp.CommandText = strSqlEmp
                        ' The new EmpId replaces the 0 from the lookup, so this row's SalaryForm16
                        ' insert references the employer just created.
                        intEmp = CInt(cmdEmp.ExecuteScalar())
                    End If
                    strsql = "Insert into SalaryForm16 (AssesseeNo,AY,EmployerName,EmployerId,SalaryProvision,ValuePerk,ProfitLieo,TotalSalary,AllowanceExempt,EntertainmentAllow,SalaryIncome,ProfTax,SalFromForm16,EmplomentType,SrNo)" & _
                            "Values(@AssesseeNo,@AY,@EmployerName,@EmployerId,@SalaryProvision,@ValuePerk,@ProfitLieo,@TotalSalary,@AllowanceExempt,@EntertainmentAllow,@SalaryIncome,@ProfTax,@SalFromForm16,@EmplomentType,@SrNo)"
                    If Not cnTPIT.State = ConnectionState.Open Then cnTPIT.Open()
                    Dim cmd As New SqlCommand(strsql, cnTPIT)
                    cmd.Parameters.AddWithValue("AssesseeNo", lnAssNoNew.ToString)
                    cmd.Parameters.AddWithValue("AY", strAY)
                    cmd.Parameters.AddWithValue("EmployerId", intEmp.ToString)
                    ' Columns read from the salary grid: 2, 4 and 6 for the three salary parts, 8
                    ' for the total, 12 for salary income and 9 for the employment type.
                    cmd.Parameters.AddWithValue("EmployerName", frmITR2_19.sprSalary_Sheet1.Cells(inti, 0).Text)
                    cmd.Parameters.AddWithValue("SalaryProvision", Val(frmITR2_19.sprSalary_Sheet1.Cells(inti, 2).Value))
                    cmd.Parameters.AddWithValue("ValuePerk", Val(frmITR2_19.sprSalary_Sheet1.Cells(inti, 4).Value))
                    cmd.Parameters.AddWithValue("ProfitLieo", Val(frmITR2_19.sprSalary_Sheet1.Cells(inti, 6).Value))
                    cmd.Parameters.AddWithValue("TotalSalary", Val(frmITR2_19.sprSalary_Sheet1.Cells(inti, 8).Value))
                    ' Reset for each employer, then summed over allowance rows whose column 0
                    ' equals this row's 1-based number. For example, for the second employer (inti
                    ' = 1), only rows tagged 2 are added.
                    lnTotalOtherAllow = 0
                    For introB As Int16 = 0 To frmITR2_19.sprOtherAllowanceDetails_Sheet1.NonEmptyRowCount - 1
                        If Val(frmITR2_19.sprOtherAllowanceDetails_Sheet1.Cells(introB, 0).Value) = (inti + 1) Then
                            lnTotalOtherAllow = lnTotalOtherAllow + Val(frmITR2_19.sprOtherAllowanceDetails_Sheet1.Cells(introB, 2).Value)
                        End If
                    Next
                    ' AllowanceExempt and ProfTax come from form-level text boxes, so every
                    ' employer row in one save carries the same two values.
                    cmd.Parameters.AddWithValue("AllowanceExempt", frmITR2_19.txtTotalOtherAllowance.Text)
                    cmd.Parameters.AddWithValue("EntertainmentAllow", lnIIOthPerquisites)
                    cmd.Parameters.AddWithValue("SalaryIncome", Val(frmITR2_19.sprSalary_Sheet1.Cells(inti, 12).Value))
                    cmd.Parameters.AddWithValue("ProfTax", frmITR2_19.txtSal16iii.Text)
                    cmd.Parameters.AddWithValue("EmplomentType", frmITR2_19.sprSalary_Sheet1.Cells(inti, 9).Text)
                    cmd.Parameters.AddWithValue("SalFromForm16", "Yes")
                    ' SrNo numbers the employers from 1, in grid order.
                    cmd.Parameters.AddWithValue("SrNo", inti + 1)
                    cmd.ExecuteNonQuery()
                    ' This closes the shared connection, which is why each later command checks
                    ' cnTPIT.State and reopens it first.
                    cmd.Connection.Close()

                    ' Writes this employer's allowance rows to SalAllow10. The grid's 1-based row
                    ' tag from column 0 goes in as EmployerId, the description comes from column 1
                    ' and the amount from column 2.
                    For intL As Int16 = 0 To frmITR2_19.sprOtherAllowanceDetails_Sheet1.NonEmptyRowCount - 1
                        If Val(frmITR2_19.sprOtherAllowanceDetails_Sheet1.Cells(intL, 0).Value) = (inti + 1) Then
                            strsql = "insert into SalAllow10 (AssesseeNo,AY,EmployerId,AllowDesc,AllowAmount)" & _
                            "values(" & lnAssNoNew.ToString & ",'" & strAY & "'," & Val(frmITR2_19.sprOtherAllowanceDetails_Sheet1.Cells(intL, 0).Value).ToString & ",@AllowDesc,'" & Val(frmITR2_19.sprOtherAllowanceDetails_Sheet1.Cells(intL, 2).Value).ToString & "')"
                            If Not cnTPIT.State = ConnectionState.Open Then cnTPIT.Open()
                            Dim cmdAllow As New SqlCommand(strsql, cnTPIT)
                            cmdAllow.Parameters.AddWithValue("AllowDesc", frmITR2_19.sprOtherAllowanceDetails_Sheet1.Cells(intL, 1).Text)
                            cmdAllow.ExecuteNonQuery()
                            lnTotalOtherAllow = lnTotalOtherAllow + Val(frmITR2_19.sprOtherAllowanceDetails_Sheet1.Cells(intL, 2).Value)
                        End If
                    Next
                Next
                If Not cnTPIT.State = ConnectionState.Open Then cnTPIT.Open()
                Dim cmdLLoop As New SqlCommand(strsql, cnTPIT)
                strsql = "Delete from SalAllow10 where AssesseeNo=" & lnAssNoNew.ToString & " and AY='" & strAY & "'"
                RunSql(strsql)
                strsql = "Insert into SalAllow10 (AssesseeNo,AY,EmployerId,AllowDesc,AllowAmount)Values(@AssesseeNo,@AY,@EmployerId,@AllowDesc,@AllowAmount)"
                If Not cnTPIT.State = ConnectionState.Open Then cnTPIT.Open()
                ' One command object is reused for every allowance row in the loop below.
                Dim cmdAllowance As New SqlCommand(strsql, cnTPIT)
                For inti As Int16 = 0 To frmITR2_19.sprOtherAllowanceDetails_Sheet1.NonEmptyRowCount - 1                  'Insert into SalAllow10 table
                    cmdAllowance.Parameters.AddWithValue("AssesseeNo", lnAssNoNew.ToString)
                    cmdAllowance.Parameters.AddWithValue("AY", strAY)
                    cmdAllowance.Parameters.AddWithValue("EmployerId", intEmp.ToString)
                    cmdAllowance.Parameters.AddWithValue("AllowDesc", frmITR2_19.sprOtherAllowanceDetails_Sheet1.Cells(inti, 0).Text)
                    cmdAllowance.Parameters.AddWithValue("AllowAmount", Val(frmITR2_19.sprOtherAllowanceDetails_Sheet1.Cells(inti, 1).Value))
                    cmdAllowance.ExecuteNonQuery()
                    ' The parameters must be cleared after each execute because AddWithValue
                    ' appends. Without this, the second pass would add a duplicate AssesseeNo
                    ' parameter and the command would fail.
                    cmdAllowance.Parameters.Clear()

                Next
                ' Receives the EmpId from the last salary row processed, or 0 when the salary grid
                ' has no rows.
                Sal_17Type2019(lnAssNoNew, intEmp, ITRName)
            ' Same multi-employer flow as branch "2", reading frmITR3_19, with the delete also
            ' placed before the zero-income check.
            Case "3"
                strsql = "Delete from SalaryForm16 where AssesseeNo=" & lnAssNoNew.ToString & " and AY='" & strAY & "'"
                RunSql(strsql)
                If Val(frmITR3_19.txtSalaryIncome.Text) = 0 Then Exit Sub
                Dim lnTotalOtherAllow As Double = 0
                Dim intEmp As Int32
                For intM As Int16 = 0 To frmITR3_19.sprSalary_Sheet1.NonEmptyRowCount - 1
                    ' Employers are again matched by the PAN in grid column 1; no match yields 0
                    ' and leads to the insert below.
                    strsql = "select EmpId from EmployerDetails where PAN=@PAN"
                    If Not cnTPIT.State = ConnectionState.Open Then cnTPIT.Open()
                    Dim cmdFind As New SqlCommand(strsql, cnTPIT)
                    cmdFind.Parameters.AddWithValue("PAN", frmITR3_19.sprSalary_Sheet1.Cells(intM, 1).Text)
                    intEmp = Val(Convert.ToString(cmdFind.ExecuteScalar()))
                    Dim strSqlEmp As String
                    ' A new EmployerDetails row is created from columns 0 to 5, and its identity
                    ' is read back on the same command, as in branch "2".
                    If intEmp = 0 Then
                        strsql = "Insert into EmployerDetails(EmpName,EmpAddress,EmpCity,EmpState,PIN,PAN) values(@EmpName,@EmpAddress,@EmpCity,@EmpState,@PIN,@PAN)"
                        strSqlEmp = "Select @@Identity"
                        If Not cnTPIT.State = ConnectionState.Open Then cnTPIT.Open()
                        Dim cmdEmp As New SqlCommand(strsql, cnTPIT)
                        cmdEmp.Parameters.AddWithValue("EmpName", frmITR3_19.sprSalary_Sheet1.Cells(intM, 0).Text)
                        cmdEmp.Parameters.AddWithValue("PAN", frmITR3_19.sprSalary_Sheet1.Cells(intM, 1).Text)
                        cmdEmp.Parameters.AddWithValue("EmpAddress", frmITR3_19.sprSalary_Sheet1.Cells(intM, 2).Text)
                        cmdEmp.Parameters.AddWithValue("EmpCity", frmITR3_19.sprSalary_Sheet1.Cells(intM, 3).Text)
                        cmdEmp.Parameters.AddWithValue("EmpState", frmITR3_19.sprSalary_Sheet1.Cells(intM, 4).Text)
                        cmdEmp.Parameters.AddWithValue("PIN", frmITR3_19.sprSalary_Sheet1.Cells(intM, 5).Text)
                        cmdEmp.ExecuteNonQuery()
                        cmdEmp.CommandText = strSqlEmp
                        intEmp = CInt(cmdEmp.ExecuteScalar())
                    End If
                    strsql = "Insert into SalaryForm16 (AssesseeNo,AY,EmployerName,EmployerId,SalaryProvision,ValuePerk,ProfitLieo,TotalSalary,AllowanceExempt,EntertainmentAllow,SalaryIncome,ProfTax,SalFromForm16,EmplomentType,SrNo)" & _
                            "Values(@AssesseeNo,@AY,@EmployerName,@EmployerId,@SalaryProvision,@ValuePerk,@ProfitLieo,@TotalSalary,@AllowanceExempt,@EntertainmentAllow,@SalaryIncome,@ProfTax,@SalFromForm16,@EmplomentType,@SrNo)"
                    If Not cnTPIT.State = ConnectionState.Open Then cnTPIT.Open()
                    Dim cmd As New SqlCommand(strsql, cnTPIT)
                    cmd.Parameters.AddWithValue("AssesseeNo", lnAssNoNew.ToString)
                    cmd.Parameters.AddWithValue("AY", strAY)
                    cmd.Parameters.AddWithValue("EmployerId", intEmp.ToString)
                    cmd.Parameters.AddWithValue("EmployerName", frmITR3_19.sprSalary_Sheet1.Cells(intM, 0).Text)
                    ' Same column map as branch "2": 2, 4 and 6 for the parts, 8 for the total, 12
                    ' for income and 9 for the employment type.
                    cmd.Parameters.AddWithValue("SalaryProvision", Val(frmITR3_19.sprSalary_Sheet1.Cells(intM, 2).Value))
                    cmd.Parameters.AddWithValue("ValuePerk", Val(frmITR3_19.sprSalary_Sheet1.Cells(intM, 4).Value))
                    cmd.Parameters.AddWithValue("ProfitLieo", Val(frmITR3_19.sprSalary_Sheet1.Cells(intM, 6).Value))
                    cmd.Parameters.AddWithValue("TotalSalary", Val(frmITR3_19.sprSalary_Sheet1.Cells(intM, 8).Value))
                    lnTotalOtherAllow = 0
                    ' Per-employer tally keyed by the 1-based row number in column 0, matching the
                    ' scheme in branch "2".
                    For intN As Int16 = 0 To frmITR3_19.sprOtherAllowanceDetails_Sheet1.NonEmptyRowCount - 1
                        If Val(frmITR3_19.sprOtherAllowanceDetails_Sheet1.Cells(intN, 0).Value) = (intM + 1) Then
                            lnTotalOtherAllow = lnTotalOtherAllow + Val(frmITR3_19.sprOtherAllowanceDetails_Sheet1.Cells(intN, 2).Value)
                        End If
                    Next
                    cmd.Parameters.AddWithValue("AllowanceExempt", frmITR3_19.txtTotalOtherAllowance.Text)
                    ' EntertainmentAllow is read from txtSal16ii for each row, as raw text.
                    cmd.Parameters.AddWithValue("EntertainmentAllow", frmITR3_19.txtSal16ii.Text)
                    cmd.Parameters.AddWithValue("SalaryIncome", Val(frmITR3_19.sprSalary_Sheet1.Cells(intM, 12).Value))
                    cmd.Parameters.AddWithValue("ProfTax", frmITR3_19.txtSal16iii.Text)
                    cmd.Parameters.AddWithValue("SalFromForm16", "Yes")
                    cmd.Parameters.AddWithValue("EmplomentType", frmITR3_19.sprSalary_Sheet1.Cells(intM, 9).Text)
                    cmd.Parameters.AddWithValue("SrNo", intM + 1)
                    ' Unlike branch "2", the connection stays open after this insert.
                    cmd.ExecuteNonQuery()
                    ' Allowance rows tagged with this employer's 1-based number go to SalAllow10,
                    ' with the tag as EmployerId, the description from column 1 and the amount
                    ' from column 2.
                    For introB As Int16 = 0 To frmITR3_19.sprOtherAllowanceDetails_Sheet1.NonEmptyRowCount - 1
                        If Val(frmITR3_19.sprOtherAllowanceDetails_Sheet1.Cells(introB, 0).Value) = (intM + 1) Then
                            strsql = "insert into SalAllow10 (AssesseeNo,AY,EmployerId,AllowDesc,AllowAmount)" & _
                            "values(" & lnAssNoNew.ToString & ",'" & strAY & "'," & Val(frmITR3_19.sprOtherAllowanceDetails_Sheet1.Cells(introB, 0).Value).ToString & ",@AllowDesc,'" & Val(frmITR3_19.sprOtherAllowanceDetails_Sheet1.Cells(introB, 2).Value).ToString & "')"
                            If Not cnTPIT.State = ConnectionState.Open Then cnTPIT.Open()
                            Dim cmdAllow As New SqlCommand(strsql, cnTPIT)
                            cmdAllow.Parameters.AddWithValue("AllowDesc", frmITR3_19.sprOtherAllowanceDetails_Sheet1.Cells(introB, 1).Text)
                            cmdAllow.ExecuteNonQuery()
                            lnTotalOtherAllow = lnTotalOtherAllow + Val(frmITR3_19.sprOtherAllowanceDetails_Sheet1.Cells(introB, 2).Value)
                        End If
                    Next
                Next
                ' Receives the EmpId of the last salary row handled, or 0 if the grid is empty.
                Sal_17Type2019(lnAssNoNew, intEmp, ITRName)
        End Select
    End Sub
End Class
