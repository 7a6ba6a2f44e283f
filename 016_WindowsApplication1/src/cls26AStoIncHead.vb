''' <summary>
''' Copies a grid of income entries into the income-head tables for the current assessee and
''' assessment year, and separately records a tax refund. FillIncHead first deletes the rows it is
''' about to rebuild. It then walks the grid once: salary and house-property rows are written as
''' they are met, and exempt and dividend rows go through SaveOS and SaveDividend. The remaining
''' other-source amounts are summed by section code, and each total becomes one OthIncome row after
''' the loop. Every database call picks SQL Server or MySQL from blnIsMySql and opens the matching
''' connection when it is not already open. The assessee number, year, connections, dtAssessee and
''' strSQL are values this class reads but never sets, so they must be filled before any method here
''' runs.
''' </summary>
Public Class cls26AStoIncHead
    ''' <summary>
    ''' Rebuilds the income heads from sprCtls. Column 0 names the head, column 2 the payer name,
    ''' column 3 the TAN, column 4 a section code, column 5 a date and column 9 the amount. Because
    ''' the deletes below clear what an earlier run wrote, rerunning it for the same assessee and
    ''' year replaces rows rather than doubling them. It also ticks the matching check boxes on
    ''' frmIncomeHead.
    ''' </summary>
    Public Sub FillIncHead(ByVal sprCtls As FarPoint.Win.Spread.SheetView)
        Dim idx As Integer
        Dim intEmpId As Integer
        Dim strEmpTAN As String
        Dim strIdentSql As String
        Dim dtRow As DataRow
        ' These deletes must run before the loop. Every insert below adds a row without looking
        ' for an existing one, so skipping them would stack a second copy of the salary, property
        ' and income rows on each import.
        strSQL = "Delete from SalaryForm16 where AssesseeNo=@AssesseeNo  and AY=@AY"
        ExecParamSql(strSQL, False, "AssesseeNo", intAssesseeNo.ToString, "AY", strAY.ToString)
        strSQL = "Delete from Sal_17desc where AssesseeNo=@AssesseeNo and AY=@AY"
        ExecParamSql(strSQL, False, "AssesseeNo", intAssesseeNo.ToString, "AY", strAY)
        strSQL = "Delete from HPStandard where AssesseeNo=@AssesseeNo  and AY=@AY"
        ExecParamSql(strSQL, False, "AssesseeNo", intAssesseeNo.ToString, "AY", strAY.ToString)
        strSQL = "delete from HPOtherDetail where AssesseeNo=@AssesseeNo and AY=@AY"
        ExecParamSql(strSQL, False, "AssesseeNo", intAssesseeNo.ToString, "AY", strAY)
        ' Only MinorNo '0' rows are removed, which is the MinorNo that SaveOS writes, so
        ' other-income rows stored under any other MinorNo survive the rebuild.
        strSQL = "Delete from OthIncome where AssesseeNo=@AssesseeNo  and AY=@AY and MinorNo='0'"
        ExecParamSql(strSQL, False, "AssesseeNo", intAssesseeNo.ToString, "AY", strAY.ToString)

        '----Dividend Income from Domestic Co u/s 10(34)---------------
        strSQL = "Delete from OSDividendIncDtls where AssesseeNo=@AssesseeNo and AY=@AY and DivDesc='DIV10(34)' and MinorNo='0'"
        ' Clears only the dividend detail rows tagged DIV10(34), the tag SaveDividend writes, and
        ' leaves dividend rows with other descriptions in place.
        ExecParamSql(strSQL, False, "AssesseeNo", intAssesseeNo.ToString, "AY", strAY)

        ' Counts house-property rows. It numbers each HPStandard row through SrNo and, when above
        ' zero at the end, is stored as the property count in HPOtherDetail.
        Dim cntPropNo As Short = 0
        Dim intIntBS As Integer = 0
        ' Counts salary rows. The Sal_17desc row for the nth salary row gets EmployerId n, a
        ' position number that is separate from the EmpId looked up in EmployerDetails.
        Dim intNoEmp As Short = 0

        ' Each accumulator below sums the column 9 amounts of the other-source rows whose section
        ' code matched one branch of the Select Case True. After the loop, each positive total is
        ' written as a single taxable OthIncome row.
        Dim dblMRDiv As Double
        Dim dblOthIntBS As Double
        Dim dblOthIntDeposit As Double
        Dim dblOthIntNS As Double
        Dim dblOthIntODep As Double
        Dim dblOthIncOwnCon As Double
        Dim dblOthWinLottr As Double
        Dim dblOthRaceWin As Double
        Dim dblOthIncFrmUnderTaking As Double
        Dim dblOthNonResSprtMan As Double
        Dim dblOthIntNSFD As Double
        Dim dblOthWinsLotteryOrGmbling As Double
        Dim dblOthInsComm As Double
        Dim dblOthTaxLifeIns As Double
        Dim dblOthRdmptnMF As Double
        Dim dblOthCmsnLotTkts As Double
        Dim dblOthCmsnBrokrg As Double
        Dim dblOthRentOthr As Double
        Dim dblOthSaleImmovProp As Double
        Dim dblOthRentFurn As Double
        Dim dblOthFeeProfTechSvcs As Double
        Dim dblOthIncMutFund As Double
        Dim dblOthSalImmovProp As Double
        Dim dblOthIntInfraDebt As Double
        Dim dblOthIntSpecCompNR As Double
        Dim dblOthWinBetAnyGame As Double
        Dim dblOthIntBond As Double
        Dim dblOthNSS226 As Double
        Dim intUD As Short = 0
        ' Raised once for each row that SaveDividend records.
        Dim intIdxDiv As Short
        Dim intIdxDesc As Integer = 0
        Dim intEmpIdDesc As Integer = 0

        ' The two branches of this If run the same steps row by row and differ only in the client
        ' classes and connection used, so a change to one must be repeated in the other.
        If Not blnIsMySql Then
            ' NonEmptyRowCount bounds the walk, so rows after the last non-empty one are never
            ' read. A sheet with no data gives zero passes; then only the deletes and the final
            ' chkOS update take effect.
            For idx = 0 To sprCtls.NonEmptyRowCount - 1
                ' The head is matched on the exact text of column 0. A row whose text matches none
                ' of the cases, such as a blank or differently worded label, is skipped without
                ' error.
                Select Case sprCtls.Cells(idx, 0).Text
                    Case "from Salary"
                        strSQL = "Select EmpId from EmployerDetails where TAN=@TAN"
                        ' Convert.ToString turns a missing row (Nothing) or a DBNull EmpId into an
                        ' empty string, which is why the test below compares against "" to decide
                        ' that the employer is new.
                        strEmpTAN = Convert.ToString(ExecParamSql(strSQL, True, "TAN", sprCtls.Cells(idx, 3).Text))
                        Dim cmdNew As SqlClient.SqlCommand
                        If strEmpTAN = "" Then
                            If cnTPIT.State = ConnectionState.Open Then
                            Else
                                cnTPIT.Open()
                            End If
                            strSQL = "insert into EmployerDetails(EmpName,TAN)values(@EmpName,@TAN)"
                            cmdNew = New SqlClient.SqlCommand(strSQL, cnTPIT)
                            cmdNew.Parameters.AddWithValue("EmpName", sprCtls.Cells(idx, 2).Text)
                            cmdNew.Parameters.AddWithValue("TAN", sprCtls.Cells(idx, 3).Text)

                            cmdNew.ExecuteNonQuery()
                            ' @@Identity is read on the same command and connection right after
                            ' the insert, so it returns the key just generated for the new
                            ' employer. From here strEmpTAN holds that id as text, not a TAN.
                            strIdentSql = "Select @@Identity"
                            cmdNew.CommandText = strIdentSql
                            strEmpTAN = CStr(cmdNew.ExecuteScalar())
                        End If
                        strSQL = "insert into SalaryForm16 (AssesseeNo,AY,EmployerName,SalaryProvision,TotalSalary,SalaryIncome,SalFromForm16,SrNo,EmployerId)values(@AssesseeNo,@AY,@EmployerName,@SalaryProvision,@TotalSalary,@SalaryIncome,@SalFromForm16,@SrNo,@EmployerId)"
                        If cnTPIT.State = ConnectionState.Open Then
                        Else
                            cnTPIT.Open()
                        End If
                        cmdNew = New SqlClient.SqlCommand(strSQL, cnTPIT)
                        cmdNew.Parameters.AddWithValue("AssesseeNo", intAssesseeNo.ToString)
                        cmdNew.Parameters.AddWithValue("AY", strAY)
                        cmdNew.Parameters.AddWithValue("EmployerName", sprCtls.Cells(idx, 2).Text)
                        ' Val turns the employer id text into a Double, which becomes the
                        ' EmployerId stored with this salary row.
                        cmdNew.Parameters.AddWithValue("EmployerId", Val(strEmpTAN))
                        ' The same column 9 amount fills SalaryProvision, TotalSalary and
                        ' SalaryIncome, so the grid supplies one figure per employer. Val reads
                        ' only the leading number of the value's text, so a cell holding
                        ' "1,50,000" would be stored as 1.
                        cmdNew.Parameters.AddWithValue("SalaryProvision", Val(sprCtls.Cells(idx, 9).Value))
                        cmdNew.Parameters.AddWithValue("TotalSalary", Val(sprCtls.Cells(idx, 9).Value))
                        cmdNew.Parameters.AddWithValue("SalaryIncome", Val(sprCtls.Cells(idx, 9).Value))
                        cmdNew.Parameters.AddWithValue("SalFromForm16", "Yes")
                        ' SrNo is fixed at 1 for every salary row, whereas house-property rows are
                        ' numbered in sequence.
                        cmdNew.Parameters.AddWithValue("SrNo", 1)
                        cmdNew.ExecuteNonQuery()
                        ' Marks the salary head as present on frmIncomeHead as soon as one salary
                        ' row has been written.
                        frmIncomeHead.chkSalary.Checked = True
                        strSQL = "insert into Sal_17desc (AssesseeNo,AY,SalType,EmployerId,AllowDesc,AllowAmount) values(@AssesseeNo,@AY,@SalType,@EmployerId,@AllowDesc,@AllowAmount)"
                        cmdNew = New SqlClient.SqlCommand(strSQL, cnTPIT)
                        cmdNew.Parameters.AddWithValue("AssesseeNo", intAssesseeNo.ToString)
                        cmdNew.Parameters.AddWithValue("AY", strAY)
                        cmdNew.Parameters.AddWithValue("SalType", "17(1)")
                        ' EmployerId here is the 1-based position of this row among salary rows,
                        ' computed before intNoEmp is raised: the first salary row gets "1", the
                        ' second "2".
                        cmdNew.Parameters.AddWithValue("EmployerId", (intNoEmp + 1).ToString)
                        cmdNew.Parameters.AddWithValue("AllowDesc", "Basic Salary")
                        cmdNew.Parameters.AddWithValue("AllowAmount", Val(sprCtls.Cells(idx, 9).Value))
                        ' Raising the counter before ExecuteNonQuery does not change this row,
                        ' because the parameter value was fixed above. The MySQL branch raises it
                        ' afterwards with the same result.
                        intNoEmp += 1
                        cmdNew.ExecuteNonQuery()

                    Case "from House Property"
                        ' City and State come from the first row of dtAssessee, so dtAssessee must
                        ' hold at least one row or Rows(0) throws. Every imported property gets
                        ' the assessee's own district and state.
                        strSQL = "insert into HPStandard (AssesseeNo,AY,PropertyType,City,State,IsPropertyCoOwned,PercentLetOut,AnnualLatableValue,RentReceived,NetAnnualValue,HPInc,SrNo)values(@AssesseeNo,@AY,@PropertyType,@City,@State,@IsPropertyCoOwned,@PercentLetOut,@AnnualLatableValue,@RentReceived,@NetAnnualValue,@HPInc,@SrNo)"
                        If cnTPIT.State = ConnectionState.Open Then
                        Else
                            cnTPIT.Open()
                        End If
                        Dim cmdNew As New SqlClient.SqlCommand(strSQL, cnTPIT)
                        ' cntPropNo is raised before it is used, so the first property row gets
                        ' SrNo 1.
                        cntPropNo += 1
                        cmdNew.Parameters.AddWithValue("AssesseeNo", intAssesseeNo.ToString)
                        cmdNew.Parameters.AddWithValue("AY", strAY)
                        cmdNew.Parameters.AddWithValue("PropertyType", "House")
                        cmdNew.Parameters.AddWithValue("City", dtAssessee.Rows(0).Item("PADistrict").ToString)
                        cmdNew.Parameters.AddWithValue("State", dtAssessee.Rows(0).Item("PAState").ToString)
                        cmdNew.Parameters.AddWithValue("IsPropertyCoOwned", "False")
                        ' PercentLetOut is always 1, and the column 9 amount goes into all four
                        ' value columns. Annual value, rent, net value and HP income are therefore
                        ' equal for each imported property.
                        cmdNew.Parameters.AddWithValue("PercentLetOut", 1)
                        cmdNew.Parameters.AddWithValue("AnnualLatableValue", Val(sprCtls.Cells(idx, 9).Value))
                        cmdNew.Parameters.AddWithValue("RentReceived", Val(sprCtls.Cells(idx, 9).Value))
                        cmdNew.Parameters.AddWithValue("NetAnnualValue", Val(sprCtls.Cells(idx, 9).Value))
                        cmdNew.Parameters.AddWithValue("HPInc", Val(sprCtls.Cells(idx, 9).Value))
                        cmdNew.Parameters.AddWithValue("SrNo", cntPropNo)
                        cmdNew.ExecuteNonQuery()
                        frmIncomeHead.chkHP.Checked = True

                    Case "from Other Sources"
                        ' Select Case True takes the first Case whose condition holds, so longer
                        ' section codes must be tested before their prefixes: "194BB" before
                        ' "194B", "194DA" before "194D", "194EE" before "194E", and "194IA" and
                        ' "194IB" before "194I". Moving a shorter prefix upward would send those
                        ' rows to the wrong total.
                        Select Case True
                            ' The prefix tested here begins with a lowercase l, so only codes
                            ' written that way reach dblOthIntBS. Traced through the cases, a code
                            ' of plain "194A" matches none of them and ends in Case Else.
                            Case sprCtls.Cells(idx, 4).Text.StartsWith("l194A")
                                dblOthIntBS = dblOthIntBS + Val(sprCtls.Cells(idx, 9).Value)
                            ' Codes equal to "194" or starting "194-" are dividends. Each such row
                            ' is saved as its own detail line through SaveDividend and also added
                            ' to dblMRDiv. Using equality rather than StartsWith for "194" keeps
                            ' codes such as "194C" out of this branch.
                            Case sprCtls.Cells(idx, 4).Text.StartsWith("194-") Or sprCtls.Cells(idx, 4).Text = "194"
                                Call SaveDividend(sprCtls.Cells(idx, 2).Text, sprCtls.Cells(idx, 5).Text, Val(sprCtls.Cells(idx, 9).Value))
                                dblMRDiv = dblMRDiv + Val(sprCtls.Cells(idx, 9).Value)
                                intIdxDiv = intIdxDiv + 1S
                            ' "194K" and "194K-..." codes are taken as dividends here, ahead of
                            ' the StartsWith("194K") case further down. That later case only
                            ' receives longer codes, such as "194KA", that neither equal "194K"
                            ' nor continue with a dash.
                            Case sprCtls.Cells(idx, 4).Text.StartsWith("194K-") Or sprCtls.Cells(idx, 4).Text = "194K"
                                Call SaveDividend(sprCtls.Cells(idx, 2).Text, sprCtls.Cells(idx, 5).Text, Val(sprCtls.Cells(idx, 9).Value))
                                dblMRDiv = dblMRDiv + Val(sprCtls.Cells(idx, 9).Value)
                                intIdxDiv = intIdxDiv + 1S
                            ' Any code beginning "195" is also treated as dividend income: it is
                            ' written to the dividend detail table and added to dblMRDiv.
                            Case sprCtls.Cells(idx, 4).Text.StartsWith("195")
                                Call SaveDividend(sprCtls.Cells(idx, 2).Text, sprCtls.Cells(idx, 5).Text, Val(sprCtls.Cells(idx, 9).Value))
                                dblMRDiv = dblMRDiv + Val(sprCtls.Cells(idx, 9).Value)
                                intIdxDiv = intIdxDiv + 1S
                            ' Tested before "194B" because "194BB" also starts with "194B"; with
                            ' the order reversed, race winnings would be added to the lottery
                            ' total.
                            Case sprCtls.Cells(idx, 4).Text.StartsWith("194BB")
                                dblOthRaceWin = dblOthRaceWin + Val(sprCtls.Cells(idx, 9).Value)
                            Case sprCtls.Cells(idx, 4).Text.StartsWith("194B")
                                dblOthWinLottr = dblOthWinLottr + Val(sprCtls.Cells(idx, 9).Value)
                            Case sprCtls.Cells(idx, 4).Text.StartsWith("194C")
                                dblOthIncFrmUnderTaking = dblOthIncFrmUnderTaking + Val(sprCtls.Cells(idx, 9).Value)
                            ' "194DA" must precede "194D" for the same prefix reason, so "194DA"
                            ' stops here and never reaches the insurance-commission total.
                            Case sprCtls.Cells(idx, 4).Text.StartsWith("194DA")
                                dblOthTaxLifeIns = dblOthTaxLifeIns + Val(sprCtls.Cells(idx, 9).Value)
                            Case sprCtls.Cells(idx, 4).Text.StartsWith("194D")
                                dblOthInsComm = dblOthInsComm + Val(sprCtls.Cells(idx, 9).Value)
                            Case sprCtls.Cells(idx, 4).Text.StartsWith("194EE")
                                dblOthIntNSFD = dblOthIntNSFD + Val(sprCtls.Cells(idx, 9).Value)
                            Case sprCtls.Cells(idx, 4).Text.StartsWith("194E")
                                dblOthNonResSprtMan = dblOthNonResSprtMan + Val(sprCtls.Cells(idx, 9).Value)
                            Case sprCtls.Cells(idx, 4).Text.StartsWith("194F")
                                dblOthRdmptnMF = dblOthRdmptnMF + Val(sprCtls.Cells(idx, 9).Value)
                            Case sprCtls.Cells(idx, 4).Text.StartsWith("194G")
                                dblOthCmsnLotTkts = dblOthCmsnLotTkts + Val(sprCtls.Cells(idx, 9).Value)
                            Case sprCtls.Cells(idx, 4).Text.StartsWith("194H")
                                dblOthCmsnBrokrg = dblOthCmsnBrokrg + Val(sprCtls.Cells(idx, 9).Value)
                            ' "194IA" and "194IB" are tested before the shorter "194I", which then
                            ' receives only the remaining 194I codes.
                            Case sprCtls.Cells(idx, 4).Text.StartsWith("194IA")
                                dblOthSaleImmovProp = dblOthSaleImmovProp + Val(sprCtls.Cells(idx, 9).Value)
                            Case sprCtls.Cells(idx, 4).Text.StartsWith("194IB")
                                dblOthRentFurn = dblOthRentFurn + Val(sprCtls.Cells(idx, 9).Value)
                            Case sprCtls.Cells(idx, 4).Text.StartsWith("194I")
                                dblOthRentOthr = dblOthRentOthr + Val(sprCtls.Cells(idx, 9).Value)
                            Case sprCtls.Cells(idx, 4).Text.StartsWith("194J")
                                dblOthFeeProfTechSvcs = dblOthFeeProfTechSvcs + Val(sprCtls.Cells(idx, 9).Value)
                            Case sprCtls.Cells(idx, 4).Text.StartsWith("194K")
                                dblOthIncMutFund = dblOthIncMutFund + Val(sprCtls.Cells(idx, 9).Value)
                            Case sprCtls.Cells(idx, 4).Text.StartsWith("194LA")
                                dblOthSalImmovProp = dblOthSalImmovProp + Val(sprCtls.Cells(idx, 9).Value)
                            Case sprCtls.Cells(idx, 4).Text.StartsWith("194LB")
                                dblOthIntInfraDebt = dblOthIntInfraDebt + Val(sprCtls.Cells(idx, 9).Value)
                            Case sprCtls.Cells(idx, 4).Text.StartsWith("194LC")
                                dblOthIntSpecCompNR = dblOthIntSpecCompNR + Val(sprCtls.Cells(idx, 9).Value)
                            Case sprCtls.Cells(idx, 4).Text.StartsWith("194LD")
                                dblOthIntBond = dblOthIntBond + Val(sprCtls.Cells(idx, 9).Value)
                            Case Else
                                ' Any other-source code not matched above, including an empty
                                ' column 4, is summed into dblOthNSS226 and later saved under the
                                ' description "Income from".
                                dblOthNSS226 = dblOthNSS226 + Val(sprCtls.Cells(idx, 9).Value)
                        End Select
                    ' Exempt rows are not summed. Each row becomes its own exempt OthIncome row at
                    ' once, with its amount stored but a taxable amount of 0.
                    Case "from Exempt Income"
                        Select Case True
                            ' "194DA" is checked first because it also starts with "194". Every
                            ' other code beginning "194" is recorded as exempt dividend income,
                            ' and anything else as "Other Exempt".
                            Case sprCtls.Cells(idx, 4).Text.StartsWith("194DA")
                                Call SaveOS("Sum received under a Life Insurance Policy", Val(sprCtls.Cells(idx, 9).Value), True)
                            Case sprCtls.Cells(idx, 4).Text.StartsWith("194")
                                Call SaveOS("Dividend Income from Domestic Company u/s115BBDA", Val(sprCtls.Cells(idx, 9).Value), True)
                            Case Else
                                Call SaveOS("Other Exempt", Val(sprCtls.Cells(idx, 9).Value), True)
                        End Select
                    ' Agricultural land sales are saved one row at a time as exempt other income,
                    ' not under a head of their own.
                    Case "Sale of Agricultural land u/s 2(14)"
                        Call SaveOS("Sale of Agricultural land u/s 2(14)", Val(sprCtls.Cells(idx, 9).Value), True)
                End Select
            Next
        Else
            ' MySQL path. It mirrors the SQL Server loop above step for step, including the order
            ' of the section-code tests.
            For idx = 0 To sprCtls.NonEmptyRowCount - 1
                Select Case sprCtls.Cells(idx, 0).Text
                    Case "from Salary"
                        strSQL = "Select EmpId from EmployerDetails where TAN=@TAN"
                        ' The employer lookup goes through ExecParamSql, which already picks the
                        ' MySQL connection from blnIsMySql.
                        strEmpTAN = Convert.ToString(ExecParamSql(strSQL, True, "TAN", sprCtls.Cells(idx, 3).Text))
                        Dim cmdNewMysql As MySql.Data.MySqlClient.MySqlCommand
                        If strEmpTAN = "" Then
                            If cnTPITMysql.State = ConnectionState.Open Then
                            Else
                                cnTPITMysql.Open()
                            End If
                            strSQL = "insert into EmployerDetails(EmpName,TAN)values(@EmpName,@TAN)"
                            cmdNewMysql = New MySql.Data.MySqlClient.MySqlCommand(strSQL, cnTPITMysql)
                            cmdNewMysql.Parameters.AddWithValue("EmpName", sprCtls.Cells(idx, 2).Text)
                            cmdNewMysql.Parameters.AddWithValue("TAN", sprCtls.Cells(idx, 3).Text)

                            cmdNewMysql.ExecuteNonQuery()
                            ' MySQL accepts @@Identity as a synonym of LAST_INSERT_ID(), which is
                            ' kept per connection, so this returns the id from the insert just run
                            ' on cnTPITMysql.
                            strIdentSql = "Select @@Identity"
                            cmdNewMysql.CommandText = strIdentSql
                            strEmpTAN = CStr(cmdNewMysql.ExecuteScalar())
                        End If
                        strSQL = "insert into SalaryForm16 (AssesseeNo,AY,EmployerName,SalaryProvision,TotalSalary,SalaryIncome,SalFromForm16,SrNo,EmployerId)values(@AssesseeNo,@AY,@EmployerName,@SalaryProvision,@TotalSalary,@SalaryIncome,@SalFromForm16,@SrNo,@EmployerId)"
                        If cnTPITMysql.State = ConnectionState.Open Then
                        Else
                            cnTPITMysql.Open()
                        End If
                        cmdNewMysql = New MySql.Data.MySqlClient.MySqlCommand(strSQL, cnTPITMysql)
                        cmdNewMysql.Parameters.AddWithValue("AssesseeNo", intAssesseeNo.ToString)
                        cmdNewMysql.Parameters.AddWithValue("AY", strAY)
                        cmdNewMysql.Parameters.AddWithValue("EmployerName", sprCtls.Cells(idx, 2).Text)
                        cmdNewMysql.Parameters.AddWithValue("EmployerId", Val(strEmpTAN))
                        cmdNewMysql.Parameters.AddWithValue("SalaryProvision", Val(sprCtls.Cells(idx, 9).Value))
                        cmdNewMysql.Parameters.AddWithValue("TotalSalary", Val(sprCtls.Cells(idx, 9).Value))
                        cmdNewMysql.Parameters.AddWithValue("SalaryIncome", Val(sprCtls.Cells(idx, 9).Value))
                        cmdNewMysql.Parameters.AddWithValue("SalFromForm16", "Yes")
                        cmdNewMysql.Parameters.AddWithValue("SrNo", 1)
                        cmdNewMysql.ExecuteNonQuery()
                        frmIncomeHead.chkSalary.Checked = True
                        strSQL = "insert into Sal_17desc (AssesseeNo,AY,SalType,EmployerId,AllowDesc,AllowAmount) values(@AssesseeNo,@AY,@SalType,@EmployerId,@AllowDesc,@AllowAmount)"
                        cmdNewMysql = New MySql.Data.MySqlClient.MySqlCommand(strSQL, cnTPITMysql)
                        cmdNewMysql.Parameters.AddWithValue("AssesseeNo", intAssesseeNo.ToString)
                        cmdNewMysql.Parameters.AddWithValue("AY", strAY)
                        cmdNewMysql.Parameters.AddWithValue("SalType", "17(1)")
                        cmdNewMysql.Parameters.AddWithValue("EmployerId", (intNoEmp + 1).ToString)
                        cmdNewMysql.Parameters.AddWithValue("AllowDesc", "Basic Salary")
                        cmdNewMysql.Parameters.AddWithValue("AllowAmount", Val(sprCtls.Cells(idx, 9).Value))
                        cmdNewMysql.ExecuteNonQuery()
                        ' Raised after the insert here, but the parameter already holds intNoEmp +
                        ' 1, so the numbering matches the SQL Server branch.
                        intNoEmp += 1
                    Case "from House Property"
                        strSQL = "insert into HPStandard (AssesseeNo,AY,PropertyType,City,State,IsPropertyCoOwned,PercentLetOut,AnnualLatableValue,RentReceived,NetAnnualValue,HPInc,SrNo)values(@AssesseeNo,@AY,@PropertyType,@City,@State,@IsPropertyCoOwned,@PercentLetOut,@AnnualLatableValue,@RentReceived,@NetAnnualValue,@HPInc,@SrNo)"
                        If cnTPITMysql.State = ConnectionState.Open Then
                        Else
                            cnTPITMysql.Open()
                        End If
                        Dim cmdNewMysql As New MySql.Data.MySqlClient.MySqlCommand(strSQL, cnTPITMysql)
                        cntPropNo += 1
                        cmdNewMysql.Parameters.AddWithValue("AssesseeNo", intAssesseeNo.ToString)
                        cmdNewMysql.Parameters.AddWithValue("AY", strAY)
                        cmdNewMysql.Parameters.AddWithValue("PropertyType", "House")
                        cmdNewMysql.Parameters.AddWithValue("City", dtAssessee.Rows(0).Item("PADistrict").ToString)
                        cmdNewMysql.Parameters.AddWithValue("State", dtAssessee.Rows(0).Item("PAState").ToString)
                        cmdNewMysql.Parameters.AddWithValue("IsPropertyCoOwned", "False")
                        cmdNewMysql.Parameters.AddWithValue("PercentLetOut", 1)
                        cmdNewMysql.Parameters.AddWithValue("AnnualLatableValue", Val(sprCtls.Cells(idx, 9).Value))
                        cmdNewMysql.Parameters.AddWithValue("RentReceived", Val(sprCtls.Cells(idx, 9).Value))
                        cmdNewMysql.Parameters.AddWithValue("NetAnnualValue", Val(sprCtls.Cells(idx, 9).Value))
                        cmdNewMysql.Parameters.AddWithValue("HPInc", Val(sprCtls.Cells(idx, 9).Value))
                        cmdNewMysql.Parameters.AddWithValue("SrNo", cntPropNo)
                        cmdNewMysql.ExecuteNonQuery()
                        frmIncomeHead.chkHP.Checked = True

                    Case "from Other Sources"
                        Select Case True
                            Case sprCtls.Cells(idx, 4).Text.StartsWith("l194A")
                                dblOthIntBS = dblOthIntBS + Val(sprCtls.Cells(idx, 9).Value)
                            ' Same dividend rule as the SQL Server branch; both copies must change
                            ' together.
                            Case sprCtls.Cells(idx, 4).Text.StartsWith("194-") Or sprCtls.Cells(idx, 4).Text = "194"
                                Call SaveDividend(sprCtls.Cells(idx, 2).Text, sprCtls.Cells(idx, 5).Text, Val(sprCtls.Cells(idx, 9).Value))
                                dblMRDiv = dblMRDiv + Val(sprCtls.Cells(idx, 9).Value)
                                intIdxDiv = intIdxDiv + 1S
                            Case sprCtls.Cells(idx, 4).Text.StartsWith("194K-") Or sprCtls.Cells(idx, 4).Text = "194K"
                                Call SaveDividend(sprCtls.Cells(idx, 2).Text, sprCtls.Cells(idx, 5).Text, Val(sprCtls.Cells(idx, 9).Value))
                                dblMRDiv = dblMRDiv + Val(sprCtls.Cells(idx, 9).Value)
                                intIdxDiv = intIdxDiv + 1S
                            Case sprCtls.Cells(idx, 4).Text.StartsWith("195")
                                Call SaveDividend(sprCtls.Cells(idx, 2).Text, sprCtls.Cells(idx, 5).Text, Val(sprCtls.Cells(idx, 9).Value))
                                dblMRDiv = dblMRDiv + Val(sprCtls.Cells(idx, 9).Value)
                                intIdxDiv = intIdxDiv + 1S
                            Case sprCtls.Cells(idx, 4).Text.StartsWith("194BB")
                                dblOthRaceWin = dblOthRaceWin + Val(sprCtls.Cells(idx, 9).Value)
                            Case sprCtls.Cells(idx, 4).Text.StartsWith("194B")
                                dblOthWinLottr = dblOthWinLottr + Val(sprCtls.Cells(idx, 9).Value)
                            Case sprCtls.Cells(idx, 4).Text.StartsWith("194C")
                                dblOthIncFrmUnderTaking = dblOthIncFrmUnderTaking + Val(sprCtls.Cells(idx, 9).Value)
                            Case sprCtls.Cells(idx, 4).Text.StartsWith("194DA")
                                dblOthTaxLifeIns = dblOthTaxLifeIns + Val(sprCtls.Cells(idx, 9).Value)
                            Case sprCtls.Cells(idx, 4).Text.StartsWith("194D")
                                dblOthInsComm = dblOthInsComm + Val(sprCtls.Cells(idx, 9).Value)
                            Case sprCtls.Cells(idx, 4).Text.StartsWith("194EE")
                                dblOthIntNSFD = dblOthIntNSFD + Val(sprCtls.Cells(idx, 9).Value)
                            Case sprCtls.Cells(idx, 4).Text.StartsWith("194E")
                                dblOthNonResSprtMan = dblOthNonResSprtMan + Val(sprCtls.Cells(idx, 9).Value)
                            Case sprCtls.Cells(idx, 4).Text.StartsWith("194F")
                                dblOthRdmptnMF = dblOthRdmptnMF + Val(sprCtls.Cells(idx, 9).Value)
                            Case sprCtls.Cells(idx, 4).Text.StartsWith("194G")
                                dblOthCmsnLotTkts = dblOthCmsnLotTkts + Val(sprCtls.Cells(idx, 9).Value)
                            Case sprCtls.Cells(idx, 4).Text.StartsWith("194H")
                                dblOthCmsnBrokrg = dblOthCmsnBrokrg + Val(sprCtls.Cells(idx, 9).Value)
                            Case sprCtls.Cells(idx, 4).Text.StartsWith("194IA")
                                dblOthSaleImmovProp = dblOthSaleImmovProp + Val(sprCtls.Cells(idx, 9).Value)
                            Case sprCtls.Cells(idx, 4).Text.StartsWith("194IB")
                                dblOthRentFurn = dblOthRentFurn + Val(sprCtls.Cells(idx, 9).Value)
                            Case sprCtls.Cells(idx, 4).Text.StartsWith("194I")
                                dblOthRentOthr = dblOthRentOthr + Val(sprCtls.Cells(idx, 9).Value)
                            Case sprCtls.Cells(idx, 4).Text.StartsWith("194J")
                                dblOthFeeProfTechSvcs = dblOthFeeProfTechSvcs + Val(sprCtls.Cells(idx, 9).Value)
                            Case sprCtls.Cells(idx, 4).Text.StartsWith("194K")
                                dblOthIncMutFund = dblOthIncMutFund + Val(sprCtls.Cells(idx, 9).Value)
                            Case sprCtls.Cells(idx, 4).Text.StartsWith("194LA")
                                dblOthSalImmovProp = dblOthSalImmovProp + Val(sprCtls.Cells(idx, 9).Value)
                            Case sprCtls.Cells(idx, 4).Text.StartsWith("194LB")
                                dblOthIntInfraDebt = dblOthIntInfraDebt + Val(sprCtls.Cells(idx, 9).Value)
                            Case sprCtls.Cells(idx, 4).Text.StartsWith("194LC")
                                dblOthIntSpecCompNR = dblOthIntSpecCompNR + Val(sprCtls.Cells(idx, 9).Value)
                            Case sprCtls.Cells(idx, 4).Text.StartsWith("194LD")
                                dblOthIntBond = dblOthIntBond + Val(sprCtls.Cells(idx, 9).Value)
                            Case Else
                                dblOthNSS226 = dblOthNSS226 + Val(sprCtls.Cells(idx, 9).Value)
                        End Select
                    Case "from Exempt Income"
                        Select Case True
                            Case sprCtls.Cells(idx, 4).Text.StartsWith("194DA")
                                Call SaveOS("Sum received under a Life Insurance Policy", Val(sprCtls.Cells(idx, 9).Value), True)
                            Case sprCtls.Cells(idx, 4).Text.StartsWith("194")
                                Call SaveOS("Dividend Income from Domestic Company u/s115BBDA", Val(sprCtls.Cells(idx, 9).Value), True)
                            Case Else
                                Call SaveOS("Other Exempt", Val(sprCtls.Cells(idx, 9).Value), True)
                        End Select
                    Case "Sale of Agricultural land u/s 2(14)"
                        Call SaveOS("Sale of Agricultural land u/s 2(14)", Val(sprCtls.Cells(idx, 9).Value), True)
                End Select
            Next
        End If

        '----Other Interest on Bank Saving Accounts---------------
        If dblOthIntBS > 0 Then
            ' Totals are written only after the whole grid has been read, each as one taxable row.
            ' A total of zero or below is not written, so a code whose amounts sum to zero or less
            ' leaves no OthIncome row.
            Call SaveOS("Bank Saving A/c Interest", dblOthIntBS)
        End If

        '----Dividend-------
        If dblMRDiv > 0 Then
            ' dblMRDiv holds the same amounts already saved row by row through SaveDividend, so
            ' this adds one summed row on top of those detail rows. Example: dividend rows of 1000
            ' and 500 give two detail rows plus one "Dividend" row of 1500.
            Call SaveOS("Dividend", dblMRDiv)
        End If

        If dblOthWinLottr > 0 Then
            Call SaveOS("Winnings from Lotteries, Card Games, Gambling, etc.", dblOthWinLottr)
        End If

        If dblOthRaceWin > 0 Then
            Call SaveOS("Winnings from Races including Horse Races", dblOthRaceWin)
        End If

        If dblOthIncFrmUnderTaking > 0 Then
            Call SaveOS("Payments to contractors and sub contractors", dblOthIncFrmUnderTaking)
        End If

        If dblOthInsComm > 0 Then
            Call SaveOS("Insurance commission", dblOthInsComm)
        End If

        If dblOthTaxLifeIns > 0 Then
            Call SaveOS("Tax Deduction from payment of Life Insurance Policy", dblOthTaxLifeIns)
        End If

        If dblOthNonResSprtMan > 0 Then
            Call SaveOS("Payments to non-residents sportsmen or sports associations", dblOthNonResSprtMan)
        End If

        If dblOthIntNSFD > 0 Then
            Call SaveOS("Payments in respect of deposits under National Savings Scheme", dblOthIntNSFD)
        End If

        If dblOthRdmptnMF > 0 Then
            Call SaveOS("Payments on account of repurchase of units by Mutual Fund or Unit Trust of India", dblOthRdmptnMF)
        End If

        If dblOthCmsnLotTkts > 0 Then
            Call SaveOS("Commission, price, etc. on sale of lottery tickets", dblOthCmsnLotTkts)
        End If

        If dblOthCmsnBrokrg > 0 Then
            Call SaveOS("Commission or brokerage", dblOthCmsnBrokrg)
        End If

        If dblOthRentOthr > 0 Then
            Call SaveOS("Rent", dblOthRentOthr)
        End If

        If dblOthSaleImmovProp > 0 Then
            Call SaveOS("Sale of immovable property", dblOthSaleImmovProp)
        End If
        If dblOthRentFurn > 0 Then
            Call SaveOS("Rent from building and furniture", dblOthRentFurn)
        End If
        If dblOthFeeProfTechSvcs > 0 Then
            Call SaveOS("Fees for professional or technical services", dblOthFeeProfTechSvcs)
        End If
        If dblOthIncMutFund > 0 Then
            Call SaveOS("Income payable to a resident assessee in respect of units of a specified mutual fund", dblOthIncMutFund)
        End If
        If dblOthSalImmovProp > 0 Then
            Call SaveOS("Payment of compensation on acquisition of certain immovable", dblOthSalImmovProp)
        End If
        If dblOthIntInfraDebt > 0 Then
            Call SaveOS("Income by way of Interest from Infrastructure Debt fund", dblOthIntInfraDebt)
        End If

        If dblOthIntSpecCompNR > 0 Then
            Call SaveOS("Income by way of interest from specified company payable to a non resident", dblOthIntSpecCompNR)
        End If
        If dblOthIntBond > 0 Then
            Call SaveOS("interest on bonds / government securities", dblOthIntBond)
        End If
        If dblOthNSS226 > 0 Then
            ' The catch-all total from Case Else is stored under the bare description "Income
            ' from".
            Call SaveOS("Income from", dblOthNSS226)
        End If

        ' HPOtherDetail gets a row only when at least one property was imported; otherwise the
        ' delete at the start leaves no row for this assessee and year.
        If cntPropNo > 0 Then
            If Not blnIsMySql Then
                strSQL = "insert into HPOtherDetail (AssesseeNo,AY,NoProperty) values (@AssesseeNo,@AY,@NoProperty)"
                If cnTPIT.State = ConnectionState.Open Then
                Else
                    cnTPIT.Open()
                End If
                Dim cmdNew As New SqlClient.SqlCommand(strSQL, cnTPIT)
                cmdNew.Parameters.AddWithValue("AssesseeNo", intAssesseeNo.ToString)
                cmdNew.Parameters.AddWithValue("AY", strAY)
                ' The property count is passed as text through CStr; for example, three
                ' house-property rows store "3".
                cmdNew.Parameters.AddWithValue("NoProperty", CStr(cntPropNo))
                cmdNew.ExecuteNonQuery()
            Else
                strSQL = "insert into HPOtherDetail (AssesseeNo,AY,NoProperty) values (@AssesseeNo,@AY,@NoProperty)"
                If cnTPITMysql.State = ConnectionState.Open Then
                Else
                    cnTPITMysql.Open()
                End If
                Dim cmdNewMysql As New MySql.Data.MySqlClient.MySqlCommand(strSQL, cnTPITMysql)
                cmdNewMysql.Parameters.AddWithValue("AssesseeNo", intAssesseeNo.ToString)
                cmdNewMysql.Parameters.AddWithValue("AY", strAY)
                cmdNewMysql.Parameters.AddWithValue("NoProperty", CStr(cntPropNo))
                cmdNewMysql.ExecuteNonQuery()
            End If
        End If

        ' chkOS is ticked on every run, even when no other-source or exempt row was written.
        frmIncomeHead.chkOS.Checked = True
    End Sub
    ''' <summary>
    ''' Appends one OthIncome row for the current assessee and year under MinorNo 0, the MinorNo
    ''' that the delete in FillIncHead clears. Exempt rows keep their amount in OthIncome but store
    ''' 0 as taxable, with "Exempt" as the note. Taxable rows repeat the amount as taxable with an
    ''' empty note. Example: SaveOS("Rent", 1200) stores 1200 and 1200, while SaveOS("Other Exempt",
    ''' 1200, True) stores 1200 and 0.
    ''' </summary>
    Private Sub SaveOS(ByVal strDesc As String, ByVal dblInc As Double, Optional ByVal blnExempt As Boolean = False)
        If Not blnIsMySql Then
            strSQL = "insert into OthIncome (AssesseeNo,AY,MinorNo,strOthIncomeSource,OthIncome,OthIncTaxable,OthIncOthInfo)values(@AssesseeNo,@AY,@MinorNo,@strOthIncomeSource,@OthIncome,@OthIncTaxable,@OthIncOthInfo)"
            If cnTPIT.State = ConnectionState.Open Then
            Else
                cnTPIT.Open()
            End If
            Dim cmdNew As New SqlClient.SqlCommand(strSQL, cnTPIT)
            cmdNew.Parameters.AddWithValue("AssesseeNo", intAssesseeNo.ToString)
            cmdNew.Parameters.AddWithValue("AY", strAY)
            cmdNew.Parameters.AddWithValue("MinorNo", 0)
            cmdNew.Parameters.AddWithValue("strOthIncomeSource", strDesc)
            cmdNew.Parameters.AddWithValue("OthIncome", dblInc)
            ' Only the taxable amount and the note depend on blnExempt; the gross amount above is
            ' written either way.
            If blnExempt Then
                cmdNew.Parameters.AddWithValue("OthIncTaxable", 0)
                cmdNew.Parameters.AddWithValue("OthIncOthInfo", "Exempt")
            Else
                cmdNew.Parameters.AddWithValue("OthIncTaxable", dblInc)
                cmdNew.Parameters.AddWithValue("OthIncOthInfo", "")
            End If

            cmdNew.ExecuteNonQuery()
        Else
            ' Same insert on the MySQL connection; keep the column lists and values of both
            ' branches in step.
            strSQL = "insert into OthIncome (AssesseeNo,AY,MinorNo,strOthIncomeSource,OthIncome,OthIncTaxable,OthIncOthInfo)values(@AssesseeNo,@AY,@MinorNo,@strOthIncomeSource,@OthIncome,@OthIncTaxable,@OthIncOthInfo)"
            If cnTPITMysql.State = ConnectionState.Open Then
            Else
                cnTPITMysql.Open()
            End If
            Dim cmdNewMysql As New MySql.Data.MySqlClient.MySqlCommand(strSQL, cnTPITMysql)
            cmdNewMysql.Parameters.AddWithValue("AssesseeNo", intAssesseeNo.ToString)
            cmdNewMysql.Parameters.AddWithValue("AY", strAY)
            cmdNewMysql.Parameters.AddWithValue("MinorNo", 0)
            cmdNewMysql.Parameters.AddWithValue("strOthIncomeSource", strDesc)
            cmdNewMysql.Parameters.AddWithValue("OthIncome", dblInc)
            If blnExempt Then
                cmdNewMysql.Parameters.AddWithValue("OthIncTaxable", 0)
                cmdNewMysql.Parameters.AddWithValue("OthIncOthInfo", "Exempt")
            Else
                cmdNewMysql.Parameters.AddWithValue("OthIncTaxable", dblInc)
                cmdNewMysql.Parameters.AddWithValue("OthIncOthInfo", "")
            End If

            cmdNewMysql.ExecuteNonQuery()
        End If

    End Sub
    ''' <summary>
    ''' Writes one dividend detail row per call with the payer name, the date text from the grid and
    ''' the amount. DivDesc is always "DIV10(34)" and MinorNo 0, matching the delete at the start of
    ''' FillIncHead, so these rows are replaced on each import.
    ''' </summary>
    Private Sub SaveDividend(ByVal strName As String, ByVal strDate As String, ByVal dblPaidAmt As Double)
        If Not blnIsMySql Then
            strSQL = "Insert into OSDividendIncDtls (AssesseeNo,AY,DividentFrom,DividentInc,DividentDate,MinorNo,DivDesc,RowNo) values(@AssesseeNo,@AY,@DividentFrom,@DividentInc,@DividentDate,@MinorNo,@DivDesc,@RowNo)"
            If cnTPIT.State = ConnectionState.Open Then
            Else
                cnTPIT.Open()
            End If
            Dim cmdNew As New SqlClient.SqlCommand(strSQL, cnTPIT)
            cmdNew.Parameters.AddWithValue("AssesseeNo", intAssesseeNo.ToString)
            cmdNew.Parameters.AddWithValue("AY", strAY)
            cmdNew.Parameters.AddWithValue("DividentFrom", strName)
            cmdNew.Parameters.AddWithValue("DividentInc", dblPaidAmt)
            ' The date is stored as the grid's text without parsing, so its format is whatever
            ' column 5 held.
            cmdNew.Parameters.AddWithValue("DividentDate", strDate)
            cmdNew.Parameters.AddWithValue("MinorNo", 0)
            cmdNew.Parameters.AddWithValue("DivDesc", "DIV10(34)")
            ' RowNo is 0 for every row written here, so rows from one import differ only in their
            ' payer, date and amount.
            cmdNew.Parameters.AddWithValue("RowNo", 0)

            cmdNew.ExecuteNonQuery()
        Else
            strSQL = "Insert into OSDividendIncDtls (AssesseeNo,AY,DividentFrom,DividentInc,DividentDate,MinorNo,DivDesc,RowNo) values(@AssesseeNo,@AY,@DividentFrom,@DividentInc,@DividentDate,@MinorNo,@DivDesc,@RowNo)"
            If cnTPITMysql.State = ConnectionState.Open Then
            Else
                cnTPITMysql.Open()
            End If
            Dim cmdNewMysql As New MySql.Data.MySqlClient.MySqlCommand(strSQL, cnTPITMysql)
            cmdNewMysql.Parameters.AddWithValue("AssesseeNo", intAssesseeNo.ToString)
            cmdNewMysql.Parameters.AddWithValue("AY", strAY)
            cmdNewMysql.Parameters.AddWithValue("DividentFrom", strName)
            cmdNewMysql.Parameters.AddWithValue("DividentInc", dblPaidAmt)
            cmdNewMysql.Parameters.AddWithValue("DividentDate", strDate)
            cmdNewMysql.Parameters.AddWithValue("MinorNo", 0)
            cmdNewMysql.Parameters.AddWithValue("DivDesc", "DIV10(34)")
            cmdNewMysql.Parameters.AddWithValue("RowNo", 0)

            cmdNewMysql.ExecuteNonQuery()
        End If

    End Sub
    ''' <summary>
    ''' Saves refund details for the year strRfdYear, which is passed in rather than taken from
    ''' strAY. It updates when a row for that assessee and year exists and inserts otherwise. Later
    ''' calls for the same year overwrite the amount, interest, date and mode.
    ''' </summary>
    Public Sub FillTaxRefundRegister(ByVal strRfdYear As String, ByVal dblRfdAMT As Double, ByVal dblIntRfd As Double, ByVal strRfdDate As String, ByVal strMode As String)
        strSQL = "select count(*) from TaxRefundDetails where AssesseeNo=@AssesseeNo and AY=@AY"
        ' The count comes back as an Object; Convert.ToString followed by Val turns it into a
        ' number. Any count of 1 or more chooses the update, which then changes every matching
        ' row.
        If Val(Convert.ToString(ExecParamSql(strSQL, True, "AssesseeNo", intAssesseeNo.ToString, "AY", strRfdYear.ToString))) >= 1 Then
            strSQL = "Update TaxRefundDetails set RefundReceivedAmt=@RefundReceivedAmt,Interest=@Interest,RefundReceivedDate=@RefundReceivedDate,PaymentMode=@PaymentMode where AssesseeNo=@AssesseeNo and AY=@AY"
            ExecParamSql(strSQL, False, "RefundReceivedAmt", dblRfdAMT, "Interest", dblIntRfd, "RefundReceivedDate", strRfdDate.ToString, "PaymentMode", strMode.ToString, "AssesseeNo", intAssesseeNo.ToString, "AY", strRfdYear.ToString)
        Else
            ' Insert path for a year with no refund row yet. Parameters are given as name/value
            ' pairs, the order ExecParamSql expects.
            strSQL = "Insert into TaxRefundDetails (AssesseeNo,AY,RefundReceivedAmt,Interest,RefundReceivedDate,PaymentMode)values(@AssesseeNo,@AY,@RefundReceivedAmt,@Interest,@RefundReceivedDate,@PaymentMode) "
            ExecParamSql(strSQL, False, "AssesseeNo", intAssesseeNo.ToString, "AY", strRfdYear, "RefundReceivedAmt", dblRfdAMT, "Interest", dblIntRfd, "RefundReceivedDate", strRfdDate, "PaymentMode", strMode.ToString)
        End If
    End Sub
    ''' <summary>
    ''' Runs strQuery on whichever connection blnIsMySql selects, opening it if it is not already
    ''' open and leaving it open afterwards. arrParams must alternate name and value, so ("AY",
    ''' strAY) becomes parameter AY with that value. With blnScalar True it returns the first column
    ''' of the first row, or Nothing when no row comes back. Otherwise it returns the number of rows
    ''' affected, as an Integer inside the Object.
    ''' </summary>
    Private Function ExecParamSql(ByVal strQuery As String, ByVal blnScalar As Boolean, ByVal ParamArray arrParams() As Object) As Object
        Dim intParam As Integer
        If Not blnIsMySql Then
            If cnTPIT.State = ConnectionState.Open Then
            Else
                cnTPIT.Open()
            End If
            Dim cmdSql As New SqlClient.SqlCommand(strQuery, cnTPIT)
            ' Stepping by 2 up to Length - 2 reads each name at an even index with its value right
            ' after it. A trailing name with no value is ignored, and an empty array adds no
            ' parameters.
            For intParam = 0 To arrParams.Length - 2 Step 2
                cmdSql.Parameters.AddWithValue(CStr(arrParams(intParam)), arrParams(intParam + 1))
            Next
            ' ExecuteScalar serves the lookups and counts. Callers read its result through
            ' Convert.ToString, so Nothing and DBNull both arrive as an empty string.
            If blnScalar Then
                Return cmdSql.ExecuteScalar()
            End If
            Return cmdSql.ExecuteNonQuery()
        Else
            If cnTPITMysql.State = ConnectionState.Open Then
            Else
                cnTPITMysql.Open()
            End If
            Dim cmdSqlMysql As New MySql.Data.MySqlClient.MySqlCommand(strQuery, cnTPITMysql)
            ' Same pairing rule as the SQL Server branch. Parameter names are added without an @
            ' prefix, as everywhere else in this class.
            For intParam = 0 To arrParams.Length - 2 Step 2
                cmdSqlMysql.Parameters.AddWithValue(CStr(arrParams(intParam)), arrParams(intParam + 1))
            Next
            If blnScalar Then
                Return cmdSqlMysql.ExecuteScalar()
            End If
            Return cmdSqlMysql.ExecuteNonQuery()
        End If
    End Function
End Class
