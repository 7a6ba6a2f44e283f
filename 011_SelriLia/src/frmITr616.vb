' Loads a company's income-tax return entry form: header, address, bank and verification fields
' come from the first row of TPITRMod1.dtAssesseeInfo and from the Bank and SchBBank tables, then
' a fixed chain of Fill routines populates the remaining schedules. The bank step routes one
' account to the main text boxes and writes the others into sprSchBA_Sheet1. A single row counter
' is shared across both bank tables, so SchBBank rows land after the Bank rows. AddBusinessCode
' and AddBusinessCodeRow share the BusinessID counter to build the sector/code list behind the
' mcbBusinessCode combo cell type. The tab strip is owner-drawn, and picking a revised return type
' pre-fills the acknowledgement fields.
Imports System.Math
Imports System.ComponentModel
Imports Microsoft.Office.Interop

Partial Public Class frmITR616
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Spread combo cell type whose dropdown list AddBusinessCode builds from the four-column
    ''' business code table.
    ''' </summary>
    Dim mcbBusinessCode As New FarPoint.Win.Spread.CellType.MultiColumnComboBoxCellType
    Dim dtTaxDetails As New DataTable
    Dim strefilingPwd As String = ""
    Dim blnBPSetOff As Boolean = False
    Dim blnAutoCalculate As Boolean = False
    Dim blnNonAck As Boolean = False
    Dim dtOption As New DataTable
    ''' <summary>
    ''' Form-level Short used as the SchBBank loop index in FillFromDataBase, so its value persists
    ''' after the loop ends; as a Short it overflows past 32,767 rows.
    ''' </summary>
    Dim intM As Short = 0
    Dim bw As New BackgroundWorker

    Public Sub New()
        InitializeComponent()
        ' The form is made an MDI child of frmMain only when the software mode is not "IT"; in
        ' "IT" mode it opens as a standalone top-level window.
        If TPITRMod1.software <> "IT" Then MdiParent = My.Forms.frmMain
    End Sub

    ''' <summary>
    ''' Fills the whole form in one pass. The order is: header from the assessee row, then bank
    ''' accounts, then the schedule Fill routines, then tax details and exempt income.
    ''' </summary>
    Private Sub FillFromDataBase()

        ' Any runtime error jumps to L1, which reports and logs it and then leaves through L0.
        ' Every step after the failing line is skipped, including the Fill calls below.
        On Error GoTo L1
        ' Country and assessment year are set before the row check, so they have values even when
        ' dtAssesseeInfo is empty.
        cboCountry.Text = "India"

        txtAY.Text = TPITRMod1.strAY

        ' Only row 0 is read. With no rows, the header fields keep their current contents and
        ' filling continues with the bank data.
        If TPITRMod1.dtAssesseeInfo.Rows.Count > 0 Then
            txtAssesseeName.Text = TPITRMod1.dtAssesseeInfo.Rows(0)("LastName").ToString
            txtFatherName.Text = TPITRMod1.dtAssesseeInfo.Rows(0)("FatherName").ToString
            txtAY.Text = TPITRMod1.strAY
            mskDOB.Text = TPITRMod1.dtAssesseeInfo.Rows(0)("DOB").ToString
            txtPAN.Text = TPITRMod1.dtAssesseeInfo.Rows(0)("PAN").ToString
            cboStatus.Text = TPITRMod1.dtAssesseeInfo.Rows(0)("Status").ToString


            ' A blank or "False" ResAddressFlag selects the PA-prefixed address columns; any other
            ' text, such as "True", selects the RA-prefixed ones.
            If TPITRMod1.dtAssesseeInfo.Rows(0)("ResAddressFlag").ToString = "" Or TPITRMod1.dtAssesseeInfo.Rows(0)("ResAddressFlag").ToString = "False" Then
                txtAddress1.Text = TPITRMod1.dtAssesseeInfo.Rows(0)("PAFlat").ToString
                txtAddress2.Text = TPITRMod1.dtAssesseeInfo.Rows(0)("PAPremises").ToString
                txtAddress3.Text = TPITRMod1.dtAssesseeInfo.Rows(0)("PARoad").ToString
                txtAddress4.Text = TPITRMod1.dtAssesseeInfo.Rows(0)("PAArea").ToString
                txtCity.Text = TPITRMod1.dtAssesseeInfo.Rows(0)("PATown").ToString
                txtPIN.Text = TPITRMod1.dtAssesseeInfo.Rows(0)("PAPin").ToString
                cboState.Text = TPITRMod1.dtAssesseeInfo.Rows(0)("PAState").ToString
                txtSTDCode.Text = TPITRMod1.dtAssesseeInfo.Rows(0)("PASTDCode").ToString
                txtPhoneNo.Text = TPITRMod1.dtAssesseeInfo.Rows(0)("PAPhone").ToString
            Else
                txtAddress1.Text = TPITRMod1.dtAssesseeInfo.Rows(0)("RAFlat").ToString
                txtAddress2.Text = TPITRMod1.dtAssesseeInfo.Rows(0)("RAPremises").ToString
                txtAddress3.Text = TPITRMod1.dtAssesseeInfo.Rows(0)("RARoad").ToString
                txtAddress4.Text = TPITRMod1.dtAssesseeInfo.Rows(0)("RAArea").ToString
                txtCity.Text = TPITRMod1.dtAssesseeInfo.Rows(0)("RATown").ToString
                txtPIN.Text = TPITRMod1.dtAssesseeInfo.Rows(0)("RAPin").ToString
                cboState.Text = TPITRMod1.dtAssesseeInfo.Rows(0)("RAState").ToString
                txtSTDCode.Text = TPITRMod1.dtAssesseeInfo.Rows(0)("RASTDCode").ToString
                txtPhoneNo.Text = TPITRMod1.dtAssesseeInfo.Rows(0)("RAPhone").ToString
            End If

            cboCountry.Text = "India"
            txtZipCode.Text = TPITRMod1.dtAssesseeInfo.Rows(0)("ZipCode").ToString
            ' Both mobile numbers are read from fixed columns (PAMobileNo and RAMobile) regardless
            ' of which address set was chosen above.
            txtMobileNo1.Text = TPITRMod1.dtAssesseeInfo.Rows(0)("PAMobileNo").ToString
            txtMobileNo2.Text = TPITRMod1.dtAssesseeInfo.Rows(0)("RAMobile").ToString
            txtEmail1.Text = TPITRMod1.dtAssesseeInfo.Rows(0)("eFileMail").ToString
            txtEmail2.Text = Trim(TPITRMod1.dtAssesseeInfo.Rows(0)("eMail2").ToString)
            cboResStatus.Text = TPITRMod1.dtAssesseeInfo.Rows(0)("ResidentialStatus").ToString

            txtAssDesignation.Text = TPITRMod1.dtAssesseeInfo.Rows(0)("Ward").ToString
            txtCIN.Text = TPITRMod1.dtAssesseeInfo.Rows(0)("TrustReg").ToString

            ' Private and public companies map to index 0 and foreign companies to index 1. Any
            ' other status leaves cboCompanyType's selection as it was.
            If TPITRMod1.dtAssesseeInfo.Rows(0)("Status").ToString = "Private Company" Or TPITRMod1.dtAssesseeInfo.Rows(0)("Status").ToString = "Public Company" Then
                cboCompanyType.SelectedIndex = 0
            ElseIf TPITRMod1.dtAssesseeInfo.Rows(0)("Status").ToString = "Foreign Company" Then
                cboCompanyType.SelectedIndex = 1
            End If

            ' Only the exact text "True" fills the representative fields; otherwise rdoNo is
            ' checked and the representative boxes are not touched.
            If TPITRMod1.dtAssesseeInfo.Rows(0)("RepFlag").ToString = "True" Then
                rdoYes.Checked = True
                txtReprName.Text = TPITRMod1.dtAssesseeInfo.Rows(0)("RepName").ToString
                txtReprAddress.Text = TPITRMod1.dtAssesseeInfo.Rows(0)("RepAdd").ToString
                mskReprPAN.Text = TPITRMod1.dtAssesseeInfo.Rows(0)("RepPAN").ToString
            Else
                rdoNo.Checked = True
            End If

            txtFullName.Text = TPITRMod1.dtAssesseeInfo.Rows(0)("AuthName").ToString
            ' This assignment runs after the FatherName one above, so txtFatherName ends up
            ' holding AuthFName.
            txtFatherName.Text = TPITRMod1.dtAssesseeInfo.Rows(0)("AuthFName").ToString
            txtVerificationPAN.Text = TPITRMod1.dtAssesseeInfo.Rows(0)("AuthPAN").ToString
            ' The verification date is always today's date in dd/MM/yyyy form, not a stored value.
            mskFormDate.Text = Format(Date.Now.Date, "dd/MM/yyyy")
            txtDesignation.Text = TPITRMod1.dtAssesseeInfo.Rows(0)("AuthCap").ToString
            ' The place is taken from PATown even when the RA address set was shown above.
            txtFormPlace.Text = TPITRMod1.dtAssesseeInfo.Rows(0)("PATown").ToString

            ' The FPI fields are read only when the table has an FPIApplicable column, so a table
            ' without it does not raise an error here; SEBIRegNo is then expected to exist
            ' alongside it.
            If TPITRMod1.dtAssesseeInfo.Columns.Contains("FPIApplicable") Then
                cboFPI.Text = TPITRMod1.dtAssesseeInfo.Rows(0)("FPIApplicable").ToString
                txtSEBIRegNo.Text = TPITRMod1.dtAssesseeInfo.Rows(0)("SEBIRegNo").ToString
            End If

        End If
        'Changed on 16/06/2016
        Dim l As Int16
        ' l is the next free row in sprSchBA_Sheet1. It is shared by the Bank loop and the
        ' SchBBank loop, so SchBBank accounts are appended after the Bank accounts written to the
        ' sheet.
        Dim nRowNum As Integer
        nRowNum = 0
        l = 0
        Dim dtBank As New DataTable
        strsql = "select * from Bank where AssesseeNo=" & intAssesseeNo.ToString
        dtBank = Connect.GetTable(strsql)
        ' With exactly one Bank row, that account fills the main bank boxes, the count is set to 1
        ' and nothing goes to the sheet. Zero or several rows take the Else branch, which still
        ' sets the flag to "Yes".
        If dtBank.Rows.Count = 1 Then
            cboBankFlag.Text = "Yes"
            ' DBNull values become empty text through IsDBNull. IIf evaluates both branches, which
            ' is harmless here because reading a DBNull cell does not throw.
            txtBankName.Text = IIf(IsDBNull(dtBank.Rows(nRowNum)("BankName")) = True, "", dtBank.Rows(nRowNum)("BankName"))
            txtBankAcNumber.Text = IIf(IsDBNull(dtBank.Rows(nRowNum)("AccountNumber")) = True, "", dtBank.Rows(nRowNum)("AccountNumber"))
            txtIFSC.Text = Trim(IIf(IsDBNull(dtBank.Rows(nRowNum)("IFSCCode")) = True, "", dtBank.Rows(nRowNum)("IFSCCode")))
            cboAccType.Text = IIf(IsDBNull(dtBank.Rows(nRowNum)("AccountType")) = True, "", dtBank.Rows(nRowNum)("AccountType"))
            ' Val of the ToString result turns a DBNull, which gives empty text, into 0.
            txtCashDepo.Text = Val(dtBank.Rows(nRowNum)("CashDeposited").ToString)
            txtNoofBankAcc.Text = 1
        Else
            cboBankFlag.Text = "Yes"
            ' Rows whose ECS is "Y" fill the main boxes; if several rows qualify, the last one
            ' wins. Every other row goes to the sheet. Each row adds 1 to txtNoofBankAcc, starting
            ' from Val of its current text (blank counts as 0). For example, 3 rows with one "Y"
            ' add 3.
            For nRowNum = 0 To dtBank.Rows.Count - 1
                ' A DBNull ECS is mapped to "" and so counts as not "Y".
                If IIf(IsDBNull(dtBank.Rows(nRowNum)("ECS")) = True, "", dtBank.Rows(nRowNum)("ECS")) = "Y" Then
                    txtBankName.Text = IIf(IsDBNull(dtBank.Rows(nRowNum)("BankName")) = True, "", dtBank.Rows(nRowNum)("BankName"))
                    txtBankAcNumber.Text = IIf(IsDBNull(dtBank.Rows(nRowNum)("AccountNumber")) = True, "", dtBank.Rows(nRowNum)("AccountNumber"))
                    txtIFSC.Text = Trim(IIf(IsDBNull(dtBank.Rows(nRowNum)("IFSCCode")) = True, "", dtBank.Rows(nRowNum)("IFSCCode")))
                    cboAccType.Text = IIf(IsDBNull(dtBank.Rows(nRowNum)("AccountType")) = True, "", dtBank.Rows(nRowNum)("AccountType"))
                    txtCashDepo.Text = Val(dtBank.Rows(nRowNum)("CashDeposited").ToString)
                    txtNoofBankAcc.Text = Val(txtNoofBankAcc.Text) + 1
                Else
                    ' The sheet is grown whenever l reaches its last row, which keeps one spare
                    ' row after each write. For example, with RowCount 5 and l = 4, RowCount
                    ' becomes 6, row 4 is written and row 5 stays empty.
                    If l >= sprSchBA_Sheet1.RowCount - 1 Then
                        sprSchBA_Sheet1.RowCount = sprSchBA_Sheet1.RowCount + 1
                    End If
                    sprSchBA_Sheet1.Cells(l, 0).Text = Trim(IIf(IsDBNull(dtBank.Rows(nRowNum)("IFSCCode")) = True, "", dtBank.Rows(nRowNum)("IFSCCode")))
                    sprSchBA_Sheet1.Cells(l, 1).Text = IIf(IsDBNull(dtBank.Rows(nRowNum)("BankName")) = True, "", dtBank.Rows(nRowNum)("BankName"))
                    sprSchBA_Sheet1.Cells(l, 2).Text = IIf(IsDBNull(dtBank.Rows(nRowNum)("AccountNumber")) = True, "", dtBank.Rows(nRowNum)("AccountNumber"))
                    ' strAY is compared as text. With the fixed "yyyy-yy" shape, text order
                    ' matches year order, so "2018-19" is not below "2017-18" and column 3 gets
                    ' the cash deposited, while "2016-17" gets the account type.
                    If Not strAY < "2017-18" Then
                        sprSchBA_Sheet1.Cells(l, 3).Text = Val(dtBank.Rows(nRowNum)("CashDeposited").ToString)
                    Else
                        sprSchBA_Sheet1.Cells(l, 3).Text = IIf(IsDBNull(dtBank.Rows(nRowNum)("AccountType")) = True, "", dtBank.Rows(nRowNum)("AccountType"))
                    End If
                    txtNoofBankAcc.Text = Val(txtNoofBankAcc.Text) + 1
                    l = l + 1
                End If
            Next
        End If

        'Added 13/12/2016
        'SchBBank Table
        strsql = "select *  from SchBBank where AssesseeNo=" & intAssesseeNo.ToString
        dt1 = New DataTable
        dt1 = Connect.GetTable(strsql)

        ' SchBBank rows continue at the current l, below the rows written from Bank.
        If dt1.Rows.Count > 0 Then
            For intM = 0 To dt1.Rows.Count - 1
                If l >= sprSchBA_Sheet1.RowCount - 1 Then
                    sprSchBA_Sheet1.RowCount = sprSchBA_Sheet1.RowCount + 1
                End If
                ' ToString already turns DBNull into an empty string, so IsDBNull sees a string
                ' and the IIf always takes its second branch.
                sprSchBA_Sheet1.Cells(l, 0).Value = IIf(IsDBNull(dt1.Rows(intM)("IFSC").ToString) = True, "", dt1.Rows(intM)("IFSC").ToString)
                sprSchBA_Sheet1.Cells(l, 1).Value = IIf(IsDBNull(dt1.Rows(intM)("BankName").ToString) = True, "", dt1.Rows(intM)("BankName").ToString)
                sprSchBA_Sheet1.Cells(l, 2).Value = IIf(IsDBNull(dt1.Rows(intM)("AccountNumber").ToString) = True, "", dt1.Rows(intM)("AccountNumber").ToString)
                ' Column 3 first receives BalanceAmount as its Value and is then overwritten
                ' through Text just below: cash deposited from 2017-18 onward, BalanceAmount again
                ' for earlier years.
                sprSchBA_Sheet1.Cells(l, 3).Value = IIf(IsDBNull(dt1.Rows(intM)("BalanceAmount").ToString) = True, "", dt1.Rows(intM)("BalanceAmount").ToString)
                If Not strAY < "2017-18" Then
                    sprSchBA_Sheet1.Cells(l, 3).Text = Val(dt1.Rows(intM)("CashDeposited").ToString)
                Else
                    sprSchBA_Sheet1.Cells(l, 3).Text = dt1.Rows(intM)("BalanceAmount").ToString
                End If

                ' Each SchBBank row adds one more account to the count already built from the Bank
                ' table.
                txtNoofBankAcc.Text = Val(txtNoofBankAcc.Text) + 1
                l = l + 1
            Next
        End If

        ' The schedule Fill routines run in this fixed order. An error that one of them does not
        ' handle itself comes back to this sub's L1 handler, and every later routine is skipped.
        FillAuditorDetails_OI_QD()    'Fill Audit Report Details, Other Assets & Liabilities, Quantitative Details
        FillHoldingStatus_NatureOfCompany()    'Fill Selection Drop Downs from Database

        FillCompanyDetails()    'Fill Equity and Director DIN Numbers
        FillBalnceSheet()    'Fill Balance Sheet
        FillPLAccount()    'Fill Profit and Loss Account
        FillScheduleCYLA_BFLA_CFL_UD()    'Fill Schedule CYLA
        FillScheduleHP()    'Fill Schedule House Property
        FillScheduleBP()    'Fill Schedule Business or Profession
        FillDepreciation()    'Fill Depreciation
        FillScheduleCG()    'Fill Schedule Capital Gain
        FillScheduleOS()    'Fill Schedule Other Sources
        FillDonations()    'Fill Deductions VI A and VI B, Rebates i.e DonationDetailsChapVI
        FillDeduction()    'Fill Deductions VI C
        FillScheduleDDT_BBS()    'Fill Schedule DDT
        FillMATCITR6FromComputation()    'Fill From Tax Paid MAT/AMT
        FillScheduleTDS()    'Fill Schedules TDS_1 , TDS_2 and TCS_1 TCS_2
        FillOtherSchedule()
        FillInterestDetails()
        FillTaxDetails()
        CalExemptIncome()
