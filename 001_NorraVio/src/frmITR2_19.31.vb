' Copies one assessee's saved data for the year into this form's text boxes, combo boxes and
' spreadsheet grids. It covers personal details, bank accounts, salary, house property,
' directorships, unlisted shares and income from other sources. All of it comes from the
' form-level tables dtAssesseeInfo, dtOption and dtTaxDetails and from queries keyed on
' intAssesseeNo and strAY. Grids are filled through row counters that add rows on demand. After
' each section the matching grid Change handler is called so dependent totals are recomputed. The
' last steps hand off to the FillSchedule… and Fill… routines in a fixed order and then read the
' foreign-asset flag.
Imports System.Data.Odbc
Imports System.Data.OleDb
Imports System.Xml
Imports DITIncome
Imports ElvaTec
Imports System.Threading.Thread
Imports System.IO.Path
Imports System.Text.RegularExpressions

Partial Public Class frmITR2_19
    Inherits Form

    ''' <summary>
    ''' Several text boxes are added to rather than overwritten: the salary deduction boxes,
    ''' txtOSbnksaving, txtOSTermDeposit, txtDividendsIncome and the other interest, rent and
    ''' winnings boxes. They therefore need to start empty, or the amounts are counted twice.
    ''' Counters such as InICol, OutICol and OSOtherRow rely on Visual Basic initialising locals to
    ''' zero.
    ''' </summary>
    Private Sub FillFromDataBase_Bank_Sal_HP_OS()
        ' InICol and OutICol are next-free-row indexes for the domestic and foreign bank grids.
        ' They are later reused for the co-owner, tenant, minor-income and exempt-income grids,
        ' and are reset or reassigned before each reuse.
        Dim InICol As Short, OutICol As Short, i As Short, k As Short, ItemName As String, m As Integer, Value As Integer
        Dim SI115BBDA As Double, SI115A1ba As Double, SI115E As Double, SI115BBF As Double, SI115BBG As Double, SINonCapitalGain As Double
        Dim otherOnLotteries As Double
        Dim exempt As Double, HouseNo As Short, IsExempt As Boolean, ActualDays As Integer
        Dim ExemptCol As Integer, ExemptVal As Double, NoOfHouseProperty As Short
        Dim strAmount As String
        Dim DDTOIDate As Date

        ' Only the first row of dtAssesseeInfo is used. When the table is empty, the whole
        ' personal-details block is skipped and those controls keep whatever they already held.
        If dtAssesseeInfo.Rows.Count > 0 Then
            txtFirstName.Text = dtAssesseeInfo.Rows(0).Item("FirstName").ToString()
            txtMiddleName.Text = dtAssesseeInfo.Rows(0).Item("MiddleName").ToString()
            txtLastName.Text = dtAssesseeInfo.Rows(0).Item("LastName").ToString()
            txtAY.Text = strAY
            cboStatus.Text = dtAssesseeInfo.Rows(0).Item("Status").ToString()
            txtPAN.Text = dtAssesseeInfo.Rows(0).Item("PAN").ToString()
            mskDOB.Text = dtAssesseeInfo.Rows(0).Item("DOB").ToString()

            ' For an HUF the verification block takes the authorised person's PAN, name and
            ' father's name. A blank capacity becomes "K-Karta", and a stored plain "Karta" is
            ' rewritten to the same coded text.
            If cboStatus.Text = "HUF" Then
                txtVerificationPAN.Text = dtAssesseeInfo.Rows(0).Item("AuthPAN").ToString()
                txtFullName.Text = dtAssesseeInfo.Rows(0).Item("AuthName").ToString()
                txtFatherName.Text = dtAssesseeInfo.Rows(0).Item("AuthFName").ToString()
                cboCapacity.Text = IIf(dtAssesseeInfo.Rows(0).Item("AuthCap").ToString() = "", "K-Karta", dtAssesseeInfo.Rows(0).Item("AuthCap").ToString())
                If cboCapacity.Text = "Karta" Then cboCapacity.Text = "K-Karta"
            Else
                ' RepFlag is compared as the string "True". When it matches, the verification
                ' block shows the representative's details; otherwise it shows the assessee's own.
                ' A blank capacity defaults to "S-Self" in both cases.
                If dtAssesseeInfo.Rows(0).Item("RepFlag").ToString() = "True" Then
                    txtFullName.Text = dtAssesseeInfo.Rows(0).Item("RepName").ToString()
                    txtFatherName.Text = dtAssesseeInfo.Rows(0).Item("RepfatherName").ToString()
                    txtVerificationPAN.Text = dtAssesseeInfo.Rows(0).Item("RepPAN").ToString()
                Else
                    txtFullName.Text = dtAssesseeInfo.Rows(0).Item("AssesseeName").ToString()
                    txtFatherName.Text = dtAssesseeInfo.Rows(0).Item("FatherName").ToString()
                    txtVerificationPAN.Text = dtAssesseeInfo.Rows(0).Item("PAN").ToString()
                End If
                cboCapacity.Text = IIf(dtAssesseeInfo.Rows(0).Item("AuthCap").ToString() = "", "S-Self", dtAssesseeInfo.Rows(0).Item("AuthCap").ToString())
            End If

            ' A blank or "False" ResAddressFlag selects the PA… address columns; any other value
            ' selects the RA… columns. Exactly one of the two address sets fills the same
            ' controls.
            If dtAssesseeInfo.Rows(0).Item("ResAddressFlag").ToString() = "" Or dtAssesseeInfo.Rows(0).Item("ResAddressFlag").ToString() = "False" Then
                txtAddress1.Text = dtAssesseeInfo.Rows(0).Item("PAFlat").ToString()
                txtAddress2.Text = dtAssesseeInfo.Rows(0).Item("PAPremises").ToString()
                txtAddress3.Text = dtAssesseeInfo.Rows(0).Item("PARoad").ToString()
                txtAddress4.Text = dtAssesseeInfo.Rows(0).Item("PAArea").ToString()
                txtCity.Text = dtAssesseeInfo.Rows(0).Item("PATown").ToString()
                txtPIN.Text = dtAssesseeInfo.Rows(0).Item("PAPin").ToString()
                cboState.Text = dtAssesseeInfo.Rows(0).Item("PAState").ToString()
                txtSTDCode.Text = dtAssesseeInfo.Rows(0).Item("PASTDCode").ToString()
                txtPhoneNo.Text = dtAssesseeInfo.Rows(0).Item("PAPhone").ToString()
            Else
                txtAddress1.Text = dtAssesseeInfo.Rows(0).Item("RAFlat").ToString()
                txtAddress2.Text = dtAssesseeInfo.Rows(0).Item("RAPremises").ToString()
                txtAddress3.Text = dtAssesseeInfo.Rows(0).Item("RARoad").ToString()
                txtAddress4.Text = dtAssesseeInfo.Rows(0).Item("RAArea").ToString()
                txtCity.Text = dtAssesseeInfo.Rows(0).Item("RATown").ToString()
                txtPIN.Text = dtAssesseeInfo.Rows(0).Item("RAPin").ToString()
                cboState.Text = dtAssesseeInfo.Rows(0).Item("RAState").ToString()
                txtSTDCode.Text = dtAssesseeInfo.Rows(0).Item("RASTDCode").ToString()
                txtPhoneNo.Text = dtAssesseeInfo.Rows(0).Item("RAPhone").ToString()

            End If

            ' A country made only of spaces counts as missing, and the combo then falls back to
            ' "India".
            If Trim(dtAssesseeInfo.Rows(0).Item("CountryName").ToString()) <> "" Then
                cboCountry.Text = dtAssesseeInfo.Rows(0).Item("CountryName").ToString()
            Else
                cboCountry.Text = "India"
            End If

            txtMobileNo1.Text = dtAssesseeInfo.Rows(0).Item("PAMobileNo").ToString()
            txtMobileNo2.Text = dtAssesseeInfo.Rows(0).Item("RAMobile").ToString()
            txtEmail1.Text = Trim(dtAssesseeInfo.Rows(0).Item("eFileMail").ToString())
            txtEmail2.Text = Trim(dtAssesseeInfo.Rows(0).Item("eMail2").ToString())
            cboResStatus.Text = dtAssesseeInfo.Rows(0).Item("ResidentialStatus").ToString()
            txtAadharNo.Text = dtAssesseeInfo.Rows(0).Item("AadharNo").ToString()
            txtAadharId.Text = dtAssesseeInfo.Rows(0).Item("AadharEnrollId").ToString()
            txtZipCode.Text = dtAssesseeInfo.Rows(0).Item("ZipCode").ToString()
            ' strefilingPwd is a form-level field rather than a control, so the stored value is
            ' kept for later use without being displayed.
            strefilingPwd = dtAssesseeInfo.Rows(0).Item("eFilePwd").ToString()

            ' The same "True" test as above decides the representative panel. When there is no
            ' representative, its three inputs are disabled but not cleared.
            If dtAssesseeInfo.Rows(0).Item("RepFlag").ToString() = "True" Then
                rdoYes.Checked = True
                txtReprName.Text = dtAssesseeInfo.Rows(0).Item("RepName").ToString()
                txtReprAddress.Text = dtAssesseeInfo.Rows(0).Item("RepAdd").ToString()
                mskReprPAN.Text = dtAssesseeInfo.Rows(0).Item("RepPAN").ToString()
            Else
                rdoNo.Checked = True
                txtReprName.Enabled = False
                txtReprAddress.Enabled = False
                mskReprPAN.Enabled = False

            End If
        End If
        ' dtOption is read as key/value rows. Each key is looked up with Select, and only the
        ' first match is used. A non-blank intermediary name also ticks chkERI; a blank one leaves
        ' it as it was.
        If dtOption.Rows.Count > 0 Then
            If dtOption.Select("KeyName = 'TRPID'").Length > 0 Then txtTRPIDNo.Text = dtOption.Select("KeyName = 'TRPID'")(0).Item("KeyValue").ToString()
            If dtOption.Select("KeyName = 'TRPName'").Length > 0 Then txtTRPName.Text = dtOption.Select("KeyName = 'TRPName'")(0).Item("KeyValue").ToString()
            If dtOption.Select("KeyName = 'ERIName'").Length > 0 Then
                txtIntemediaryName.Text = dtOption.Select("KeyName = 'ERIName'")(0).Item("KeyValue").ToString()
                If txtIntemediaryName.Text.Trim <> "" Then chkERI.Checked = True
            End If
            If dtOption.Select("KeyName = 'ERICity'").Length > 0 Then txtIntermediaryCity.Text = dtOption.Select("KeyName = 'ERICity'")(0).Item("KeyValue").ToString()

        End If

        'Bank Details
        strsql = "select * from Bank where AssesseeNo=" & intAssesseeNo.ToString() & ""
        ' Rows from Bank are split between two grids. Foreign accounts go to sprBankForeign and
        ' domestic ones to sprSchBA, and each grid has its own running row counter.
        Dim dtbnk As DataTable = Connect.GetTable(strsql)

        For i = 0 To dtbnk.Rows.Count - 1
            ' A SWIFT code longer than two characters marks the account as foreign. An empty code,
            ' or one of one or two characters, routes the row to the domestic grid with its IFSC
            ' code.
            If Len(dtbnk.Rows(i)("SWIFTCode").ToString()) > 2 Then
                ' Growth keeps one spare row at the bottom. For example, with RowCount 5 and
                ' OutICol 4, RowCount becomes 6 before row 4 is written, so row 5 stays blank.
                If OutICol >= sprBankForeign_Sheet1.RowCount - 1 Then sprBankForeign_Sheet1.RowCount = sprBankForeign_Sheet1.RowCount + 1
                sprBankForeign_Sheet1.Cells(OutICol, 0).Text = Trim(dtbnk.Rows(i)("SWIFTCode").ToString())
                sprBankForeign_Sheet1.Cells(OutICol, 1).Text = dtbnk.Rows(i)("BankName").ToString()
                sprBankForeign_Sheet1.Cells(OutICol, 2).Text = dtbnk.Rows(i)("AccountNumber").ToString
                sprBankForeign_Sheet1.Cells(OutICol, 3).Text = dtbnk.Rows(i)("CountryName").ToString

                OutICol = OutICol + 1
            Else
                If InICol >= sprSchBA_Sheet1.RowCount - 1 Then sprSchBA_Sheet1.RowCount = sprSchBA_Sheet1.RowCount + 1
                sprSchBA_Sheet1.Cells(InICol, 0).Text = Trim(dtbnk.Rows(i)("IFSCCode").ToString())
                sprSchBA_Sheet1.Cells(InICol, 1).Text = dtbnk.Rows(i)("BankName").ToString()
                sprSchBA_Sheet1.Cells(InICol, 2).Text = dtbnk.Rows(i)("AccountNumber").ToString
                ' With exactly one row in Bank, that account's refund column is always "Yes",
                ' whatever its ECS value. With several rows, only ECS = "Y" gives "Yes".
                If dtbnk.Rows.Count = 1 Then
                    sprSchBA_Sheet1.Cells(InICol, 3).Text = "Yes"
                Else
                    If dtbnk.Rows(i)("ECS").ToString() = "Y" Then
                        sprSchBA_Sheet1.Cells(InICol, 3).Text = "Yes"
                    Else
                        sprSchBA_Sheet1.Cells(InICol, 3).Text = "No"
                    End If
                End If
                InICol = InICol + 1
            End If
        Next

        ' SchBBank rows are appended after the Bank rows because InICol and OutICol are not reset.
        ' Both grids are grown before the branch, so whichever grid is not written this time also
        ' gains a spare row.
        strsql = "select *  from SchBBank where AssesseeNo=" & intAssesseeNo.ToString() & ""
        dtbnk.Clear()
        dtbnk = New DataTable
        dtbnk = Connect.GetTable(strsql)

        For i = 0 To dtbnk.Rows.Count - 1
            If InICol >= sprSchBA_Sheet1.RowCount - 1 Then sprSchBA_Sheet1.RowCount = sprSchBA_Sheet1.RowCount + 1
            If OutICol >= sprBankForeign_Sheet1.RowCount - 1 Then sprBankForeign_Sheet1.RowCount = sprBankForeign_Sheet1.RowCount + 1
            If Len(Trim(dtbnk.Rows(i)("SWIFTCode").ToString())) > 2 Then
                sprBankForeign_Sheet1.Cells(OutICol, 0).Text = Trim(dtbnk.Rows(i)("SWIFTCode").ToString())
                sprBankForeign_Sheet1.Cells(OutICol, 1).Text = dtbnk.Rows(i)("BankName").ToString()
                sprBankForeign_Sheet1.Cells(OutICol, 2).Text = dtbnk.Rows(i)("AccountNumber").ToString
                sprBankForeign_Sheet1.Cells(OutICol, 3).Text = dtbnk.Rows(i)("CountryName").ToString
                OutICol = OutICol + 1
            Else
                ' This table names its code column "IFSC" rather than "IFSCCode". Accounts from
                ' this source are always marked "No" in the refund column.
                sprSchBA_Sheet1.Cells(InICol, 0).Text = dtbnk.Rows(i)("IFSC").ToString()
                sprSchBA_Sheet1.Cells(InICol, 1).Text = dtbnk.Rows(i)("BankName").ToString()
                sprSchBA_Sheet1.Cells(InICol, 2).Text = dtbnk.Rows(i)("AccountNumber").ToString
                sprSchBA_Sheet1.Cells(InICol, 3).Text = "No"
                InICol = InICol + 1
            End If
        Next

        ' The detailed residential status is loaded only for non-HUF assessees. Only "section
        ' 6(1)(c)" and "729 Days section 6(6)(a)" select index 1; every other value, including
        ' unknown text, selects index 0.
        If cboStatus.Text <> "HUF" Then
            strsql = "Select * from Ass_ResidentStatus where AssesseeNo=" + intAssesseeNo.ToString + " and AY='" + strAY + "'"
            dtbnk = New DataTable
            dtbnk = Connect.GetTable(strsql)
            If dtbnk.Rows.Count > 0 Then
                Select Case dtbnk.Rows(0).Item("SubResStatus").ToString()
                    Case "section 6(1)(a)"
                        cboSubResident.SelectedIndex = 0
                    Case "section 6(1)(c)"
                        cboSubResident.SelectedIndex = 1
                    Case "section 6(6)(a)"
                        cboSubResident.SelectedIndex = 0
                    Case "729 Days section 6(6)(a)"
                        cboSubResident.SelectedIndex = 1
                    Case Else
                        cboSubResident.SelectedIndex = 0
                End Select

                ' The non-resident jurisdiction, TIN and period fields come from the same first
                ' row of Ass_ResidentStatus. They are left untouched when no row exists.
                cboNonResJuri.Text = dtbnk.Rows(0).Item("Non_Res_Juri").ToString()

                txtNonResTIN.Text = dtbnk.Rows(0).Item("Non_Res_TIN").ToString()

                txtNonResPeriod.Text = dtbnk.Rows(0).Item("Non_Res_POI_TotPeriod").ToString()

                txtNonResTIN2.Text = dtbnk.Rows(0).Item("Non_Res_POI_TIN").ToString()
            End If

        End If


        ' This disposes the last table assigned to dtbnk. Earlier instances were just replaced by
        ' reassignment.
        dtbnk.Dispose()

        'Salary
        Dim Sal16iiCnt As Short, Sal16ivCnt As Short, Sal16vCnt As Short, DtEarningsofEmp As DataTable
        Dim dr As DataRow, SalCol As Short, A1181Col As Short, A1182Col As Short, A1183Col As Short
        Dim drAU171() As DataRow, drAU172() As DataRow, drAU173() As DataRow, DtEmployer As DataTable


        ' These counters are shared across all employers. The 17(1), 17(2) and 17(3) detail grids
        ' therefore list every employer's lines one after another, each row tagged with its
        ' employer number in column 0.
        Sal16iiCnt = 0
        Sal16ivCnt = 0
        Sal16vCnt = 0

        ' Salary comes from one of two sources. If SalaryForm16 has rows for the year, the Form 16
        ' path is used; otherwise the SalMain / SalBasicAllowances path in the Else branch fills
        ' the same grids.
        strsql = "Select * from SalaryForm16 where AssesseeNo=" + intAssesseeNo.ToString + " and AY='" + strAY + "'"
        DtEarningsofEmp = Connect.GetTable(strsql)
        If DtEarningsofEmp.Rows.Count > 0 Then

            strsql = "Select * from Sal_17desc where AssesseeNo=" + intAssesseeNo.ToString + " and AY='" + strAY + "'"
            ' dtAU171 holds every 17(1), 17(2) and 17(3) detail line for the year. It is read once
            ' and then filtered in memory per employer with DataTable.Select.
            Dim dtAU171 As DataTable = Connect.GetTable(strsql)

            For i = 0 To DtEarningsofEmp.Rows.Count - 1

                ' Employer i is written to row i of the salary grid, using the same
                ' keep-a-spare-row growth rule as the bank grids.
                If i >= sprSalary_Sheet1.RowCount - 1 Then sprSalary_Sheet1.RowCount = sprSalary_Sheet1.RowCount + 1

                sprSalary_Sheet1.Cells(i, 0).Text = DtEarningsofEmp.Rows(i)("EmployerName").ToString()

                strsql = "Select * FROM EmployerDetails WHERE EmpId='" & DtEarningsofEmp.Rows(i)("EmployerId").ToString() & "'"
                DtEmployer = Connect.GetTable(strsql)

                ' Employer details are optional. Without a matching EmployerDetails row, the TAN
                ' and address columns stay blank and only the name from SalaryForm16 shows.
                If DtEmployer.Rows.Count > 0 Then
                    sprSalary_Sheet1.Cells(i, 1).Text = DtEmployer.Rows(0)("TAN").ToString()
                    sprSalary_Sheet1.Cells(i, 10).Text = DtEmployer.Rows(0)("EmpAddress").ToString()
                    sprSalary_Sheet1.Cells(i, 11).Text = DtEmployer.Rows(0)("EmpCity").ToString()
                    sprSalary_Sheet1.Cells(i, 12).Text = DtEmployer.Rows(0)("EmpState").ToString()
                    sprSalary_Sheet1.Cells(i, 13).Text = DtEmployer.Rows(0)("PIN").ToString()
                End If
                ' An empty employment-type cell falls back to the assessee's EmpCat, with "GOVT."
                ' shown as "Government". Cell 9 is then overwritten further down with the row's
                ' EmplomentType value.
                If sprSalary_Sheet1.Cells(i, 9).Text = "" Then
                    If dtAssesseeInfo.Rows(0).Item("EmpCat").ToString() = "GOVT." Then
                        sprSalary_Sheet1.Cells(i, 9).Text = "Government"
                    Else
                        sprSalary_Sheet1.Cells(i, 9).Text = dtAssesseeInfo.Rows(0).Item("EmpCat").ToString()
                    End If
                End If


                ' Detail lines are linked to the employer by its 1-based position in the
                ' SalaryForm16 result (i + 1). Their EmployerId values must therefore follow the
                ' same order in which SalaryForm16 rows are returned.
                drAU171 = dtAU171.Select("SalType='17(1)' and  EmployerId=" + (i + 1).ToString())

                For Each dr In drAU171
                    If Sal16iiCnt >= sprsal171_Sheet1.RowCount - 1 Then sprsal171_Sheet1.RowCount = sprsal171_Sheet1.RowCount + 1
                    sprsal171_Sheet1.Cells(Sal16iiCnt, 0).Text = CStr(i + 1)
                    sprsal171_Sheet1.Cells(Sal16iiCnt, 1).Text = dr("AllowDesc").ToString()
                    ' The description is first assigned as cell text. If the cell reads back empty
                    ' even though the source had a description, the cell did not keep that text.
                    ' The item is then stored as "OTH" and the free text moves to column 3.
                    If sprsal171_Sheet1.Cells(Sal16iiCnt, 1).Text = "" And dr("AllowDesc").ToString() <> "" Then
                        sprsal171_Sheet1.Cells(Sal16iiCnt, 1).Value = "OTH"
                        sprsal171_Sheet1.Cells(Sal16iiCnt, 3).Text = dr("AllowDesc").ToString()
                    End If
                    sprsal171_Sheet1.Cells(Sal16iiCnt, 2).Text = dr("AllowAmount").ToString()
                    Sal16iiCnt = Sal16iiCnt + 1

                Next

                ' Columns 2, 4 and 6 of the salary grid receive the employer's salary provision,
                ' perquisite value and profits in lieu. Each is placed after the matching detail
                ' grid is filled.
                sprSalary_Sheet1.Cells(i, 2).Text = Val(DtEarningsofEmp.Rows(i)("SalaryProvision").ToString())

                drAU172 = dtAU171.Select("SalType='17(2)' and  EmployerId=" + (i + 1).ToString())
                For Each dr In drAU172
                    If Sal16ivCnt >= sprSal172_Sheet1.RowCount - 1 Then sprSal172_Sheet1.RowCount = sprSal172_Sheet1.RowCount + 1
                    sprSal172_Sheet1.Cells(Sal16ivCnt, 0).Text = CStr(i + 1)
                    sprSal172_Sheet1.Cells(Sal16ivCnt, 1).Text = dr("AllowDesc").ToString()
                    If sprSal172_Sheet1.Cells(Sal16ivCnt, 1).Text = "" And dr("AllowDesc").ToString() <> "" Then
                        sprSal172_Sheet1.Cells(Sal16ivCnt, 1).Value = "OTH"
                        sprSal172_Sheet1.Cells(Sal16ivCnt, 3).Text = dr("AllowDesc").ToString()
                    End If

                    sprSal172_Sheet1.Cells(Sal16ivCnt, 2).Text = dr("AllowAmount").ToString()
                    Sal16ivCnt = Sal16ivCnt + 1

                Next

                sprSalary_Sheet1.Cells(i, 4).Text = Val(DtEarningsofEmp.Rows(i)("ValuePerk").ToString())

                drAU173 = dtAU171.Select("SalType='17(3)' and  EmployerId=" + (i + 1).ToString())
                For Each dr In drAU173
                    If Sal16vCnt >= sprSal173_Sheet1.RowCount - 1 Then sprSal173_Sheet1.RowCount = sprSal173_Sheet1.RowCount + 1
                    sprSal173_Sheet1.Cells(Sal16vCnt, 0).Text = CStr(i + 1)
                    sprSal173_Sheet1.Cells(Sal16vCnt, 1).Text = dr("AllowDesc").ToString()
                    If sprSal173_Sheet1.Cells(Sal16vCnt, 1).Text = "" And dr("AllowDesc").ToString() <> "" Then
                        sprSal173_Sheet1.Cells(Sal16vCnt, 1).Value = "OTH"
                        sprSal173_Sheet1.Cells(Sal16vCnt, 3).Text = dr("AllowDesc").ToString()
                    End If
                    sprSal173_Sheet1.Cells(Sal16vCnt, 2).Text = dr("AllowAmount").ToString()
                    Sal16vCnt = Sal16vCnt + 1

                Next

                sprSalary_Sheet1.Cells(i, 6).Text = Val(DtEarningsofEmp.Rows(i)("ProfitLieo").ToString())

                sprSalary_Sheet1.Cells(i, 9).Text = DtEarningsofEmp.Rows(i)("EmplomentType").ToString

                ' Relief89 is taken only from the first employer's row. Later employers do not add
                ' to it.
                If i = 0 Then
                    txtSal16ia.Text = Val(DtEarningsofEmp.Rows(i)("Relief89").ToString())
                End If

                ' An amount above 40001 is replaced by 40000. The check repeats on every employer
                ' pass, but the value only changes when i = 0.
                If Val(txtSal16ia.Text) > 40001 Then txtSal16ia.Text = 40000
                ' Professional tax and entertainment allowance are summed across all employers
                ' into the boxes' current values. For example, 2400 and 2500 from two employers
                ' give 4900 on an empty box.
                txtSal16iii.Text = Val(txtSal16iii.Text) + Val(DtEarningsofEmp.Rows(i)("ProfTax").ToString())

                txtSal16ii.Text = Val(txtSal16ii.Text) + Val(DtEarningsofEmp.Rows(i)("EntertainmentAllow").ToString())

            Next

            ' SalAllow10 holds exempt allowance lines. They overwrite the other-allowance grid
            ' from row 0, one row per record.
            strsql = "Select * FROM SalAllow10 where AssesseeNo=" + intAssesseeNo.ToString + " and AY='" + strAY + "'"
            DtEarningsofEmp.Clear()
            DtEarningsofEmp = Connect.GetTable(strsql)

            For i = 0 To DtEarningsofEmp.Rows.Count - 1
                If i >= sprOtherAllowanceDetails_Sheet1.RowCount - 1 Then sprOtherAllowanceDetails_Sheet1.RowCount = sprOtherAllowanceDetails_Sheet1.RowCount + 1
                ' A description starting with "Sec" is a listed code and goes straight into column
                ' 0. Anything else is stored as "OTH", with its text in column 2.
                If DtEarningsofEmp.Rows(i)("AllowDesc").ToString().StartsWith("Sec") = True Then
                    sprOtherAllowanceDetails_Sheet1.Cells(i, 0).Text = DtEarningsofEmp.Rows(i)("AllowDesc").ToString()
                    sprOtherAllowanceDetails_Sheet1.Cells(i, 2).Text = ""
                    sprOtherAllowanceDetails_Sheet1.Cells(i, 1).Value = Val(DtEarningsofEmp.Rows(i)("AllowAmount").ToString())
                Else
                    sprOtherAllowanceDetails_Sheet1.Cells(i, 0).Value = "OTH"
                    sprOtherAllowanceDetails_Sheet1.Cells(i, 2).Text = DtEarningsofEmp.Rows(i)("AllowDesc").ToString()
                    sprOtherAllowanceDetails_Sheet1.Cells(i, 1).Value = Val(DtEarningsofEmp.Rows(i)("AllowAmount").ToString())
                End If



            Next
            ' This recomputes the other-allowance totals once all rows are in place.
            sprOtherAllowanceDetails_Change(Nothing, Nothing)
        Else
            ' TaxExempt is declared outside the employer loop. It therefore carries the running
            ' exempt total across all employers, and each employer's AllowanceExempt is compared
            ' against that running figure.
            Dim TaxExempt As Double = 0
            strsql = "Select * from SalBasicAllowances where AssesseeNo=" + intAssesseeNo.ToString + " and AY='" + strAY + "' order by EmployerId"
            Dim dtbasic As DataTable = Connect.GetTable(strsql)

            ' SalMain is ordered by EmoloyerNo, and each row's EmoloyerNo is matched below against
            ' EmployerId in SalBasicAllowances to pick that employer's salary lines.
            strsql = "Select * from SalMain where AssesseeNo=" + intAssesseeNo.ToString + " and AY='" + strAY + "' order by EmoloyerNo"
            DtEarningsofEmp = New DataTable
            DtEarningsofEmp = Connect.GetTable(strsql)

            A1183Col = 0
            For k = 0 To DtEarningsofEmp.Rows.Count - 1
                If k >= sprSalary_Sheet1.RowCount - 1 Then sprSalary_Sheet1.RowCount = sprSalary_Sheet1.RowCount + 1

                ' The standard deduction box sums StandardDed across employers and is limited
                ' after each addition with the same 40001/40000 rule as the Form 16 path.
                txtSal16ia.Text = Val(txtSal16ia.Text) + Val(DtEarningsofEmp.Rows(k)("StandardDed").ToString())
                If Val(txtSal16ia.Text) > 40001 Then txtSal16ia.Text = 40000

                txtSal16iii.Text = Val(txtSal16iii.Text) + Val(DtEarningsofEmp.Rows(k)("ProfTax").ToString())

                txtSal16ii.Text = Val(txtSal16ii.Text) + Val(DtEarningsofEmp.Rows(k)("EntAllowances").ToString())

                ' In this path EmployerId goes into the query unquoted. The employer name also
                ' comes from EmployerDetails here, so with no match, column 0 stays blank.
                strsql = "Select * FROM EmployerDetails WHERE EmpId =" & DtEarningsofEmp.Rows(k)("EmployerId").ToString() & ""
                DtEmployer = Connect.GetTable(strsql)

                If DtEmployer.Rows.Count > 0 Then
                    sprSalary_Sheet1.Cells(k, 0).Text = DtEmployer.Rows(0)("EmpName").ToString()
                    sprSalary_Sheet1.Cells(k, 1).Text = DtEmployer.Rows(0)("TAN").ToString()
                    sprSalary_Sheet1.Cells(k, 10).Text = DtEmployer.Rows(0)("EmpAddress").ToString()
                    sprSalary_Sheet1.Cells(k, 11).Text = DtEmployer.Rows(0)("EmpCity").ToString()
                    sprSalary_Sheet1.Cells(k, 12).Text = DtEmployer.Rows(0)("EmpState").ToString()
                    sprSalary_Sheet1.Cells(k, 13).Text = DtEmployer.Rows(0)("PIN").ToString()

                End If
                DtEmployer.Dispose()

                ' clsList2019.SalatyItem turns the stored SalDetails text into the grid's item
                ' text. A fresh instance is created for each employer.
                Dim DDRead As New clsList2019

                drAU171 = dtbasic.Select("EmployerId=" & DtEarningsofEmp.Rows(k)("EmoloyerNo").ToString())

                Dim Total171 As Double = 0
                For Each dr In drAU171

                    If Sal16iiCnt >= sprsal171_Sheet1.RowCount - 1 Then sprsal171_Sheet1.RowCount = sprsal171_Sheet1.RowCount + 1
                    sprsal171_Sheet1.Cells(Sal16iiCnt, 0).Text = dr("EmployerId").ToString()
                    sprsal171_Sheet1.Cells(Sal16iiCnt, 1).Text = DDRead.SalatyItem(dr("SalDetails").ToString())
                    sprsal171_Sheet1.Cells(Sal16iiCnt, 2).Text = dr("SalTotal").ToString()

                    ' When an item maps to "Others" or "Other Allowance", the original SalDetails
                    ' text is kept in column 3 as its description.
                    If sprsal171_Sheet1.Cells(Sal16iiCnt, 1).Text = "Others" Or sprsal171_Sheet1.Cells(Sal16iiCnt, 1).Text = "Other Allowance" Then
                        sprsal171_Sheet1.Cells(Sal16iiCnt, 3).Text = dr("SalDetails").ToString()
                    End If

                    Total171 = Total171 + Val(dr("SalTotal").ToString())
                    Sal16iiCnt = Sal16iiCnt + 1

                    ' A line with a non-zero Exempt amount also adds an "OTH" row to the
                    ' other-allowance grid. A1183Col is the next free row there; it starts at 0
                    ' before the loop and is shared across employers.
                    If Val(dr("Exempt").ToString()) <> 0 Then
                        If A1183Col >= sprOtherAllowanceDetails_Sheet1.RowCount - 1 Then sprOtherAllowanceDetails_Sheet1.RowCount = sprOtherAllowanceDetails_Sheet1.RowCount + 1

                        sprOtherAllowanceDetails_Sheet1.Cells(A1183Col, 0).Value = "OTH"
                        sprOtherAllowanceDetails_Sheet1.Cells(A1183Col, 2).Text = dr("SalDetails").ToString()
                        sprOtherAllowanceDetails_Sheet1.Cells(A1183Col, 1).Value = Val(dr("Exempt").ToString())
                        TaxExempt = TaxExempt + Val(dr("Exempt").ToString())
                        A1183Col = A1183Col + 1
                    End If
                Next

                ' If the itemised lines do not add up to BasicAndAllo, a balancing row without a
                ' description takes the difference. For example, BasicAndAllo 500000 with lines
                ' totalling 450000 adds a row of 50000; a line total of 520000 would add -20000.
                If Total171 <> Val(DtEarningsofEmp.Rows(k)("BasicAndAllo").ToString()) Then
                    If Sal16iiCnt >= sprsal171_Sheet1.RowCount - 1 Then sprsal171_Sheet1.RowCount = sprsal171_Sheet1.RowCount + 1
                    sprsal171_Sheet1.Cells(Sal16iiCnt, 0).Text = DtEarningsofEmp.Rows(k)("EmoloyerNo").ToString()
                    sprsal171_Sheet1.Cells(Sal16iiCnt, 2).Text = Val(DtEarningsofEmp.Rows(k)("BasicAndAllo").ToString()) - Total171
                    Sal16iiCnt = Sal16iiCnt + 1
                End If

                ' The exempt total is balanced the same way with an "Other Allowance" row, using
                ' AllowanceExempt minus the running TaxExempt.
                If TaxExempt <> Val(DtEarningsofEmp.Rows(k)("AllowanceExempt").ToString()) Then
                    If A1183Col >= sprOtherAllowanceDetails_Sheet1.RowCount - 1 Then sprOtherAllowanceDetails_Sheet1.RowCount = sprOtherAllowanceDetails_Sheet1.RowCount + 1

                    sprOtherAllowanceDetails_Sheet1.Cells(A1183Col, 0).Value = "OTH"
                    sprOtherAllowanceDetails_Sheet1.Cells(A1183Col, 2).Text = "Other Allowance"
                    sprOtherAllowanceDetails_Sheet1.Cells(A1183Col, 1).Value = Val(DtEarningsofEmp.Rows(k)("AllowanceExempt").ToString()) - TaxExempt
                    A1183Col = A1183Col + 1
                End If
                ' The 17(1), 17(2) and allowance Change handlers run once per employer, so the
                ' totals reflect each employer as it is added.
                sprsal171_Change(Nothing, Nothing)

                ' A non-zero Perquisite adds one row to the 17(2) grid. The employer number,
                ' "Others", the amount and "Other Allowance" are all written into row 0.
                If Val(DtEarningsofEmp.Rows(k)("Perquisite").ToString()) <> 0 Then
                    sprSal172_Sheet1.RowCount = sprSal172_Sheet1.RowCount + 1
                    sprSal172_Sheet1.Cells(0, 0).Text = Val(DtEarningsofEmp.Rows(k)("EmoloyerNo").ToString())
                    sprSal172_Sheet1.Cells(0, 1).Text = "Others"
                    sprSal172_Sheet1.Cells(0, 2).Text = Val(DtEarningsofEmp.Rows(k)("Perquisite").ToString())
                    sprSal172_Sheet1.Cells(0, 3).Text = "Other Allowance"
                End If
                sprsal172_Change(Nothing, Nothing)
                sprOtherAllowanceDetails_Change(Nothing, Nothing)
            Next
        End If

        ' Calling the handler with a synthetic ChangeEventArgs for cell (0, 0) reruns the salary
        ' grid's calculations without any user edit.
        sprSalary_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprSalary), 0, 0))

        'HP Details against Standard
        strsql = "SELECT * FROM HPStandard WHERE AssesseeNo = " & intAssesseeNo.ToString() & " And AY = '" & strAY & "' order by SrNo"
        ' The clear starts at column 1, which keeps the captions in column 0. Properties occupy
        ' one column each, from column 1 onward.
        sprHouseProperty_Sheet1.ClearRange(0, 1, sprHouseProperty_Sheet1.RowCount - 1, sprHouseProperty_Sheet1.ColumnCount - 1, True)
        Dim dtHP As DataTable = Connect.GetTable(strsql)
        If dtHP.Rows.Count > 0 Then
            For i = 0 To dtHP.Rows.Count - 1
                ItemName = ""
                ' When property i has no column yet, HPAdvanceNext is called so that column i + 1
                ' exists before it is written.
                If i + 1 >= sprHouseProperty_Sheet1.ColumnCount Then HPAdvanceNext()
                Dim Arv As Double = 0

                sprHouseProperty_Sheet1.Cells(0, i + 1).Text = dtHP.Rows(i).Item("Address").ToString()
                sprHouseProperty_Sheet1.Cells(1, i + 1).Text = dtHP.Rows(i).Item("City").ToString()
                sprHouseProperty_Sheet1.Cells(2, i + 1).Text = dtHP.Rows(i).Item("State").ToString()
                sprHouseProperty_Sheet1.Cells(3, i + 1).Text = dtHP.Rows(i).Item("Pin").ToString()
                ' A missing country becomes "INDIA-91" and a blank owner becomes "SE". Rows 20 to
                ' 22 hold country, zip code and owner.
                If dtHP.Rows(i).Item("CountryName").ToString() = "" Then
                    sprHouseProperty_Sheet1.Cells(20, i + 1).Text = "INDIA-91"
                Else
                    sprHouseProperty_Sheet1.Cells(20, i + 1).Text = dtHP.Rows(i).Item("CountryName").ToString()
                End If
                sprHouseProperty_Sheet1.Cells(21, i + 1).Text = dtHP.Rows(i).Item("ZipCode").ToString()
                If dtHP.Rows(i).Item("PropertyOwner").ToString() <> "" Then
                    sprHouseProperty_Sheet1.Cells(22, i + 1).Text = dtHP.Rows(i).Item("PropertyOwner").ToString()
                Else
                    sprHouseProperty_Sheet1.Cells(22, i + 1).Value = "SE"
                End If
                ' A DBNull co-owned flag is stored as False.
                sprHouseProperty_Sheet1.Cells(4, i + 1).Value = IIf(IsDBNull(dtHP.Rows(i).Item("IsPropertyCoOwned")), False, dtHP.Rows(i).Item("IsPropertyCoOwned"))
                ' The ownership share is stored as a fraction: "50%" becomes "50", then Val gives
                ' 50 and the cell holds 0.5.
                strAmount = dtHP.Rows(i).Item("YourPercentage").ToString()
                strAmount = strAmount.Replace("%", "").Trim()
                sprHouseProperty_Sheet1.Cells(5, i + 1).Value = Val(strAmount) / 100
                ' A property that is not co-owned, or whose flag cell is empty, is given a full
                ' share of 1, overriding the percentage just stored.
                If sprHouseProperty_Sheet1.Cells(4, i + 1).Value = "False" Or sprHouseProperty_Sheet1.Cells(4, i + 1).Text = "" Then sprHouseProperty_Sheet1.Cells(5, i + 1).Value = 1
                ' ItemName is cleared for each property and set only for let-out ones. Its numeric
                ' value then multiplies the annual letable value and the municipal tax, and a zero
                ' or blank value means a multiplier of 1.
                If Val(dtHP.Rows(i).Item("PercentLetOut").ToString()) > 0 Then
                    sprHouseProperty_Sheet1.Cells(6, i + 1).Text = "Let Out"
                    ItemName = Val(dtHP.Rows(i).Item("PercentLetOut").ToString())
                Else
                    ' Self-occupied and deemed-let-out rows are chosen only when PercentSO is
                    ' positive. With neither percentage positive, row 6 is left blank.
                    If Val(dtHP.Rows(i).Item("PercentSO").ToString()) > 0 Then
                        If dtHP.Rows(i).Item("DeemedTobeLetout").ToString() = "Deemed to be let out" Then
                            sprHouseProperty_Sheet1.Cells(6, i + 1).Text = "Deemed let out"
                        Else
                            sprHouseProperty_Sheet1.Cells(6, i + 1).Text = "Self-Occupied"
                        End If
                    End If

                End If

                sprHouseProperty_Sheet1.Cells(9, i + 1).Value = Val(dtHP.Rows(i).Item("RentReceived").ToString())

                ' Rent received is raised to the annual letable value when that is higher. For
                ' example, ARV 120000 with rent 90000 and no let-out figure uses multiplier 1, so
                ' row 9 becomes 120000.
                Arv = Val(dtHP.Rows(i).Item("AnnualLatableValue").ToString())
                If Arv > Val(sprHouseProperty_Sheet1.Cells(9, i + 1).Value) Then
                    Arv = Arv * IIf(Val(ItemName) = 0, 1, Val(ItemName))
                    If Val(sprHouseProperty_Sheet1.Cells(9, i + 1).Value) < Arv Then sprHouseProperty_Sheet1.Cells(9, i + 1).Value = Arv
                End If

                sprHouseProperty_Sheet1.Cells(10, i + 1).Value = Val(dtHP.Rows(i).Item("UnRealizedRent").ToString())

                ' Municipal tax is scaled by the same multiplier and rounded. For example, 5000 ×
                ' 1 gives 5000.
                sprHouseProperty_Sheet1.Cells(11, i + 1).Value = Math.Round(Val(dtHP.Rows(i).Item("MunicipalTax").ToString()) * IIf(Val(ItemName) = 0, 1, Val(ItemName)))

                sprHouseProperty_Sheet1.Cells(16, i + 1).Value = Val(dtHP.Rows(i).Item("TotalDeduction").ToString())
                ' HPCalculation is run for each property column as soon as it is filled.
                HPCalculation(i + 1)
            Next

            ' Raises the house-property Change handler once for cell (0, 1) after all properties
            ' are loaded.
            sprHouseProperty_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprHouseProperty), 0, 1))
        End If

        ' Only co-owner rows with HPNo above 0 are loaded. This grid grows only when InICol
        ' reaches RowCount, so unlike the earlier grids it keeps no spare row.
        strsql = "SELECT * FROM HPCownerDetails WHERE AssesseeNo = " & intAssesseeNo.ToString() & " And AY = '" & strAY & "' and HPNo>0 order by HPNO"
        dtHP.Clear()
        dtHP = Connect.GetTable(strsql)
        sprITR2CoOwnerProp_Sheet1.ClearRange(0, 0, sprITR2CoOwnerProp_Sheet1.RowCount - 1, sprITR2CoOwnerProp_Sheet1.ColumnCount - 1, True)
        InICol = 0
        For i = 0 To dtHP.Rows.Count - 1
            If InICol >= sprITR2CoOwnerProp_Sheet1.RowCount Then sprITR2CoOwnerProp_Sheet1.RowCount = sprITR2CoOwnerProp_Sheet1.RowCount + 1
            sprITR2CoOwnerProp_Sheet1.Cells(InICol, 0).Text = dtHP.Rows(i).Item("HPNo").ToString()
            sprITR2CoOwnerProp_Sheet1.Cells(InICol, 1).Text = dtHP.Rows(i).Item("NameOfCowner").ToString()
            sprITR2CoOwnerProp_Sheet1.Cells(InICol, 2).Text = dtHP.Rows(i).Item("PANOfCowner").ToString()
            ' The share percentage is written as a plain number. For example, "25 %" becomes 25,
            ' not 0.25 as in the property column.
            strAmount = dtHP.Rows(i).Item("SharePercent").ToString()
            strAmount = strAmount.Replace("%", "").Trim()
            sprITR2CoOwnerProp_Sheet1.Cells(InICol, 3).Text = Val(strAmount)
            InICol = InICol + 1
        Next

        ' Rows without both a tenant name and PAN are skipped, so InICol can fall behind i. The
        ' grid still grows by i, so it can end up with more rows than entries.
        strsql = "select * from HPTenantDetails where AssesseeNo='" & intAssesseeNo.ToString() & "' and AY='" & strAY & "' order by HPNO"
        dtHP.Clear()
        dtHP = Connect.GetTable(strsql)
        sprTenantDetails_Sheet1.ClearRange(0, 0, sprTenantDetails_Sheet1.RowCount - 1, sprTenantDetails_Sheet1.ColumnCount - 1, True)
        InICol = 0
        For i = 0 To dtHP.Rows.Count - 1
            If i >= sprTenantDetails_Sheet1.RowCount Then sprTenantDetails_Sheet1.RowCount = sprTenantDetails_Sheet1.RowCount + 1
            If dtHP.Rows(i).Item("NameOfTenant").ToString() <> "" Or dtHP.Rows(i).Item("PANOfTenant").ToString() <> "" Then
                sprTenantDetails_Sheet1.Cells(InICol, 0).Text = dtHP.Rows(i).Item("HPNo").ToString()
                sprTenantDetails_Sheet1.Cells(InICol, 1).Text = dtHP.Rows(i).Item("NameOfTenant").ToString()
                sprTenantDetails_Sheet1.Cells(InICol, 2).Text = dtHP.Rows(i).Item("PANOfTenant").ToString()
                InICol = InICol + 1
            End If
        Next
        ' Directorships fill the director grid in RowID order, and any non-empty row then sets
        ' cboDirector to "Yes".
        strsql = "select * from Ass_Company_Dir where AssesseeNo=" & intAssesseeNo.ToString() & " and AY='" & strAY & "' order by RowID"
        dtHP.Clear()
        dtHP = Connect.GetTable(strsql)
        For i = 0 To dtHP.Rows.Count - 1
            If i >= sprDirector_Sheet1.RowCount - 1 Then sprDirector_Sheet1.RowCount = sprDirector_Sheet1.RowCount + 1
            sprDirector_Sheet1.Cells(i, 0).Text = dtHP.Rows(i).Item("DirName").ToString()
            sprDirector_Sheet1.Cells(i, 1).Text = dtHP.Rows(i).Item("ComType").ToString()
            sprDirector_Sheet1.Cells(i, 2).Text = dtHP.Rows(i).Item("DirPAN").ToString()
            sprDirector_Sheet1.Cells(i, 3).Text = dtHP.Rows(i).Item("ShareType").ToString()
            sprDirector_Sheet1.Cells(i, 4).Text = dtHP.Rows(i).Item("DirDIN").ToString()
        Next
        If sprDirector_Sheet1.NonEmptyRowCount > 0 Then cboDirector.Text = "Yes"

        ' Unlisted-share values, dates included, are assigned to Value as strings taken directly
        ' from the query result.
        strsql = "select * from Ass_UnlistedShares where AssesseeNo=" & intAssesseeNo.ToString() & " and AY='" & strAY & "' order by RowID"
        dtHP.Clear()
        dtHP = Connect.GetTable(strsql)
        For i = 0 To dtHP.Rows.Count - 1
            If i >= sprUnlisted_Sheet1.RowCount - 1 Then sprUnlisted_Sheet1.RowCount = sprUnlisted_Sheet1.RowCount + 1

            sprUnlisted_Sheet1.Cells(i, 0).Text = dtHP.Rows(i).Item("ComName").ToString()
            sprUnlisted_Sheet1.Cells(i, 1).Text = dtHP.Rows(i).Item("ComType").ToString()
            sprUnlisted_Sheet1.Cells(i, 2).Text = dtHP.Rows(i).Item("ComPAN").ToString()
            sprUnlisted_Sheet1.Cells(i, 3).Value = dtHP.Rows(i).Item("OP_Shares").ToString()
            sprUnlisted_Sheet1.Cells(i, 4).Value = dtHP.Rows(i).Item("OP_CostAqu").ToString()
            sprUnlisted_Sheet1.Cells(i, 5).Value = dtHP.Rows(i).Item("Acq_Shares").ToString()
            sprUnlisted_Sheet1.Cells(i, 6).Value = dtHP.Rows(i).Item("Acq_Date").ToString()
            sprUnlisted_Sheet1.Cells(i, 7).Value = dtHP.Rows(i).Item("Acq_FVPS").ToString()
            sprUnlisted_Sheet1.Cells(i, 8).Value = dtHP.Rows(i).Item("Acq_IssuePriceShare").ToString()
            sprUnlisted_Sheet1.Cells(i, 9).Value = dtHP.Rows(i).Item("Acq_PurchasePrice").ToString()
            sprUnlisted_Sheet1.Cells(i, 10).Value = dtHP.Rows(i).Item("ST_Shares").ToString()
            sprUnlisted_Sheet1.Cells(i, 11).Value = dtHP.Rows(i).Item("ST_SalesPrice").ToString()
            sprUnlisted_Sheet1.Cells(i, 12).Value = dtHP.Rows(i).Item("CB_Shares").ToString()
            sprUnlisted_Sheet1.Cells(i, 13).Value = dtHP.Rows(i).Item("CB_Acquisition").ToString()
        Next
        If sprUnlisted_Sheet1.NonEmptyRowCount > 0 Then cboUnlisted.Text = "Yes"

        ' If neither grid produced a row and the assessee's AssDirector field is anything other
        ' than "No" (blank included), both combos are set to "Yes".
        If cboUnlisted.Text = "" And cboDirector.Text = "" And dtAssesseeInfo.Rows(0).Item("AssDirector").ToString() <> "No" Then
            cboUnlisted.Text = "Yes"
            cboDirector.Text = "Yes"
        End If

        Dim ItemSource As String, SubItemSource As String

        'Other Income
        Dim dtOS As DataTable

        Dim SIDividendincome As Double, SIOtherIncome As Double, taxSI As Double, SIEducational As Double
        Dim SIHotelBoarding As Double, SIFamilyPension As Double, SIcoworker As Double, SIRoyltytech As Double
        Dim node210 As XmlNode, node222 As XmlNode, node224 As XmlNode, node225 As XmlNode, node225new As XmlNode
        Dim node226 As XmlNode, node226new As XmlNode, node227 As XmlNode, Node228 As XmlNode
        Dim GrossInter As String
        Dim strSubSourceIncome As String
        Dim OSOtherRow As Short

        ' MinorNo = '0' keeps only the assessee's own income rows. Minors' income is read
        ' separately from OthPersonIncome below.
        strsql = "select OthIncOthInfo,strOthIncomeSource,OthIncome,OthIncExpenses,OthIncTaxable from OthIncome where AssesseeNo='" & intAssesseeNo.ToString & "' " & _
               " and AY='" & strAY.ToString & "' and MinorNo='0'"
        dtOS = Connect.GetTable(strsql)
        For i = 0 To dtOS.Rows.Count - 1
            ' Sources are upper-cased and matched exactly against the Case labels below.
            ' OSOtherRow is the next free row of sprOSOther, and it grows without a spare row.
            ItemSource = UCase(dtOS.Rows(i).Item("strOthIncomeSource").ToString())
            strSubSourceIncome = dtOS.Rows(i).Item("OthIncOthInfo").ToString()
            If OSOtherRow >= sprOSOther_Sheet1.RowCount Then sprOSOther_Sheet1.RowCount = sprOSOther_Sheet1.RowCount + 1

            Select Case ItemSource

                ' Both royalty variants accumulate into SI115A1ba, which later becomes a single
                ' "5A1bA" row in the special-income grid.
                Case "INCOME FROM ROYALTY AND TECHNICAL SERVICES [U/S 115A(1)(B)(A)]"
                    SI115A1ba = SI115A1ba + Val(dtOS.Rows(i).Item("OthIncome").ToString())

                Case "INCOME FROM ROYALTY AND TECHNICAL SERVICES [U/S 115A(1)(B)(B)]"
                    SI115A1ba = SI115A1ba + Val(dtOS.Rows(i).Item("OthIncome").ToString())

                ' Most categories add their OthIncExpenses to SINonCapitalGain. That total is
                ' written to txtExpensesSec57 once all sources are read.
                Case "OTHER DIVIDEND"
                    txtDividendsIncome.Text = Val(txtDividendsIncome.Text) + Val(dtOS.Rows(i).Item("OthIncome").ToString())
                    SINonCapitalGain = SINonCapitalGain + Val(dtOS.Rows(i).Item("OthIncExpenses").ToString())

                ' PPF interest rows match here and record nothing. This also keeps them away from
                ' the INTEREST keyword routing in Case Else.
                Case "PPF INTEREST"


                Case "INCOME FROM OWNING RACE HORSES"
                    txtReceiptRaceHorse.Text = Val(txtReceiptRaceHorse.Text) + Val(dtOS.Rows(i).Item("OthIncome").ToString())
                    txtDeductionSec57RaceHorse.Text = Val(txtDeductionSec57RaceHorse.Text) + Val(dtOS.Rows(i).Item("OthIncExpenses").ToString())

                ' The 115BBDA dividend uses the taxable amount rather than the gross, and it adds
                ' no expenses.
                Case "DIVIDEND INCOME FROM DOMESTIC COMPANY U/S115BBDA"
                    SI115BBDA = SI115BBDA + Val(dtOS.Rows(i).Item("OthIncTaxable").ToString())

                ' For sections 59 and 58, a race-horse sub-source writes txtOSDed58RaceHor. Each
                ' such row replaces the box value rather than adding to it.
                Case "DEEMED INCOME CHARGEABLE TO TAX U/S 59"
                    If strSubSourceIncome = "From Owning or Maintaining Race Horses" Then
                        txtOSDed58RaceHor.Text = Val(dtOS.Rows(i).Item("OthIncome").ToString())
                    Else
                        txtOSDed59.Text = Val(dtOS.Rows(i).Item("OthIncome").ToString())
                    End If

                Case "DEDUCTION NOT ALLOWABLE U/S 58"
                    If strSubSourceIncome = "From Owning or Maintaining Race Horses" Then
                        txtOSDed58RaceHor.Text = Val(dtOS.Rows(i).Item("OthIncome").ToString())
                    Else
                        txtOSDed58.Text = Val(dtOS.Rows(i).Item("OthIncome").ToString())
                    End If
                    SINonCapitalGain = SINonCapitalGain + Val(dtOS.Rows(i).Item("OthIncExpenses").ToString())


                Case "INCOME FROM PATENT U/S 115BBF"
                    SI115BBF = SI115BBF + Val(dtOS.Rows(i).Item("OthIncome").ToString())
                    SINonCapitalGain = SINonCapitalGain + Val(dtOS.Rows(i).Item("OthIncExpenses").ToString())

                ' The family-pension deduction is gross minus taxable. For example, 30000 received
                ' with 15000 taxable puts 15000 in txtDeductionUs57iia.
                Case "FAMILY PENSION"
                    txtFamilyPension.Text = Val(dtOS.Rows(i).Item("OthIncome").ToString())
                    txtDeductionUs57iia.Text = Val(dtOS.Rows(i).Item("OthIncome").ToString()) - Val(dtOS.Rows(i).Item("OthIncTaxable").ToString())

                ' OthIncomeImmovable is summed by AssetType for the whole year each time a
                ' matching row has positive income. Any AssetType not named in the cases lands in
                ' the immovable-property inadequate-consideration box.
                Case "IMMOVABLE PROPERTY RECEIVED FOR INADEQUATE CONSIDERATION", "MONEY OR PROPERTY RECEIVED FOR INADEQUATE / WITHOUT CONSIDERATION SEC.56(2)(X)"
                    If Val(dtOS.Rows(i).Item("OthIncome").ToString()) > 0 Then
                        strsql = "Select AssetType,sum(Difference) as Difference from OthIncomeImmovable where AssesseeNo=" + intAssesseeNo.ToString + " and AY='" + strAY + "'" + _
                       "group by AssetType"
                        Dim dtInadequate562xii As DataTable = Connect.GetTable(strsql)

                        For k = 0 To dtInadequate562xii.Rows.Count - 1
                            Select Case dtInadequate562xii.Rows(k).Item("AssetType").ToString()
                                Case "Money"
                                    txtOSaggrtvaluewithoutcons562x.Text = Val(dtInadequate562xii.Rows(k).Item("Difference").ToString())
                                Case "ImmovableWithoutConsideration"
                                    txtimmovpropwithoutcons562x.Text = Val(dtInadequate562xii.Rows(k).Item("Difference").ToString())
                                Case "OthWithoutConsideration"
                                    txtanyotherpropwithoutcons562x.Text = Val(dtInadequate562xii.Rows(k).Item("Difference").ToString())
                                Case "OthInadequateConsideration"
                                    txtanyotherpropinadeqcons562x.Text = Val(dtInadequate562xii.Rows(k).Item("Difference").ToString())
                                Case Else
                                    txtimmovpropinadeqcons562x.Text = Val(dtInadequate562xii.Rows(k).Item("Difference").ToString())
                            End Select
                        Next

                    End If
                    SINonCapitalGain = SINonCapitalGain + Val(dtOS.Rows(i).Item("OthIncExpenses").ToString())

                Case "INVESTMENT INCOME U/S 115E(A)"
                    SI115E = SI115E + Val(dtOS.Rows(i).Item("OthIncome").ToString())
                    SINonCapitalGain = SINonCapitalGain + Val(dtOS.Rows(i).Item("OthIncExpenses").ToString())

                Case "BANK SAVING A/C INTEREST"
                    txtOSbnksaving.Text = Val(txtOSbnksaving.Text) + Val(dtOS.Rows(i).Item("OthIncome").ToString())
                    SINonCapitalGain = SINonCapitalGain + Val(dtOS.Rows(i).Item("OthIncExpenses").ToString())

                ' OthIncOthInfo = "True" sends a post-office row to term deposits, and anything
                ' else sends it to savings. In both cases only the taxable part is added.
                Case "POST OFFICE INTEREST"
                    If dtOS.Rows(i).Item("OthIncOthInfo").ToString() = "True" Then
                        txtOSTermDeposit.Text = Val(txtOSTermDeposit.Text) + Val(dtOS.Rows(i).Item("OthIncTaxable").ToString())
                        SINonCapitalGain = SINonCapitalGain + Val(dtOS.Rows(i).Item("OthIncExpenses").ToString())
                    Else
                        txtOSbnksaving.Text = Val(txtOSbnksaving.Text) + Val(dtOS.Rows(i).Item("OthIncTaxable").ToString())
                        SINonCapitalGain = SINonCapitalGain + Val(dtOS.Rows(i).Item("OthIncExpenses").ToString())
                    End If

                    ' The untaxed remainder becomes an "OTH" exempt row labelled "Post Office
                    ' Interest". For example, 5000 received with 3500 taxable records 1500.
                    If Val(dtOS.Rows(i).Item("OthIncTaxable").ToString) <> Val(dtOS.Rows(i).Item("OthIncome").ToString) Then
                        sprOtherExemptDetails_Sheet1.RowCount = sprOtherExemptDetails_Sheet1.RowCount + 1
                        ' Works out the next free exempt row. With 3 non-empty rows this gives 2 +
                        ' 1 = 3; with none it gives 0. This assumes the filled rows are contiguous
                        ' from row 0.
                        HouseNo = sprOtherExemptDetails_Sheet1.NonEmptyRowCount - 1
                        If HouseNo < 0 Then
                            HouseNo = 0
                        Else
                            HouseNo = HouseNo + 1
                        End If
                        sprOtherExemptDetails_Sheet1.Cells(HouseNo, 0).Value = "OTH"
                        sprOtherExemptDetails_Sheet1.Cells(HouseNo, 2).Text = "Post Office Interest"
                        sprOtherExemptDetails_Sheet1.Cells(HouseNo, 1).Text = Val(dtOS.Rows(i).Item("OthIncome").ToString) - Val(dtOS.Rows(i).Item("OthIncTaxable").ToString)
                    End If
                Case "INTEREST ON FIXED DEPOSITES", "INTEREST ON FIXED(TERM) DEPOSITES", "BANK FDR INTEREST", "INTEREST FROM COOPERATIVE SOCIETY"
                    txtOSTermDeposit.Text = Val(txtOSTermDeposit.Text) + Val(dtOS.Rows(i).Item("OthIncome").ToString())
                    SINonCapitalGain = SINonCapitalGain + Val(dtOS.Rows(i).Item("OthIncExpenses").ToString())

                Case "INTEREST ON IT REFUND"
                    txtOSTaxRefund.Text = Val(txtOSTaxRefund.Text) + Val(dtOS.Rows(i).Item("OthIncome").ToString())
                    SINonCapitalGain = SINonCapitalGain + Val(dtOS.Rows(i).Item("OthIncExpenses").ToString())

                Case "INCOME FROM TRANSFER OF CARBON CREDITS U/S 115BBG"
                    SI115BBG = SI115BBG + Val(dtOS.Rows(i).Item("OthIncome").ToString())
                    SINonCapitalGain = SINonCapitalGain + Val(dtOS.Rows(i).Item("OthIncExpenses").ToString())

                ' For 115BBE deemed income, only the six listed sub-source texts are matched
                ' exactly. Any other text still adds expenses but fills no box.
                Case "DEEMED INCOME U/S 115BBE"
                    Select Case strSubSourceIncome
                        Case "Cash credits u/s 68"
                            txtOS68.Text = Val(dtOS.Rows(i).Item("OthIncTaxable").ToString())
                        Case "Unexplained investments u/s 69"
                            txtOS69.Text = Val(dtOS.Rows(i).Item("OthIncTaxable").ToString())
                        Case "Unexplained money etc. u/s 69A"
                            txtOS69A.Text = Val(dtOS.Rows(i).Item("OthIncTaxable").ToString())
                        Case "Undisclosed investments etc. u/s 69B"
                            txtOS69B.Text = Val(dtOS.Rows(i).Item("OthIncTaxable").ToString())
                        Case "Unexplained expenditurte etc. u/s 69C"
                            txtOS69C.Text = Val(dtOS.Rows(i).Item("OthIncTaxable").ToString())
                        Case "Amount borrowed or repaid on hundi u/s 69D"
                            txtOS69D.Text = Val(dtOS.Rows(i).Item("OthIncTaxable").ToString())
                    End Select

                    SINonCapitalGain = SINonCapitalGain + Val(dtOS.Rows(i).Item("OthIncExpenses").ToString())
                ' Pass-through income is added unless its sub-source mentions "EXEMPT". It adds no
                ' expenses.
                Case "PASS THROUGH INCOME IN THE NATURE OF OTHER SOURCES"
                    If Not UCase(strSubSourceIncome).Contains("EXEMPT") Then
                        txtOSPassInc.Text = Val(txtOSPassInc.Text) + Val(dtOS.Rows(i).Item("OthIncome").ToString())
                    End If


                Case Else
                    ' Unlisted sources are routed by keyword. Sukanya Samriddhi interest and
                    ' members' allowances record nothing, and an exempt sub-source skips the row
                    ' entirely.
                    If ItemSource.Contains("ACCRUED INTEREST ON SUKANYA SAMRIDHI ACCOUNT") Then

                    ElseIf ItemSource.Contains("ALLOWANCES (SALARY) RECEIVED BY MEMBER OF PARLIAMENT") Then

                    Else
                        If UCase(strSubSourceIncome).Contains("EXEMPT") Then
                            Continue For
                        End If
                        ' Keywords are tested in order, so a source containing both "INTEREST" and
                        ' "RENT" counts as interest. Any remaining source with a non-zero taxable
                        ' amount is listed by name in sprOSOther.
                        If ItemSource.Contains("INTEREST") Then
                            txtOSotherinterest.Text = Val(txtOSotherinterest.Text) + Val(dtOS.Rows(i).Item("OthIncome").ToString())
                            SINonCapitalGain = SINonCapitalGain + Val(dtOS.Rows(i).Item("OthIncExpenses").ToString())
                        ElseIf ItemSource.Contains("RENT") Then
                            txtRentalIncome.Text = Val(txtRentalIncome.Text) + dtOS.Rows(i).Item("OthIncome")
                            SINonCapitalGain = SINonCapitalGain + dtOS.Rows(i).Item("OthIncExpenses")
                        ElseIf ItemSource.Contains("WINNINGS") Then
                            txtWinningFromLotteries.Text = Val(txtWinningFromLotteries.Text) + dtOS.Rows(i).Item("OthIncome")
                            ' GrossInter keeps the period text of the last winnings row read. It
                            ' later picks the accrual column for the whole winnings total.
                            GrossInter = dtOS.Rows(i).Item("OthIncOthInfo").ToString()
                        ElseIf Val(dtOS.Rows(i).Item("OthIncTaxable").ToString) <> 0 And Not UCase(strSubSourceIncome).Contains("EXEMPT") Then
                            sprOSOther_Sheet1.Cells(OSOtherRow, 0).Text = ItemSource
                            sprOSOther_Sheet1.Cells(OSOtherRow, 1).Value = Val(dtOS.Rows(i).Item("OthIncome").ToString())
                            OSOtherRow = OSOtherRow + 1
                            SINonCapitalGain = SINonCapitalGain + Val(dtOS.Rows(i).Item("OthIncExpenses").ToString())
                        End If

                    End If

            End Select

        Next

        'Expected for Amortization or Depreciation u/s 57 expenses
        strsql = "select ExpenseDescription,Amount from OthIncomeCommonExpenses where AssesseeNo='" & intAssesseeNo.ToString & "' " & _
            " and AY='" & strAY.ToString & "'"
        dtOS = New DataTable
        dtOS = Connect.GetTable(strsql)
        ' Common expenses labelled "Depreciation" go to the section 57 depreciation box. Every
        ' other description is added to the expense total in SINonCapitalGain.
        For i = 0 To dtOS.Rows.Count - 1
            ItemSource = dtOS.Rows(i)("ExpenseDescription")
            Select Case ItemSource
                Case "Depreciation"
                    txtDepreciationSec57.Text = Val(txtDepreciationSec57.Text) + Val(dtOS.Rows(i)("Amount").ToString)

                Case Else
                    SINonCapitalGain = SINonCapitalGain + dtOS.Rows(i)("Amount")
            End Select
        Next


        strsql = "Select * From OthPersonIncome Where AssesseeNo=" & intAssesseeNo.ToString & " And AY='" & strAY.ToString & "'"
        dtOS = New DataTable
        dtOS = Connect.GetTable(strsql)

        ' Minor-income exemptions are appended after rows already in the exempt grid, such as the
        ' post-office rows added above.
        OutICol = sprOtherExemptDetails_Sheet1.NonEmptyRowCount
        Dim intMinorIncomeExempt As Double = 0

        InICol = 0
        For i = 0 To dtOS.Rows.Count - 1

            If OutICol >= sprOtherExemptDetails_Sheet1.RowCount Then sprOtherExemptDetails_Sheet1.RowCount = sprOtherExemptDetails_Sheet1.RowCount + 1
            If InICol >= sprMinorIncome_Sheet1.RowCount Then sprMinorIncome_Sheet1.RowCount = sprMinorIncome_Sheet1.RowCount + 1
            sprMinorIncome_Sheet1.Cells(InICol, 0).Text = dtOS.Rows(i)("MinorName").ToString()
            sprMinorIncome_Sheet1.Cells(InICol, 1).Text = dtOS.Rows(i)("MinorPAN").ToString()
            sprMinorIncome_Sheet1.Cells(InICol, 2).Text = dtOS.Rows(i)("Relation").ToString
            sprMinorIncome_Sheet1.Cells(InICol, 3).Value = Val(dtOS.Rows(i)("Income").ToString())
            sprMinorIncome_Sheet1.Cells(InICol, 4).Value = "OS"

            ' Up to 1500 of each minor's income is exempt. For example, 2000 leaves 500 in the
            ' minor grid plus an exempt row of 1500, while 1200 leaves 0 and an exempt row of
            ' 1200.
            If Val(sprMinorIncome_Sheet1.Cells(InICol, 3).Value) > 1500 Then
                sprMinorIncome_Sheet1.Cells(InICol, 3).Value = Val(sprMinorIncome_Sheet1.Cells(InICol, 3).Value) - 1500
                ' BankSavingInt80TTA is collected only for minors whose income is above 1500. That
                ' total is later added to savings interest.
                intMinorIncomeExempt = intMinorIncomeExempt + Val(dtOS.Rows(i)("BankSavingInt80TTA").ToString())

                sprOtherExemptDetails_Sheet1.Cells(OutICol, 0).Value = "OTH"
                sprOtherExemptDetails_Sheet1.Cells(OutICol, 2).Text = "Minor Income Exempt u/s 10(32)"
                sprOtherExemptDetails_Sheet1.Cells(OutICol, 1).Text = 1500
                OutICol = OutICol + 1

            Else
                sprMinorIncome_Sheet1.Cells(InICol, 3).Value = 0

                sprOtherExemptDetails_Sheet1.Cells(OutICol, 0).Value = "OTH"
                sprOtherExemptDetails_Sheet1.Cells(OutICol, 2).Text = "Minor Income Exempt u/s 10(32)"
                sprOtherExemptDetails_Sheet1.Cells(OutICol, 1).Text = Val(dtOS.Rows(i)("Income").ToString())
                OutICol = OutICol + 1
            End If

            InICol = InICol + 1
        Next

        strsql = "select * from OthIncOfRelative where AssesseeNo='" & intAssesseeNo.ToString & "' " & _
           " and AY='" & strAY.ToString & "'"
        dtOS = New DataTable
        dtOS = Connect.GetTable(strsql)
        ' Only the first OthIncOfRelative row is used. Spouse income and the two asset-transfer
        ' amounts each take the next minor-grid row when non-zero, and only column 3 is written.
        If dtOS.Rows.Count > 0 Then
            If InICol >= sprMinorIncome_Sheet1.RowCount Then sprMinorIncome_Sheet1.RowCount = sprMinorIncome_Sheet1.RowCount + 1
            If Val(dtOS.Rows(0)("SpouceIncome").ToString) <> 0 Then

                sprMinorIncome_Sheet1.Cells(InICol, 3).Value = Val(dtOS.Rows(0)("SpouceIncome").ToString())
                InICol = InICol + 1
            End If

            If InICol >= sprMinorIncome_Sheet1.RowCount Then sprMinorIncome_Sheet1.RowCount = sprMinorIncome_Sheet1.RowCount + 1
            If Val(dtOS.Rows(0)("AssetToSpouce").ToString) <> 0 Then
                sprMinorIncome_Sheet1.Cells(InICol, 3).Value = Val(dtOS.Rows(0)("AssetToSpouce").ToString())
                InICol = InICol + 1
            End If

            If InICol >= sprMinorIncome_Sheet1.RowCount Then sprMinorIncome_Sheet1.RowCount = sprMinorIncome_Sheet1.RowCount + 1
            If Val(dtOS.Rows(0)("AssetToSunsWife").ToString) <> 0 Then
                sprMinorIncome_Sheet1.Cells(InICol, 3).Value = Val(dtOS.Rows(0)("AssetToSunsWife").ToString())
                InICol = InICol + 1
            End If
        End If

        ' targeRefund10Col is the next free row of the special-income grid sprOSSI.
        Dim targeRefund10Col As Short = 0

        If dtTaxDetails.Rows.Count > 0 Then


            ' The minors' savings interest is added to bank savings interest and taken out of the
            ' clubbed "Minor Income" row. For example, ClubbingIncome 10000 with 3000 collected
            ' gives +3000 savings and a row of 7000.
            txtOSbnksaving.Text = Val(txtOSbnksaving.Text) + intMinorIncomeExempt

            If Val(dtTaxDetails.Rows(0)("ClubbingIncome").ToString()) - intMinorIncomeExempt <> 0 Then
                InICol = sprOSOther_Sheet1.NonEmptyRowCount
                If InICol >= sprOSOther_Sheet1.RowCount Then sprOSOther_Sheet1.RowCount = sprOSOther_Sheet1.RowCount + 1
                sprOSOther_Sheet1.Cells(InICol, 0).Text = "Minor Income"
                sprOSOther_Sheet1.Cells(InICol, 1).Text = Val(dtTaxDetails.Rows(0)("ClubbingIncome").ToString()) - intMinorIncomeExempt
            End If

        End If

        ' AnonymousDonation is added to the 115BBDA total before it is recorded as "5BBDA". The
        ' same total then drives the accrual split below.
        If SI115BBDA > 0 Then
            strsql = "select AnonymousDonation from OthIncOfRelative where AssesseeNo='" & intAssesseeNo.ToString & "' " & _
                   " and AY='" & strAY.ToString & "'"
            SI115BBDA = SI115BBDA + Val(Connect.Getsqlvalue(strsql, Nothing).ToString)
            If targeRefund10Col >= sprOSSI_Sheet1.RowCount - 1 Then sprOSSI_Sheet1.RowCount = sprOSSI_Sheet1.RowCount + 1
            sprOSSI_Sheet1.Cells(targeRefund10Col, 0).Value = "5BBDA"
            sprOSSI_Sheet1.Cells(targeRefund10Col, 1).Value = SI115BBDA
            targeRefund10Col = targeRefund10Col + 1
        End If


        ' Unlike the other special-income codes, 115A(1)(b)(A) is recorded for any non-zero
        ' amount, negatives included.
        If SI115A1ba <> 0 Then
            If targeRefund10Col >= sprOSSI_Sheet1.RowCount - 1 Then sprOSSI_Sheet1.RowCount = sprOSSI_Sheet1.RowCount + 1

            sprOSSI_Sheet1.Cells(targeRefund10Col, 0).Value = "5A1bA"
            sprOSSI_Sheet1.Cells(targeRefund10Col, 1).Value = SI115A1ba
            targeRefund10Col = targeRefund10Col + 1
        End If

        If SI115E > 0 Then
            If targeRefund10Col >= sprOSSI_Sheet1.RowCount - 1 Then sprOSSI_Sheet1.RowCount = sprOSSI_Sheet1.RowCount + 1
            sprOSSI_Sheet1.Cells(targeRefund10Col, 0).Value = "5Ea"
            sprOSSI_Sheet1.Cells(targeRefund10Col, 1).Value = SI115E
            targeRefund10Col = targeRefund10Col + 1
        End If

        If SI115BBG > 0 Then
            If targeRefund10Col >= sprOSSI_Sheet1.RowCount - 1 Then sprOSSI_Sheet1.RowCount = sprOSSI_Sheet1.RowCount + 1
            sprOSSI_Sheet1.Cells(targeRefund10Col, 0).Value = "5BBG"
            sprOSSI_Sheet1.Cells(targeRefund10Col, 1).Value = SI115BBG
            targeRefund10Col = targeRefund10Col + 1
        End If

        If SI115BBF > 0 Then
            If targeRefund10Col >= sprOSSI_Sheet1.RowCount - 1 Then sprOSSI_Sheet1.RowCount = sprOSSI_Sheet1.RowCount + 1
            sprOSSI_Sheet1.Cells(targeRefund10Col, 0).Text = "5BBF"
            sprOSSI_Sheet1.Cells(targeRefund10Col, 1).Value = SI115BBF
            targeRefund10Col = targeRefund10Col + 1

        End If

        ' Every expense collected from the other-source categories and the common expenses ends up
        ' here as one figure.
        txtExpensesSec57.Text = CStr(SINonCapitalGain)

        ' These handlers recompute totals for the other-source and special-income grids after all
        ' rows are written.
        sprOSOther_Change(Nothing, Nothing)
        sprOSSI_Change(Nothing, Nothing)

        ' Dividend dates are bucketed into five accrual periods for row 0 of sprOSAccruDtls. The
        ' year is the first four characters of strFY; for example, "2018" gives boundaries
        ' 16/06/2018 to 31/03/2019.
        If SI115BBDA > 0 Then
            strsql = "select * from OSDividendIncDtls where AssesseeNo=" + intAssesseeNo.ToString + " and AY='" + strAY + "' order by RowNo"
            dtOS = New DataTable
            dtOS = Connect.GetTable(strsql)
            For i = 0 To dtOS.Rows.Count - 1
                ' If a row's date is not valid, DDTOIDate keeps the previous row's date. For the
                ' first row it keeps the default Date value, which falls before every boundary and
                ' so lands in column 1.
                If IsDate(dtOS.Rows(i).Item("DividentDate").ToString()) Then

                    ' The date is formatted as dd/MM/yyyy and parsed back with DateValue, so the
                    ' result depends on the current culture reading that pattern.
                    DDTOIDate = DateValue(Format(Convert.ToDateTime(dtOS.Rows(i).Item("DividentDate").ToString()), "dd/MM/yyyy"))
                End If
                ' Each Case compares a Date with a string, so the boundary text is converted to a
                ' Date under the current culture. Dates after 31 March match no Case and are not
                ' counted.
                Select Case DDTOIDate
                    Case Is < "16/06/" & Microsoft.VisualBasic.Left(strFY, 4)
                        sprOSAccruDtls_Sheet1.Cells(0, 1).Text = Val(sprOSAccruDtls_Sheet1.Cells(0, 1).Value) + Val(dtOS.Rows(i).Item("DividentInc").ToString())
                    Case Is < "16/09/" & Microsoft.VisualBasic.Left(strFY, 4)
                        sprOSAccruDtls_Sheet1.Cells(0, 2).Text = Val(sprOSAccruDtls_Sheet1.Cells(0, 2).Value) + Val(dtOS.Rows(i).Item("DividentInc").ToString())
                    Case Is < "16/12/" & Microsoft.VisualBasic.Left(strFY, 4)
                        sprOSAccruDtls_Sheet1.Cells(0, 3).Text = Val(sprOSAccruDtls_Sheet1.Cells(0, 3).Value) + Val(dtOS.Rows(i).Item("DividentInc").ToString())
                    Case Is < "16/03/" & Val(Microsoft.VisualBasic.Left(strFY, 4) + 1).ToString
                        sprOSAccruDtls_Sheet1.Cells(0, 4).Text = Val(sprOSAccruDtls_Sheet1.Cells(0, 4).Value) + Val(dtOS.Rows(i).Item("DividentInc").ToString())
                    Case Is <= "31/03/" & Val(Microsoft.VisualBasic.Left(strFY, 4) + 1).ToString
                        sprOSAccruDtls_Sheet1.Cells(0, 5).Text = Val(sprOSAccruDtls_Sheet1.Cells(0, 5).Value) + Val(dtOS.Rows(i).Item("DividentInc").ToString())


                End Select

            Next


            ' The 115BBDA total is spread backward from the last period. For example, period
            ' totals 100, 200, 0, 300, 0 with a total of 450 end as 0, 150, 0, 300, 0.
            For k = 5 To 1 Step -1
                If Val(sprOSAccruDtls_Sheet1.Cells(0, k).Value) > 0 And SI115BBDA > 0 Then
                    If SI115BBDA > Val(sprOSAccruDtls_Sheet1.Cells(0, k).Value) Then
                        SI115BBDA = SI115BBDA - Val(sprOSAccruDtls_Sheet1.Cells(0, k).Value)
                    Else
                        sprOSAccruDtls_Sheet1.Cells(0, k).Value = SI115BBDA
                        SI115BBDA = 0
                    End If
                Else
                    sprOSAccruDtls_Sheet1.Cells(0, k).Value = 0
                End If
            Next


        End If

        ' All lottery winnings go into the one period column named by GrossInter in row 1. Any
        ' other text leaves the row unchanged.
        If Val(txtWinningFromLotteries.Text) > 0 Then
            Select Case GrossInter
                Case "Up to 15/6"
                    sprOSAccruDtls_Sheet1.Cells(1, 1).Text = Val(txtWinningFromLotteries.Text)
                Case "From 16/6 to 15/9"
                    sprOSAccruDtls_Sheet1.Cells(1, 2).Text = Val(txtWinningFromLotteries.Text)
                Case "From 16/9 to 15/12"
                    sprOSAccruDtls_Sheet1.Cells(1, 3).Text = Val(txtWinningFromLotteries.Text)
                Case "From 16/12 to 15/3"
                    sprOSAccruDtls_Sheet1.Cells(1, 4).Text = Val(txtWinningFromLotteries.Text)
                Case "From 16/3 to 31/3"
                    sprOSAccruDtls_Sheet1.Cells(1, 5).Text = Val(txtWinningFromLotteries.Text)
            End Select
        End If

        ' The remaining schedules are filled in this order after the grids above are complete.
        ' Capital gains are filled before CalculateTotalCG runs.
        FillScheduleCG()

        CalculateTotalCG()

        FillDeductionDetails()

        FillExemptIncome()

        FillScheduleCYLA_BFLA_CFL()

        FillScheduleSI()

        FillDonations()

        FillScheduleTDS()

        FillTaxDetails()

        FillOtherSchedule()

        ' The foreign-asset combo shows FAApplicable exactly as returned by Getsqlvalue.
        strsql = "select FAApplicable from Assessee_OtherDetails where AssesseeNo=" + intAssesseeNo.ToString + " and AY='" + strAY + "'"
        cboYNOutsideIndia.Text = Connect.Getsqlvalue(strsql, Nothing).ToString
    End Sub

End Class
