' Fills an ITR-6 return form from assessee data held in TPITRMod1 and from database tables,
' custom-draws its tab headers, and swaps in saved data when the return type changes.
' FillFromDataBase copies the first assessee row into the header, address and verification
' controls. It then splits bank accounts between the default-account fields and the sprSchBA
' sheet, and calls a fixed chain of routines that fill the other schedules.
' cboReturnType_SelectedIndexChanged builds one file path per return variant from DBPath, the
' assessee number and the assessment year. It imports the matching saved file when one exists;
' otherwise it asks whether to keep the current data or clear the form.
Imports System.Data.OleDb
Imports ElvaTec
Imports System.Drawing
Imports System.Drawing.Printing
Imports FarPoint.Win.Spread
Partial Public Class frmITR6
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' When True, cboReturnType_SelectedIndexChanged rebuilds the four file paths and then stops,
    ''' so it neither imports nor clears anything.
    ''' </summary>
    Dim blnLoadFormITR As Boolean
    ''' <summary>
    ''' All four paths share one base name and are rebuilt on every return type change; the revised,
    ''' rectification and defective variants only add an R, T or C suffix.
    ''' </summary>
    Dim streReturnFile As String   ' for storing Original string
    Dim streReturnFileRevised As String   ' for storing revised string
    Dim streReturnFileIntimation As String   ' for storing Rectification string
    Dim streReturnFileDefective As String   ' for storing notice u/s 139 (9) string
    ''' <summary>
    ''' Copied into the receipt number and return date fields whenever a revised, rectification or
    ''' defective return is selected.
    ''' </summary>
    Dim strAckNo As String
    Dim strAckDate As String
    Dim dtTaxDetails As DataTable = New DataTable
    Dim strefilingPwd As String = ""
    Dim blnBPSetOff As Boolean = False
    Dim blnAutoCalculate As Boolean = False
    Dim blnNonAck As Boolean = False
    ''' <summary>
    ''' Form-level table and counter that FillFromDataBase reuses for the SchBBank query and its row
    ''' loop.
    ''' </summary>
    Dim dt1 As DataTable
    Dim intM As Int16 = 0
    Dim bw As New System.ComponentModel.BackgroundWorker

    Public Sub New()
        InitializeComponent()
    End Sub

    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    ''''''  Fill from Database  ''''''''
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Private Sub FillFromDataBase()
        ' Country is set before the row check, so it reads India even when no assessee row exists.
        cboCountry.Text = "India"
        txtAY.Text = TPITRMod1.strAY
        ' Only row 0 is read. With no rows, every personal, address and verification control keeps
        ' its value, but the bank and schedule loading below still runs.
        If TPITRMod1.dtAssesseeInfo.Rows.Count > 0 Then
            txtAssesseeName.Text = TPITRMod1.dtAssesseeInfo.Rows(0).Item("LastName").ToString
            txtFatherName.Text = TPITRMod1.dtAssesseeInfo.Rows(0).Item("FatherName").ToString
            txtAY.Text = TPITRMod1.strAY
            mskDOB.Text = TPITRMod1.dtAssesseeInfo.Rows(0).Item("DOB").ToString
            txtPAN.Text = TPITRMod1.dtAssesseeInfo.Rows(0).Item("PAN").ToString
            cboStatus.Text = TPITRMod1.dtAssesseeInfo.Rows(0).Item("Status").ToString
            ' An empty or "False" ResAddressFlag selects the PA-prefixed address columns. Any
            ' other value, such as "True", selects the RA-prefixed columns. Both mobile numbers
            ' are read further down, whichever branch runs.
            If TPITRMod1.dtAssesseeInfo.Rows(0).Item("ResAddressFlag").ToString = "" Or TPITRMod1.dtAssesseeInfo.Rows(0).Item("ResAddressFlag").ToString = "False" Then
                txtAddress1.Text = TPITRMod1.dtAssesseeInfo.Rows(0).Item("PAFlat").ToString
                txtAddress2.Text = TPITRMod1.dtAssesseeInfo.Rows(0).Item("PAPremises").ToString
                txtAddress3.Text = TPITRMod1.dtAssesseeInfo.Rows(0).Item("PARoad").ToString
                txtAddress4.Text = TPITRMod1.dtAssesseeInfo.Rows(0).Item("PAArea").ToString
                txtCity.Text = TPITRMod1.dtAssesseeInfo.Rows(0).Item("PATown").ToString
                txtPIN.Text = TPITRMod1.dtAssesseeInfo.Rows(0).Item("PAPin").ToString
                cboState.Text = TPITRMod1.dtAssesseeInfo.Rows(0).Item("PAState").ToString
                txtSTDCode.Text = TPITRMod1.dtAssesseeInfo.Rows(0).Item("PASTDCode").ToString
                txtPhoneNo.Text = TPITRMod1.dtAssesseeInfo.Rows(0).Item("PAPhone").ToString
            Else
                txtAddress1.Text = TPITRMod1.dtAssesseeInfo.Rows(0).Item("RAFlat").ToString
                txtAddress2.Text = TPITRMod1.dtAssesseeInfo.Rows(0).Item("RAPremises").ToString
                txtAddress3.Text = TPITRMod1.dtAssesseeInfo.Rows(0).Item("RARoad").ToString
                txtAddress4.Text = TPITRMod1.dtAssesseeInfo.Rows(0).Item("RAArea").ToString
                txtCity.Text = TPITRMod1.dtAssesseeInfo.Rows(0).Item("RATown").ToString
                txtPIN.Text = TPITRMod1.dtAssesseeInfo.Rows(0).Item("RAPin").ToString
                cboState.Text = TPITRMod1.dtAssesseeInfo.Rows(0).Item("RAState").ToString
                txtSTDCode.Text = TPITRMod1.dtAssesseeInfo.Rows(0).Item("RASTDCode").ToString
                txtPhoneNo.Text = TPITRMod1.dtAssesseeInfo.Rows(0).Item("RAPhone").ToString
            End If
            cboCountry.Text = "India"
            txtZipCode.Text = TPITRMod1.dtAssesseeInfo.Rows(0).Item("ZipCode").ToString
            txtMobileNo1.Text = TPITRMod1.dtAssesseeInfo.Rows(0).Item("PAMobileNo").ToString
            txtMobileNo2.Text = TPITRMod1.dtAssesseeInfo.Rows(0).Item("RAMobile").ToString
            txtEmail1.Text = TPITRMod1.dtAssesseeInfo.Rows(0).Item("eFileMail").ToString
            txtEmail2.Text = Trim(TPITRMod1.dtAssesseeInfo.Rows(0).Item("eMail2").ToString)
            cboResStatus.Text = TPITRMod1.dtAssesseeInfo.Rows(0).Item("ResidentialStatus").ToString
            txtAssDesignation.Text = TPITRMod1.dtAssesseeInfo.Rows(0).Item("Ward").ToString
            txtCIN.Text = TPITRMod1.dtAssesseeInfo.Rows(0).Item("TrustReg").ToString
            ' Private and Public Company map to index 0 and Foreign Company to index 1. Any other
            ' status leaves the current selection as it is.
            If TPITRMod1.dtAssesseeInfo.Rows(0).Item("Status").ToString = "Private Company" Or TPITRMod1.dtAssesseeInfo.Rows(0).Item("Status").ToString = "Public Company" Then
                cboCompanyType.SelectedIndex = 0
            ElseIf TPITRMod1.dtAssesseeInfo.Rows(0).Item("Status").ToString = "Foreign Company" Then
                cboCompanyType.SelectedIndex = 1
            End If
            ' Representative details load only when RepFlag is exactly "True". Otherwise rdoNo is
            ' checked and the representative boxes keep whatever they held.
            If TPITRMod1.dtAssesseeInfo.Rows(0).Item("RepFlag").ToString = "True" Then
                rdoYes.Checked = True
                txtReprName.Text = TPITRMod1.dtAssesseeInfo.Rows(0).Item("RepName").ToString
                txtReprAddress.Text = TPITRMod1.dtAssesseeInfo.Rows(0).Item("RepAdd").ToString
                mskReprPAN.Text = TPITRMod1.dtAssesseeInfo.Rows(0).Item("RepPAN").ToString
            Else
                rdoNo.Checked = True
            End If
            txtFullName.Text = TPITRMod1.dtAssesseeInfo.Rows(0).Item("AuthName").ToString
            ' Overwrites the FatherName value set earlier, so txtFatherName ends up holding
            ' AuthFName.
            txtFatherName.Text = TPITRMod1.dtAssesseeInfo.Rows(0).Item("AuthFName").ToString
            txtVerificationPAN.Text = TPITRMod1.dtAssesseeInfo.Rows(0).Item("AuthPAN").ToString
            ' The verification date is always today's date, not a stored value. The place always
            ' comes from PATown, whichever address branch ran.
            mskFormDate.Text = Format(Date.Now.Date, "dd/MM/yyyy")
            txtDesignation.Text = TPITRMod1.dtAssesseeInfo.Rows(0).Item("AuthCap").ToString
            txtFormPlace.Text = TPITRMod1.dtAssesseeInfo.Rows(0).Item("PATown").ToString

            ' FPI and SEBI fields are read only when the FPIApplicable column exists, so a table
            ' without it loads without error.
            If TPITRMod1.dtAssesseeInfo.Columns.Contains("FPIApplicable") Then
                cboFPI.Text = TPITRMod1.dtAssesseeInfo.Rows(0).Item("FPIApplicable").ToString
                txtSEBIRegNo.Text = TPITRMod1.dtAssesseeInfo.Rows(0).Item("SEBIRegNo").ToString
            End If

        End If

        ' N indexes Bank rows. M3 counts rows written to sprSchBA and is shared by both bank
        ' loops, so SchBBank entries continue below the Bank entries.
        Dim N As Integer = 0
        Dim M3 As Int16 = 0
        Dim dt_Bank As New DataTable

        TPITRMod1.strsql = "select * from Bank where AssesseeNo=" & TPITRMod1.intAssesseeNo.ToString & ""
        dt_Bank = Connect.GetTable(TPITRMod1.strsql)

        ' With exactly one bank row, that row becomes the default account whatever its ECS value,
        ' and nothing goes to the sheet. With zero rows the flag still reads "Yes" and the fields
        ' stay untouched.
        If dt_Bank.Rows.Count = 1 Then
            cboBankFlag.Text = "Yes"
            txtBankName.Text = dt_Bank.Rows(N)("BankName").ToString
            txtBankAcNumber.Text = dt_Bank.Rows(N)("AccountNumber").ToString
            txtIFSC.Text = dt_Bank.Rows(N)("IFSCCode").ToString

        Else
            cboBankFlag.Text = "Yes"
            For N = 0 To dt_Bank.Rows.Count - 1
                ' An ECS value of "Y" puts the row in the default-account fields, and a later "Y"
                ' row overwrites an earlier one. Every other row is appended to the sheet.
                Dim strEcs As String = dt_Bank.Rows(N)("ECS").ToString

                If strEcs = "Y" Then
                    txtBankName.Text = dt_Bank.Rows(N)("BankName").ToString
                    txtBankAcNumber.Text = dt_Bank.Rows(N)("AccountNumber").ToString
                    txtIFSC.Text = Trim(dt_Bank.Rows(N)("IFSCCode").ToString)
                Else
                    ' The sheet grows once M3 reaches its last row, which leaves a spare empty row
                    ' after the data. For example, with RowCount 3 and M3 2, RowCount becomes 4
                    ' before row 2 is written.
                    If M3 >= Me.sprSchBA_Sheet1.RowCount - 1 Then
                        Me.sprSchBA_Sheet1.RowCount = Me.sprSchBA_Sheet1.RowCount + 1
                    End If
                    sprSchBA_Sheet1.Cells(M3, 0).Text = dt_Bank.Rows(N)("IFSCCode").ToString
                    sprSchBA_Sheet1.Cells(M3, 1).Text = dt_Bank.Rows(N)("BankName").ToString
                    sprSchBA_Sheet1.Cells(M3, 2).Text = dt_Bank.Rows(N)("AccountNumber").ToString

                    M3 = M3 + 1
                End If

            Next
        End If

        ' SchBBank rows go only to the sheet, never to the default-account fields, and they are
        ' read from the IFSC column rather than IFSCCode.
        TPITRMod1.strsql = "select *  from SchBBank where AssesseeNo=" & TPITRMod1.intAssesseeNo.ToString & ""
        dt1 = New DataTable
        dt1 = Connect.GetTable(TPITRMod1.strsql)
        If dt1.Rows.Count > 0 Then
            For intM = 0 To dt1.Rows.Count - 1

                If M3 >= Me.sprSchBA_Sheet1.RowCount - 1 Then
                    Me.sprSchBA_Sheet1.RowCount = Me.sprSchBA_Sheet1.RowCount + 1
                End If
                ' Written through Value, whereas the Bank loop above writes through Text.
                sprSchBA_Sheet1.Cells(M3, 0).Value = dt1.Rows(intM)("IFSC").ToString
                sprSchBA_Sheet1.Cells(M3, 1).Value = dt1.Rows(intM)("BankName").ToString
                sprSchBA_Sheet1.Cells(M3, 2).Value = dt1.Rows(intM)("AccountNumber").ToString
                M3 = M3 + 1
            Next
        End If

        ' The schedule routines run in this fixed order after the header and bank data are in
        ' place.
        FillAuditorDetails_OI_QD()
        FillHoldingStatus_NatureOfCompany()
        FillCompanyDetails()
        FillBalnceSheet()
        FillPLAccount()
        Fill_IAS_BS()
        FillScheduleCYLA_BFLA_CFL_UD()
        FillScheduleHP()
        FillScheduleBP()
        FillDepreciation()
        FillScheduleCG()
        FillScheduleOS()

        FillDonations()
        FillDeduction()
        FillScheduleDDT_BBS()
        FillMATCITR6FromComputation()
        FillScheduleTDS()
        FillOtherSchedule()
        FillInterestDetails()
        FillTaxDetails()
        FillExemptIncome()

    End Sub
    ''' <summary>
    ''' Owner-draws each tab header. The selected tab is drawn bold and navy, vertically centred by
    ''' a StringFormat within its bounds. Other tabs are drawn in the form font, in black, at a
    ''' position computed from the measured text height.
    ''' </summary>
    Private Sub TabControl1_DrawItem(sender As Object, e As System.Windows.Forms.DrawItemEventArgs) Handles TabControl1.DrawItem
        Dim tc As TabControl = CType(sender, TabControl) ' Every Tab in the Tab Control
        Dim g As Graphics = e.Graphics
        Dim s As String = tc.TabPages(e.Index).Text
        Dim textSize As SizeF = g.MeasureString(s, tc.Font)
        ' Unselected text starts 6 pixels from the tab's left edge.
        Dim xpos As Integer = e.Bounds.Left + 6
        ' Centres the text vertically. For example, bounds top 0, height 20 and text height 13
        ' give (20 - 13) / 2 = 3.5, which CInt rounds to 4.
        Dim ypos As Integer = CInt(e.Bounds.Top + (e.Bounds.Height - textSize.Height) / 2)
        If tc.SelectedIndex = e.Index Then
            Dim sf As StringFormat = New StringFormat
            sf.Alignment = StringAlignment.Near
            sf.LineAlignment = StringAlignment.Center
            ' A new bold font is built from TabControl1's font on every draw of the selected tab.
            Dim f As Font = New Font(TabControl1.Font, FontStyle.Bold)
            e.Graphics.DrawString(TabControl1.TabPages(e.Index).Text, f, Brushes.Navy, e.Bounds, New StringFormat(sf)) ' Bold for Select Tab
        Else
            g.DrawString(s, Me.Font, Brushes.Black, xpos, ypos)

        End If

    End Sub


    Private Sub cboReturnType_SelectedIndexChanged(sender As Object, e As EventArgs)
        ' For assessee 12 the base path is DBPath\ITR\ITR-6 12 followed by a space and strAY. The
        ' following three lines append R, T or C to that base.
        streReturnFile = DBPath & "\ITR\ITR-6 " & intAssesseeNo & " " & strAY
        streReturnFileRevised = DBPath & "\ITR\ITR-6 " & intAssesseeNo & " " & strAY & "R"
        streReturnFileIntimation = DBPath & "\ITR\ITR-6 " & intAssesseeNo & " " & strAY & "T"
        streReturnFileDefective = DBPath & "\ITR\ITR-6 " & intAssesseeNo & " " & strAY & "C"

        ' The paths are built before this check, so they stay current even when the rest of the
        ' handler is skipped.
        If blnLoadFormITR = True Then Exit Sub
        If cboReturnType.Text = "Revised" Then
            ' Dir returns an empty string when no file matches. The saved variant file is then
            ' missing, so the user either clears the form or keeps the data already shown.
            If Dir(streReturnFileRevised) <> "" Then
                ImportFromXML(streReturnFileRevised)
                lblFillFrom.Text = "Filled from Saved Data"
                lblFillFrom.ForeColor = Color.Red
            Else
                If MsgBox("Do You want to retain the Original Data", vbYesNo, "GalreRen IT") = vbNo Then
                    ClearForm()
                Else
                    lblFillFrom.Text = "Filled from Original Data"
                    lblFillFrom.ForeColor = Color.Blue
                End If
            End If
            ' These values are set after any import or clear, so they override whatever the import
            ' loaded.
            cboReturnCode.Text = "17-Revised Return-139(5)"
            txtReceiptNo.Text = strAckNo
            mskRetDate.Text = strAckDate
        ElseIf cboReturnType.Text = "Rectification" Then
            ' Focus moves to the name box before the import. Unlike the revised and defective
            ' branches, this branch sets no return code and marks saved data in blue.
            txtAssesseeName.Focus()
            If Dir(streReturnFileIntimation) <> "" Then
                ImportFromXML(streReturnFileIntimation)
                lblFillFrom.Text = "Filled from Saved Data"
                lblFillFrom.ForeColor = Color.Blue
            Else
                If MsgBox("Do You want to retain the Original Data", vbYesNo, "GalreRen IT") = vbNo Then
                    ClearForm()
                Else
                    lblFillFrom.Text = "Filled from Original Data"
                    lblFillFrom.ForeColor = Color.Blue
                End If
            End If
            txtReceiptNo.Text = strAckNo
            mskRetDate.Text = strAckDate

        ElseIf cboReturnType.Text = "Defective Return u/s139(9)" Then
            ' Sets return code 18 after the import or clear, in the same way the revised branch
            ' sets code 17.
            If Dir(streReturnFileDefective) <> "" Then
                ImportFromXML(streReturnFileDefective)
                lblFillFrom.Text = "Filled from Saved Data"
                lblFillFrom.ForeColor = Color.Red
            Else
                If MsgBox("Do You want to retain the Original Data", vbYesNo, "GalreRen IT") = vbNo Then
                    ClearForm()
                Else
                    lblFillFrom.Text = "Filled from Original Data"
                    lblFillFrom.ForeColor = Color.Blue
                End If
            End If
            cboReturnCode.Text = "18-Response to Notice-u/s 139(9)"
            txtReceiptNo.Text = strAckNo
            mskRetDate.Text = strAckDate

        Else

            ' Any other selection, including Original, imports the saved original file when
            ' present. Otherwise the label shows Computation, with no prompt and no clearing.
            If Dir(streReturnFile) <> "" Then
                ImportFromXML(streReturnFile)
                lblFillFrom.Text = "Filled from Saved Data"
                lblFillFrom.ForeColor = Color.Red
            Else
                lblFillFrom.Text = "Filled from Computation"
                lblFillFrom.ForeColor = Color.Blue
            End If
        End If
    End Sub

End Class
