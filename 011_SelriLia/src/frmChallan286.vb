' Edits, stores and prints tax payment challans numbered 286 for the current assessee and
' assessment year. On load the form fills the payer details from AssesseeInfo, the bank picker
' from the master table and the list of saved challans. Picking a list entry puts its ChallanID
' into lblChallanID, and LoadChallan fills the fields from that ID; delete also works from that
' ID. The three amount boxes keep txtTotal as their sum, and the payment-type radios set
' strTypeOFPayment, which save writes to the row. Preview and Print both load a Crystal Reports
' template and fill its text objects through Populate286, including the total broken into crore,
' lakh, thousand, hundred, ten and unit words, before applying page margins kept in application
' settings.
Imports MySql.Data.MySqlClient
Imports System.Data.OleDb
Imports System.Math
Public Class frmChallan286
    ''' <summary>
    ''' Set whenever txtTop or txtLeft is edited and cleared once the margins are written back, so
    ''' preview and print call AddUpdateApplicationSetting only after the user changes a margin.
    ''' </summary>
    Dim blnMarginChange As Boolean
    ''' <summary>
    ''' Code written to the TypeOfPayment column, either "111-Company" or "111-Other". The radio
    ''' handlers set it, and they also run when txtPAN changes or when LoadChallan checks a radio.
    ''' </summary>
    Dim strTypeOFPayment As String
    Private blnFillCombo As Boolean
    Dim WebBrowser1 As Object
    ''' <summary>
    ''' Assessment year that save writes and matches against. Load seeds it from strAY, and the
    ''' cboAY selection replaces it after that; LoadList filters by cboAY.Text instead.
    ''' </summary>
    Dim strChallanAY As String
    Private blnAddNew As Boolean
    Dim lnChallanID As Int16
    Dim dt1 As DataTable
    Dim intM As Int16 = 0

    ''' <summary>
    ''' Each of the three amount handlers recomputes the total with Val, so blank text counts as 0
    ''' and only the leading numeric part is read. For example, "1500abc", "" and "250" give 1750,
    ''' while "1,500" reads as 1 because Val stops at the comma.
    ''' </summary>
    Private Sub txtIncomeTax_TextChanged(sender As Object, e As EventArgs) Handles txtIncomeTax.TextChanged
        txtTotal.Text = Val(txtIncomeTax.Text) + Val(txtSurcharge.Text) + Val(txtPenalty.Text)
    End Sub

    Private Sub txtSurcharge_TextChanged(sender As Object, e As EventArgs) Handles txtSurcharge.TextChanged
        txtTotal.Text = Val(txtIncomeTax.Text) + Val(txtSurcharge.Text) + Val(txtPenalty.Text)
    End Sub

    Private Sub txtPenalty_TextChanged(sender As Object, e As EventArgs) Handles txtPenalty.TextChanged
        txtTotal.Text = Val(txtIncomeTax.Text) + Val(txtSurcharge.Text) + Val(txtPenalty.Text)
    End Sub

    Private Sub frmChallan286_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Any error jumps to L1, which shows the message and resumes at L0 so the wait cursor is
        ' always restored.
        On Error GoTo L1
        Me.Cursor = Cursors.WaitCursor
        TextBackColor(Panel1)
        ' The other panels and btnNew copy Panel1's colour, so this must follow
        ' TextBackColor(Panel1).
        Panel2.BackColor = Panel1.BackColor
        Panel3.BackColor = Panel1.BackColor
        Panel4.BackColor = Panel1.BackColor
        Panel5.BackColor = Panel1.BackColor
        Panel6.BackColor = Panel1.BackColor
        Panel7.BackColor = Panel1.BackColor
        Panel8.BackColor = Panel1.BackColor
        btnNew.BackColor = Panel1.BackColor
        cboAY.Text = strAY.ToString
        ' Both the combo and the save year start from the global strAY.
        strChallanAY = strAY
        strsql = "select * from AssesseeInfo where AssesseeNo=" & intAssesseeNo.ToString & ""

        dtAssesseeInfo = Connect.GetTable(strsql)

        If dtAssesseeInfo.Rows.Count > 0 Then
            ' A blank or "False" ResAddressFlag selects the PA* address columns; any other value
            ' selects the RA* columns. Without an assessee row the payer fields stay empty.
            If (dtAssesseeInfo.Rows(0)("ResAddressFlag").ToString() = "") Or (dtAssesseeInfo.Rows(0)("ResAddressFlag").ToString() = "False") Then
                txtAddress1.Text = dtAssesseeInfo.Rows(0)("PAFlat").ToString()
                txtAddress2.Text = dtAssesseeInfo.Rows(0)("PAPremises").ToString()
                txtAddress3.Text = dtAssesseeInfo.Rows(0)("PARoad").ToString()
                txtAddress4.Text = dtAssesseeInfo.Rows(0)("PAArea").ToString()
                txtAddress5.Text = dtAssesseeInfo.Rows(0)("PATown").ToString()
                txtPin.Text = dtAssesseeInfo.Rows(0)("PAPin").ToString()
                cboState.Text = dtAssesseeInfo.Rows(0)("PAState").ToString()
            Else
                txtAddress1.Text = dtAssesseeInfo.Rows(0)("RAFlat").ToString()
                txtAddress2.Text = dtAssesseeInfo.Rows(0)("RAPremises").ToString()
                txtAddress3.Text = dtAssesseeInfo.Rows(0)("RARoad").ToString()
                txtAddress4.Text = dtAssesseeInfo.Rows(0)("RAArea").ToString()
                txtAddress5.Text = dtAssesseeInfo.Rows(0)("RATown").ToString()
                txtPin.Text = dtAssesseeInfo.Rows(0)("RAPin").ToString()
                cboState.Text = dtAssesseeInfo.Rows(0)("RAState").ToString()
            End If

            txtPAN.Text = dtAssesseeInfo.Rows(0)("PAN").ToString()
            txtName.Text = dtAssesseeInfo.Rows(0)("AssesseeName").ToString()
            txtMobile.Text = dtAssesseeInfo.Rows(0)("PAMobileNo").ToString()
            txtEmail.Text = dtAssesseeInfo.Rows(0)("eFileMail").ToString()
        End If

        cboState.Items.AddRange(arrStateList)

        ' ResetChallan comes before LoadList, and LoadList filters by the cboAY.Text set above.
        ResetChallan()
        LoadList()

        ' Stored margins are looked up by KeyName. Setting txtTop and txtLeft raises their
        ' TextChanged handlers, which is why blnMarginChange is cleared again right after.
        If dsApplicationSetting.Tables(0).Select("KeyName ='Challan286Top'").Length > 0 Then
            txtTop.Text = dsApplicationSetting.Tables(0).Select("KeyName ='Challan286Top'")(0).Item("KeyValue")
        End If
        If dsApplicationSetting.Tables(0).Select("KeyName ='Challan286Left'").Length > 0 Then
            txtLeft.Text = dsApplicationSetting.Tables(0).Select("KeyName ='Challan286Left'")(0).Item("KeyValue")
        End If
        blnMarginChange = False

        Dim tblBank As New DataTable
        ' Each bank is listed as "Col3 | Col1 | Col2 | Col4". cboPaymentBank_SelectedIndexChanged
        ' relies on this order when it splits the entry on "|".
        strsql = "select col1,col2,col3,col4 from master where Description='Bank' order by Col3"
        tblBank = Connect.GetTable(strsql)
        For intL As Int16 = 0 To tblBank.Rows.Count - 1
            cboPaymentBank.Items.Add(tblBank.Rows(intL)("Col3").ToString() & " | " & tblBank.Rows(intL)("Col1").ToString() & " | " & tblBank.Rows(intL)("Col2").ToString() & " | " & tblBank.Rows(intL)("Col4").ToString())
        Next
        Me.Text = "GalreRen IT - Challan 286 - A.Y. " & strAY
L0:
        Me.Cursor = Cursors.Default
        Exit Sub
L1:
        MsgBox("Error at frmChallan286 : frmChallan281_Load" & vbCrLf & Err.Description, MsgBoxStyle.Information)
        Me.Cursor = Cursors.Default
        Resume L0
    End Sub
    ''' <summary>
    ''' Returns the form to a blank new challan. Clearing the three amount boxes fires their
    ''' TextChanged handlers, which rewrites txtTotal as 0. The payer fields and the payment-type
    ''' radios are left as they are.
    ''' </summary>
    Private Sub ResetChallan()
        ' -1 marks "no saved challan": btnDelete needs a value above 0, and LoadChallan finds no
        ' row for it.
        lblChallanID.Text = -1
        txtIncomeTax.Text = ""
        txtSurcharge.Text = ""
        txtPenalty.Text = ""
        txtChequeNo.Text = ""
        mskChequeDate.Text = "__/__/____"
        cboBankName.SelectedIndex = -1
        cboPaymentBank.SelectedIndex = -1
        txtPaymentBank.Text = ""
        txtBSRCode.Text = ""
        mskPaymentDate.Text = "__/__/____"
        txtChallanNo.Text = ""
        ' The challan date defaults to today in the same dd/MM/yyyy form that save and LoadChallan
        ' use.
        mskChallanDate.Text = Date.Today.ToString("dd/MM/yyyy")
    End Sub

    ''' <summary>
    ''' Rebuilds cboChallanList from the Challan rows for this assessee, number 286 and the AY shown
    ''' in cboAY. A single quote in the AY is doubled so it stays inside the SQL literal. Errors go
    ''' to L3, show a message and resume at L2.
    ''' </summary>
    Private Sub LoadList()
        On Error GoTo L3
        Me.Cursor = Cursors.WaitCursor
        Dim strsql As String
        Dim tblChallanList As New DataTable
        strsql = "Select * From Challan  Where AssesseeNo=" & intAssesseeNo.ToString & " And ChallanNo='286' And AY ='" & cboAY.Text.Replace("'", "''") & "'"
        tblChallanList = Connect.GetTable(strsql)
        cboChallanList.Items.Clear()
        For intL As Integer = 0 To tblChallanList.Rows.Count - 1
            Dim strPaymentDesc As String = ""
            Select Case tblChallanList.Rows(intL)("TypeOfPayment").ToString()
                Case "111-Company"
                    strPaymentDesc = "Payment made by Company"
                Case "111-Other"
                    strPaymentDesc = "Payment made by person other than Company"
            End Select
            ' Each entry is "AY|ChallanDate|Total|ChallanID". cboChallanList_SelectedIndexChanged
            ' reads the ID at index 3, so the field order must not change.
            cboChallanList.Items.Add(tblChallanList.Rows(intL)("AY").ToString() & "|" & tblChallanList.Rows(intL)("ChallanDate").ToString() & "|" & tblChallanList.Rows(intL)("Total").ToString() & "|" & tblChallanList.Rows(intL)("ChallanID").ToString())
        Next
L2:
        Me.Cursor = Cursors.Default
        Exit Sub
L3:
        MsgBox("Error at frmChallan286 : LoadList " & vbCrLf & Err.Description, MsgBoxStyle.Information)
        Me.Cursor = Cursors.Default
        Resume L2
    End Sub

    Private Sub btnEPayment_Click(sender As Object, e As EventArgs) Handles btnEPayment.Click

    End Sub

    Private Sub btnNew_Click(sender As Object, e As EventArgs) Handles btnNew.Click
        ResetChallan()
    End Sub

    ''' <summary>
    ''' Builds the values only when the challan date parses. It looks for an existing row that
    ''' matches assessee, strChallanAY, number 286 and lnChallanID. When a row is found, the user is
    ''' asked whether to overwrite it.
    ''' </summary>
    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Dim tblChallan As New DataTable

        If IsDate(mskChallanDate.Text) Then
            strsql = "SELECT * from Challan where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strChallanAY.ToString.Replace("'", "''") & "'and  ChallanNo='286' and ChallanId=" & lnChallanID.ToString() & " "
            tblChallan = Connect.GetTable(strsql)
            If tblChallan.Rows.Count = 0 Then
                blnAddNew = True
            Else
                Select Case MsgBox("Overwrite the changes to existing challan of the same date ?" & vbCrLf & "Yes - To overwrite in same challan " & vbCrLf & " No - To create new challan entry", MsgBoxStyle.Question + MsgBoxStyle.YesNo)
                    Case MsgBoxResult.Yes
                        If tblChallan.Rows.Count = 0 Then
                            blnAddNew = True
                        End If
                    Case MsgBoxResult.No
                        blnAddNew = True
                End Select
            End If
            ' Which row is filled depends only on whether the lookup returned a row, not on the
            ' answer to the prompt.
            Dim row As DataRow
            If tblChallan.Rows.Count = 0 Then
                row = tblChallan.NewRow
            Else
                row = tblChallan.Rows(0)
            End If

            row("AssesseeNo") = Val(intAssesseeNo)
            row("AY") = strChallanAY.ToString()
            row("ChallanNo") = "286"
            If IsDate(mskChallanDate.Text) Then
                ' Dates are stored as dd/MM/yyyy text. An unparsable cheque or payment date leaves
                ' that column untouched.
                row("ChallanDate") = CDate(mskChallanDate.Text).ToString("dd/MM/yyyy")
            End If
            row("InstallmentNo") = 0
            row("ChallanNo") = "286"


            row("IncomeTax") = Val(txtIncomeTax.Text)
            row("Surcharge") = Val(txtSurcharge.Text)
            ' Interest, Fees, Other and EducationCess are always 0, and Quarter and
            ' TransferVoucherNo are always blank, for this challan type.
            row("Interest") = 0
            row("Penalty") = Val(txtPenalty.Text)
            row("Fees") = 0
            row("Other") = 0
            ' The total is taken from txtTotal, which the amount handlers keep equal to income tax
            ' plus surcharge plus penalty.
            row("Total") = Val(txtTotal.Text)
            row("ChqNo") = txtChequeNo.Text
            If IsDate(mskChequeDate.Text) Then
                row("ChqDate") = CDate(mskChequeDate.Text).ToString("dd/MM/yyyy")
            End If
            row("DrawnOnBank") = cboBankName.Text
            If IsDate(mskPaymentDate.Text) Then
                row("DateOfPayment") = CDate(mskPaymentDate.Text).ToString("dd/MM/yyyy")
            End If
            row("BankBranchName") = txtPaymentBank.Text
            row("BSRCode") = txtBSRCode.Text
            row("ChallanSrNo") = txtChallanNo.Text
            row("EducationCess") = 0
            row("TypeOfPayment") = strTypeOFPayment
            row("Quarter") = ""

            row("TransferVoucherNo") = ""


            If tblChallan.Rows.Count = 0 Then
                tblChallan.Rows.Add(row)
                blnAddNew = True
            Else
                tblChallan.Rows.Add(row)
            End If

        End If
        blnAddNew = False
        Connect.UpdateDataSet(strsql, tblChallan)


        ' Reloads the list so the saved challan appears in it.
        LoadList()
    End Sub

    ''' <summary>
    ''' Runs on every change of Checked, not only when the button becomes checked, and sets the code
    ''' without testing the state.
    ''' </summary>
    Private Sub radCompany_CheckedChanged(sender As Object, e As EventArgs) Handles radCompany.CheckedChanged
        strTypeOFPayment = "111-Company"

    End Sub

    Private Sub radSATax_CheckedChanged(sender As Object, e As EventArgs) Handles radOther.CheckedChanged
        strTypeOFPayment = "111-Other"

    End Sub

    Private Sub cboChallanList_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboChallanList.SelectedIndexChanged
        ' The fixed-size array is replaced by the Split result, so its declared size does not
        ' limit the split.
        Dim astrChallan(5) As String
        If cboChallanList.SelectedIndex <> -1 Then
            astrChallan = Split(cboChallanList.Text, "|", , CompareMethod.Binary)
            ' Index 3 is the ChallanID, following the entry format built in LoadList.
            lblChallanID.Text = astrChallan(3).Trim

            LoadChallan()
        End If

    End Sub

    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click

        Dim strsql As String
        ' Works only for a saved challan. After ResetChallan, lblChallanID is -1, so nothing is
        ' deleted.
        If Val(lblChallanID.Text) > 0 Then
            strsql = "Delete From Challan Where ChallanID=" & Val(lblChallanID.Text).ToString()
            Connect.RunSql(strsql)
            MsgBox("Challan Deleted", MsgBoxStyle.Information)
            ' Clears the same input fields ResetChallan clears, plus txtTotal, then reloads the
            ' list so the deleted entry disappears.
            mskChallanDate.Text = Date.Today.ToString("dd/MM/yyyy")
            txtIncomeTax.Text = ""
            txtSurcharge.Text = ""
            txtPenalty.Text = ""
            txtTotal.Text = ""
            txtChequeNo.Text = ""
            mskChequeDate.Text = "__/__/____"
            cboBankName.SelectedIndex = -1
            mskPaymentDate.Text = "__/__/____"
            cboPaymentBank.SelectedIndex = -1
            txtPaymentBank.Text = ""
            txtBSRCode.Text = ""
            txtChallanNo.Text = ""
            LoadList()
        End If

    End Sub

    ''' <summary>
    ''' Fills the fields from the Challan row whose ID is in lblChallanID, or clears them when no
    ''' row matches. Errors show a message and resume at L2 so the cursor is restored.
    ''' </summary>
    Private Sub LoadChallan()
        On Error GoTo L3
        Me.Cursor = Cursors.WaitCursor
        Dim strsql As String
        Dim tblChallan As New DataTable
        strsql = "Select * From Challan  Where ChallanID=" & Val(lblChallanID.Text).ToString()
        tblChallan = Connect.GetTable(strsql)
        If tblChallan.Rows.Count > 0 Then
            ' Stored dates are parsed and shown again as dd/MM/yyyy; a value that is not a date
            ' shows the empty mask.
            If IsDate(tblChallan.Rows(0)("ChallanDate").ToString()) Then
                mskChallanDate.Text = CDate(tblChallan.Rows(0)("ChallanDate").ToString()).ToString("dd/MM/yyyy")
            Else
                mskChallanDate.Text = "__/__/____"
            End If
            ' Val turns a null or empty amount into 0. Setting these three boxes recomputes
            ' txtTotal through their handlers, and the next line then overwrites it with the
            ' stored Total.
            txtIncomeTax.Text = Val(tblChallan.Rows(0)("IncomeTax").ToString())
            txtSurcharge.Text = Val(tblChallan.Rows(0)("Surcharge").ToString())
            txtPenalty.Text = Val(tblChallan.Rows(0)("Penalty").ToString())
            txtTotal.Text = Val(tblChallan.Rows(0)("Total").ToString())
            txtChequeNo.Text = tblChallan.Rows(0)("ChqNo").ToString()
            If IsDate(tblChallan.Rows(0)("ChqDate").ToString()) Then
                mskChequeDate.Text = CDate(tblChallan.Rows(0)("ChqDate").ToString()).ToString("dd/MM/yyyy")
            Else
                mskChequeDate.Text = "__/__/____"
            End If
            If tblChallan.Rows(0)("DrawnOnBank").ToString() <> "" Then
                cboBankName.Text = tblChallan.Rows(0)("DrawnOnBank").ToString()
            Else
                cboBankName.SelectedIndex = -1
            End If
            If IsDate(tblChallan.Rows(0)("DateOfPayment").ToString()) Then
                mskPaymentDate.Text = CDate(tblChallan.Rows(0)("DateOfPayment").ToString()).ToString("dd/MM/yyyy")
            Else
                mskPaymentDate.Text = "__/__/____"
            End If
            txtPaymentBank.Text = tblChallan.Rows(0)("BankBranchName").ToString()
            txtBSRCode.Text = tblChallan.Rows(0)("BSRCode").ToString()
            txtChallanNo.Text = tblChallan.Rows(0)("ChallanSrNo").ToString()
            ' Checking a radio here runs its handler, so strTypeOFPayment again matches the loaded
            ' row. Any other stored value leaves the radios unchanged.
            Select Case tblChallan.Rows(0)("TypeOfPayment").ToString()
                Case "111-Company"
                    radCompany.Checked = True
                Case "111-Other"
                    radOther.Checked = True
            End Select


        Else
            mskChallanDate.Text = Date.Today.ToString("dd/MM/yyyy")
            txtIncomeTax.Text = ""
            txtSurcharge.Text = ""
            txtPenalty.Text = ""
            txtTotal.Text = ""
            txtChequeNo.Text = ""
            mskChequeDate.Text = "__/__/____"
            cboBankName.SelectedIndex = -1
            mskPaymentDate.Text = "__/__/____"
            cboPaymentBank.SelectedIndex = -1
            txtPaymentBank.Text = ""
            txtBSRCode.Text = ""
            txtChallanNo.Text = ""
        End If


