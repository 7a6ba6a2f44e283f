' Replaces an assessee's salary, allowance, house property, other income and Chapter VI-A
' deduction data for the current assessment year with figures from the Form 24Q original return
' held in a separate TDS database. A single click handler has two parallel branches, chosen by
' blnIsMySql: one uses SQL Server clients and one uses MySQL clients, and both follow the same
' order of steps. It reads the salary row matched by the assessee's PAN, writes row 0 of the Form
' 16 salary grid, deletes and re-inserts rows in SalAllow10, HPStandard, HPOtherDetail, OthIncome,
' Deduction and Investment80CCE through RunSql, and adds an EmployerDetails row when the
' employer's TAN is new. State shared across the steps is held in form-level values such as
' intAssesseeNo, strAY, strAYLeft, dtAssessee and StrSql.
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient

Partial Public Class frmSalary
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Does nothing unless the user confirms the prompt. Any runtime error in either branch goes to
    ''' the logging handler at the end. Each RunSql call stands alone, so deletes and inserts that
    ''' ran before an error stay in place.
    ''' </summary>
    Private Sub picFillfrom24Q_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picFillfrom24Q.Click
        ' An error anywhere below goes to Err_Renamed. That handler logs the error, reports it,
        ' and resumes at ExitSub instead of raising it to the caller.
        On Error GoTo Err_Renamed
        Dim strGetAY As String
        Dim _23BCongfgString As String
        Dim cn23B As SqlClient.SqlConnection
        Dim cmd As System.Data.SqlClient.SqlCommand
        Dim drSAl As SqlClient.SqlDataReader
        Dim lngOthIncome1 As Double
        Dim lngAssNo As Long
        Dim lngOthIncome As Long
        Dim shtSRNo As Short
        Dim strTAN As String, strassesseeName As String
        Dim dtAssList As DataTable, sdaAss As SqlClient.SqlDataAdapter
        Dim cmdAssn As SqlClient.SqlCommand
        Dim intEmployerId As Integer
        Dim dblTravelConcession As Double, dblGratuity As Double, dblCommutedPension As Double, dblLeaveEncash As Double
        Dim dblHRA As Double, dblOtherDed As Double
        Dim struChapVIADetails As String
        Dim lngAssNoMysql As Long
        Dim shtSRNoMysql As Short
        Dim lngPBProperty As Double, lngOthIncomeMysql As Long
        Dim _23BCongfgStringMysql As String
        Dim cn23BMysql As MySql.Data.MySqlClient.MySqlConnection
        Dim cmdMysql As MySql.Data.MySqlClient.MySqlCommand
        Dim drSAlMysql As MySql.Data.MySqlClient.MySqlDataReader
        Dim lngMysql As Double
        Dim strTANMysql As String, strassesseeNameMysql As String
        Dim dtAssListMysql As DataTable, sdaAssMysql As MySql.Data.MySqlClient.MySqlDataAdapter
        Dim cmdAssnMysql As MySql.Data.MySqlClient.MySqlCommand
        Dim intEmployerIdMysql As Integer
        Dim dblTravelConcessionMysql As Double, dblGratuityMysql As Double, dblCommutedPensionMysql As Double, dblLeaveEncashMysql As Double
        Dim dblHRAMysql As Double, dblOtherDedMysql As Double, dblHPOtherMysql As Double
        Dim strstruChapVIADetailsMysql As String

        ' Only a Yes answer runs the import. Any other answer skips straight to ExitSub, and no
        ' data is changed.
        If MsgBox("Do you want to Delete all Data from Salary,House Property,Other Sources, Deduction, TDS Details and fill these from 24Q 4th Quarter(TDS Return)", vbYesNo) = MsgBoxResult.Yes Then
            ' The two branches differ only in the client classes and in some details of the
            ' inserts and queries, which are noted where they occur.
            If blnIsMySql = False Then
                chkSalFromForm16.Checked = True
                ' Setting the row count to 0 and then to 5 clears every existing grid row and
                ' leaves five blank rows. Row 0 is the one filled below.
                sprSalaryForm16_Sheet1.RowCount = 0
                sprSalaryForm16_Sheet1.RowCount = 5
                ' Builds the previous-year span used in the TDS table names. For example, if
                ' strAYLeft is "2024", Convert.ToInt16 gives 2024, and the result is "2023-2024".
                strGetAY = Convert.ToInt16(strAYLeft) - 1 & "-" & strAYLeft.ToString
                ' The TDS connection string is the registered one with "BriteRex" replaced by
                ' "TaxProTDS". If that text is absent, the string is used unchanged.
                _23BCongfgString = strRegConnectionString.Replace("BriteRex", "TaxProTDS")
                cn23B = New SqlClient.SqlConnection(_23BCongfgString)
                cn23B.Open()
                ' The table name is built per year, with hyphens changed to underscores. For
                ' "2023-2024" the query reads TDS_Form24QSalaryNew_2023_2024. Only rows with
                ' ReturnType 'Original' are matched.
                StrSql = "select AssesseeNo,SrNo,SalaryA,SalaryB,SalaryC,Allow10,Ded16ii,Ded16iii,OtherIncome" _
                                & ",TravelConcession10Of5,Gratuity10of10,CommutedPension10of10A,LeaveEncashment10Of10AA" _
                                & ",HRA10of13A,OtherSection10Exempt,Ded16ia,Ded16ii,Ded16iii" _
                                & ",HousePropertyIncome from TDS_Form24QSalaryNew_" & Replace(strGetAY, "-", "_") _
                                & " where ReturnType='Original' and PAN=@PAN"
                cmd = New SqlClient.SqlCommand(StrSql, cn23B)
                ' The PAN comes from the first row of dtAssessee, so that table must hold at least
                ' one row before this runs.
                cmd.Parameters.AddWithValue("@PAN", dtAssessee.Rows(0)("PAN").ToString)
                drSAl = cmd.ExecuteReader
                ' Only the first returned row is read. When no row matches, every amount stays 0
                ' and lngAssNo stays 0, but the deletes below still run.
                If drSAl.HasRows = True Then
                    drSAl.Read()
                    ' Val returns 0 for DBNull or blank text, because ToString gives an empty
                    ' string. Missing columns values therefore become zeros rather than errors.
                    lngAssNo = Val(drSAl("AssesseeNo").ToString)
                    shtSRNo = Val(drSAl("SrNo").ToString)
                    sprSalaryForm16_Sheet1.Cells(0, 1).Value = Val(drSAl("SalaryA").ToString)
                    sprSalaryForm16_Sheet1.Cells(0, 3).Value = Val(drSAl("SalaryB").ToString)
                    sprSalaryForm16_Sheet1.Cells(0, 5).Value = Val(drSAl("SalaryC").ToString)
                    sprSalaryForm16_Sheet1.Cells(0, 10).Value = Val(drSAl("Ded16ii").ToString)
                    sprSalaryForm16_Sheet1.Cells(0, 11).Value = Val(drSAl("Ded16iii").ToString)
                    ' lngOthIncome is a Long, so the Double from Val is rounded on assignment.
                    ' Ties go to the even number, so 1234.5 becomes 1234.
                    lngOthIncome = Val(drSAl("OtherIncome").ToString)
                    dblTravelConcession = Val(drSAl("TravelConcession10Of5").ToString)
                    dblGratuity = Val(drSAl("Gratuity10of10").ToString)
                    dblCommutedPension = Val(drSAl("CommutedPension10of10A").ToString)
                    dblLeaveEncash = Val(drSAl("LeaveEncashment10Of10AA").ToString)
                    dblHRA = Val(drSAl("HRA10of13A").ToString)
                    dblOtherDed = Val(drSAl("OtherSection10Exempt").ToString)
                    lngPBProperty = Val(drSAl("HousePropertyIncome").ToString)
                    ' Column 8 holds the total of the six Section 10 exemption amounts. For
                    ' example, HRA 12000 plus leave encashment 3000, with the rest 0, gives 15000.
                    sprSalaryForm16_Sheet1.Cells(0, 8).Value = dblOtherDed + dblHRA + dblLeaveEncash + dblTravelConcession + dblGratuity + dblCommutedPension
                    ' Calls the grid's change handler directly with no sender or arguments, after
                    ' all row-0 cells have been set.
                    sprSalaryForm16_Change(Nothing, Nothing)
                End If
                drSAl.Close()
                'Allowance
                StrSql = "Delete from SalAllow10 where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.ToString & "' "
                RunSql(StrSql)
                ' Each exemption amount becomes its own SalAllow10 row only when it is nonzero.
                ' Every row is tied to EmployerId 1.
                If dblOtherDed <> 0 Then
                    StrSql = "insert into SalAllow10 (AssesseeNo,AY,EmployerId,AllowDesc,AllowAmount)values(" _
                        & intAssesseeNo.ToString & ",'" & strAY & "',1,'Any Other','" & dblOtherDed.ToString & "')"
                    RunSql(StrSql)
                End If
                If dblHRA <> 0 Then
                    StrSql = "insert into SalAllow10 (AssesseeNo,AY,EmployerId,AllowDesc,AllowAmount)values(" _
                       & intAssesseeNo.ToString & ",'" & strAY & "',1,'Sec 10(13A)-House Rent Allowance','" & dblHRA.ToString & "')"
                    RunSql(StrSql)
                End If
                If dblTravelConcession <> 0 Then
                    StrSql = "insert into SalAllow10 (AssesseeNo,AY,EmployerId,AllowDesc,AllowAmount)values(" _
                       & intAssesseeNo.ToString & ",'" & strAY & "',1,'Sec 10(14)(i)-Allowances or benefits not in a nature" _
                       & " of perquisite specifically granted and incurred in performance of duties of office or employment'," _
                       & "'" & dblTravelConcession.ToString & "')"
                    RunSql(StrSql)
                End If
                ' Gratuity is stored under the same 'Any Other' description as
                ' OtherSection10Exempt. Both can therefore produce separate rows with the same
                ' description.
                If dblGratuity <> 0 Then
                    StrSql = "insert into SalAllow10 (AssesseeNo,AY,EmployerId,AllowDesc,AllowAmount)values(" _
                       & intAssesseeNo.ToString & ",'" & strAY & "',1,'Any Other','" & dblGratuity.ToString & "')"
                    RunSql(StrSql)
                End If
                If dblCommutedPension <> 0 Then
                    StrSql = "insert into SalAllow10 (AssesseeNo,AY,EmployerId,AllowDesc,AllowAmount)values(" _
                        & intAssesseeNo.ToString & ",'" & strAY & "',1,'Sec 10(10A)-Commuted value of pension received','" & dblCommutedPension.ToString & "')"
                    RunSql(StrSql)
                End If
                If dblLeaveEncash <> 0 Then
                    StrSql = "insert into SalAllow10 (AssesseeNo,AY,EmployerId,AllowDesc,AllowAmount)values(" _
                        & intAssesseeNo.ToString & ",'" & strAY & "',1,'Sec 10(10AA)-Earned leave encashment','" & dblLeaveEncash.ToString & "')"
                    RunSql(StrSql)
                End If
                'Employer
                StrSql = "select Assessee_Name,TAN,PAN,Address1,Address2,City,District,State,PIN from TDS_AssesseeInfo" _
                                & " where AssesseeNo=" & lngAssNo.ToString & ""
                StrSql = StrSql & ""
                dtAssList = New DataTable
                sdaAss = New SqlClient.SqlDataAdapter(StrSql, cn23B)
                sdaAss.Fill(dtAssList)
                If dtAssList.Rows.Count > 0 Then
                    strTAN = dtAssList.Rows(0)("TAN").ToString
                    strassesseeName = dtAssList.Rows(0)("Assessee_Name").ToString
                    'Search for EmployerId from Table EmployerDetails giving TAN no as key Code
                    StrSql = "Select count(*) from EmployerDetails where TAN='" & strTAN & "'"
                    If Val(GetSqlvalue(StrSql, Nothing).ToString) <= 0 Then 'EmployerID not found then Fill EmployerDetails Table for first time
                        ' ExecuteScalar needs an open connection, so cnTPIT is opened only when it
                        ' is not already open.
                        If cnTPIT.State = ConnectionState.Open Then
                        Else
                            cnTPIT.Open()
                        End If
                        ' The batch inserts the employer and then selects SCOPE_IDENTITY().
                        ' ExecuteScalar returns that new identity because the insert itself
                        ' returns no result set.
                        cmdAssn = New SqlClient.SqlCommand("insert into EmployerDetails " _
                        & "(EmpName,EmpAddress,EmpCity,EmpState,PIN,TAN,PAN)values(" _
                        & "@EmpName,@EmpAddress,@EmpCity,@EmpState,@PIN,@TAN,@PAN); SELECT SCOPE_IDENTITY()", cnTPIT)
                        cmdAssn.Parameters.AddWithValue("@EmpName", strassesseeName)
                        cmdAssn.Parameters.AddWithValue("@EmpAddress", Trim(dtAssList.Rows(0)("Address1").ToString & " " & dtAssList.Rows(0)("Address2").ToString))
                        cmdAssn.Parameters.AddWithValue("@EmpCity", dtAssList.Rows(0)("City").ToString)
                        cmdAssn.Parameters.AddWithValue("@EmpState", dtAssList.Rows(0)("State").ToString)
                        cmdAssn.Parameters.AddWithValue("@PIN", dtAssList.Rows(0)("PIN").ToString)
                        cmdAssn.Parameters.AddWithValue("@TAN", strTAN)
                        cmdAssn.Parameters.AddWithValue("@PAN", dtAssList.Rows(0)("PAN").ToString)
                        intEmployerId = cmdAssn.ExecuteScalar()
                    End If
                    ' The employer id goes in the Tag of cell (0,0), and the display text is the
                    ' TDS assessee name. intEmployerId is assigned only on the insert path above.
                    sprSalaryForm16_Sheet1.Cells(0, 0).Tag = intEmployerId
                    sprSalaryForm16_Sheet1.Cells(0, 0).Text = strassesseeName
                End If
                ' House property and other income rows for this year are cleared whether or not
                ' the TDS row had values for them.
                StrSql = "Delete from HPStandard where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.ToString & "' "
                RunSql(StrSql)
                StrSql = "Delete from OthIncome where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.ToString & "' "
                RunSql(StrSql)
                ' The TDS house property figure is turned into one 'House' property whose interest
                ' equals its absolute value.
                If lngPBProperty <> 0 Then 'Create one property based on HP and House property Income
                    ' The sign is dropped so the stored interest is positive. For example, -200000
                    ' becomes 200000.
                    If lngPBProperty < 0 Then
                        lngPBProperty = -lngPBProperty
                    End If
                    ' Interest and CapitalBorrowedNewRegime both receive the positive amount, and
                    ' HPInc receives its negative. With 200000 the row stores 200000, 200000 and
                    ' -200000.
                    StrSql = "Insert into HPStandard (AssesseeNo,AY,PropertyType,PercentLetOut,Interest,CapitalBorrowedNewRegime,HPInc)values(" & intAssesseeNo.ToString & ",'" & strAY & "','House','1'" _
                       & "," & lngPBProperty.ToString & "," & lngPBProperty.ToString & "," & (-lngPBProperty).ToString & ")"
                    RunSql(StrSql)
                    StrSql = "Insert into HPOtherDetail(AssesseeNo,AY,NoProperty)values(" & intAssesseeNo.ToString & ",'" & strAY & "','1')"
                    RunSql(StrSql)
                    ' Ticks the house property head on frmIncomeHead so that head is shown as
                    ' having data.
                    frmIncomeHead.chkHP.Checked = True
                End If
                ' A nonzero other income figure becomes a single OthIncome row described as 'Other
                ' Income', and the other sources head is ticked.
                If lngOthIncome <> 0 Then 'Other Income fill in Other Sources 
                    StrSql = "Insert into OthIncome (AssesseeNo,AY,strOthIncomeSource,OthIncome)values(" & intAssesseeNo.ToString & ",'" & strAY & "','Other Income'" _
                          & "," & lngOthIncome.ToString & ")"
                    RunSql(StrSql)
                    frmIncomeHead.chkOS.Checked = True
                End If

                'Chap-VIA Deduction
                StrSql = "Delete from Deduction where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.ToString & "' "
                RunSql(StrSql)
                StrSql = "Delete from Investment80CCE where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.ToString & "' "
                RunSql(StrSql)
                ' Deduction rows are linked by SalDetailSrNo, which is compared with SrNo minus 1.
                ' For example, a salary row with SrNo 3 selects deduction rows with SalDetailSrNo
                ' 2.
                StrSql = "Select SectionID,DeductionFor,GrossAmount,DeductibleAmount from TDS_ChapVIDetails_" _
                            & Replace(strGetAY, "-", "_") & " where AssesseeNo=" _
                            & lngAssNo.ToString & " and SalDetailSrNo=" & shtSRNo - 1 & " and ReturnType='Original' "
                cmd = New SqlClient.SqlCommand(StrSql, cn23B)
                drSAl = cmd.ExecuteReader
                If drSAl.HasRows = True Then
                    While drSAl.Read
                        struChapVIADetails = drSAl("SectionID").ToString
                        ' 80C, 80CCC and 80CCD(1) amounts are added into lngOthIncome1 for one
                        ' combined row. OTHERS and 80CCE rows are ignored. Any other section gets
                        ' its own Deduction row.
                        Select Case struChapVIADetails
                            Case "80C", "80CCC", "80CCD(1)"
                                ' An 80C amount is added to the total only when DeductionFor is
                                ' not blank. 80CCC and 80CCD(1) amounts are always added.
                                If drSAl("SectionID").ToString = "80C" Then
                                    If drSAl("DeductionFor").ToString <> "" Then
                                        lngOthIncome1 = lngOthIncome1 + Val(drSAl("DeductibleAmount").ToString)
                                    End If
                                Else
                                    lngOthIncome1 = lngOthIncome1 + Val(drSAl("DeductibleAmount").ToString)
                                End If
                                ' A nonzero 80C amount with a DeductionFor value also becomes an
                                ' Investment80CCE row labelled 'Life Insurance Premia'. In this
                                ' branch, 80CCD(1) gets no Investment80CCE row.
                                If drSAl("SectionID").ToString = "80C" And Val(drSAl("DeductibleAmount").ToString) <> 0 _
                                    And drSAl("DeductionFor").ToString <> "" Then
                                    StrSql = "Insert into Investment80CCE(AssesseeNo,AY,InvestmentDesc,InvestmentAmt)values(" _
                                           & intAssesseeNo.ToString & ",'" & strAY.ToString _
                                           & "','Life Insurance Premia'," & Val(drSAl("DeductibleAmount").ToString).ToString & ")"
                                    RunSql(StrSql)
                                Else
                                    ' The amount itself is used as the condition, so a zero amount
                                    ' skips the 80CCC investment row.
                                    If drSAl("SectionID").ToString = "80CCC" And Val(drSAl("DeductibleAmount").ToString) Then
                                        StrSql = "Insert into Investment80CCE(AssesseeNo,AY,InvestmentDesc,InvestmentAmt)values(" _
                                             & intAssesseeNo.ToString & ",'" & strAY.ToString _
                                             & "','Contribution to Pension Funds u/s 80CCC'," & Val(drSAl("DeductibleAmount").ToString).ToString & ")"
                                        RunSql(StrSql)
                                    End If
                                End If
                            ' Rows with these section ids are read but produce no rows.
                            Case "OTHERS", "80CCE"
                            Case Else
                                ' Each remaining section is stored under the name GetDeduction
                                ' returns. DeductibleAmount is written as both the gross and the
                                ' deductible amount, and zero amounts are skipped.
                                If Val(drSAl("DeductibleAmount").ToString) <> 0 Then
                                    StrSql = "Insert into Deduction(AssesseeNo,AY,Deduction,DedGrossAmt,DeductibleAmt)values(" _
                                            & intAssesseeNo.ToString & ",'" & strAY & "','" _
                                            & GetDeduction(drSAl("SectionID").ToString) _
                                            & "'," & Val(drSAl("DeductibleAmount").ToString).ToString _
                                            & "," & Val(drSAl("DeductibleAmount").ToString).ToString & ")"
                                    RunSql(StrSql)
                                End If
                        End Select
                    End While
                End If
                drSAl.Close()
                ' For example, 80C 50000 with DeductionFor set plus 80CCC 10000 gives one
                ' Deduction row '80CCE - Investments and Deposits' of 60000.
                If lngOthIncome1 > 0 Then
                    ' The Deduction table was cleared for this year above, so this delete can
                    ' remove only a row with the same name that the loop inserted. Only the
                    ' combined row then remains.
                    StrSql = "Delete From Deduction where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.ToString _
                            & "' and Deduction='80CCE - Investments and Deposits'"
                    RunSql(StrSql)
                    StrSql = "Insert into Deduction(AssesseeNo,AY,Deduction,DedGrossAmt,DeductibleAmt)values(" _
                                                              & intAssesseeNo.ToString & ",'" & strAY.ToString _
                                                              & "','80CCE - Investments and Deposits'," & lngOthIncome1.ToString _
                                                              & "," & lngOthIncome1.ToString & ")"
                    RunSql(StrSql)
                End If
            Else
                ' The MySQL branch repeats the same steps with MySQL client classes, using the
                ' *Mysql variables in place of the SQL Server ones.
                chkSalFromForm16.Checked = True
                sprSalaryForm16_Sheet1.RowCount = 0
                sprSalaryForm16_Sheet1.RowCount = 5
                strGetAY = Convert.ToInt16(strAYLeft) - 1 & "-" & strAYLeft.ToString
                _23BCongfgStringMysql = strRegConnectionString.Replace("BriteRex", "TaxProTDS")
                cn23BMysql = New MySql.Data.MySqlClient.MySqlConnection(_23BCongfgStringMysql)
                cn23BMysql.Open()
                StrSql = "select AssesseeNo,SrNo,SalaryA,SalaryB,SalaryC,Allow10,Ded16ii,Ded16iii,OtherIncome" _
                                & ",TravelConcession10Of5,Gratuity10of10,CommutedPension10of10A,LeaveEncashment10Of10AA" _
                                & ",HRA10of13A,OtherSection10Exempt,Ded16ia,Ded16ii,Ded16iii" _
                                & ",HousePropertyIncome from TDS_Form24QSalaryNew_" & Replace(strGetAY, "-", "_") _
                                & " where ReturnType='Original' and PAN=@PAN"
                ' The salary query, the employer lookup and the Chapter VI-A query in this branch
                ' all run on the cnTPITMysql connection.
                cmdMysql = New MySql.Data.MySqlClient.MySqlCommand(StrSql, cnTPITMysql)
                cmdMysql.Parameters.AddWithValue("@PAN", dtAssessee.Rows(0)("PAN").ToString)
                drSAlMysql = cmdMysql.ExecuteReader
                If drSAlMysql.HasRows = True Then
                    drSAlMysql.Read()
                    lngAssNoMysql = Val(drSAlMysql("AssesseeNo").ToString)
                    shtSRNoMysql = Val(drSAlMysql("SrNo").ToString)
                    sprSalaryForm16_Sheet1.Cells(0, 1).Value = Val(drSAlMysql("SalaryA").ToString)
                    sprSalaryForm16_Sheet1.Cells(0, 3).Value = Val(drSAlMysql("SalaryB").ToString)
                    sprSalaryForm16_Sheet1.Cells(0, 5).Value = Val(drSAlMysql("SalaryC").ToString)
                    sprSalaryForm16_Sheet1.Cells(0, 10).Value = Val(drSAlMysql("Ded16ii").ToString)
                    sprSalaryForm16_Sheet1.Cells(0, 11).Value = Val(drSAlMysql("Ded16iii").ToString)
                    lngOthIncomeMysql = Val(drSAlMysql("OtherIncome").ToString)
                    dblTravelConcessionMysql = Val(drSAlMysql("TravelConcession10Of5").ToString)
                    dblGratuityMysql = Val(drSAlMysql("Gratuity10of10").ToString)
                    dblCommutedPensionMysql = Val(drSAlMysql("CommutedPension10of10A").ToString)
                    dblLeaveEncashMysql = Val(drSAlMysql("LeaveEncashment10Of10AA").ToString)
                    dblHRAMysql = Val(drSAlMysql("HRA10of13A").ToString)
                    dblOtherDedMysql = Val(drSAlMysql("OtherSection10Exempt").ToString)
                    ' The house property figure is kept in dblHPOtherMysql, which is a Double. In
                    ' the SQL Server branch it is kept in lngPBProperty.
                    dblHPOtherMysql = Val(drSAlMysql("HousePropertyIncome").ToString)
                    sprSalaryForm16_Sheet1.Cells(0, 8).Value = dblOtherDedMysql + dblHRAMysql + dblLeaveEncashMysql + dblTravelConcessionMysql + dblGratuityMysql + dblCommutedPensionMysql
                    sprSalaryForm16_Change(Nothing, Nothing)
                End If
                drSAlMysql.Close()
                'Allowance
                StrSql = "Delete from SalAllow10 where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.ToString & "' "
                RunSql(StrSql)
                If dblOtherDedMysql <> 0 Then
                    StrSql = "insert into SalAllow10 (AssesseeNo,AY,EmployerId,AllowDesc,AllowAmount)values(" _
                        & intAssesseeNo.ToString & ",'" & strAY & "',1,'Any Other','" & dblOtherDedMysql.ToString & "')"
                    RunSql(StrSql)
                End If
                If dblHRAMysql <> 0 Then
                    StrSql = "insert into SalAllow10 (AssesseeNo,AY,EmployerId,AllowDesc,AllowAmount)values(" _
                       & intAssesseeNo.ToString & ",'" & strAY & "',1,'Sec 10(13A)-House Rent Allowance','" & dblHRAMysql.ToString & "')"
                    RunSql(StrSql)
                End If
                If dblTravelConcessionMysql <> 0 Then
                    StrSql = "insert into SalAllow10 (AssesseeNo,AY,EmployerId,AllowDesc,AllowAmount)values(" _
                       & intAssesseeNo.ToString & ",'" & strAY & "',1,'Sec 10(14)(i)-Allowances or benefits not in a nature" _
                       & " of perquisite specifically granted and incurred in performance of duties of office or employment'," _
                       & "'" & dblTravelConcessionMysql.ToString & "')"
                    RunSql(StrSql)
                End If
                If dblGratuityMysql <> 0 Then
                    StrSql = "insert into SalAllow10 (AssesseeNo,AY,EmployerId,AllowDesc,AllowAmount)values(" _
                       & intAssesseeNo.ToString & ",'" & strAY & "',1,'Any Other','" & dblGratuityMysql.ToString & "')"
                    RunSql(StrSql)
                End If
                If dblCommutedPensionMysql <> 0 Then
                    StrSql = "insert into SalAllow10 (AssesseeNo,AY,EmployerId,AllowDesc,AllowAmount)values(" _
                        & intAssesseeNo.ToString & ",'" & strAY & "',1,'Sec 10(10A)-Commuted value of pension received','" & dblCommutedPensionMysql.ToString & "')"
                    RunSql(StrSql)
                End If
                If dblLeaveEncashMysql <> 0 Then
                    StrSql = "insert into SalAllow10 (AssesseeNo,AY,EmployerId,AllowDesc,AllowAmount)values(" _
                        & intAssesseeNo.ToString & ",'" & strAY & "',1,'Sec 10(10AA)-Earned leave encashment','" & dblLeaveEncashMysql.ToString & "')"
                    RunSql(StrSql)
                End If
                'Employer
                StrSql = "select Assessee_Name,TAN,PAN,Address1,Address2,City,District,State,PIN from TDS_AssesseeInfo" _
                                & " where AssesseeNo=" & lngAssNoMysql.ToString & ""
                StrSql = StrSql & ""
                dtAssListMysql = New DataTable
                sdaAssMysql = New MySql.Data.MySqlClient.MySqlDataAdapter(StrSql, cnTPITMysql)
                sdaAssMysql.Fill(dtAssListMysql)
                If dtAssListMysql.Rows.Count > 0 Then
                    strTANMysql = dtAssListMysql.Rows(0)("TAN").ToString
                    strassesseeNameMysql = dtAssListMysql.Rows(0)("Assessee_Name").ToString
                    'Search for EmployerId from Table EmployerDetails giving TAN no as key Code
                    StrSql = "Select count(*) from EmployerDetails where TAN='" & strTANMysql & "'"
                    If Val(GetSqlvalue(StrSql, Nothing).ToString) <= 0 Then 'EmployerID not found then Fill EmployerDetails Table for first time
                        If cnTPITMysql.State = ConnectionState.Open Then
                        Else
                            cnTPITMysql.Open()
                        End If
                        cmdAssnMysql = New MySql.Data.MySqlClient.MySqlCommand("insert into EmployerDetails " _
                        & "(EmpName,EmpAddress,EmpCity,EmpState,PIN,TAN,PAN)values(" _
                        & "@EmpName,@EmpAddress,@EmpCity,@EmpState,@PIN,@TAN,@PAN); SELECT LAST_INSERT_ID()", cnTPITMysql)
                        cmdAssnMysql.Parameters.AddWithValue("@EmpName", strassesseeNameMysql)
                        cmdAssnMysql.Parameters.AddWithValue("@EmpAddress", Trim(dtAssListMysql.Rows(0)("Address1").ToString & " " & dtAssListMysql.Rows(0)("Address2").ToString))
                        cmdAssnMysql.Parameters.AddWithValue("@EmpCity", dtAssListMysql.Rows(0)("City").ToString)
                        cmdAssnMysql.Parameters.AddWithValue("@EmpState", dtAssListMysql.Rows(0)("State").ToString)
                        cmdAssnMysql.Parameters.AddWithValue("@PIN", dtAssListMysql.Rows(0)("PIN").ToString)
                        cmdAssnMysql.Parameters.AddWithValue("@TAN", strTANMysql)
                        cmdAssnMysql.Parameters.AddWithValue("@PAN", dtAssListMysql.Rows(0)("PAN").ToString)
                        ' Here the new employer id comes from LAST_INSERT_ID() instead of
                        ' SCOPE_IDENTITY().
                        intEmployerIdMysql = cmdAssnMysql.ExecuteScalar()
                    End If
                    ' As in the other branch, intEmployerIdMysql is assigned only when a new
                    ' employer row is inserted.
                    sprSalaryForm16_Sheet1.Cells(0, 0).Tag = intEmployerIdMysql
                    sprSalaryForm16_Sheet1.Cells(0, 0).Text = strassesseeNameMysql
                End If
                StrSql = "Delete from HPStandard where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.ToString & "' "
                RunSql(StrSql)
                StrSql = "Delete from OthIncome where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.ToString & "' "
                RunSql(StrSql)
                If dblHPOtherMysql <> 0 Then 'Create one property based on HP and House property Income
                    If dblHPOtherMysql < 0 Then
                        dblHPOtherMysql = -dblHPOtherMysql
                    End If
                    ' Unlike the SQL Server branch, this insert sets only Interest to the positive
                    ' amount. CapitalBorrowedNewRegime and HPInc are not written.
                    StrSql = "Insert into HPStandard (AssesseeNo,AY,PropertyType,PercentLetOut,Interest)values(" & intAssesseeNo.ToString & ",'" & strAY & "','House','1'" _
                       & "," & dblHPOtherMysql.ToString & ")"
                    RunSql(StrSql)
                    StrSql = "Insert into HPOtherDetail(AssesseeNo,AY,NoProperty)values(" & intAssesseeNo.ToString & ",'" & strAY & "','1')"
                    RunSql(StrSql)
                    frmIncomeHead.chkHP.Checked = True
                End If
                If lngOthIncomeMysql <> 0 Then 'Other Income fill in Other Sources 
                    StrSql = "Insert into OthIncome (AssesseeNo,AY,strOthIncomeSource,OthIncome)values(" & intAssesseeNo.ToString & ",'" & strAY & "','Other Income'" _
                          & "," & lngOthIncomeMysql.ToString & ")"
                    RunSql(StrSql)
                    frmIncomeHead.chkOS.Checked = True
                End If

                'Chap-VIA Deduction
                StrSql = "Delete from Deduction where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.ToString & "' "
                RunSql(StrSql)
                StrSql = "Delete from Investment80CCE where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.ToString & "' "
                RunSql(StrSql)
                ' This query has no ReturnType filter, so deduction rows from any return type for
                ' that AssesseeNo and SalDetailSrNo are read.
                StrSql = "Select SectionID,DeductionFor,GrossAmount,DeductibleAmount from TDS_ChapVIDetails_" _
                            & Replace(strGetAY, "-", "_") & " where AssesseeNo=" _
                            & lngAssNoMysql.ToString & " and SalDetailSrNo=" & shtSRNoMysql - 1
                StrSql = StrSql & ""
                cmdMysql = New MySql.Data.MySqlClient.MySqlCommand(StrSql, cnTPITMysql)
                drSAlMysql = cmdMysql.ExecuteReader
                If drSAlMysql.HasRows = True Then
                    While drSAlMysql.Read
                        strstruChapVIADetailsMysql = drSAlMysql("SectionID").ToString
                        Select Case strstruChapVIADetailsMysql
                            Case "80C", "80CCC", "80CCD(1)"
                                ' Here every 80C, 80CCC and 80CCD(1) amount is added to the
                                ' combined total, whether or not DeductionFor is set.
                                lngMysql = lngMysql + Val(drSAlMysql("DeductibleAmount").ToString)
                                ' An 80C row gets a 'Life Insurance Premia' investment row
                                ' whenever its amount is nonzero, and DeductionFor is not checked.
                                If drSAlMysql("SectionID").ToString = "80C" And Val(drSAlMysql("DeductibleAmount").ToString) <> 0 Then
                                    StrSql = "Insert into Investment80CCE(AssesseeNo,AY,InvestmentDesc,InvestmentAmt)values(" _
                                           & intAssesseeNo.ToString & ",'" & strAY.ToString _
                                           & "','Life Insurance Premia'," & Val(drSAlMysql("DeductibleAmount").ToString).ToString & ")"
                                    RunSql(StrSql)
                                Else
                                    If drSAlMysql("SectionID").ToString = "80CCC" And Val(drSAlMysql("DeductibleAmount").ToString) Then
                                        StrSql = "Insert into Investment80CCE(AssesseeNo,AY,InvestmentDesc,InvestmentAmt)values(" _
                                             & intAssesseeNo.ToString & ",'" & strAY.ToString _
                                             & "','Contribution to Pension Funds u/s 80CCC'," & Val(drSAlMysql("DeductibleAmount").ToString).ToString & ")"
                                        RunSql(StrSql)
                                    Else
                                        ' Only this branch writes an Investment80CCE row for
                                        ' 80CCD(1).
                                        If drSAlMysql("SectionID").ToString = "80CCD(1)" And Val(drSAlMysql("DeductibleAmount").ToString) Then
                                            StrSql = "Insert into Investment80CCE(AssesseeNo,AY,InvestmentDesc,InvestmentAmt)values(" _
                                                 & intAssesseeNo.ToString & ",'" & strAY.ToString _
                                                 & "','Employees Contribution to New Pension Scheme u/s 80CCD(1)'," & Val(drSAlMysql("DeductibleAmount").ToString).ToString & ")"
                                            RunSql(StrSql)
                                        End If
                                    End If
                                End If
                            Case "OTHERS", "80CCE"
                            Case Else
                                If Val(drSAlMysql("DeductibleAmount").ToString) <> 0 Then
                                    StrSql = "Insert into Deduction(AssesseeNo,AY,Deduction,DedGrossAmt,DeductibleAmt)values(" _
                                            & intAssesseeNo.ToString & ",'" & strAY & "','" _
                                            & GetDeduction(drSAlMysql("SectionID").ToString) _
                                            & "'," & Val(drSAlMysql("DeductibleAmount").ToString).ToString _
                                            & "," & Val(drSAlMysql("DeductibleAmount").ToString).ToString & ")"
                                    RunSql(StrSql)
                                End If
                        End Select
                    End While
                End If
                drSAlMysql.Close()
                ' No delete of an existing combined row runs first. The table was already cleared
                ' for this year at the start of the deduction step.
                If lngMysql > 0 Then
                    StrSql = "Insert into Deduction(AssesseeNo,AY,Deduction,DedGrossAmt,DeductibleAmt)values(" _
                                                              & intAssesseeNo.ToString & ",'" & strAY.ToString _
                                                              & "','80CCE - Investments and Deposits'," & lngMysql.ToString _
                                                              & "," & lngMysql.ToString & ")"
                    RunSql(StrSql)
                End If
            End If
        End If
' Normal completion and the error handler both leave through this label.
ExitSub:
        Exit Sub
Err_Renamed:
        ' The context text passed to the logger names the form and the action, so that logged
        ' errors can be traced back to this import.
        ClsError.LogError("frmSalary - Fill from 24Q")
        ClsError.ReportErrors()
        ' Resume clears the error state before returning, so the caller sees no exception.
        Resume ExitSub
    End Sub

End Class