' Common exit point, reached both after normal completion and after the error handler resumes.
L0:
        Exit Sub

L1:
        ' The error is reported and logged under this sub's name. Resume L0 then clears it and
        ' exits without retrying the failing line.
        ClsError.ReportErrors()
        ClsError.LogError("ITeR - FillFromDataBase")
        Resume L0
    End Sub

    ''' <summary>
    ''' Builds a new four-column table on every call, so repeated calls replace the dropdown list
    ''' rather than extending it. Resetting BusinessID makes the IDs start at 1 each time. On Error
    ''' Resume Next lets the remaining steps continue silently past any failing one.
    ''' </summary>
    Private Sub AddBusinessCode()

        On Error Resume Next
        Dim dsBusinessCode As DataSet
        dsBusinessCode = New DataSet

        BusinessID = 0

        dsBusinessCode.Tables.Add(New DataTable("BusinessCode"))
        dsBusinessCode.Tables("BusinessCode").Columns.Add(New DataColumn("ID"))
        dsBusinessCode.Tables("BusinessCode").Columns.Add(New DataColumn("Sector"))
        dsBusinessCode.Tables("BusinessCode").Columns.Add(New DataColumn("SubSector"))
        dsBusinessCode.Tables("BusinessCode").Columns.Add(New DataColumn("Code"))

        ' Add values

        AddBusinessCodeRow(dsBusinessCode, "Manufacturing", "Agro-based Industries", "0101")
        ' Codes are kept as four-character strings so the leading zero survives. The first two
        ' digits are shared by all subsectors of a sector, and the last two count up within it,
        ' ending with "Others".
        AddBusinessCodeRow(dsBusinessCode, "Manufacturing", "Automobile and Auto parts", "0102")
        AddBusinessCodeRow(dsBusinessCode, "Manufacturing", "Cement", "0103")
        AddBusinessCodeRow(dsBusinessCode, "Manufacturing", "Diamond Cutting", "0104")
        AddBusinessCodeRow(dsBusinessCode, "Manufacturing", "Drugs and Pharmaceuticals", "0105")
        AddBusinessCodeRow(dsBusinessCode, "Manufacturing", "Electronics including Computer Hardware", "0106")
        AddBusinessCodeRow(dsBusinessCode, "Manufacturing", "Engineering Goods", "0107")
        AddBusinessCodeRow(dsBusinessCode, "Manufacturing", "Fertilizers, Chemicals, Paints", "0108")
        AddBusinessCodeRow(dsBusinessCode, "Manufacturing", "Flour & Rice Mills", "0109")
        AddBusinessCodeRow(dsBusinessCode, "Manufacturing", "Food Processing Units", "0110")
        AddBusinessCodeRow(dsBusinessCode, "Manufacturing", "Marble & Granite", "0111")
        AddBusinessCodeRow(dsBusinessCode, "Manufacturing", "Paper", "0112")
        AddBusinessCodeRow(dsBusinessCode, "Manufacturing", "Petroleum and Petrochemicals", "0113")
        AddBusinessCodeRow(dsBusinessCode, "Manufacturing", "Power and Energy", "0114")
        AddBusinessCodeRow(dsBusinessCode, "Manufacturing", "Printing & Publishing", "0115")
        AddBusinessCodeRow(dsBusinessCode, "Manufacturing", "Rubber", "0116")
        AddBusinessCodeRow(dsBusinessCode, "Manufacturing", "Steel", "0117")
        AddBusinessCodeRow(dsBusinessCode, "Manufacturing", "Sugar", "0118")
        AddBusinessCodeRow(dsBusinessCode, "Manufacturing", "Tea, Coffee", "0119")
        AddBusinessCodeRow(dsBusinessCode, "Manufacturing", "Textiles, Handloom, Power Looms", "0120")
        AddBusinessCodeRow(dsBusinessCode, "Manufacturing", "Tobacco", "0121")
        AddBusinessCodeRow(dsBusinessCode, "Manufacturing", "Tyre", "0122")
        AddBusinessCodeRow(dsBusinessCode, "Manufacturing", "Vanaspati & Edible Oils", "0123")
        AddBusinessCodeRow(dsBusinessCode, "Manufacturing", "Others", "0124")
        AddBusinessCodeRow(dsBusinessCode, "Trading", "Chain Stores", "0201")
        AddBusinessCodeRow(dsBusinessCode, "Trading", "Retailers", "0202")
        AddBusinessCodeRow(dsBusinessCode, "Trading", "Wholesalers", "0203")
        AddBusinessCodeRow(dsBusinessCode, "Trading", "Others", "0204")
        AddBusinessCodeRow(dsBusinessCode, "Commission Agents", "General Commission Agents", "0301")
        AddBusinessCodeRow(dsBusinessCode, "Builders", "Builders", "0401")
        AddBusinessCodeRow(dsBusinessCode, "Builders", "Estate Agents", "0402")
        AddBusinessCodeRow(dsBusinessCode, "Builders", "Property Developers", "0403")
        AddBusinessCodeRow(dsBusinessCode, "Builders", "Others", "0404")
        AddBusinessCodeRow(dsBusinessCode, "Contractors", "Civil Contractors", "0501")
        AddBusinessCodeRow(dsBusinessCode, "Contractors", "Excise Contractors", "0502")
        AddBusinessCodeRow(dsBusinessCode, "Contractors", "Forest Contractors", "0503")
        AddBusinessCodeRow(dsBusinessCode, "Contractors", "Mining Contractors", "0504")
        AddBusinessCodeRow(dsBusinessCode, "Contractors", "Others", "0505")
        AddBusinessCodeRow(dsBusinessCode, "Professionals", "Chartered Accountants, Companies Secretaries, etc.", "0601")
        AddBusinessCodeRow(dsBusinessCode, "Professionals", "Fashion Designers", "0602")
        AddBusinessCodeRow(dsBusinessCode, "Professionals", "Legal Professionals", "0603")
        AddBusinessCodeRow(dsBusinessCode, "Professionals", "Medical Professionals", "0604")
        AddBusinessCodeRow(dsBusinessCode, "Professionals", "Nursing Homes", "0605")
        AddBusinessCodeRow(dsBusinessCode, "Professionals", "Specialty Hospitals", "0606")
        AddBusinessCodeRow(dsBusinessCode, "Professionals", "Others", "0607")
        AddBusinessCodeRow(dsBusinessCode, "Service Sector", "Advertisement Agencies", "0701")
        AddBusinessCodeRow(dsBusinessCode, "Service Sector", "Beauty Parlours", "0702")
        AddBusinessCodeRow(dsBusinessCode, "Service Sector", "Consultancy Services", "0703")
        AddBusinessCodeRow(dsBusinessCode, "Service Sector", "Courier Agencies", "0704")
        AddBusinessCodeRow(dsBusinessCode, "Service Sector", "Computer Training/Educational and Coaching institutes", "0705")
        AddBusinessCodeRow(dsBusinessCode, "Service Sector", "Forex Dealers", "0706")
        AddBusinessCodeRow(dsBusinessCode, "Service Sector", "Hospitality Services", "0707")
        AddBusinessCodeRow(dsBusinessCode, "Service Sector", "Hotels", "0708")
        AddBusinessCodeRow(dsBusinessCode, "Service Sector", "I.T. Enabled Services, BPO Service providers", "0709")
        AddBusinessCodeRow(dsBusinessCode, "Service Sector", "Security Agencies", "0710")
        AddBusinessCodeRow(dsBusinessCode, "Service Sector", "Software Development Agencies", "0711")
        AddBusinessCodeRow(dsBusinessCode, "Service Sector", "Transporters", "0712")
        AddBusinessCodeRow(dsBusinessCode, "Service Sector", "Travel Agents, Tour operators", "0713")
        AddBusinessCodeRow(dsBusinessCode, "Service Sector", "Others", "0714")
        AddBusinessCodeRow(dsBusinessCode, "Financial Service Sector", "Banking Companies", "0801")
        AddBusinessCodeRow(dsBusinessCode, "Financial Service Sector", "Chit FundS", "0802")
        AddBusinessCodeRow(dsBusinessCode, "Financial Service Sector", "Financial Institutions", "0803")
        AddBusinessCodeRow(dsBusinessCode, "Financial Service Sector", "Financial Service Providers", "0804")
        AddBusinessCodeRow(dsBusinessCode, "Financial Service Sector", "Leasing Companies", "0805")
        AddBusinessCodeRow(dsBusinessCode, "Financial Service Sector", "Money Lenders", "0806")
        AddBusinessCodeRow(dsBusinessCode, "Financial Service Sector", "Non-Banking Finance Companies", "0807")
        AddBusinessCodeRow(dsBusinessCode, "Financial Service Sector", "Share Brokers, Sub-brokers, etc.", "0808")
        AddBusinessCodeRow(dsBusinessCode, "Financial Service Sector", "Others", "0809")
        AddBusinessCodeRow(dsBusinessCode, "Entertainment Industry", "Cable T.V. Productions", "0901")
        AddBusinessCodeRow(dsBusinessCode, "Entertainment Industry", "Film Distribution", "0902")
        AddBusinessCodeRow(dsBusinessCode, "Entertainment Industry", "Film Laboratories", "0903")
        AddBusinessCodeRow(dsBusinessCode, "Entertainment Industry", "Motion Picture Producers", "0904")
        AddBusinessCodeRow(dsBusinessCode, "Entertainment Industry", "Television Channels", "0905")
        AddBusinessCodeRow(dsBusinessCode, "Entertainment Industry", "Others", "0906")
        AddBusinessCodeRow(dsBusinessCode, "Other Sector", "Others", "1001")

        ' The list shows the business code table in a 470-wide dropdown with up to 10 visible
        ' rows. ColumnEdit 3 puts the Code column into the cell, and multiple-character AutoSearch
        ' matches on several typed characters.
        mcbBusinessCode.DataSourceList = dsBusinessCode.Tables(0)
        mcbBusinessCode.ListWidth = 470
        mcbBusinessCode.MaxDrop = 10
        mcbBusinessCode.ColumnEdit = 3
        mcbBusinessCode.AutoSearch = FarPoint.Win.AutoSearch.MultipleCharacter

    End Sub
    ''' <summary>
    ''' Adds one row to the BusinessCode table. BusinessID is incremented before use, so the first
    ''' row gets ID 1. Values are assigned by position and must match the column order ID, Sector,
    ''' SubSector, Code set up in AddBusinessCode.
    ''' </summary>
    Private Sub AddBusinessCodeRow(ByRef dsBusinessCode As DataSet, ByVal Sector As String, ByVal SubSector As String, ByVal Code As String)
        Dim dr As DataRow
        BusinessID += 1
        dr = dsBusinessCode.Tables("BusinessCode").NewRow
        dr(0) = BusinessID : dr(1) = Sector : dr(2) = SubSector : dr(3) = Code
        dsBusinessCode.Tables("BusinessCode").Rows.Add(dr)
    End Sub
    ''' <summary>
    ''' Paints each tab header. The selected tab gets a bold navy label, vertically centred in its
    ''' bounds by a StringFormat. Other tabs are drawn in black at 6 pixels from the left edge, with
    ''' y computed by hand.
    ''' </summary>
    Private Sub TabControl1_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles TabControl1.DrawItem
        Dim tc As Windows.Forms.TabControl = CType(sender, Windows.Forms.TabControl)
        Dim g As Graphics
        Dim s As String
        Dim x, y As Integer

        ' Get the graphics object.
        g = e.Graphics

        ' Get the tab strip label.
        s = tc.TabPages(e.Index).Text

        ' Draw the label.
        Dim textSize As SizeF
        textSize = g.MeasureString(s, tc.Font)

        x = e.Bounds.Left + 6
        ' y centres the text in the tab. For example, a bounds height of 24 and a text height of
        ' 14 give Top + 5; a text height of 15 gives 4.5, which Integer assignment rounds to even
        ' as 4.
        y = e.Bounds.Top + (e.Bounds.Height - textSize.Height) / 2

        If tc.SelectedIndex = e.Index Then
            Dim sf As New StringFormat()
            sf.Alignment = StringAlignment.Near
            sf.LineAlignment = StringAlignment.Center

            Dim boldFont As New Font(Me.TabControl1.Font, FontStyle.Bold)
            e.Graphics.DrawString(Me.TabControl1.TabPages(e.Index).Text, boldFont, Brushes.Navy, e.Bounds, New StringFormat(sf))
        Else
            g.DrawString(s, Me.Font, Brushes.Black, x, y)
        End If
    End Sub
    ''' <summary>
    ''' Reacts only to "Revised": it sets the fixed return code and copies strAckNo and strAckDate
    ''' into the receipt number and date. Any other choice leaves those fields unchanged.
    ''' </summary>
    Private Sub cboReturnType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboReturnType.SelectedIndexChanged
        'this sub was added on Dec 7, 2010
        Dim strRetType As String
        ' SelectedIndex is -1 when the selection is cleared, and then there is nothing to fill.
        If cboReturnType.SelectedIndex = -1 Then Exit Sub
        strRetType = cboReturnType.Text
        Select Case strRetType
            Case "Revised"
                cboReturnCode.Text = "17-Revised Return-139(5)"
                txtReceiptNo.Text = strAckNo
                mskRetDate.Text = strAckDate
        End Select
    End Sub
End Class
