' Loads one AssesseeInfo row, plus its Bank rows and this year's SchBBank rows, into the form's
' fields and two grids, and writes them back on Save. LoadAssessee refreshes the group list,
' clears every field and sets the read-only state from lblUpdateFlag before filling fields through
' Col and the grids through FillSheet. btnSave_Click reverses this mapping column by column, so
' the column order in FillSheet's name arrays must match the indices the save loops read.
' importprefilauto fills fields from a JSON prefill file without touching the database. Saving in
' Add mode switches the form to Update and leaves the new number in intAssesseeNo.
Imports Newtonsoft.Json.Linq

''' <summary>
''' The assessee details form that the hub (frmAssesseeIndex) embeds in pnlAssesseeMaster for Add,
''' Update and View. lblUpdateFlag holds the mode; the assessee is intAssesseeNo. The columns of
''' AssesseeInfo, Bank and SchBBank are the ones that frmImportAssessee fills from this form.
''' </summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmAssesseeDetails
    Inherits System.Windows.Forms.Form

    Public Sub LoadAssessee()
        RefereshCombo()
        ClearFields()
        ' Read-only state and button visibility are set before the early exits, so Add mode and a
        ' missing assessee number still show a cleared form in the right state.
        SetReadOnly(lblUpdateFlag.Text = "View")
        btnSave.Visible = (lblUpdateFlag.Text <> "View")
        lblReadOnly.Visible = (lblUpdateFlag.Text = "View")
        If lblUpdateFlag.Text = "Add" Then Exit Sub
        ' Zero or a negative number means no assessee is chosen; the fields stay cleared.
        If intAssesseeNo <= 0 Then Exit Sub

        Dim dt As DataTable = GetTable("select * from AssesseeInfo where AssesseeNo=" & intAssesseeNo.ToString)
        ' With no row for the number, the fields stay cleared and the bank grids are left empty as
        ' well.
        If dt.Rows.Count = 0 Then Exit Sub
        Dim dr As DataRow = dt.Rows(0)
        cboPrefix.Text = Col(dr, "Name_Prefix")
        txtFirstName.Text = Col(dr, "FirstName")
        txtMiddleName.Text = Col(dr, "MiddleName")
        txtLastName.Text = Col(dr, "LastName")
        ' Records that carry only the full AssesseeName show it in the last-name box. When the
        ' middle name is empty too, a Save rebuilds AssesseeName from it unchanged.
        If txtFirstName.Text = "" AndAlso txtLastName.Text = "" Then txtLastName.Text = Col(dr, "AssesseeName")
        txtFatherName.Text = Col(dr, "FatherName")
        txtPAN.Text = Col(dr, "PAN")
        txtTAN.Text = Col(dr, "TAN")
        txtOfficeName.Text = Col(dr, "OfficeName")
        txtDOB.Text = Col(dr, "DOB")
        mskDOC.Text = Col(dr, "DOC")
        cboSex.Text = Col(dr, "Sex")
        cboResStatus.Text = Col(dr, "ResidentialStatus")
        txtFlat.Text = Col(dr, "PAFlat")
        txtPerAddr2.Text = Col(dr, "PAPremises")
        txtRoad.Text = Col(dr, "PARoad")
        cboArea.Text = Col(dr, "PAArea")
        cboTown.Text = Col(dr, "PATown")
        txtDistrict.Text = Col(dr, "PADistrict")
        cboState.Text = Col(dr, "PAState")
        cboPin.Text = Col(dr, "PAPin")
        txtSTDCode.Text = Col(dr, "PASTDCode")
        txtPhone.Text = Col(dr, "PAPhone")
        txtMobileNo.Text = Col(dr, "PAMobileNo")
        txteMail.Text = Col(dr, "eFileMail")
        txtTDSeFillingPwd.Text = Col(dr, "PAFax")
        txtTracesPass.Text = Col(dr, "txtTracePWD")
        cboPostOffice.Text = Col(dr, "PAPostOffice")
        ' Flags are stored as the text "True" or "False", so only an exact "True" ticks the box.
        chkResidential.Checked = (Col(dr, "ResAddressFlag") = "True")
        txtFlat1.Text = Col(dr, "RAFlat")
        txtResAddr2.Text = Col(dr, "RAPremises")
        txtRoad1.Text = Col(dr, "RARoad")
        txtArea1.Text = Col(dr, "RAArea")
        cboTown1.Text = Col(dr, "RATown")
        txtDistrict1.Text = Col(dr, "RADistrict")
        cboState1.Text = Col(dr, "RAState")
        cboPin1.Text = Col(dr, "RAPin")
        txtSTDCode1.Text = Col(dr, "RASTDCode")
        txtPhone1.Text = Col(dr, "RAPhone")
        txtMobileNo1.Text = Col(dr, "RAMobile")
        txtFax1.Text = Col(dr, "RAFax")
        txteMail1.Text = Col(dr, "eMail2")
        cboSubGroup.Text = Col(dr, "Assessee_SubGroup")
        txtEFilingPWD.Text = Col(dr, "eFilePwd")
        txtFileNo.Text = Col(dr, "File_No")
        cboWard.Text = Col(dr, "Ward")
        txtAuthName.Text = Col(dr, "AuthName")
        txtAuthFName.Text = Col(dr, "AuthFName")
        txtAuthPAN.Text = Col(dr, "AuthPAN")
        txtAuthDOB.Text = Col(dr, "AuthDOB")
        txtAuthEmailId.Text = Col(dr, "AuthMail")
        cboAuthCapacity.Text = Col(dr, "AuthCap")
        txtAuthPhone.Text = Col(dr, "AuthPhone")
        cboStatus.Text = Col(dr, "status")
        cboSubStatus.Text = Col(dr, "PANSubStatus")
        cboEmployerCategory.Text = Col(dr, "EmpCat")
        txtRegNo.Text = Col(dr, "TrustReg")
        txtAadharNo.Text = Col(dr, "AadharNo")
        txtPassportNo.Text = Col(dr, "PassportNo")
        txtPassportDate.Text = Col(dr, "PassportDate")
        chkMATApplicable.Checked = (Col(dr, "MATApplicable") = "True")
        txtDSCValid.Text = Col(dr, "DSCValid")
        txtDSCPassword.Text = Col(dr, "DSCPassword")
        cboFPI.Text = Col(dr, "FPIApplicable")
        txtSEBIRegNo.Text = Col(dr, "SEBIRegNo")
        txtLEINumber.Text = Col(dr, "LEINumber")
        mskLEIDate.Text = Col(dr, "LEIDate")
        chkRepresentative.Checked = (Col(dr, "RepFlag") = "True")
        txtRepFatherName.Text = Col(dr, "RepfatherName")
        txtRepName.Text = Col(dr, "RepName")
        txtRepAdd.Text = Col(dr, "RepAdd")
        txtRepPAN.Text = Col(dr, "RepPAN")
        txtRepAadhar.Text = Col(dr, "RepAadhar")
        cboRepCapacity.Text = Col(dr, "RepCapacity")
        chk92E.Checked = (Col(dr, "ReturnFile92E") = "True")
        chkAudited.Checked = (Col(dr, "AuditedReturn") = "True")
        chkAAdharlink.Checked = (Col(dr, "AadharLinkStatus") = "True")
        cboCountry.Text = Col(dr, "CountryName")
        txtAadharId.Text = Col(dr, "AadharEnrollId")
        txtZipCode.Text = Col(dr, "ZipCode")
        txtGSTIN.Text = Col(dr, "GSTIN")
        cboDirector.Text = Col(dr, "AssDirector")

        Dim dtBank As DataTable = GetTable("select * from Bank where AssesseeNo=" & intAssesseeNo.ToString)
        ' Names are in grid-column order: entry j fills column j, which matches the column indices
        ' that btnSave_Click reads back.
        Dim bankCols() As String = {"IFSCCode", "BankName", "BranchAddress", "City", "AccountNumber", "AccountType", "ECS", "BSRCode", "MICRCode", "CashDeposited", "SWIFTCode", "CountryName"}
        FillSheet(sprBank_Sheet1, dtBank, bankCols)
        ' Schedule BA rows are kept per assessment year, while Bank rows belong to the assessee
        ' across all years.
        Dim dtSchBA As DataTable = GetTableParams("select * from SchBBank where AssesseeNo=@p0 and AY=@p1", intAssesseeNo, strAY)
        Dim schBACols() As String = {"IFSC", "BankName", "JointHoderName", "AccountNumber", "BalanceAmount", "CashDeposited", "SWIFTCode", "CountryName"}
        FillSheet(sprSchBA_Sheet1, dtSchBA, schBACols)
    End Sub

    Private Function Col(ByVal dr As DataRow, ByVal name As String) As String
        ' Missing columns and database nulls both come back as "", so a table without one of these
        ' columns still loads.
        If Not dr.Table.Columns.Contains(name) OrElse IsDBNull(dr(name)) Then Return ""
        Return dr(name).ToString
    End Function

    Private Sub FillSheet(ByVal sheet As FarPoint.Win.Spread.SheetView, ByVal dt As DataTable, ByVal cols() As String)
        ' Grows the sheet only when needed, leaving one spare row past the data. For example, 5
        ' rows into a 3-row sheet give 6 rows, while a 10-row sheet keeps its 10.
        If dt.Rows.Count > sheet.RowCount Then sheet.RowCount = dt.Rows.Count + 1
        For i As Integer = 0 To dt.Rows.Count - 1
            For j As Integer = 0 To cols.Length - 1
                sheet.Cells(i, j).Value = Col(dt.Rows(i), cols(j))
            Next
        Next
    End Sub

    Private Sub ClearFields()
        ' Only direct children of pnlMain are visited; controls inside a nested container keep
        ' their contents and state.
        For Each ctl As Control In pnlMain.Controls
            If TypeOf ctl Is TextBox OrElse TypeOf ctl Is MaskedTextBox Then
                ctl.Text = ""
            ElseIf TypeOf ctl Is ComboBox Then
                ' SelectedIndex -1 drops the selection, and clearing Text also empties a typed
                ' value that matches no item.
                CType(ctl, ComboBox).SelectedIndex = -1
                ctl.Text = ""
            ElseIf TypeOf ctl Is CheckBox Then
                CType(ctl, CheckBox).Checked = False
            End If
        Next
        ' The final True clears data only, so the cell types and formatting of the grids remain.
        sprBank_Sheet1.ClearRange(0, 0, sprBank_Sheet1.RowCount, sprBank_Sheet1.ColumnCount, True)
        sprSchBA_Sheet1.ClearRange(0, 0, sprSchBA_Sheet1.RowCount, sprSchBA_Sheet1.ColumnCount, True)
    End Sub

    Private Sub SetReadOnly(ByVal blnReadOnly As Boolean)
        For Each ctl As Control In pnlMain.Controls
            ' TextBoxBase covers both TextBox and MaskedTextBox. These become read-only but stay
            ' selectable, while combo boxes, check boxes and grids are disabled outright.
            If TypeOf ctl Is TextBoxBase Then
                CType(ctl, TextBoxBase).ReadOnly = blnReadOnly
            ElseIf TypeOf ctl Is ComboBox OrElse TypeOf ctl Is CheckBox OrElse TypeOf ctl Is FarPoint.Win.Spread.FpSpread Then
                ctl.Enabled = Not blnReadOnly
            End If
        Next
    End Sub

    ''' <summary>View mode: the fields are shown read-only on a grey ground.</summary>
    Public Sub ViewControlColor()
        SetReadOnly(True)
        For Each ctl As Control In pnlMain.Controls
            ' Only text boxes and combo boxes turn grey; LoadAssessee does not set these colours
            ' back.
            If TypeOf ctl Is TextBoxBase OrElse TypeOf ctl Is ComboBox Then ctl.BackColor = SystemColors.Control
        Next
        btnSave.Visible = False
        lblReadOnly.Visible = True
    End Sub

    ''' <summary>Fills the lists kept in Master (groups), so entries saved on frmMaster appear.</summary>
    Public Sub RefereshCombo()
        ' The current text is saved first and restored after the list is rebuilt, so a group typed
        ' but not yet saved stays in the box.
        Dim strGroup As String = cboSubGroup.Text
        cboSubGroup.Items.Clear()
        Dim dt As DataTable = GetTable("select col1 from Master where Description='Group' order by col1")
        For Each dr As DataRow In dt.Rows
            ' Null and empty entries are skipped, so the list holds only group names, in the order
            ' the query sorts them.
            If Not IsDBNull(dr(0)) AndAlso dr(0).ToString <> "" Then cboSubGroup.Items.Add(dr(0).ToString)
        Next
        cboSubGroup.Text = strGroup
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' Either a first or a last name is enough; with both blank the save stops.
        If Trim(txtFirstName.Text) = "" AndAlso Trim(txtLastName.Text) = "" Then
            ShowMessage("Please enter the assessee's name.")
            txtLastName.Focus()
            Exit Sub
        End If
        Dim blnAdd As Boolean = (lblUpdateFlag.Text = "Add")
        ' The duplicate-PAN check runs only when adding with a PAN, and the user may still choose
        ' to add a second record for it.
        If blnAdd AndAlso txtPAN.Text <> "" Then
            Dim AsseName As String = If(GetSqlvalueParams("select AssesseeName from AssesseeInfo where PAN=@p0", txtPAN.Text), "")
            If AsseName.Trim() <> "" Then
                If MsgBox("Assessee Name '" & AsseName & "' with PAN '" & txtPAN.Text & " , is already Added in Software Do you want to Add Again", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
            End If
        End If

        ' Add mode queries AssesseeNo -1, which returns the table's columns with no existing row
        ' to edit. The same StrSql is passed to UpdateDataSet so the write goes to AssesseeInfo.
        StrSql = "select * from AssesseeInfo where AssesseeNo= " & If(blnAdd, "-1", intAssesseeNo.ToString)
        Dim dtInfo As DataTable = GetTable(StrSql)
        Dim dr As DataRow
        ' An Update whose row no longer exists is saved as a new row too. EnableStatus is set only
        ' on new rows, so editing never changes it.
        If blnAdd OrElse dtInfo.Rows.Count = 0 Then
            dr = dtInfo.NewRow
            dr("EnableStatus") = "True"
        Else
            dr = dtInfo.Rows(0)
        End If
        dr("Name_Prefix") = cboPrefix.Text
        dr("FirstName") = txtFirstName.Text
        dr("MiddleName") = txtMiddleName.Text
        dr("LastName") = txtLastName.Text
        dr("FatherName") = txtFatherName.Text
        ' The name is joined without empty parts. First "A", middle "" and last "C" give "A C";
        ' adding middle "B" gives "A B C"; a blank first name trims down to the last name alone.
        If Trim(txtMiddleName.Text) = "" Then
            dr("AssesseeName") = Trim(txtFirstName.Text & " " & txtLastName.Text)
        Else
            dr("AssesseeName") = Trim(txtFirstName.Text & " " & txtMiddleName.Text & " " & txtLastName.Text)
        End If
        dr("PAN") = txtPAN.Text
        dr("TAN") = txtTAN.Text
        dr("OfficeName") = txtOfficeName.Text
        dr("DOB") = txtDOB.Text
        dr("DOC") = mskDOC.Text
        ' Blank choices are replaced by stored defaults: "Select" becomes "", and empty
        ' residential status, status, employer category and country become "Resident",
        ' "Individual", "Others" and "India".
        dr("Sex") = IIf(cboSex.Text = "Select", "", cboSex.Text)
        dr("ResidentialStatus") = IIf(cboResStatus.Text = "", "Resident", cboResStatus.Text)
        dr("PAFlat") = txtFlat.Text
        dr("PAPremises") = txtPerAddr2.Text
        dr("PARoad") = txtRoad.Text
        dr("PAArea") = cboArea.Text
        dr("PATown") = cboTown.Text
        dr("PADistrict") = txtDistrict.Text
        dr("PAState") = cboState.Text
        dr("PAPin") = cboPin.Text
        dr("PASTDCode") = txtSTDCode.Text
        dr("PAPhone") = txtPhone.Text
        dr("PAMobileNo") = txtMobileNo.Text
        dr("eFileMail") = txteMail.Text
        dr("PAFax") = txtTDSeFillingPwd.Text
        dr("txtTracePWD") = txtTracesPass.Text
        dr("PAPostOffice") = cboPostOffice.Text
        dr("ResAddressFlag") = IIf(chkResidential.Checked = True, "True", "False")
        dr("RAFlat") = txtFlat1.Text
        dr("RAPremises") = txtResAddr2.Text
        dr("RARoad") = txtRoad1.Text
        dr("RAArea") = txtArea1.Text
        dr("RATown") = cboTown1.Text
        dr("RADistrict") = txtDistrict1.Text
        dr("RAState") = cboState1.Text
        dr("RAPin") = cboPin1.Text
        dr("RASTDCode") = txtSTDCode1.Text
        dr("RAPhone") = txtPhone1.Text
        dr("RAMobile") = txtMobileNo1.Text
        dr("RAFax") = txtFax1.Text
        dr("eMail2") = txteMail1.Text
        dr("Assessee_SubGroup") = cboSubGroup.Text
        dr("eFilePwd") = txtEFilingPWD.Text
        dr("File_No") = txtFileNo.Text
        dr("Ward") = cboWard.Text
        dr("AuthName") = txtAuthName.Text
        dr("AuthFName") = txtAuthFName.Text
        dr("AuthPAN") = txtAuthPAN.Text
        dr("AuthDOB") = txtAuthDOB.Text
        dr("AuthMail") = txtAuthEmailId.Text
        dr("AuthCap") = cboAuthCapacity.Text
        dr("AuthPhone") = txtAuthPhone.Text
        dr("status") = IIf(cboStatus.Text = "", "Individual", cboStatus.Text)
        dr("PANSubStatus") = cboSubStatus.Text
        dr("EmpCat") = IIf(cboEmployerCategory.Text = "", "Others", cboEmployerCategory.Text)
        dr("TrustReg") = txtRegNo.Text
        dr("AadharNo") = txtAadharNo.Text
        dr("PassportNo") = txtPassportNo.Text
        dr("PassportDate") = txtPassportDate.Text
        dr("MATApplicable") = IIf(chkMATApplicable.Checked = True, "True", "False")
        dr("DSCValid") = txtDSCValid.Text
        dr("DSCPassword") = txtDSCPassword.Text
        dr("FPIApplicable") = cboFPI.Text
        dr("SEBIRegNo") = txtSEBIRegNo.Text
        dr("LEINumber") = txtLEINumber.Text
        dr("LEIDate") = mskLEIDate.Text
        dr("RepFlag") = IIf(chkRepresentative.Checked = True, "True", "False")
        dr("RepfatherName") = txtRepFatherName.Text
        dr("RepName") = txtRepName.Text
        dr("RepAdd") = txtRepAdd.Text
        dr("RepPAN") = txtRepPAN.Text
        dr("RepAadhar") = txtRepAadhar.Text
        dr("RepCapacity") = cboRepCapacity.Text
        dr("ReturnFile92E") = IIf(chk92E.Checked = True, "True", "False")
        dr("AuditedReturn") = IIf(chkAudited.Checked = True, "True", "False")
        dr("AadharLinkStatus") = If(chkAAdharlink.Checked = True, "True", "False")
        dr("CountryName") = If(cboCountry.Text = "", "India", cboCountry.Text)
        dr("AadharEnrollId") = txtAadharId.Text
        dr("ZipCode") = txtZipCode.Text
        dr("GSTIN") = txtGSTIN.Text
        dr("AssDirector") = cboDirector.Text
        ' A new row stays detached until it is added here. An existing row already belongs to
        ' dtInfo, and adding it again would throw.
        If dr.RowState = DataRowState.Detached Then dtInfo.Rows.Add(dr)
        UpdateDataSet(StrSql, dtInfo)

        If blnAdd Then
            ' Must run after UpdateDataSet. The new number is read as the highest AssesseeNo, and
            ' the Bank and Schedule BA rows below are stored under it.
            intAssesseeNo = CInt(Val(GetSqlvalue("select max(AssesseeNo) from AssesseeInfo", Nothing)))
        End If

        ' Bank and Schedule BA rows are replaced by the grids' rows, as frmImportAssessee does.
        RunSql("Delete from Bank where AssesseeNo=" & intAssesseeNo.ToString)
        ' The assessee's Bank rows were just deleted, so this select returns only the columns, and
        ' every grid row up to NonEmptyRowCount is added as a new row.
        StrSql = "select * from Bank where AssesseeNo=" & intAssesseeNo.ToString
        Dim dtBank As DataTable = GetTable(StrSql)
        For i As Integer = 0 To sprBank_Sheet1.NonEmptyRowCount - 1
            Dim drBank As DataRow = dtBank.NewRow
            drBank("AssesseeNo") = intAssesseeNo.ToString
            drBank("IFSCCode") = sprBank_Sheet1.Cells(i, 0).Text
            drBank("BankName") = sprBank_Sheet1.Cells(i, 1).Text
            drBank("BranchAddress") = sprBank_Sheet1.Cells(i, 2).Text
            drBank("City") = sprBank_Sheet1.Cells(i, 3).Text
            drBank("AccountNumber") = sprBank_Sheet1.Cells(i, 4).Text
            drBank("AccountType") = sprBank_Sheet1.Cells(i, 5).Text
            drBank("ECS") = sprBank_Sheet1.Cells(i, 6).Text
            drBank("BSRCode") = sprBank_Sheet1.Cells(i, 7).Text
            drBank("MICRCode") = sprBank_Sheet1.Cells(i, 8).Text
            ' Amounts go through Val, so blank or non-numeric text is stored as 0.
            drBank("CashDeposited") = Val(sprBank_Sheet1.Cells(i, 9).Value)
            drBank("SWIFTCode") = sprBank_Sheet1.Cells(i, 10).Text
            drBank("CountryName") = sprBank_Sheet1.Cells(i, 11).Text
            dtBank.Rows.Add(drBank)
        Next
        UpdateDataSet(StrSql, dtBank)

        ' Only this year's Schedule BA rows are replaced; the same assessee's rows for other years
        ' stay.
        RunSqlParams("Delete from SchBBank where AssesseeNo=@p0 and AY=@p1", intAssesseeNo, strAY)
        StrSql = "select * from SchBBank where AssesseeNo=" & intAssesseeNo.ToString
        Dim dtSchBA As DataTable = GetTable(StrSql)
        For i As Integer = 0 To sprSchBA_Sheet1.NonEmptyRowCount - 1
            Dim drBank As DataRow = dtSchBA.NewRow
            drBank("AssesseeNo") = intAssesseeNo.ToString
            drBank("AY") = strAY
            drBank("IFSC") = sprSchBA_Sheet1.Cells(i, 0).Text
            drBank("BankName") = sprSchBA_Sheet1.Cells(i, 1).Text
            drBank("JointHoderName") = sprSchBA_Sheet1.Cells(i, 2).Text
            drBank("AccountNumber") = sprSchBA_Sheet1.Cells(i, 3).Text
            drBank("BalanceAmount") = sprSchBA_Sheet1.Cells(i, 4).Text
            drBank("CashDeposited") = Val(sprSchBA_Sheet1.Cells(i, 5).Value)
            drBank("SWIFTCode") = sprSchBA_Sheet1.Cells(i, 6).Text
            drBank("CountryName") = sprSchBA_Sheet1.Cells(i, 7).Text
            dtSchBA.Rows.Add(drBank)
        Next
        UpdateDataSet(StrSql, dtSchBA)

        If cboSubGroup.Text <> "" Then
            ' A group typed on this form is added to Master once, so RefereshCombo lists it from
            ' then on.
            If GetSqlvalueParams("select col1 from Master where Description='Group' AND col1=@p0", cboSubGroup.Text) = "" Then
                RunSqlParams("Insert into Master (Description,Col1) values('Group',@p0)", cboSubGroup.Text)
            End If
        End If

        ' Later saves then update the record just written instead of adding another one.
        lblUpdateFlag.Text = "Update"
        ' Refreshes the hub's list so the new or edited name appears there.
        frmAssesseeIndex.LoadAssesseeList()
        ShowMessage("Data Saved Successfully")
    End Sub

    Private Sub btnCancle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancle.Click
        ' The form is hidden rather than closed, and the hub's OpenFlag is reset to 0.
        Me.Hide()
        frmAssesseeIndex.pnlAssesseeMaster.Visible = False
        frmAssesseeIndex.OpenFlag = 0
    End Sub

    ''' <summary>
    ''' Fills the form from a prefill file (JSON) that the e-filing portal gives for the PAN; the
    ''' values are looked up by their names anywhere in the file.
    ''' </summary>
    Public Sub importprefilauto(ByVal strFileName As String)
        ' Unlike LoadAssessee, no fields are cleared first, so values absent from the file keep
        ' what the form already showed.
        Dim jo As JObject = JObject.Parse(IO.File.ReadAllText(strFileName))
        SetFromJson(jo, "firstName", txtFirstName)
        SetFromJson(jo, "middleName", txtMiddleName)
        SetFromJson(jo, "surNameOrOrgName", txtLastName)
        SetFromJson(jo, "pan", txtPAN)
        SetFromJson(jo, "dob", txtDOB)
        SetFromJson(jo, "residenceNo", txtFlat)
        SetFromJson(jo, "residenceName", txtPerAddr2)
        SetFromJson(jo, "roadOrStreet", txtRoad)
        SetFromJson(jo, "localityOrArea", cboArea)
        SetFromJson(jo, "cityOrTownOrDistrict", cboTown)
        SetFromJson(jo, "pinCode", cboPin)
        SetFromJson(jo, "mobileNo", txtMobileNo)
        SetFromJson(jo, "emailAddress", txteMail)
        SetFromJson(jo, "aadhaarCardNo", txtAadharNo)
    End Sub

    Private Sub SetFromJson(ByVal jo As JObject, ByVal strName As String, ByVal ctl As Control)
        ' "$.." searches the whole tree, so "pan" matches at any depth. A missing name leaves the
        ' field untouched, and a name found in more than one place makes SelectToken throw.
        Dim tok As JToken = jo.SelectToken("$.." & strName)
        ' Objects and arrays are skipped, so only single values reach a field, as plain text.
        If tok IsNot Nothing AndAlso tok.Type <> JTokenType.Object AndAlso tok.Type <> JTokenType.Array Then ctl.Text = tok.ToString
    End Sub
End Class