L2:
        Me.Cursor = Cursors.Default
        Exit Sub
L3:
        MsgBox("Error at frmChallan286 : LoadChallan " & vbCrLf & Err.Description, MsgBoxStyle.Information)
        Me.Cursor = Cursors.Default
        Resume L2
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Fills the text objects of ReportToPreview from the form fields, so the report must be loaded
    ''' first. On Error Resume Next lets the remaining objects be filled when one name is missing
    ''' from the template.
    ''' </summary>
    Private Sub Populate286()
        On Error Resume Next
        Me.Cursor = Cursors.WaitCursor
        Dim strAddress As String
        Dim strAmountWord As String

        If radCompany.Checked = True Then
            ' The payer-type objects receive the same marker character; which objects receive it
            ' depends on which radio is checked.
            SetCrText(ReportToPreview, "txtIncomeTax", "ü")
            SetCrText(ReportToPreview, "txtPayCompany", "ü")
        Else
            SetCrText(ReportToPreview, "txtPayerOnAccount", "ü")
            SetCrText(ReportToPreview, "txtOtherThanCompany", "ü")
        End If
        SetCrText(ReportToPreview, "txtPAN", txtPAN.Text)
        ' With the box unchecked, the PAN is uppercased and wrapped in "*" for the barcode object,
        ' and also written plainly to txtBCPAN.
        If chkPANBarCode.Checked = False Then
            SetCrText(ReportToPreview, "txtPANBarCode", "*" & txtPAN.Text.ToUpper & "*")
            SetCrText(ReportToPreview, "txtBCPAN", txtPAN.Text.ToUpper)
        End If
        SetCrText(ReportToPreview, "txtAssYear", cboAY.Text)
        SetCrText(ReportToPreview, "txtName", txtName.Text)

        ' Builds one address line. Address2 is joined with ", " whenever Address1 is non-empty,
        ' and the later parts only when they are non-empty; the state follows " - ". For example,
        ' "Flat 3", "Tower A", "", "Sector 5", "Pune" and state "MH" give "Flat 3, Tower A, Sector
        ' 5, Pune - MH".
        strAddress = txtAddress1.Text
        If strAddress <> "" Then
            strAddress = strAddress & ", " & txtAddress2.Text
        Else
            strAddress = txtAddress2.Text
        End If
        If strAddress <> "" Then
            If txtAddress3.Text <> "" Then
                strAddress = strAddress & ", " & txtAddress3.Text
            End If
        Else
            strAddress = txtAddress3.Text
        End If
        If strAddress <> "" Then
            If txtAddress4.Text <> "" Then
                strAddress = strAddress & ", " & txtAddress4.Text
            End If
        Else
            strAddress = txtAddress4.Text
        End If
        If strAddress <> "" Then
            If txtAddress5.Text <> "" Then
                strAddress = strAddress & ", " & txtAddress5.Text
            End If
        Else
            strAddress = txtAddress5.Text
        End If
        If strAddress <> "" Then
            If cboState.Text <> "" Then
                strAddress = strAddress & " - " & cboState.Text
            End If
        Else
            strAddress = cboState.Text
        End If

        SetCrText(ReportToPreview, "txtAddress1", strAddress)
        SetCrText(ReportToPreview, "txtTelNo", txtPhone.Text)
        SetCrText(ReportToPreview, "txtPIN", txtPin.Text)


        If radCompany.Checked = True Then
            SetCrText(ReportToPreview, "txtPaymentMadeByCompany", "ü")
        End If

        If radOther.Checked = True Then
            SetCrText(ReportToPreview, "txtPaymentMadeByOtherThanCompany", "ü")
        End If
        SetCrText(ReportToPreview, "txtIT", txtIncomeTax.Text)
        SetCrText(ReportToPreview, "txtSC", txtSurcharge.Text)
        SetCrText(ReportToPreview, "txtPenalty", txtPenalty.Text)
        SetCrText(ReportToPreview, "txtTotal", txtTotal.Text)
        ' Splits the whole-rupee total into Indian place groups, one report slot per group. Crores
        ' use 10,000,000, lakhs 100,000, then thousand, hundred, ten and unit. Each group is
        ' subtracted before the next is taken. Empty groups get "--", except the crore slot, which
        ' is left as it is.
        If Val(txtTotal.Text) > 0 Then
            Dim temp As Long = Val(txtTotal.Text)
            Dim ctr As Long
            Dim space As Integer
            temp = temp
            ' Subtracting the remainder before dividing makes the division exact. For example,
            ' 1234567 gives 0 crore and leaves 1234567 for the lakh step.
            ctr = (temp - (temp Mod 10000000)) / 10000000
            If ctr > 0 Then
                strAmountWord = AmtPartToWords(ctr)
                SetCrText(ReportToPreview, "txtCrores1", strAmountWord)
            End If
            temp = temp - ctr * 10000000

            ctr = (temp - (temp Mod 100000)) / 100000
            If ctr > 0 Then
                strAmountWord = AmtPartToWords(ctr)
                ' A two-word group is split across two slots. With 1234567, lakh 12 is "Twelve"
                ' and goes only to txtLacs1; thousand 34 is "Thirty Four", which gives
                ' txtThousand1 "Thirty" and txtThousand2 "Four".
                space = InStr(1, strAmountWord, " ", CompareMethod.Text)
                If space Then
                    SetCrText(ReportToPreview, "txtLacs1", Strings.Left(strAmountWord, space - 1))
                    SetCrText(ReportToPreview, "txtLacs2", Mid(strAmountWord, space + 1))
                Else
                    SetCrText(ReportToPreview, "txtLacs1", strAmountWord)
                End If
            Else
                SetCrText(ReportToPreview, "txtLacs1", "--")
            End If
            temp = temp - ctr * 100000

            ctr = (temp - (temp Mod 1000)) / 1000
            If ctr > 0 Then
                strAmountWord = AmtPartToWords(ctr)
                space = InStr(1, strAmountWord, " ", CompareMethod.Text)
                If space Then
                    SetCrText(ReportToPreview, "txtThousand1", Strings.Left(strAmountWord, space - 1))
                    SetCrText(ReportToPreview, "txtThousand2", Mid(strAmountWord, space + 1))
                Else
                    SetCrText(ReportToPreview, "txtThousand1", strAmountWord)
                End If
            Else

                SetCrText(ReportToPreview, "txtThousand1", "--")
            End If
            temp = temp - ctr * 1000

            ctr = (temp - (temp Mod 100)) / 100
            If ctr > 0 Then
                strAmountWord = AmtPartToWords(ctr)
                SetCrText(ReportToPreview, "txthundred", strAmountWord)
            Else
                SetCrText(ReportToPreview, "txthundred", "--")
            End If

            temp = temp - ctr * 100
            ' The ten slot gets the word for the tens digit alone. With 1234567, the remaining 67
            ' puts "Six" here and "Seven" in txtUnit, after "Five" in txthundred.
            ctr = (temp - (temp Mod 10)) / 10
            If ctr > 0 Then
                strAmountWord = AmtPartToWords(ctr)
                SetCrText(ReportToPreview, "txtTen", strAmountWord)
            Else
                SetCrText(ReportToPreview, "txtTen", "--")
            End If
            temp = temp - ctr * 10
            If temp > 0 Then
                strAmountWord = AmtPartToWords(temp)
                SetCrText(ReportToPreview, "txtUnit", strAmountWord)
            Else
                SetCrText(ReportToPreview, "txtUnit", "--")
            End If
        End If

        SetCrText(ReportToPreview, "txtChequeNo", txtChequeNo.Text)
        SetCrText(ReportToPreview, "txtChqDate", mskChequeDate.Text)
        SetCrText(ReportToPreview, "txtDrawnOn", cboBankName.Text)
        SetCrText(ReportToPreview, "txtChallanDate", mskChallanDate.Text)
        Dim strword As String
        strword = ""


        ' The amount in words is built only when a total is present. For 1234567 it reads "Twelve
        ' lakh Thirty Four thousand Five hundred Sixty Seven only".
        If txtTotal.Text <> "" Then
            strword = AmtToWords(txtTotal.Text) & " only"

        End If
        SetCrText(ReportToPreview, "txtPayerPAN", txtPAN.Text)
        SetCrText(ReportToPreview, "txtPayerName", txtName.Text)
        SetCrText(ReportToPreview, "txtPayerChequeNo", txtChequeNo.Text)
        SetCrText(ReportToPreview, "txtPayerRs", txtTotal.Text)

        SetCrText(ReportToPreview, "txtPayerInWords", strword)
        SetCrText(ReportToPreview, "txtPayerBankName", cboBankName.Text)
        SetCrText(ReportToPreview, "txtPayerAY", cboAY.Text)


        ' Sets the payer-type marker objects again, chosen by whichever radio is checked first in
        ' this order.
        Select Case True
            Case radCompany.Checked
                SetCrText(ReportToPreview, "txtPayCompany", "ü")
            Case radOther.Checked
                SetCrText(ReportToPreview, "txtOtherThanCompany", "ü")

        End Select

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Writes a whole amount in Indian grouping. Int truncates each quotient, each non-zero group
    ''' gets its words plus a scale word, and the last two digits are worded together. An amount of
    ''' 0 returns an empty string. For example, 250075 gives lakh 2 "Two lakh ", thousand 50 "Fifty
    ''' thousand ", hundred 0 skipped and 75 "Seventy Five".
    ''' </summary>
    Private Function AmtToWords(ByVal Amount As Long) As String
        Dim strword As String = ""
        Dim temp, ctr As Long

        temp = Amount
        ctr = Int(temp / 10000000)
        If ctr > 0 Then
            strword = AmtPartToWords(ctr)
            strword = strword & " corer "
        End If
        temp = temp - ctr * 10000000

        ctr = Int(temp / 100000)
        If ctr > 0 Then
            strword = strword & AmtPartToWords(ctr)
            strword = strword & " lakh "
        End If
        temp = temp - ctr * 100000

        ctr = Int(temp / 1000)
        If ctr > 0 Then
            strword = strword & AmtPartToWords(ctr)
            strword = strword & " thousand "
        End If
        temp = temp - ctr * 1000

        ctr = Int(temp / 100)
        If ctr > 0 Then
            strword = strword & AmtPartToWords(ctr)
            strword = strword & " hundred "
        End If

        temp = temp - ctr * 100

        If temp > 0 Then
            strword = strword & AmtPartToWords(temp)
            strword = strword
        End If

        Return strword

    End Function

    ''' <summary>
    ''' Words a value held in a Byte. Str puts a leading space before a positive number, so the
    ''' length is tested after Trim; a length of 2 means a two-digit value. FirstDigit starts at 0,
    ''' and setting it to 2 sends two-digit values to the second Select.
    ''' </summary>
    Private Function AmtPartToWords(ByVal Amt As Byte) As String
        Dim Ten, Unit As String
        Dim FirstDigit As Byte
        Dim strword As String = ""

        If Len(Trim(Str(Amt))) = 2 Then

            ' 10 returns at once because its tens digit "1" has no entry in the tens table.
            If Amt = 10 Then
                Return "Ten"
            End If
            Ten = Strings.Left(Trim(Str(Amt)), 1)
            Unit = Strings.Right(Trim(Str(Amt)), 1)
            FirstDigit = 2
        End If
        ' Single digits 0–9 are named directly; a value of three or more digits matches no case
        ' and returns an empty string.
        If FirstDigit < 2 Then
            Select Case Amt
                Case 0
                    strword = "Zero"
                Case 1
                    strword = "One"
                Case 2
                    strword = "Two"
                Case 3
                    strword = "Three"
                Case 4
                    strword = "Four"
                Case 5
                    strword = "Five"
                Case 6
                    strword = "Six"
                Case 7
                    strword = "Seven"
                Case 8
                    strword = "Eight"
                Case 9
                    strword = "Nine"
            End Select

        Else
            Select Case Amt
                Case 11
                    strword = "Eleven"
                Case 12
                    strword = "Twelve"
                Case 13
                    strword = "Thirteen"
                Case 14
                    strword = "Fourteen"
                Case 15
                    strword = "Fifteen"
                Case 16
                    strword = "Sixteen"
                Case 17
                    strword = "Seventeen"
                Case 18
                    strword = "Eighteen"
                Case 19
                    strword = "Nineteen"
                Case Else

                    Select Case Ten
                        Case "2"
                            strword = "Twenty"
                        Case "3"
                            strword = "Thirty"
                        Case "4"
                            strword = "Forty"
                        Case "5"
                            strword = "Fifty"
                        Case "6"
                            strword = "Sixty"
                        Case "7"
                            strword = "Seventy"
                        Case "8"
                            strword = "Eighty"
                        Case "9"
                            strword = "Ninety"
                    End Select
                    ' For a non-zero unit digit, the unit word is added by a recursive call with
                    ' that single digit. For example, 47 gives "Forty" and then "Seven", which
                    ' makes "Forty Seven".
                    If Unit <> 0 Then
                        strword = strword & " " & AmtPartToWords(Val(Unit))
                    End If
            End Select
        End If
        Return strword
    End Function

    ''' <summary>
    ''' Saves changed margins, loads Challan286.rpt from the Report folder under the startup path
    ''' and fills it through Populate286. It then sets A4 paper and margins and shows the report in
    ''' the viewer form. Errors show a message and resume at L0.
    ''' </summary>
    Private Sub btnPreview_Click(sender As Object, e As EventArgs) Handles btnPreview.Click
        On Error GoTo L1
        Me.Cursor = Cursors.WaitCursor
        If blnMarginChange Then
            AddUpdateApplicationSetting("Challan286Top", Val(txtTop.Text))
            AddUpdateApplicationSetting("Challan286Left", Val(txtLeft.Text))
            blnMarginChange = False
        End If
        ReportToPreview = New CrystalDecisions.CrystalReports.Engine.ReportClass()
        If System.IO.File.Exists(Application.StartupPath & "\Report\Challan286.rpt") = True Then
            ReportToPreview.FileName = Application.StartupPath & "\Report\Challan286.rpt"
            ReportToPreview.Load(Application.StartupPath & "\Report\Challan286.rpt", CrystalDecisions.Shared.OpenReportMethod.OpenReportByDefault)
            Populate286()
            ReportToPreview.PrintOptions.PaperSize = CrystalDecisions.Shared.PaperSize.PaperA4
            Dim PgMargin As CrystalDecisions.Shared.PageMargins
            ' The margin boxes are in millimetres, and 56.7 converts them to twips (1440 per inch
            ' ÷ 25.4 mm per inch). For example, 10 mm becomes 567. The right and bottom margins
            ' stay at the structure's default of 0.
            PgMargin.leftMargin = Val(txtLeft.Text) * 56.7
            PgMargin.topMargin = Val(txtTop.Text) * 56.7
            ReportToPreview.PrintOptions.ApplyPageMargins(PgMargin)
            frmReportViewerSrc.CrystalReportViewer1.ReportSource = ReportToPreview
            frmReportViewerSrc.Show()
        Else
            MessageBox.Show("File Not Exit.")
        End If
L0:
        Me.Cursor = Cursors.Default
        Exit Sub
L1:
        MsgBox("Error at btnPreview_Click : CheckTDSTable " & vbCrLf & Err.Description, MsgBoxStyle.Information)
        Resume L0
    End Sub

    ''' <summary>
    ''' Prepares ReportToPreview with the same steps as btnPreview_Click but opens frmPrint instead
    ''' of the viewer, so changes to report preparation belong in both handlers.
    ''' </summary>
    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click
        On Error GoTo L1

        Me.Cursor = Cursors.WaitCursor
        If blnMarginChange Then
            AddUpdateApplicationSetting("Challan286Top", Val(txtTop.Text))
            AddUpdateApplicationSetting("Challan286Left", Val(txtLeft.Text))
            blnMarginChange = False
        End If

        ReportToPreview = New CrystalDecisions.CrystalReports.Engine.ReportClass()
        If System.IO.File.Exists(Application.StartupPath & "\Report\Challan286.rpt") = True Then
            ReportToPreview.FileName = Application.StartupPath & "\Report\Challan286.rpt"
            ReportToPreview.Load(Application.StartupPath & "\Report\Challan286.rpt", CrystalDecisions.Shared.OpenReportMethod.OpenReportByDefault)
            Populate286()
            ReportToPreview.PrintOptions.PaperSize = CrystalDecisions.Shared.PaperSize.PaperA4
            Dim PgMargin As CrystalDecisions.Shared.PageMargins
            PgMargin.leftMargin = Val(txtLeft.Text) * 56.7
            PgMargin.topMargin = Val(txtTop.Text) * 56.7
            ReportToPreview.PrintOptions.ApplyPageMargins(PgMargin)
            frmPrint.Show()
        Else
            MessageBox.Show("File Not Exit.")
        End If
L0:
        Me.Cursor = Cursors.Default
        Exit Sub
L1:
        MsgBox("Error at frmChallan286 : btnPrint_Click" & vbCrLf & Err.Description, MsgBoxStyle.Information)
        Resume L0
    End Sub

    Private Sub cboBankName_KeyDown(sender As Object, e As KeyEventArgs) Handles cboBankName.KeyDown
        ' The Delete key clears the selection, leaving the box empty; the two handlers below do
        ' the same for their combos.
        If e.KeyCode = Keys.Delete Then
            cboBankName.SelectedIndex = -1
        End If
    End Sub

    Private Sub cboPaymentBank_KeyDown(sender As Object, e As KeyEventArgs) Handles cboPaymentBank.KeyDown
        If e.KeyCode = Keys.Delete Then
            cboPaymentBank.SelectedIndex = -1
        End If
    End Sub

    Private Sub cboState_KeyDown(sender As Object, e As KeyEventArgs) Handles cboState.KeyDown
        If e.KeyCode = Keys.Delete Then
            cboState.SelectedIndex = -1
        End If
    End Sub

    Private Sub btnEPaymentWeb_Click(sender As Object, e As EventArgs) Handles btnEPaymentWeb.Click
        WebEPayment()
    End Sub
    ''' <summary>
    ''' Opens the online tax payment page in frmWebBrowser and pumps messages with DoEvents while it
    ''' is busy and until its ReadyState is Complete. It then calls the page's sendRequest script
    ''' with 286 through a javascript: navigation, waits the same way and shows the browser form. On
    ''' Error Resume Next means a failure at any step only skips that step.
    ''' </summary>
    Private Sub WebEPayment()
        On Error Resume Next
        Me.Cursor = Cursors.WaitCursor
        Dim NewWebBrowserLocation As String = "https://onlineservices.tin.egov-nsdl.com/etaxnew/tdsnontds.jsp"

        frmWebBrowser.WebBrowser1.ScriptErrorsSuppressed = True
        frmWebBrowser.WebBrowser1.Navigate(NewWebBrowserLocation)
        Do While (frmWebBrowser.WebBrowser1.IsBusy() = True)
            Application.DoEvents()
        Loop
        Do While frmWebBrowser.WebBrowser1.ReadyState <> WebBrowserReadyState.Complete
            Application.DoEvents()
        Loop
        frmWebBrowser.WebBrowser1.Navigate("javascript:sendRequest(286)")
        Do While (frmWebBrowser.WebBrowser1.IsBusy() = True)
            Application.DoEvents()
        Loop
        Do While frmWebBrowser.WebBrowser1.ReadyState <> WebBrowserReadyState.Complete
            Application.DoEvents()
        Loop
        frmWebBrowser.Show()
        frmWebBrowser.BringToFront()
        Me.Cursor = Cursors.Default

    End Sub

    Private Sub cboPaymentBank_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboPaymentBank.SelectedIndexChanged
        ' The bank entry built on load is "Col3 | Col1 | Col2 | Col4", so parts 1–3 fill the bank
        ' name, branch and BSR code, trimmed of the spaces around the separators. A typed entry
        ' without "|" leaves these fields unchanged.
        If cboPaymentBank.Text.Contains("|") Then
            txtBankName.Text = Trim(cboPaymentBank.Text.Split("|")(1))
            txtPaymentBank.Text = Trim(cboPaymentBank.Text.Split("|")(2))
            txtBSRCode.Text = Trim(cboPaymentBank.Text.Split("|")(3))

        End If
    End Sub

    Private Sub btnBankMaster_MouseHover(sender As Object, e As EventArgs)

    End Sub

    Private Sub btnBankMaster_MouseLeave(sender As Object, e As EventArgs)

    End Sub

    Private Sub btnRefresh_MouseHover(sender As Object, e As EventArgs)

    End Sub

    Private Sub btnRefresh_MouseLeave(sender As Object, e As EventArgs)

    End Sub

    Private Sub txtLeft_TextChanged(sender As Object, e As EventArgs) Handles txtLeft.TextChanged
        ' Any change marks the margins for saving, including the text set during load; this and
        ' the txtTop handler feed blnMarginChange.
        blnMarginChange = True
    End Sub

    Private Sub txtTop_TextChanged(sender As Object, e As EventArgs) Handles txtTop.TextChanged
        blnMarginChange = True
    End Sub

    Private Sub radOtherTaxes_CheckedChanged(sender As Object, e As EventArgs) Handles radOtherTaxes.CheckedChanged

    End Sub

    Private Sub txtPAN_TextChanged(sender As Object, e As EventArgs) Handles txtPAN.TextChanged
        ' The fourth PAN character selects the payer type: "C" checks radCompany, and anything
        ' else, including a PAN shorter than four characters, checks radOther. This also runs when
        ' load fills the PAN.
        If Mid(txtPAN.Text, 4, 1) = "C" Then
            radCompany.Checked = True
        Else
            radOther.Checked = True
        End If

    End Sub

    Private Sub cboAY_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboAY.SelectedIndexChanged
        ' Only the year used by save changes here; the challan list keeps its current entries
        ' until LoadList runs again.
        strChallanAY = cboAY.Text
    End Sub
End Class
