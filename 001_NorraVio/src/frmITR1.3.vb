' Loads one assessee's stored data into this form's controls, keyed by the form-level
' intAssesseeNo and strAY and built as SQL text in the shared strsql field. FillGeneralInfo_Sal_HP
' copies personal, address and bank details, then salary and house-property totals, from tables
' read through GetTable, Getsqlvalue or direct SqlClient/MySql readers. FillTDSTCSDetails sorts
' TDSDetails rows into four grids and then runs each grid's Change handler. Most totals are added
' to the current text of their boxes, and exempt-income rows are appended after rows already in
' the grid, so both methods expect the controls to start blank.
Option Explicit On
Imports Microsoft.Office.Interop
Imports System.Data.SqlClient
Imports System
Imports Microsoft.VisualBasic
Imports FarPoint.Win.Spread
Partial Public Class frmITR1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Works in a fixed order: personal fields from dtAssesseeInfo, then bank grid, then salary
    ''' (Form16 data first, SalMain only as fallback), then house property.
    ''' </summary>
    Private Sub FillGeneralInfo_Sal_HP()
        ' Only the first row of dtAssesseeInfo is read; with no rows the personal and address
        ' fields keep whatever they held, but the date, bank, salary and property steps below
        ' still run.
        If dtAssesseeInfo.Rows.Count > 0 Then

            txtFirstName.Text = dtAssesseeInfo.Rows(0).Item("FirstName").ToString()
            txtMiddleName.Text = dtAssesseeInfo.Rows(0).Item("MiddleName").ToString()
            txtLastName.Text = dtAssesseeInfo.Rows(0).Item("LastName").ToString()
            ' The representative's name, father's name and PAN go into the verification fields
            ' only when RepFlag reads exactly "True"; any other value, including an empty one,
            ' uses the assessee's own details.
            If dtAssesseeInfo.Rows(0).Item("RepFlag").ToString() = "True" Then
                txtFullName.Text = dtAssesseeInfo.Rows(0).Item("RepName").ToString()
                txtFatherName.Text = dtAssesseeInfo.Rows(0).Item("RepFatherName").ToString()
                txtVerificationPAN.Text = dtAssesseeInfo.Rows(0).Item("RepPAN").ToString()
            Else
                txtFullName.Text = dtAssesseeInfo.Rows(0).Item("AssesseeName").ToString()
                txtFatherName.Text = dtAssesseeInfo.Rows(0).Item("FatherName").ToString()
                txtVerificationPAN.Text = dtAssesseeInfo.Rows(0).Item("PAN").ToString()
            End If
            cboCapacity.Text = dtAssesseeInfo.Rows(0).Item("AuthCap").ToString()
            ' An empty stored capacity falls back to entry 1 of tpitrmod1.authCapatyWithDesc.
            If cboCapacity.Text = "" Then cboCapacity.Text = tpitrmod1.authCapatyWithDesc(1)
            mskDOB.Text = dtAssesseeInfo.Rows(0).Item("DOB").ToString()
            txtPAN.Text = dtAssesseeInfo.Rows(0).Item("PAN").ToString()
            txtAadharNo.Text = dtAssesseeInfo.Rows(0).Item("AadharNo").ToString()
            txtAadharId.Text = dtAssesseeInfo.Rows(0).Item("AadharEnrollId").ToString()
            ' An empty or "False" ResAddressFlag selects the PA* address columns; any other value
            ' selects RA*. The form place is set to the chosen town in both cases.
            If dtAssesseeInfo.Rows(0).Item("ResAddressFlag").ToString() = "" Or dtAssesseeInfo.Rows(0).Item("ResAddressFlag").ToString() = "False" Then
                txtAddress1.Text = dtAssesseeInfo.Rows(0).Item("PAFlat").ToString()
                txtAddress2.Text = dtAssesseeInfo.Rows(0).Item("PAPremises").ToString()
                txtAddress3.Text = dtAssesseeInfo.Rows(0).Item("PARoad").ToString()
                txtAddress4.Text = dtAssesseeInfo.Rows(0).Item("PAArea").ToString()
                txtCity.Text = dtAssesseeInfo.Rows(0).Item("PATown").ToString()
                txtPIN.Text = dtAssesseeInfo.Rows(0).Item("PAPin").ToString()
                cboState.Text = dtAssesseeInfo.Rows(0).Item("PAState").ToString()
                txtFormPlace.Text = dtAssesseeInfo.Rows(0).Item("PATown").ToString()
            Else
                txtAddress1.Text = dtAssesseeInfo.Rows(0).Item("RAFlat").ToString()
                txtAddress2.Text = dtAssesseeInfo.Rows(0).Item("RAPremises").ToString()
                txtAddress3.Text = dtAssesseeInfo.Rows(0).Item("RARoad").ToString()
                txtAddress4.Text = dtAssesseeInfo.Rows(0).Item("RAArea").ToString()
                txtCity.Text = dtAssesseeInfo.Rows(0).Item("RATown").ToString()
                txtPIN.Text = dtAssesseeInfo.Rows(0).Item("RAPin").ToString()
                cboState.Text = dtAssesseeInfo.Rows(0).Item("RAState").ToString()
                txtFormPlace.Text = dtAssesseeInfo.Rows(0).Item("rATown").ToString()
            End If
            ' The stored "GOVT." is shown as "Government"; an empty category becomes "NA" just
            ' below.
            If dtAssesseeInfo.Rows(0).Item("EmpCat").ToString() = "GOVT." Then
                cboEmployerCategory.Text = "Government"
            Else
                cboEmployerCategory.Text = dtAssesseeInfo.Rows(0).Item("EmpCat").ToString()
            End If
            If cboEmployerCategory.Text = "" Then cboEmployerCategory.Text = "NA"
            txtMobileNo1.Text = dtAssesseeInfo.Rows(0).Item("PAMobileNo").ToString()
            txtEmail.Text = Trim(dtAssesseeInfo.Rows(0).Item("eFileMail").ToString())
            ' Kept in a field outside this method rather than in a control.
            strefilingPwd = dtAssesseeInfo.Rows(0).Item("eFilePwd").ToString()
        End If
        ' "  /  /" is the text of the masked box when no date has been typed, so only a blank form
        ' date is set to today, in day/month/year order.
        If mskFormDate.Text = "  /  /" Then
            mskFormDate.Text = Format(Date.Now, "dd/MM/yyyy")
        End If
        ' Both counters start at 0; recount1 is the next free row of sprSchBA and carries on
        ' through the Bank and SchBBank loads.
        Dim Recount As Int16
        Dim recount1 As Int16
        strsql = "select * from Bank where AssesseeNo=" & intAssesseeNo.ToString & ""
        Dim Bank As DataTable = GetTable(strsql)
        ' With exactly one bank row, Recount is still 0, so that row fills the main bank fields
        ' whatever its ECS value.
        If Bank.Rows.Count = 1 Then
            txtBankName.Text = Bank.Rows(Recount).Item("BankName").ToString
            txtbankAccountNumber.Text = Bank.Rows(Recount).Item("AccountNumber").ToString
            txtIFSCCODE.Text = Trim(Bank.Rows(Recount).Item("IFSCCode").ToString)
        Else
            ' With several rows, each ECS "Y" row overwrites the main fields, so the last such row
            ' wins; every other row goes into sprSchBA from row 0. No rows leaves everything
            ' untouched.
            For Recount = 0 To Bank.Rows.Count - 1
                If Bank.Rows(Recount).Item("ECS").ToString = "Y" Then
                    txtBankName.Text = Bank.Rows(Recount).Item("BankName").ToString
                    txtbankAccountNumber.Text = Bank.Rows(Recount).Item("AccountNumber").ToString
                    txtIFSCCODE.Text = Trim(Bank.Rows(Recount).Item("IFSCCode").ToString)
                Else
                    ' Adds a row when the write index reaches the last row, keeping one blank row
                    ' after the data: RowCount 3 and recount1 2 grows the grid to 4.
                    If recount1 >= sprSchBA_Sheet1.RowCount - 1 Then
                        sprSchBA_Sheet1.RowCount += 1
                    End If
                    sprSchBA_Sheet1.Cells(recount1, 0).Text = Trim(Bank.Rows(Recount).Item("IFSCCode").ToString)
                    sprSchBA_Sheet1.Cells(recount1, 1).Text = Bank.Rows(Recount).Item("BankName").ToString
                    sprSchBA_Sheet1.Cells(recount1, 2).Text = Bank.Rows(Recount).Item("AccountNumber").ToString
                    recount1 += 1
                End If
            Next
        End If
        ' SchBBank rows are appended after the Bank rows through whichever driver blnIsMySql
        ' selects; both branches fill the same three columns from the IFSC column.
        If Not blnIsMySql Then

            ' Opens the shared connection only when it is not already open.
            If cnTPIT.State = ConnectionState.Open Then
            Else
                cnTPIT.Open()
            End If

            strsql = "select *  from SchBBank where AssesseeNo=" & intAssesseeNo.ToString & ""
            Dim SqlCmd As New SqlClient.SqlCommand(strsql, cnTPIT)
            Dim dr As SqlClient.SqlDataReader
            dr = SqlCmd.ExecuteReader
            If dr.HasRows Then
                While dr.Read
                    If recount1 >= sprSchBA_Sheet1.RowCount - 1 Then
                        sprSchBA_Sheet1.RowCount += 1
                    End If
                    sprSchBA_Sheet1.Cells(recount1, 0).Value = dr.Item("IFSC").ToString
                    sprSchBA_Sheet1.Cells(recount1, 1).Value = dr.Item("BankName").ToString
                    sprSchBA_Sheet1.Cells(recount1, 2).Value = dr.Item("AccountNumber").ToString
                    recount1 += 1
                End While
            End If
            dr.Close()
        Else

            If cnTPITMysql.State = ConnectionState.Open Then
            Else
                cnTPITMysql.Open()
            End If
            strsql = "select *  from SchBBank where AssesseeNo=" & intAssesseeNo.ToString & ""
            Dim mySqlCmd As New MySql.Data.MySqlClient.MySqlCommand(strsql, cnTPITMysql)
            Dim dr As MySql.Data.MySqlClient.MySqlDataReader
            dr = mySqlCmd.ExecuteReader
            If dr.HasRows Then
                While dr.Read
                    If recount1 >= sprSchBA_Sheet1.RowCount - 1 Then
                        sprSchBA_Sheet1.RowCount += 1
                    End If
                    sprSchBA_Sheet1.Cells(recount1, 0).Value = dr.Item("IFSC").ToString
                    sprSchBA_Sheet1.Cells(recount1, 1).Value = dr.Item("BankName").ToString
                    sprSchBA_Sheet1.Cells(recount1, 2).Value = dr.Item("AccountNumber").ToString
                    recount1 += 1
                End While
            End If
            dr.Close()
            ' The MySQL connection is closed once its rows are read.
            cnTPITMysql.Close()
        End If

        ' Any SalaryForm16 rows for this year take precedence; SalMain is read only when there are
        ' none.
        strsql = "Select * from SalaryForm16 where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        Dim dt As DataTable = GetTable(strsql)
        Dim flag As Boolean
        If dt.Rows.Count > 0 Then
            For Recount = 0 To dt.Rows.Count - 1
                ' Sums run onto the current box text. From blank, rows with SalaryProvision 300000
                ' and 200000 and AllowanceExempt 10000 each give 290000, then 480000.
                txtSal.Text = Val(txtSal.Text) + Val(dt.Rows(Recount).Item("SalaryProvision").ToString) - Val(dt.Rows(Recount).Item("AllowanceExempt").ToString)
                txtSalPer.Text = Val(txtSalPer.Text) + Val(dt.Rows(Recount).Item("ValuePerk").ToString)
                ' ProfitLieo is added as its raw string; because the left operand is a Double, the
                ' + operator converts that string to a number.
                txtSalLieu.Text = Val(txtSalLieu.Text) + dt.Rows(Recount).Item("ProfitLieo").ToString
                txtSalDed.Text = Val(txtSalDed.Text) + Val(dt.Rows(Recount).Item("ProfTax").ToString) + Val(dt.Rows(Recount).Item("EntertainmentAllow").ToString)
                ' Any row with a nonzero exemption triggers loading the SalAllow10 breakdown
                ' below.
                If Val(dt.Rows(Recount).Item("AllowanceExempt").ToString) <> 0 Then flag = True
            Next
            If flag Then
                strsql = "select AllowDesc,AllowAmount from SalAllow10 where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' order by SrNo"
                dt = New DataTable
                dt = GetTable(strsql)
                If dt.Rows.Count > 0 Then
                    ' New exempt rows start after the grid's non-empty rows; a negative count is
                    ' treated as 0.
                    If sprExemptIncome_Sheet1.NonEmptyRowCount >= 0 Then
                        recount1 = sprExemptIncome_Sheet1.NonEmptyRowCount
                    Else
                        recount1 = 0
                    End If
                    For Recount = 0 To dt.Rows.Count - 1
                        ' Grows only when the index is past the last row, so, unlike the bank
                        ' grid, no spare blank row is kept.
                        If recount1 > sprExemptIncome_Sheet1.RowCount - 1 Then
                            sprExemptIncome_Sheet1.RowCount += 1
                        End If
                        ' Descriptions starting with "Sec" are kept as the row label with a blank
                        ' second column; all others are labelled "Any Other" / "Exempt u/s 10".
                        If dt.Rows(Recount).Item("AllowDesc").ToString.StartsWith("Sec") Then
                            sprExemptIncome_Sheet1.Cells(recount1, 0).Text = dt.Rows(Recount).Item("AllowDesc").ToString
                            sprExemptIncome_Sheet1.Cells(recount1, 1).Text = ""
                            sprExemptIncome_Sheet1.Cells(recount1, 2).Text = Val(dt.Rows(Recount).Item("AllowAmount").ToString)
                            recount1 += 1
                        Else
                            sprExemptIncome_Sheet1.Cells(recount1, 0).Text = "Any Other"
                            sprExemptIncome_Sheet1.Cells(recount1, 1).Text = "Exempt u/s 10"
                            sprExemptIncome_Sheet1.Cells(recount1, 2).Text = Val(dt.Rows(Recount).Item("AllowAmount").ToString)
                            recount1 += 1
                        End If
                    Next

                End If
            End If
        Else
            strsql = "Select * from SalMain where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"

            dt = New DataTable
            dt = GetTable(strsql)
            Dim fltExemp As Double
            If dt.Rows.Count > 0 Then
                For Recount = 0 To dt.Rows.Count - 1
                    ' Same running sums as the Form16 branch, plus fltExemp to total every row's
                    ' exemption for one summary row.
                    txtSal.Text = Val(txtSal.Text) + Val(dt.Rows(Recount).Item("BasicAndAllo").ToString) - Val(dt.Rows(Recount).Item("AllowanceExempt").ToString)
                    txtSalDed.Text = Val(txtSalDed.Text) + Val(dt.Rows(Recount).Item("ProfTax").ToString) + Val(dt.Rows(Recount).Item("EntAllowances").ToString.ToString)
                    txtSalPer.Text = Val(txtSalPer.Text) + Val(dt.Rows(Recount).Item("Perquisite").ToString)
                    fltExemp += Val(dt.Rows(Recount).Item("AllowanceExempt").ToString)
                Next
                Dim Amt As Double
                ' NOT IN compares for equality, so 'Basic*' is matched literally, not as a
                ' wildcard. Example: BasicAndAllo 500000, AllowanceExempt 20000 and a NetSalary
                ' sum of 60000 leave txtSal at 420000 and txtSalAllow at 60000.
                strsql = "select sum(NetSalary) from SalBasicAllowances where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' and SalDetails not in ('Basic*','Arrears')"
                Amt = Val(Getsqlvalue(strsql, Nothing).ToString)
                txtSalAllow.Text = Amt
                txtSal.Text = Val(txtSal.Text) - Amt
                ' Only one exempt row is written here, holding the summed exemption.
                If fltExemp > 0 Then
                    recount1 = sprExemptIncome_Sheet1.NonEmptyRowCount
                    If recount1 > sprExemptIncome_Sheet1.RowCount - 1 Then
                        sprExemptIncome_Sheet1.RowCount += 1
                    End If

                    sprExemptIncome_Sheet1.Cells(recount1, 0).Text = "Any Other"
                    sprExemptIncome_Sheet1.Cells(recount1, 1).Text = "Exempt u/s 10"
                    sprExemptIncome_Sheet1.Cells(recount1, 2).Text = fltExemp
                End If
            End If
        End If


        ' Property rows are read in SrNo order; rent, municipal tax and interest accumulate across
        ' them.
        strsql = "SELECT * FROM HPStandard WHERE AssesseeNo = " & intAssesseeNo.ToString & " And AY = '" & strAY & "' order by SrNo"
        dt = New DataTable
        dt = GetTable(strsql)
        Dim StandardDeduction As Double
        Dim Recount1Per As String
        Dim Recount2Per As String
        If dt.Rows.Count > 0 Then
            For Recount = 0 To dt.Rows.Count - 1
                StandardDeduction = 0.0
                Recount1Per = dt.Rows(Recount).Item("YourPercentage").ToString
                Recount1Per = Recount1Per.Replace("%", "").Trim
                ' A positive PercentLetOut marks the property type "Yes" and sets the multiplier;
                ' otherwise a positive PercentSO marks it "No". Recount2Per is not cleared per
                ' row, so a later row with no let-out share keeps the earlier value.
                If Val(dt.Rows(Recount).Item("PercentLetOut").ToString) > 0 Then
                    cboHPType.Text = "Yes"
                    Recount2Per = Val(dt.Rows(Recount).Item("PercentLetOut").ToString)
                Else
                    If Val(dt.Rows(Recount).Item("PercentSO").ToString) > 0 Then cboHPType.Text = "No"
                End If
                ' Rent is a running total, so the next test compares this row's annual value with
                ' rent summed so far.
                txtHPRent.Text = Val(txtHPRent.Text) + Val(dt.Rows(Recount).Item("RentReceived").ToString)
                StandardDeduction = Val(dt.Rows(Recount).Item("AnnualLatableValue").ToString)

                ' When the annual value exceeds the rent total, it is scaled and may replace the
                ' total. Example: rent 100000, annual value 150000, PercentLetOut 0 gives
                ' multiplier 1, so txtHPRent becomes 150000.
                If StandardDeduction > Val(txtHPRent.Text) Then
                    StandardDeduction *= IIf(Val(Recount2Per) = 0, 1, Val(Recount2Per))
                    If Val(txtHPRent.Text) < StandardDeduction Then txtHPRent.Text = StandardDeduction
                End If
                ' Municipal tax uses the same multiplier; Math.Round defaults to rounding halves
                ' to even, so 2500.5 becomes 2500.
                txtHPMuncipal.Text = Val(txtHPMuncipal.Text) + Math.Round(Val(dt.Rows(Recount).Item("MunicipalTax").ToString) * IIf(Val(Recount2Per) = 0, 1, Val(Recount2Per)))
                txtHpInterest.Text = Val(txtHpInterest.Text) + Val(dt.Rows(Recount).Item("TotalDeduction").ToString)
            Next

        Else
            ' With no property rows the type box is cleared.
            cboHPType.Text = ""
        End If
        dt.Dispose()
    End Sub
    ''' <summary>
    ''' Splits each TDSDetails row for the assessee and year into exactly one of four grids, each
    ''' with its own next-row counter.
    ''' </summary>
    Private Sub FillTDSTCSDetails()
        Dim Recount16AB As Integer
        Dim Recount16A As Integer
        Dim RecountTCS As Integer
        Dim Recount26QC As Integer
        Dim dRowsTDS As DataTable

        dRowsTDS = New DataTable

        strsql = "select TDSTCS,DeductedYear,CertificateNo,Description,DeductorTAN,DeductorName,AmountPaid,TaxDeducted,AmountClaimed from TDSDetails where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dRowsTDS = GetTable(strsql)
        If dRowsTDS.Rows.Count > 0 Then
            For Count As Integer = 0 To dRowsTDS.Rows.Count - 1
                ' Before each row, every grid whose counter has reached its row count gains a row,
                ' so the row about to be written always exists.
                If Recount16AB >= sprTDS16AB_Sheet1.RowCount Then
                    sprTDS16AB_Sheet1.RowCount += 1
                End If
                If Recount16A >= sprTDS16A_Sheet1.RowCount Then
                    sprTDS16A_Sheet1.RowCount += 1
                End If
                If RecountTCS >= sprTCS_Sheet1.RowCount Then
                    sprTCS_Sheet1.RowCount += 1
                End If
                If Recount26QC >= sprTDS26QC_Sheet1.RowCount Then
                    sprTDS26QC_Sheet1.RowCount += 1
                End If
                ' The tests run in order: a "from Salary" description goes to sprTDS16AB even if
                ' TDSTCS is "TCS"; then TCS; then the 194IB rent description; anything else goes
                ' to sprTDS16A.
                If dRowsTDS.Rows(Count).Item("Description").ToString = "from Salary" Then
                    sprTDS16AB_Sheet1.Cells(Recount16AB, 0).Text = dRowsTDS.Rows(Count).Item("DeductorTAN").ToString
                    sprTDS16AB_Sheet1.Cells(Recount16AB, 1).Text = dRowsTDS.Rows(Count).Item("DeductorName").ToString
                    sprTDS16AB_Sheet1.Cells(Recount16AB, 2).Text = dRowsTDS.Rows(Count).Item("AmountPaid").ToString
                    sprTDS16AB_Sheet1.Cells(Recount16AB, 3).Text = dRowsTDS.Rows(Count).Item("TaxDeducted").ToString
                    Recount16AB += 1
                ElseIf dRowsTDS.Rows(Count).Item("TDSTCS").ToString = "TCS" Then
                    sprTCS_Sheet1.Cells(RecountTCS, 0).Text = dRowsTDS.Rows(Count).Item("DeductorTAN").ToString
                    sprTCS_Sheet1.Cells(RecountTCS, 1).Text = dRowsTDS.Rows(Count).Item("DeductorName").ToString
                    ' The TCS and 26QC grids pass amounts through Val, so empty or non-numeric
                    ' values become 0.
                    sprTCS_Sheet1.Cells(RecountTCS, 2).Text = Val(dRowsTDS.Rows(Count).Item("AmountPaid").ToString)
                    sprTCS_Sheet1.Cells(RecountTCS, 3).Text = dRowsTDS.Rows(Count).Item("DeductedYear").ToString
                    sprTCS_Sheet1.Cells(RecountTCS, 4).Value = Val(dRowsTDS.Rows(Count).Item("TaxDeducted").ToString)
                    sprTCS_Sheet1.Cells(RecountTCS, 5).Value = Val(dRowsTDS.Rows(Count).Item("AmountClaimed").ToString)
                    RecountTCS += 1
                ElseIf dRowsTDS.Rows(Count).Item("Description").ToString = "Rent Paid by Ind/HUF u/s 194IB" Then
                    sprTDS26QC_Sheet1.Cells(Recount26QC, 0).Text = dRowsTDS.Rows(Count).Item("DeductorTAN").ToString
                    sprTDS26QC_Sheet1.Cells(Recount26QC, 1).Text = dRowsTDS.Rows(Count).Item("DeductorName").ToString
                    sprTDS26QC_Sheet1.Cells(Recount26QC, 2).Text = Val(dRowsTDS.Rows(Count).Item("AmountPaid").ToString)
                    sprTDS26QC_Sheet1.Cells(Recount26QC, 3).Text = dRowsTDS.Rows(Count).Item("DeductedYear").ToString
                    sprTDS26QC_Sheet1.Cells(Recount26QC, 4).Value = Val(dRowsTDS.Rows(Count).Item("TaxDeducted").ToString)
                    sprTDS26QC_Sheet1.Cells(Recount26QC, 5).Value = Val(dRowsTDS.Rows(Count).Item("AmountClaimed").ToString)
                    Recount26QC += 1
                Else
                    ' Here tax deducted and amount claimed are copied as raw text, not through
                    ' Val.
                    sprTDS16A_Sheet1.Cells(Recount16A, 0).Text = dRowsTDS.Rows(Count).Item("DeductorTAN").ToString
                    sprTDS16A_Sheet1.Cells(Recount16A, 1).Text = dRowsTDS.Rows(Count).Item("DeductorName").ToString
                    sprTDS16A_Sheet1.Cells(Recount16A, 2).Text = Val(dRowsTDS.Rows(Count).Item("AmountPaid").ToString)
                    sprTDS16A_Sheet1.Cells(Recount16A, 3).Text = dRowsTDS.Rows(Count).Item("DeductedYear").ToString
                    sprTDS16A_Sheet1.Cells(Recount16A, 4).Text = dRowsTDS.Rows(Count).Item("TaxDeducted").ToString
                    sprTDS16A_Sheet1.Cells(Recount16A, 5).Text = dRowsTDS.Rows(Count).Item("AmountClaimed").ToString
                    Recount16A += 1
                End If
            Next

        End If

        ' Each Change handler is called directly with a view of its grid at cell 0,0, so whatever
        ' it derives from the grid runs once after loading, even when no rows were added.
        sprTDS16A_Change(New Object, New ChangeEventArgs(New SpreadView(sprTDS16A), 0, 0))
        sprTDS16AB_Change(New Object, New ChangeEventArgs(New SpreadView(sprTDS16AB), 0, 0))
        sprTCS_Change(New Object, New ChangeEventArgs(New SpreadView(sprTCS), 0, 0))
        ' This handler receives Nothing for both sender and event arguments.
        sprTDS26QC_Change(Nothing, Nothing)

    End Sub
End Class
