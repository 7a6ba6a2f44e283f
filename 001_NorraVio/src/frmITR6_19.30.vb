' Fills the ITR-6 return screen for one assessee and assessment year, either from the database or
' from a saved return file. FillFromDataBase copies the first row of dtAssesseeInfo into the
' identity, address, representative and verification fields. It then appends bank rows from two
' tables into one spread sheet and runs a fixed chain of schedule Fill routines, ending with the
' ScheduleSH_AL table. The return-type handler builds four saved-file paths from DBPath, the
' assessee number and strAY, then either imports a matching file or asks whether to keep the
' current data. blnLoadFormITR suppresses that handler while the form loads, and
' strAckNo/strAckDate supply the receipt fields.
Imports ElvaTec
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread
Partial Public Class frmITR6_19
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' When True, the return-type handler stops right after building its paths, so cboReturnType
    ''' can be set without importing files or showing prompts.
    ''' </summary>
    Dim blnLoadFormITR As Boolean
    ''' <summary>
    ''' Saved-return paths: the base name plus the suffixes R, T and C. They are rebuilt on every
    ''' return-type change.
    ''' </summary>
    Dim streReturnFile, streReturnFileRevised, streReturnFileIntimation, streReturnFileDefective As String
    ''' <summary>
    ''' Acknowledgement number and date copied into txtReceiptNo and mskRetDate for revised,
    ''' rectification and defective returns.
    ''' </summary>
    Dim strAckNo, strAckDate As String
    Dim dtTaxDetails As New DataTable
    Dim strefilingPwd As String = ""
    Dim blnBPSetOff As Boolean = False
    Dim blnAutoCalculate As Boolean = False
    Dim blnNonAck As Boolean = False
    Dim bw As New System.ComponentModel.BackgroundWorker
    Dim dtBS_OthReserve As New DataTable
    Dim dtLTCG_2dDed As New DataTable
    Dim dtLTCG_9dDed As New DataTable
    Dim dtLTCG_3dDed As New DataTable
    Dim dtLTCG_4dDed As New DataTable
    Dim dtLTCG_5eDed As New DataTable
    Dim dtLTCG_6bDed As New DataTable
    Dim dtLTCG_7dDed As New DataTable
    Dim dtLTCG_8eDed As New DataTable
    Dim dtLTCG_DeemedInc As New DataTable
    Dim dtLTCG_Land As New DataTable
    Dim dtLTCG_LandDed As New DataTable
    Dim dtSTCG_DeemedCG As New DataTable
    Dim dtSTCG_6FDed As New DataTable
    Dim dtSTCG_LandDed As New DataTable
    Dim dtSTCG_Land As New DataTable
    Dim dtPL_TR_OOR As New DataTable
    Dim dtPL_TR_ODE As New DataTable
    Dim dtPL_AOI As New DataTable
    Dim dtPL_OthEx As New DataTable
    Dim dtPL_BadD As New DataTable
    Dim dtPL_OthBadD As New DataTable
    Dim dtPL_44AE As New DataTable
    Dim dtBP_Exempt As New DataTable
    Dim dtPLIAS_TR_OOR As New DataTable
    Dim dtPLIAS_TR_ODE As New DataTable
    Dim dtPLIAS_AOI As New DataTable
    Dim dtPLIAS_OthEx As New DataTable
    Dim dtPLIAS_BadD As New DataTable
    Dim dtPLIAS_OthBadD As New DataTable
    Dim dtPLIAS_44AE As New DataTable
    Dim dtPLIAS_ItemsNotRecls As New DataTable
    Dim dtPLIAS_ItemsRecls As New DataTable
    Dim dtOL_Sale As New DataTable
    Dim dtOL_RecOth As New DataTable
    Dim dtOL_Payment As New DataTable
    Dim intM As Short = 0

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Relies on dtAssesseeInfo, strAY, intAssesseeNo and strsql being set outside this form. The
    ''' schedule Fill calls at the end run even when dtAssesseeInfo has no rows, in which case only
    ''' the bank grid and schedules change.
    ''' </summary>
    Private Sub FillFromDataBase()
        cboCountry.Text = "India"
        txtAY.Text = strAY
        If dtAssesseeInfo.Rows.Count > 0 Then
            txtAssesseeName.Text = dtAssesseeInfo.Rows(0).Item("LastName").ToString
            txtFatherName.Text = dtAssesseeInfo.Rows(0).Item("FatherName").ToString
            txtAY.Text = strAY
            mskDOB.Text = dtAssesseeInfo.Rows(0).Item("DOB").ToString
            txtPAN.Text = dtAssesseeInfo.Rows(0).Item("PAN").ToString
            cboStatus.Text = dtAssesseeInfo.Rows(0).Item("Status").ToString
            ' An empty or "False" ResAddressFlag takes the PA (permanent) columns, and any other
            ' text, such as "True", takes the RA columns. The mobile numbers below take one from
            ' each set regardless of this choice.
            If dtAssesseeInfo.Rows(0).Item("ResAddressFlag").ToString = "" Or dtAssesseeInfo.Rows(0).Item("ResAddressFlag").ToString = "False" Then
                txtAddress1.Text = dtAssesseeInfo.Rows(0).Item("PAFlat").ToString
                txtAddress2.Text = dtAssesseeInfo.Rows(0).Item("PAPremises").ToString
                txtAddress3.Text = dtAssesseeInfo.Rows(0).Item("PARoad").ToString
                txtAddress4.Text = dtAssesseeInfo.Rows(0).Item("PAArea").ToString
                txtCity.Text = dtAssesseeInfo.Rows(0).Item("PATown").ToString
                txtPIN.Text = dtAssesseeInfo.Rows(0).Item("PAPin").ToString
                cboState.Text = dtAssesseeInfo.Rows(0).Item("PAState").ToString
                txtSTDCode.Text = dtAssesseeInfo.Rows(0).Item("PASTDCode").ToString
                txtPhoneNo.Text = dtAssesseeInfo.Rows(0).Item("PAPhone").ToString
            Else
                txtAddress1.Text = dtAssesseeInfo.Rows(0).Item("RAFlat").ToString
                txtAddress2.Text = dtAssesseeInfo.Rows(0).Item("RAPremises").ToString
                txtAddress3.Text = dtAssesseeInfo.Rows(0).Item("RARoad").ToString
                txtAddress4.Text = dtAssesseeInfo.Rows(0).Item("RAArea").ToString
                txtCity.Text = dtAssesseeInfo.Rows(0).Item("RATown").ToString
                txtPIN.Text = dtAssesseeInfo.Rows(0).Item("RAPin").ToString
                cboState.Text = dtAssesseeInfo.Rows(0).Item("RAState").ToString
                txtSTDCode.Text = dtAssesseeInfo.Rows(0).Item("RASTDCode").ToString
                txtPhoneNo.Text = dtAssesseeInfo.Rows(0).Item("RAPhone").ToString
            End If
            ' Country is set again after the address block, so it always ends as India whatever
            ' cboState received.
            cboCountry.Text = "India"
            txtZipCode.Text = dtAssesseeInfo.Rows(0).Item("ZipCode").ToString
            txtMobileNo1.Text = dtAssesseeInfo.Rows(0).Item("PAMobileNo").ToString
            txtMobileNo2.Text = dtAssesseeInfo.Rows(0).Item("RAMobile").ToString
            txtEmail1.Text = dtAssesseeInfo.Rows(0).Item("eFileMail").ToString
            txtEmail2.Text = Trim(dtAssesseeInfo.Rows(0).Item("eMail2").ToString)
            cboResStatus.Text = dtAssesseeInfo.Rows(0).Item("ResidentialStatus").ToString
            txtCIN.Text = dtAssesseeInfo.Rows(0).Item("TrustReg").ToString
            ' Private and Public Company give index 0 and Foreign Company gives index 1. Any other
            ' status leaves the current selection unchanged.
            If dtAssesseeInfo.Rows(0).Item("Status").ToString = "Private Company" Or dtAssesseeInfo.Rows(0).Item("Status").ToString = "Public Company" Then
                cboCompanyType.SelectedIndex = 0
            ElseIf dtAssesseeInfo.Rows(0).Item("Status").ToString = "Foreign Company" Then
                cboCompanyType.SelectedIndex = 1
            End If
            ' Representative fields are filled only when RepFlag reads exactly "True"; otherwise
            ' they keep their previous text.
            If dtAssesseeInfo.Rows(0).Item("RepFlag").ToString = "True" Then
                txtReprName.Text = dtAssesseeInfo.Rows(0).Item("RepName").ToString
                txtReprAddress.Text = dtAssesseeInfo.Rows(0).Item("RepAdd").ToString
                mskReprPAN.Text = dtAssesseeInfo.Rows(0).Item("RepPAN").ToString
            End If
            txtFullName.Text = dtAssesseeInfo.Rows(0).Item("AuthName").ToString
            ' Writes txtFatherName a second time, so AuthFName replaces the FatherName value
            ' loaded above.
            txtFatherName.Text = dtAssesseeInfo.Rows(0).Item("AuthFName").ToString
            txtVerificationPAN.Text = dtAssesseeInfo.Rows(0).Item("AuthPAN").ToString
            ' The form date is always today's date, not a stored value.
            mskFormDate.Text = Format(Date.Now.Date, "dd/MM/yyyy")
            cboCapacity.Text = dtAssesseeInfo.Rows(0).Item("AuthCap").ToString
            ' The FPI and SEBI fields are read only when the column exists, so tables without it
            ' don't throw.
            If dtAssesseeInfo.Columns.Contains("FPIApplicable") Then
                cboFPI.Text = dtAssesseeInfo.Rows(0).Item("FPIApplicable").ToString
                txtSEBIRegNo.Text = dtAssesseeInfo.Rows(0).Item("SEBIRegNo").ToString
            End If
        End If

        ' Rowindex is shared by both bank loops, so SchBBank rows continue below the Bank rows.
        ' The sheet grows whenever Rowindex reaches RowCount-1, which keeps one blank row at the
        ' end. For example, with RowCount 3, indexes 0 and 1 are written directly, and index 2
        ' raises RowCount to 4.
        Dim intRow As Integer = 0
        Dim Rowindex As Short = 0
        strsql = "select * from Bank where AssesseeNo=" & intAssesseeNo.ToString & "" & ""
        Dim dt As DataTable = GetTable(strsql)
        For intRow = 0 To dt.Rows.Count - 1
            If Rowindex >= sprSchBA_Sheet1.RowCount - 1 Then
                sprSchBA_Sheet1.RowCount += 1
            End If
            sprSchBA_Sheet1.Cells(Rowindex, 0).Text = dt.Rows(intRow).Item("IFSCCode").ToString
            sprSchBA_Sheet1.Cells(Rowindex, 1).Text = dt.Rows(intRow).Item("BankName").ToString
            sprSchBA_Sheet1.Cells(Rowindex, 2).Text = dt.Rows(intRow).Item("AccountNumber").ToString
            ' An ECS value of "Y" shows as "Yes"; any other value, including empty, shows as "No".
            sprSchBA_Sheet1.Cells(Rowindex, 3).Text = IIf(dt.Rows(intRow).Item("ECS").ToString = "Y", "Yes", "No")
            Rowindex = Rowindex + 1
        Next
        strsql = "select *  from SchBBank where AssesseeNo=" & intAssesseeNo.ToString & ""
        dt.Clear()
        dt = New DataTable
        dt = GetTable(strsql)
        For intRow = 0 To dt.Rows.Count - 1
            If Rowindex >= sprSchBA_Sheet1.RowCount - 1 Then
                sprSchBA_Sheet1.RowCount += 1
            End If
            sprSchBA_Sheet1.Cells(Rowindex, 0).Value = dt.Rows(intRow).Item("IFSC").ToString
            sprSchBA_Sheet1.Cells(Rowindex, 1).Value = dt.Rows(intRow).Item("BankName").ToString
            sprSchBA_Sheet1.Cells(Rowindex, 2).Value = dt.Rows(intRow).Item("AccountNumber").ToString
            ' Rows from SchBBank carry no ECS column here and are always marked "No".
            sprSchBA_Sheet1.Cells(Rowindex, 3).Text = "No"
            Rowindex = Rowindex + 1
        Next
        ' Schedule fills run in this order after the header and bank data are in place;
        ' FillCGQuartlyBreakUp is called once per argument pair.
        FillAuditorDetails_OI_QD()
        FillHoldingStatus_NatureOfCompany()
        FillCompanyDetails()
        FillBalnceSheet()
        FillPLAccount()
        Fill_IAS_BS()
        FillScheduleHP()
        FillScheduleBP()
        FillDepreciation()
        FillScheduleCG()
        FillScheduleOS()
        FillScheduleCYLA_BFLA_CFL_UD()
        FillCGQuartlyBreakUp(5, 0)
        FillCGQuartlyBreakUp(6, 1)
        FillCGQuartlyBreakUp(7, 2)
        FillCGQuartlyBreakUp(9, 4)
        FillCGQuartlyBreakUp(10, 5)
        FillDonations()
        FillDeduction()
        FillScheduleDDT_BBS()
        FillMAT_AMT()
        FillScheduleTDS()
        FillOtherSchedule()
        FillInterestDetails()
        FillTaxDetails()
        FillExemptIncome()
        ' The AY value has single quotes doubled before it is placed in the query. The assessee
        ' number is compared as a quoted string.
        strsql = "select * from ScheduleSH_AL where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY.ToString.Replace("'", "''") & "'"
        dtScheduleSH_AL = GetTable(strsql)
    End Sub
    ''' <summary>
    ''' Owner-draws each tab header. The selected tab is drawn in bold navy, aligned near and
    ''' vertically centred within its bounds. Other tabs use the form's Font in black, 6 pixels in
    ''' from the left, centred by measured height. Example: bounds top 2, height 20 and text height
    ''' 14 give iY = 2 + (20-14)/2 = 5.
    ''' </summary>
    Private Sub TabControl1_DrawItem(sender As Object, e As System.Windows.Forms.DrawItemEventArgs) Handles TabControl1.DrawItem
        Dim g As Graphics
        Dim sText As String
        Dim iX As Integer
        Dim iY As Integer
        Dim TabArea As System.Drawing.SizeF
        Dim _TabControl As TabControl = CType(sender, TabControl)
        g = e.Graphics
        sText = _TabControl.TabPages(e.Index).Text
        TabArea = g.MeasureString(sText, _TabControl.Font)
        iX = e.Bounds.Left + 6
        iY = e.Bounds.Top + (e.Bounds.Height - TabArea.Height) / 2

        If _TabControl.SelectedIndex = e.Index Then
            Dim Aliment As New StringFormat
            Aliment.Alignment = StringAlignment.Near
            Aliment.LineAlignment = StringAlignment.Center
            Dim f_b As New Font(TabControl1.Font, System.Drawing.FontStyle.Bold)
            e.Graphics.DrawString(TabControl1.TabPages(e.Index).Text, f_b, Brushes.Navy, e.Bounds, New StringFormat(Aliment))
        Else
            g.DrawString(sText, Font, System.Drawing.Brushes.Black, iX, iY)
        End If
    End Sub
    ''' <summary>
    ''' The paths are built before the load check, so they are valid even when the rest is skipped.
    ''' </summary>
    Private Sub cboReturnType_SelectedIndexChanged(sender As Object, e As EventArgs)
        streReturnFile = DBPath & "\ITR\ITR-6 " & intAssesseeNo & " " & strAY
        streReturnFileRevised = DBPath & "\ITR\ITR-6 " & intAssesseeNo & " " & strAY & "R"
        streReturnFileIntimation = DBPath & "\ITR\ITR-6 " & intAssesseeNo & " " & strAY & "T"
        streReturnFileDefective = DBPath & "\ITR\ITR-6 " & intAssesseeNo & " " & strAY & "C"
        ' Dir$ returns an empty string when the file is missing, which the branches below use as
        ' the existence test.
        If blnLoadFormITR = True Then Exit Sub
        ' For a revised return, FillITRDetails("") runs first and the saved R file is imported
        ' over it. Without that file, answering No clears the form and Yes keeps what is shown.
        ' The receipt number and date are filled only when the receipt box is empty.
        If cboReturnType.Text = "Revised" Then
            If Dir$(streReturnFileRevised) <> "" Then
                FillITRDetails("")
                ImportFromXML(streReturnFileRevised)
                lblFillFrom.Text = "Filled from Saved Data"
                lblFillFrom.ForeColor = Color.Red
            Else
                If MsgBox("Do You want to retain the Original Data", MsgBoxStyle.YesNo, "GalreRen IT") = MsgBoxResult.No Then
                    ClearForm()
                Else
                    lblFillFrom.Text = "Filled from Original Data"
                    lblFillFrom.ForeColor = Color.Blue
                End If
            End If
            cboReturnCode.Text = "17-Revised Return-139(5)"
            If txtReceiptNo.Text = "" Then
                txtReceiptNo.Text = strAckNo
                mskRetDate.Text = strAckDate
            End If

        ElseIf cboReturnType.Text = "Rectification" Then
            Me.txtAssesseeName.Focus()
            If Dir$(streReturnFileIntimation) <> "" Then
                FillITRDetails("")
                ImportFromXML(streReturnFileIntimation)
                lblFillFrom.Text = "Filled from Saved Data"
                lblFillFrom.ForeColor = Color.Blue
            Else
                If MsgBox("Do You want to retain the Original Data", MsgBoxStyle.YesNo, "GalreRen IT") = MsgBoxResult.No Then
                    ClearForm()
                Else
                    lblFillFrom.Text = "Filled from Original Data"
                    lblFillFrom.ForeColor = Color.Blue
                End If
            End If
            txtReceiptNo.Text = strAckNo
            mskRetDate.Text = strAckDate
        ElseIf cboReturnType.Text = "Defective Return u/s139(9)" Then
            If Dir$(streReturnFileDefective) <> "" Then
                FillITRDetails("")
                ImportFromXML(streReturnFileDefective)
                lblFillFrom.Text = "Filled from Saved Data"
                lblFillFrom.ForeColor = Color.Red
            Else
                If MsgBox("Do You want to retain the Original Data", MsgBoxStyle.YesNo, "GalreRen IT") = MsgBoxResult.No Then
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
            If Dir$(streReturnFile) <> "" Then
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
