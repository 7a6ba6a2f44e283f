Partial Class frmAssesseeDetails
    Inherits System.Windows.Forms.Form

    ' The view of the assessee details form in its plainest working form: every control that the
    ' hub, the import and the other screens use, in two columns of captioned fields on a scrolling
    ' panel, with Save and Cancel below.
    Private components As System.ComponentModel.IContainer
    Friend WithEvents pnlMain As System.Windows.Forms.Panel
    Friend WithEvents pnlButtons As System.Windows.Forms.Panel
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnCancle As System.Windows.Forms.Button
    Friend WithEvents lblReadOnly As System.Windows.Forms.Label
    Friend WithEvents lblUpdateFlag As System.Windows.Forms.Label
    Friend WithEvents cboPrefix As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_cboPrefix As System.Windows.Forms.Label
    Friend WithEvents txtFirstName As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txtFirstName As System.Windows.Forms.Label
    Friend WithEvents txtMiddleName As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txtMiddleName As System.Windows.Forms.Label
    Friend WithEvents txtLastName As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txtLastName As System.Windows.Forms.Label
    Friend WithEvents txtFatherName As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txtFatherName As System.Windows.Forms.Label
    Friend WithEvents txtPAN As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txtPAN As System.Windows.Forms.Label
    Friend WithEvents cboStatus As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_cboStatus As System.Windows.Forms.Label
    Friend WithEvents cboSubStatus As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_cboSubStatus As System.Windows.Forms.Label
    Friend WithEvents txtDOB As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txtDOB As System.Windows.Forms.Label
    Friend WithEvents mskDOC As System.Windows.Forms.MaskedTextBox
    Friend WithEvents lbl_mskDOC As System.Windows.Forms.Label
    Friend WithEvents cboSex As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_cboSex As System.Windows.Forms.Label
    Friend WithEvents cboResStatus As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_cboResStatus As System.Windows.Forms.Label
    Friend WithEvents cboEmployerCategory As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_cboEmployerCategory As System.Windows.Forms.Label
    Friend WithEvents txtAadharNo As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txtAadharNo As System.Windows.Forms.Label
    Friend WithEvents txtAadharId As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txtAadharId As System.Windows.Forms.Label
    Friend WithEvents chkAAdharlink As System.Windows.Forms.CheckBox
    Friend WithEvents txtPassportNo As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txtPassportNo As System.Windows.Forms.Label
    Friend WithEvents txtPassportDate As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txtPassportDate As System.Windows.Forms.Label
    Friend WithEvents txtTAN As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txtTAN As System.Windows.Forms.Label
    Friend WithEvents txtOfficeName As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txtOfficeName As System.Windows.Forms.Label
    Friend WithEvents txtFileNo As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txtFileNo As System.Windows.Forms.Label
    Friend WithEvents cboWard As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_cboWard As System.Windows.Forms.Label
    Friend WithEvents cboSubGroup As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_cboSubGroup As System.Windows.Forms.Label
    Friend WithEvents txtGSTIN As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txtGSTIN As System.Windows.Forms.Label
    Friend WithEvents cboDirector As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_cboDirector As System.Windows.Forms.Label
    Friend WithEvents lblSection1 As System.Windows.Forms.Label
    Friend WithEvents txtFlat As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txtFlat As System.Windows.Forms.Label
    Friend WithEvents txtPerAddr2 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txtPerAddr2 As System.Windows.Forms.Label
    Friend WithEvents txtRoad As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txtRoad As System.Windows.Forms.Label
    Friend WithEvents cboArea As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_cboArea As System.Windows.Forms.Label
    Friend WithEvents cboTown As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_cboTown As System.Windows.Forms.Label
    Friend WithEvents txtDistrict As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txtDistrict As System.Windows.Forms.Label
    Friend WithEvents cboState As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_cboState As System.Windows.Forms.Label
    Friend WithEvents cboPin As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_cboPin As System.Windows.Forms.Label
    Friend WithEvents cboCountry As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_cboCountry As System.Windows.Forms.Label
    Friend WithEvents txtZipCode As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txtZipCode As System.Windows.Forms.Label
    Friend WithEvents cboPostOffice As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_cboPostOffice As System.Windows.Forms.Label
    Friend WithEvents txtSTDCode As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txtSTDCode As System.Windows.Forms.Label
    Friend WithEvents txtPhone As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txtPhone As System.Windows.Forms.Label
    Friend WithEvents txtMobileNo As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txtMobileNo As System.Windows.Forms.Label
    Friend WithEvents txteMail As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txteMail As System.Windows.Forms.Label
    Friend WithEvents lblSection2 As System.Windows.Forms.Label
    Friend WithEvents chkResidential As System.Windows.Forms.CheckBox
    Friend WithEvents txtFlat1 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txtFlat1 As System.Windows.Forms.Label
    Friend WithEvents txtResAddr2 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txtResAddr2 As System.Windows.Forms.Label
    Friend WithEvents txtRoad1 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txtRoad1 As System.Windows.Forms.Label
    Friend WithEvents txtArea1 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txtArea1 As System.Windows.Forms.Label
    Friend WithEvents cboTown1 As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_cboTown1 As System.Windows.Forms.Label
    Friend WithEvents txtDistrict1 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txtDistrict1 As System.Windows.Forms.Label
    Friend WithEvents cboState1 As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_cboState1 As System.Windows.Forms.Label
    Friend WithEvents cboPin1 As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_cboPin1 As System.Windows.Forms.Label
    Friend WithEvents txtSTDCode1 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txtSTDCode1 As System.Windows.Forms.Label
    Friend WithEvents txtPhone1 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txtPhone1 As System.Windows.Forms.Label
    Friend WithEvents txtMobileNo1 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txtMobileNo1 As System.Windows.Forms.Label
    Friend WithEvents txtFax1 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txtFax1 As System.Windows.Forms.Label
    Friend WithEvents txteMail1 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txteMail1 As System.Windows.Forms.Label
    Friend WithEvents lblSection3 As System.Windows.Forms.Label
    Friend WithEvents txtEFilingPWD As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txtEFilingPWD As System.Windows.Forms.Label
    Friend WithEvents txtTDSeFillingPwd As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txtTDSeFillingPwd As System.Windows.Forms.Label
    Friend WithEvents txtTracesPass As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txtTracesPass As System.Windows.Forms.Label
    Friend WithEvents txtDSCPassword As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txtDSCPassword As System.Windows.Forms.Label
    Friend WithEvents txtDSCValid As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txtDSCValid As System.Windows.Forms.Label
    Friend WithEvents lblSection4 As System.Windows.Forms.Label
    Friend WithEvents txtAuthName As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txtAuthName As System.Windows.Forms.Label
    Friend WithEvents txtAuthFName As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txtAuthFName As System.Windows.Forms.Label
    Friend WithEvents txtAuthPAN As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txtAuthPAN As System.Windows.Forms.Label
    Friend WithEvents txtAuthDOB As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txtAuthDOB As System.Windows.Forms.Label
    Friend WithEvents txtAuthEmailId As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txtAuthEmailId As System.Windows.Forms.Label
    Friend WithEvents cboAuthCapacity As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_cboAuthCapacity As System.Windows.Forms.Label
    Friend WithEvents txtAuthPhone As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txtAuthPhone As System.Windows.Forms.Label
    Friend WithEvents chkRepresentative As System.Windows.Forms.CheckBox
    Friend WithEvents txtRepName As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txtRepName As System.Windows.Forms.Label
    Friend WithEvents txtRepFatherName As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txtRepFatherName As System.Windows.Forms.Label
    Friend WithEvents txtRepAdd As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txtRepAdd As System.Windows.Forms.Label
    Friend WithEvents txtRepPAN As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txtRepPAN As System.Windows.Forms.Label
    Friend WithEvents txtRepAadhar As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txtRepAadhar As System.Windows.Forms.Label
    Friend WithEvents cboRepCapacity As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_cboRepCapacity As System.Windows.Forms.Label
    Friend WithEvents lblSection5 As System.Windows.Forms.Label
    Friend WithEvents txtRegNo As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txtRegNo As System.Windows.Forms.Label
    Friend WithEvents chkMATApplicable As System.Windows.Forms.CheckBox
    Friend WithEvents cboFPI As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_cboFPI As System.Windows.Forms.Label
    Friend WithEvents txtSEBIRegNo As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txtSEBIRegNo As System.Windows.Forms.Label
    Friend WithEvents txtLEINumber As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txtLEINumber As System.Windows.Forms.Label
    Friend WithEvents mskLEIDate As System.Windows.Forms.MaskedTextBox
    Friend WithEvents lbl_mskLEIDate As System.Windows.Forms.Label
    Friend WithEvents chk92E As System.Windows.Forms.CheckBox
    Friend WithEvents chkAudited As System.Windows.Forms.CheckBox
    Friend WithEvents lblSection6 As System.Windows.Forms.Label
    Friend WithEvents sprBank As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprBank_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents lblSection7 As System.Windows.Forms.Label
    Friend WithEvents sprSchBA As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprSchBA_Sheet1 As FarPoint.Win.Spread.SheetView

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.pnlMain = New System.Windows.Forms.Panel()
        Me.pnlButtons = New System.Windows.Forms.Panel()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnCancle = New System.Windows.Forms.Button()
        Me.lblReadOnly = New System.Windows.Forms.Label()
        Me.lblUpdateFlag = New System.Windows.Forms.Label()
        Me.cboPrefix = New System.Windows.Forms.ComboBox()
        Me.lbl_cboPrefix = New System.Windows.Forms.Label()
        Me.txtFirstName = New System.Windows.Forms.TextBox()
        Me.lbl_txtFirstName = New System.Windows.Forms.Label()
        Me.txtMiddleName = New System.Windows.Forms.TextBox()
        Me.lbl_txtMiddleName = New System.Windows.Forms.Label()
        Me.txtLastName = New System.Windows.Forms.TextBox()
        Me.lbl_txtLastName = New System.Windows.Forms.Label()
        Me.txtFatherName = New System.Windows.Forms.TextBox()
        Me.lbl_txtFatherName = New System.Windows.Forms.Label()
        Me.txtPAN = New System.Windows.Forms.TextBox()
        Me.lbl_txtPAN = New System.Windows.Forms.Label()
        Me.cboStatus = New System.Windows.Forms.ComboBox()
        Me.lbl_cboStatus = New System.Windows.Forms.Label()
        Me.cboSubStatus = New System.Windows.Forms.ComboBox()
        Me.lbl_cboSubStatus = New System.Windows.Forms.Label()
        Me.txtDOB = New System.Windows.Forms.TextBox()
        Me.lbl_txtDOB = New System.Windows.Forms.Label()
        Me.mskDOC = New System.Windows.Forms.MaskedTextBox()
        Me.lbl_mskDOC = New System.Windows.Forms.Label()
        Me.cboSex = New System.Windows.Forms.ComboBox()
        Me.lbl_cboSex = New System.Windows.Forms.Label()
        Me.cboResStatus = New System.Windows.Forms.ComboBox()
        Me.lbl_cboResStatus = New System.Windows.Forms.Label()
        Me.cboEmployerCategory = New System.Windows.Forms.ComboBox()
        Me.lbl_cboEmployerCategory = New System.Windows.Forms.Label()
        Me.txtAadharNo = New System.Windows.Forms.TextBox()
        Me.lbl_txtAadharNo = New System.Windows.Forms.Label()
        Me.txtAadharId = New System.Windows.Forms.TextBox()
        Me.lbl_txtAadharId = New System.Windows.Forms.Label()
        Me.chkAAdharlink = New System.Windows.Forms.CheckBox()
        Me.txtPassportNo = New System.Windows.Forms.TextBox()
        Me.lbl_txtPassportNo = New System.Windows.Forms.Label()
        Me.txtPassportDate = New System.Windows.Forms.TextBox()
        Me.lbl_txtPassportDate = New System.Windows.Forms.Label()
        Me.txtTAN = New System.Windows.Forms.TextBox()
        Me.lbl_txtTAN = New System.Windows.Forms.Label()
        Me.txtOfficeName = New System.Windows.Forms.TextBox()
        Me.lbl_txtOfficeName = New System.Windows.Forms.Label()
        Me.txtFileNo = New System.Windows.Forms.TextBox()
        Me.lbl_txtFileNo = New System.Windows.Forms.Label()
        Me.cboWard = New System.Windows.Forms.ComboBox()
        Me.lbl_cboWard = New System.Windows.Forms.Label()
        Me.cboSubGroup = New System.Windows.Forms.ComboBox()
        Me.lbl_cboSubGroup = New System.Windows.Forms.Label()
        Me.txtGSTIN = New System.Windows.Forms.TextBox()
        Me.lbl_txtGSTIN = New System.Windows.Forms.Label()
        Me.cboDirector = New System.Windows.Forms.ComboBox()
        Me.lbl_cboDirector = New System.Windows.Forms.Label()
        Me.lblSection1 = New System.Windows.Forms.Label()
        Me.txtFlat = New System.Windows.Forms.TextBox()
        Me.lbl_txtFlat = New System.Windows.Forms.Label()
        Me.txtPerAddr2 = New System.Windows.Forms.TextBox()
        Me.lbl_txtPerAddr2 = New System.Windows.Forms.Label()
        Me.txtRoad = New System.Windows.Forms.TextBox()
        Me.lbl_txtRoad = New System.Windows.Forms.Label()
        Me.cboArea = New System.Windows.Forms.ComboBox()
        Me.lbl_cboArea = New System.Windows.Forms.Label()
        Me.cboTown = New System.Windows.Forms.ComboBox()
        Me.lbl_cboTown = New System.Windows.Forms.Label()
        Me.txtDistrict = New System.Windows.Forms.TextBox()
        Me.lbl_txtDistrict = New System.Windows.Forms.Label()
        Me.cboState = New System.Windows.Forms.ComboBox()
        Me.lbl_cboState = New System.Windows.Forms.Label()
        Me.cboPin = New System.Windows.Forms.ComboBox()
        Me.lbl_cboPin = New System.Windows.Forms.Label()
        Me.cboCountry = New System.Windows.Forms.ComboBox()
        Me.lbl_cboCountry = New System.Windows.Forms.Label()
        Me.txtZipCode = New System.Windows.Forms.TextBox()
        Me.lbl_txtZipCode = New System.Windows.Forms.Label()
        Me.cboPostOffice = New System.Windows.Forms.ComboBox()
        Me.lbl_cboPostOffice = New System.Windows.Forms.Label()
        Me.txtSTDCode = New System.Windows.Forms.TextBox()
        Me.lbl_txtSTDCode = New System.Windows.Forms.Label()
        Me.txtPhone = New System.Windows.Forms.TextBox()
        Me.lbl_txtPhone = New System.Windows.Forms.Label()
        Me.txtMobileNo = New System.Windows.Forms.TextBox()
        Me.lbl_txtMobileNo = New System.Windows.Forms.Label()
        Me.txteMail = New System.Windows.Forms.TextBox()
        Me.lbl_txteMail = New System.Windows.Forms.Label()
        Me.lblSection2 = New System.Windows.Forms.Label()
        Me.chkResidential = New System.Windows.Forms.CheckBox()
        Me.txtFlat1 = New System.Windows.Forms.TextBox()
        Me.lbl_txtFlat1 = New System.Windows.Forms.Label()
        Me.txtResAddr2 = New System.Windows.Forms.TextBox()
        Me.lbl_txtResAddr2 = New System.Windows.Forms.Label()
        Me.txtRoad1 = New System.Windows.Forms.TextBox()
        Me.lbl_txtRoad1 = New System.Windows.Forms.Label()
        Me.txtArea1 = New System.Windows.Forms.TextBox()
        Me.lbl_txtArea1 = New System.Windows.Forms.Label()
        Me.cboTown1 = New System.Windows.Forms.ComboBox()
        Me.lbl_cboTown1 = New System.Windows.Forms.Label()
        Me.txtDistrict1 = New System.Windows.Forms.TextBox()
        Me.lbl_txtDistrict1 = New System.Windows.Forms.Label()
        Me.cboState1 = New System.Windows.Forms.ComboBox()
        Me.lbl_cboState1 = New System.Windows.Forms.Label()
        Me.cboPin1 = New System.Windows.Forms.ComboBox()
        Me.lbl_cboPin1 = New System.Windows.Forms.Label()
        Me.txtSTDCode1 = New System.Windows.Forms.TextBox()
        Me.lbl_txtSTDCode1 = New System.Windows.Forms.Label()
        Me.txtPhone1 = New System.Windows.Forms.TextBox()
        Me.lbl_txtPhone1 = New System.Windows.Forms.Label()
        Me.txtMobileNo1 = New System.Windows.Forms.TextBox()
        Me.lbl_txtMobileNo1 = New System.Windows.Forms.Label()
        Me.txtFax1 = New System.Windows.Forms.TextBox()
        Me.lbl_txtFax1 = New System.Windows.Forms.Label()
        Me.txteMail1 = New System.Windows.Forms.TextBox()
        Me.lbl_txteMail1 = New System.Windows.Forms.Label()
        Me.lblSection3 = New System.Windows.Forms.Label()
        Me.txtEFilingPWD = New System.Windows.Forms.TextBox()
        Me.lbl_txtEFilingPWD = New System.Windows.Forms.Label()
        Me.txtTDSeFillingPwd = New System.Windows.Forms.TextBox()
        Me.lbl_txtTDSeFillingPwd = New System.Windows.Forms.Label()
        Me.txtTracesPass = New System.Windows.Forms.TextBox()
        Me.lbl_txtTracesPass = New System.Windows.Forms.Label()
        Me.txtDSCPassword = New System.Windows.Forms.TextBox()
        Me.lbl_txtDSCPassword = New System.Windows.Forms.Label()
        Me.txtDSCValid = New System.Windows.Forms.TextBox()
        Me.lbl_txtDSCValid = New System.Windows.Forms.Label()
        Me.lblSection4 = New System.Windows.Forms.Label()
        Me.txtAuthName = New System.Windows.Forms.TextBox()
        Me.lbl_txtAuthName = New System.Windows.Forms.Label()
        Me.txtAuthFName = New System.Windows.Forms.TextBox()
        Me.lbl_txtAuthFName = New System.Windows.Forms.Label()
        Me.txtAuthPAN = New System.Windows.Forms.TextBox()
        Me.lbl_txtAuthPAN = New System.Windows.Forms.Label()
        Me.txtAuthDOB = New System.Windows.Forms.TextBox()
        Me.lbl_txtAuthDOB = New System.Windows.Forms.Label()
        Me.txtAuthEmailId = New System.Windows.Forms.TextBox()
        Me.lbl_txtAuthEmailId = New System.Windows.Forms.Label()
        Me.cboAuthCapacity = New System.Windows.Forms.ComboBox()
        Me.lbl_cboAuthCapacity = New System.Windows.Forms.Label()
        Me.txtAuthPhone = New System.Windows.Forms.TextBox()
        Me.lbl_txtAuthPhone = New System.Windows.Forms.Label()
        Me.chkRepresentative = New System.Windows.Forms.CheckBox()
        Me.txtRepName = New System.Windows.Forms.TextBox()
        Me.lbl_txtRepName = New System.Windows.Forms.Label()
        Me.txtRepFatherName = New System.Windows.Forms.TextBox()
        Me.lbl_txtRepFatherName = New System.Windows.Forms.Label()
        Me.txtRepAdd = New System.Windows.Forms.TextBox()
        Me.lbl_txtRepAdd = New System.Windows.Forms.Label()
        Me.txtRepPAN = New System.Windows.Forms.TextBox()
        Me.lbl_txtRepPAN = New System.Windows.Forms.Label()
        Me.txtRepAadhar = New System.Windows.Forms.TextBox()
        Me.lbl_txtRepAadhar = New System.Windows.Forms.Label()
        Me.cboRepCapacity = New System.Windows.Forms.ComboBox()
        Me.lbl_cboRepCapacity = New System.Windows.Forms.Label()
        Me.lblSection5 = New System.Windows.Forms.Label()
        Me.txtRegNo = New System.Windows.Forms.TextBox()
        Me.lbl_txtRegNo = New System.Windows.Forms.Label()
        Me.chkMATApplicable = New System.Windows.Forms.CheckBox()
        Me.cboFPI = New System.Windows.Forms.ComboBox()
        Me.lbl_cboFPI = New System.Windows.Forms.Label()
        Me.txtSEBIRegNo = New System.Windows.Forms.TextBox()
        Me.lbl_txtSEBIRegNo = New System.Windows.Forms.Label()
        Me.txtLEINumber = New System.Windows.Forms.TextBox()
        Me.lbl_txtLEINumber = New System.Windows.Forms.Label()
        Me.mskLEIDate = New System.Windows.Forms.MaskedTextBox()
        Me.lbl_mskLEIDate = New System.Windows.Forms.Label()
        Me.chk92E = New System.Windows.Forms.CheckBox()
        Me.chkAudited = New System.Windows.Forms.CheckBox()
        Me.lblSection6 = New System.Windows.Forms.Label()
        Me.sprBank = New FarPoint.Win.Spread.FpSpread()
        Me.sprBank_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.lblSection7 = New System.Windows.Forms.Label()
        Me.sprSchBA = New FarPoint.Win.Spread.FpSpread()
        Me.sprSchBA_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.lbl_cboPrefix.Location = New System.Drawing.Point(8, 11)
        Me.lbl_cboPrefix.Name = "lbl_cboPrefix"
        Me.lbl_cboPrefix.Size = New System.Drawing.Size(125, 18)
        Me.lbl_cboPrefix.Text = "Prefix"
        Me.cboPrefix.Location = New System.Drawing.Point(136, 8)
        Me.cboPrefix.Name = "cboPrefix"
        Me.cboPrefix.Size = New System.Drawing.Size(150, 22)
        Me.cboPrefix.Items.AddRange(New Object() {"Mr.", "Ms.", "Mrs.", "M/s.", "Dr."})
        Me.lbl_txtFirstName.Location = New System.Drawing.Point(298, 11)
        Me.lbl_txtFirstName.Name = "lbl_txtFirstName"
        Me.lbl_txtFirstName.Size = New System.Drawing.Size(125, 18)
        Me.lbl_txtFirstName.Text = "First Name"
        Me.txtFirstName.Location = New System.Drawing.Point(426, 8)
        Me.txtFirstName.Name = "txtFirstName"
        Me.txtFirstName.Size = New System.Drawing.Size(150, 22)
        Me.lbl_txtMiddleName.Location = New System.Drawing.Point(8, 39)
        Me.lbl_txtMiddleName.Name = "lbl_txtMiddleName"
        Me.lbl_txtMiddleName.Size = New System.Drawing.Size(125, 18)
        Me.lbl_txtMiddleName.Text = "Middle Name"
        Me.txtMiddleName.Location = New System.Drawing.Point(136, 36)
        Me.txtMiddleName.Name = "txtMiddleName"
        Me.txtMiddleName.Size = New System.Drawing.Size(150, 22)
        Me.lbl_txtLastName.Location = New System.Drawing.Point(298, 39)
        Me.lbl_txtLastName.Name = "lbl_txtLastName"
        Me.lbl_txtLastName.Size = New System.Drawing.Size(125, 18)
        Me.lbl_txtLastName.Text = "Last Name / Name"
        Me.txtLastName.Location = New System.Drawing.Point(426, 36)
        Me.txtLastName.Name = "txtLastName"
        Me.txtLastName.Size = New System.Drawing.Size(150, 22)
        Me.lbl_txtFatherName.Location = New System.Drawing.Point(8, 67)
        Me.lbl_txtFatherName.Name = "lbl_txtFatherName"
        Me.lbl_txtFatherName.Size = New System.Drawing.Size(125, 18)
        Me.lbl_txtFatherName.Text = "Father's Name"
        Me.txtFatherName.Location = New System.Drawing.Point(136, 64)
        Me.txtFatherName.Name = "txtFatherName"
        Me.txtFatherName.Size = New System.Drawing.Size(150, 22)
        Me.lbl_txtPAN.Location = New System.Drawing.Point(298, 67)
        Me.lbl_txtPAN.Name = "lbl_txtPAN"
        Me.lbl_txtPAN.Size = New System.Drawing.Size(125, 18)
        Me.lbl_txtPAN.Text = "PAN"
        Me.txtPAN.Location = New System.Drawing.Point(426, 64)
        Me.txtPAN.Name = "txtPAN"
        Me.txtPAN.Size = New System.Drawing.Size(150, 22)
        Me.lbl_cboStatus.Location = New System.Drawing.Point(8, 95)
        Me.lbl_cboStatus.Name = "lbl_cboStatus"
        Me.lbl_cboStatus.Size = New System.Drawing.Size(125, 18)
        Me.lbl_cboStatus.Text = "Status"
        Me.cboStatus.Location = New System.Drawing.Point(136, 92)
        Me.cboStatus.Name = "cboStatus"
        Me.cboStatus.Size = New System.Drawing.Size(150, 22)
        Me.cboStatus.Items.AddRange(New Object() {"Individual", "HUF", "Firm", "Professional Firm", "Unregistered Firm", "Limited Liability Firm", "AOP", "AOP(Trust)", "Trust/Institution Regd u/s 12A", "BOI", "Co-operative Society", "Private Company", "Public Company", "Foreign Company", "Local Authority", "Artificial Juridical Person", "Private Discretionary Trust"})
        Me.lbl_cboSubStatus.Location = New System.Drawing.Point(298, 95)
        Me.lbl_cboSubStatus.Name = "lbl_cboSubStatus"
        Me.lbl_cboSubStatus.Size = New System.Drawing.Size(125, 18)
        Me.lbl_cboSubStatus.Text = "Sub Status"
        Me.cboSubStatus.Location = New System.Drawing.Point(426, 92)
        Me.cboSubStatus.Name = "cboSubStatus"
        Me.cboSubStatus.Size = New System.Drawing.Size(150, 22)
        Me.lbl_txtDOB.Location = New System.Drawing.Point(8, 123)
        Me.lbl_txtDOB.Name = "lbl_txtDOB"
        Me.lbl_txtDOB.Size = New System.Drawing.Size(125, 18)
        Me.lbl_txtDOB.Text = "Date of Birth"
        Me.txtDOB.Location = New System.Drawing.Point(136, 120)
        Me.txtDOB.Name = "txtDOB"
        Me.txtDOB.Size = New System.Drawing.Size(150, 22)
        Me.lbl_mskDOC.Location = New System.Drawing.Point(298, 123)
        Me.lbl_mskDOC.Name = "lbl_mskDOC"
        Me.lbl_mskDOC.Size = New System.Drawing.Size(125, 18)
        Me.lbl_mskDOC.Text = "Date of Commencement"
        Me.mskDOC.Location = New System.Drawing.Point(426, 120)
        Me.mskDOC.Name = "mskDOC"
        Me.mskDOC.Size = New System.Drawing.Size(150, 22)
        Me.mskDOC.Mask = "00/00/0000"
        Me.lbl_cboSex.Location = New System.Drawing.Point(8, 151)
        Me.lbl_cboSex.Name = "lbl_cboSex"
        Me.lbl_cboSex.Size = New System.Drawing.Size(125, 18)
        Me.lbl_cboSex.Text = "Gender"
        Me.cboSex.Location = New System.Drawing.Point(136, 148)
        Me.cboSex.Name = "cboSex"
        Me.cboSex.Size = New System.Drawing.Size(150, 22)
        Me.cboSex.Items.AddRange(New Object() {"Select", "Male", "Female", "Transgender"})
        Me.lbl_cboResStatus.Location = New System.Drawing.Point(298, 151)
        Me.lbl_cboResStatus.Name = "lbl_cboResStatus"
        Me.lbl_cboResStatus.Size = New System.Drawing.Size(125, 18)
        Me.lbl_cboResStatus.Text = "Residential Status"
        Me.cboResStatus.Location = New System.Drawing.Point(426, 148)
        Me.cboResStatus.Name = "cboResStatus"
        Me.cboResStatus.Size = New System.Drawing.Size(150, 22)
        Me.cboResStatus.Items.AddRange(New Object() {"Resident", "Non-Resident", "R-NOR"})
        Me.lbl_cboEmployerCategory.Location = New System.Drawing.Point(8, 179)
        Me.lbl_cboEmployerCategory.Name = "lbl_cboEmployerCategory"
        Me.lbl_cboEmployerCategory.Size = New System.Drawing.Size(125, 18)
        Me.lbl_cboEmployerCategory.Text = "Employer Category"
        Me.cboEmployerCategory.Location = New System.Drawing.Point(136, 176)
        Me.cboEmployerCategory.Name = "cboEmployerCategory"
        Me.cboEmployerCategory.Size = New System.Drawing.Size(150, 22)
        Me.cboEmployerCategory.Items.AddRange(New Object() {"Central Government", "State Government", "Public Sector Unit", "Pensioners", "Others", "Not Applicable"})
        Me.lbl_txtAadharNo.Location = New System.Drawing.Point(298, 179)
        Me.lbl_txtAadharNo.Name = "lbl_txtAadharNo"
        Me.lbl_txtAadharNo.Size = New System.Drawing.Size(125, 18)
        Me.lbl_txtAadharNo.Text = "Aadhaar No."
        Me.txtAadharNo.Location = New System.Drawing.Point(426, 176)
        Me.txtAadharNo.Name = "txtAadharNo"
        Me.txtAadharNo.Size = New System.Drawing.Size(150, 22)
        Me.lbl_txtAadharId.Location = New System.Drawing.Point(8, 207)
        Me.lbl_txtAadharId.Name = "lbl_txtAadharId"
        Me.lbl_txtAadharId.Size = New System.Drawing.Size(125, 18)
        Me.lbl_txtAadharId.Text = "Aadhaar Enrolment Id"
        Me.txtAadharId.Location = New System.Drawing.Point(136, 204)
        Me.txtAadharId.Name = "txtAadharId"
        Me.txtAadharId.Size = New System.Drawing.Size(150, 22)
        Me.chkAAdharlink.AutoSize = True
        Me.chkAAdharlink.Location = New System.Drawing.Point(298, 204)
        Me.chkAAdharlink.Name = "chkAAdharlink"
        Me.chkAAdharlink.Text = "Aadhaar linked with PAN"
        Me.lbl_txtPassportNo.Location = New System.Drawing.Point(8, 235)
        Me.lbl_txtPassportNo.Name = "lbl_txtPassportNo"
        Me.lbl_txtPassportNo.Size = New System.Drawing.Size(125, 18)
        Me.lbl_txtPassportNo.Text = "Passport No."
        Me.txtPassportNo.Location = New System.Drawing.Point(136, 232)
        Me.txtPassportNo.Name = "txtPassportNo"
        Me.txtPassportNo.Size = New System.Drawing.Size(150, 22)
        Me.lbl_txtPassportDate.Location = New System.Drawing.Point(298, 235)
        Me.lbl_txtPassportDate.Name = "lbl_txtPassportDate"
        Me.lbl_txtPassportDate.Size = New System.Drawing.Size(125, 18)
        Me.lbl_txtPassportDate.Text = "Passport Date"
        Me.txtPassportDate.Location = New System.Drawing.Point(426, 232)
        Me.txtPassportDate.Name = "txtPassportDate"
        Me.txtPassportDate.Size = New System.Drawing.Size(150, 22)
        Me.lbl_txtTAN.Location = New System.Drawing.Point(8, 263)
        Me.lbl_txtTAN.Name = "lbl_txtTAN"
        Me.lbl_txtTAN.Size = New System.Drawing.Size(125, 18)
        Me.lbl_txtTAN.Text = "TAN"
        Me.txtTAN.Location = New System.Drawing.Point(136, 260)
        Me.txtTAN.Name = "txtTAN"
        Me.txtTAN.Size = New System.Drawing.Size(150, 22)
        Me.lbl_txtOfficeName.Location = New System.Drawing.Point(298, 263)
        Me.lbl_txtOfficeName.Name = "lbl_txtOfficeName"
        Me.lbl_txtOfficeName.Size = New System.Drawing.Size(125, 18)
        Me.lbl_txtOfficeName.Text = "Office Name"
        Me.txtOfficeName.Location = New System.Drawing.Point(426, 260)
        Me.txtOfficeName.Name = "txtOfficeName"
        Me.txtOfficeName.Size = New System.Drawing.Size(150, 22)
        Me.lbl_txtFileNo.Location = New System.Drawing.Point(8, 291)
        Me.lbl_txtFileNo.Name = "lbl_txtFileNo"
        Me.lbl_txtFileNo.Size = New System.Drawing.Size(125, 18)
        Me.lbl_txtFileNo.Text = "File No."
        Me.txtFileNo.Location = New System.Drawing.Point(136, 288)
        Me.txtFileNo.Name = "txtFileNo"
        Me.txtFileNo.Size = New System.Drawing.Size(150, 22)
        Me.lbl_cboWard.Location = New System.Drawing.Point(298, 291)
        Me.lbl_cboWard.Name = "lbl_cboWard"
        Me.lbl_cboWard.Size = New System.Drawing.Size(125, 18)
        Me.lbl_cboWard.Text = "Ward"
        Me.cboWard.Location = New System.Drawing.Point(426, 288)
        Me.cboWard.Name = "cboWard"
        Me.cboWard.Size = New System.Drawing.Size(150, 22)
        Me.lbl_cboSubGroup.Location = New System.Drawing.Point(8, 319)
        Me.lbl_cboSubGroup.Name = "lbl_cboSubGroup"
        Me.lbl_cboSubGroup.Size = New System.Drawing.Size(125, 18)
        Me.lbl_cboSubGroup.Text = "Group"
        Me.cboSubGroup.Location = New System.Drawing.Point(136, 316)
        Me.cboSubGroup.Name = "cboSubGroup"
        Me.cboSubGroup.Size = New System.Drawing.Size(150, 22)
        Me.lbl_txtGSTIN.Location = New System.Drawing.Point(298, 319)
        Me.lbl_txtGSTIN.Name = "lbl_txtGSTIN"
        Me.lbl_txtGSTIN.Size = New System.Drawing.Size(125, 18)
        Me.lbl_txtGSTIN.Text = "GSTIN"
        Me.txtGSTIN.Location = New System.Drawing.Point(426, 316)
        Me.txtGSTIN.Name = "txtGSTIN"
        Me.txtGSTIN.Size = New System.Drawing.Size(150, 22)
        Me.lbl_cboDirector.Location = New System.Drawing.Point(8, 347)
        Me.lbl_cboDirector.Name = "lbl_cboDirector"
        Me.lbl_cboDirector.Size = New System.Drawing.Size(125, 18)
        Me.lbl_cboDirector.Text = "Director"
        Me.cboDirector.Location = New System.Drawing.Point(136, 344)
        Me.cboDirector.Name = "cboDirector"
        Me.cboDirector.Size = New System.Drawing.Size(150, 22)
        Me.cboDirector.Items.AddRange(New Object() {"Yes", "No"})
        Me.lblSection1.AutoSize = True
        Me.lblSection1.Font = New System.Drawing.Font(Me.Font, System.Drawing.FontStyle.Bold)
        Me.lblSection1.Location = New System.Drawing.Point(8, 378)
        Me.lblSection1.Name = "lblSection1"
        Me.lblSection1.Text = "Permanent address"
        Me.lbl_txtFlat.Location = New System.Drawing.Point(8, 405)
        Me.lbl_txtFlat.Name = "lbl_txtFlat"
        Me.lbl_txtFlat.Size = New System.Drawing.Size(125, 18)
        Me.lbl_txtFlat.Text = "Flat / Door"
        Me.txtFlat.Location = New System.Drawing.Point(136, 402)
        Me.txtFlat.Name = "txtFlat"
        Me.txtFlat.Size = New System.Drawing.Size(150, 22)
        Me.lbl_txtPerAddr2.Location = New System.Drawing.Point(298, 405)
        Me.lbl_txtPerAddr2.Name = "lbl_txtPerAddr2"
        Me.lbl_txtPerAddr2.Size = New System.Drawing.Size(125, 18)
        Me.lbl_txtPerAddr2.Text = "Premises"
        Me.txtPerAddr2.Location = New System.Drawing.Point(426, 402)
        Me.txtPerAddr2.Name = "txtPerAddr2"
        Me.txtPerAddr2.Size = New System.Drawing.Size(150, 22)
        Me.lbl_txtRoad.Location = New System.Drawing.Point(8, 433)
        Me.lbl_txtRoad.Name = "lbl_txtRoad"
        Me.lbl_txtRoad.Size = New System.Drawing.Size(125, 18)
        Me.lbl_txtRoad.Text = "Road / Street"
        Me.txtRoad.Location = New System.Drawing.Point(136, 430)
        Me.txtRoad.Name = "txtRoad"
        Me.txtRoad.Size = New System.Drawing.Size(150, 22)
        Me.lbl_cboArea.Location = New System.Drawing.Point(298, 433)
        Me.lbl_cboArea.Name = "lbl_cboArea"
        Me.lbl_cboArea.Size = New System.Drawing.Size(125, 18)
        Me.lbl_cboArea.Text = "Area"
        Me.cboArea.Location = New System.Drawing.Point(426, 430)
        Me.cboArea.Name = "cboArea"
        Me.cboArea.Size = New System.Drawing.Size(150, 22)
        Me.lbl_cboTown.Location = New System.Drawing.Point(8, 461)
        Me.lbl_cboTown.Name = "lbl_cboTown"
        Me.lbl_cboTown.Size = New System.Drawing.Size(125, 18)
        Me.lbl_cboTown.Text = "Town / City"
        Me.cboTown.Location = New System.Drawing.Point(136, 458)
        Me.cboTown.Name = "cboTown"
        Me.cboTown.Size = New System.Drawing.Size(150, 22)
        Me.lbl_txtDistrict.Location = New System.Drawing.Point(298, 461)
        Me.lbl_txtDistrict.Name = "lbl_txtDistrict"
        Me.lbl_txtDistrict.Size = New System.Drawing.Size(125, 18)
        Me.lbl_txtDistrict.Text = "District"
        Me.txtDistrict.Location = New System.Drawing.Point(426, 458)
        Me.txtDistrict.Name = "txtDistrict"
        Me.txtDistrict.Size = New System.Drawing.Size(150, 22)
        Me.lbl_cboState.Location = New System.Drawing.Point(8, 489)
        Me.lbl_cboState.Name = "lbl_cboState"
        Me.lbl_cboState.Size = New System.Drawing.Size(125, 18)
        Me.lbl_cboState.Text = "State"
        Me.cboState.Location = New System.Drawing.Point(136, 486)
        Me.cboState.Name = "cboState"
        Me.cboState.Size = New System.Drawing.Size(150, 22)
        Me.lbl_cboPin.Location = New System.Drawing.Point(298, 489)
        Me.lbl_cboPin.Name = "lbl_cboPin"
        Me.lbl_cboPin.Size = New System.Drawing.Size(125, 18)
        Me.lbl_cboPin.Text = "PIN"
        Me.cboPin.Location = New System.Drawing.Point(426, 486)
        Me.cboPin.Name = "cboPin"
        Me.cboPin.Size = New System.Drawing.Size(150, 22)
        Me.lbl_cboCountry.Location = New System.Drawing.Point(8, 517)
        Me.lbl_cboCountry.Name = "lbl_cboCountry"
        Me.lbl_cboCountry.Size = New System.Drawing.Size(125, 18)
        Me.lbl_cboCountry.Text = "Country"
        Me.cboCountry.Location = New System.Drawing.Point(136, 514)
        Me.cboCountry.Name = "cboCountry"
        Me.cboCountry.Size = New System.Drawing.Size(150, 22)
        Me.cboCountry.Items.AddRange(New Object() {"India"})
        Me.lbl_txtZipCode.Location = New System.Drawing.Point(298, 517)
        Me.lbl_txtZipCode.Name = "lbl_txtZipCode"
        Me.lbl_txtZipCode.Size = New System.Drawing.Size(125, 18)
        Me.lbl_txtZipCode.Text = "ZIP Code"
        Me.txtZipCode.Location = New System.Drawing.Point(426, 514)
        Me.txtZipCode.Name = "txtZipCode"
        Me.txtZipCode.Size = New System.Drawing.Size(150, 22)
        Me.lbl_cboPostOffice.Location = New System.Drawing.Point(8, 545)
        Me.lbl_cboPostOffice.Name = "lbl_cboPostOffice"
        Me.lbl_cboPostOffice.Size = New System.Drawing.Size(125, 18)
        Me.lbl_cboPostOffice.Text = "Post Office"
        Me.cboPostOffice.Location = New System.Drawing.Point(136, 542)
        Me.cboPostOffice.Name = "cboPostOffice"
        Me.cboPostOffice.Size = New System.Drawing.Size(150, 22)
        Me.lbl_txtSTDCode.Location = New System.Drawing.Point(298, 545)
        Me.lbl_txtSTDCode.Name = "lbl_txtSTDCode"
        Me.lbl_txtSTDCode.Size = New System.Drawing.Size(125, 18)
        Me.lbl_txtSTDCode.Text = "STD Code"
        Me.txtSTDCode.Location = New System.Drawing.Point(426, 542)
        Me.txtSTDCode.Name = "txtSTDCode"
        Me.txtSTDCode.Size = New System.Drawing.Size(150, 22)
        Me.lbl_txtPhone.Location = New System.Drawing.Point(8, 573)
        Me.lbl_txtPhone.Name = "lbl_txtPhone"
        Me.lbl_txtPhone.Size = New System.Drawing.Size(125, 18)
        Me.lbl_txtPhone.Text = "Phone"
        Me.txtPhone.Location = New System.Drawing.Point(136, 570)
        Me.txtPhone.Name = "txtPhone"
        Me.txtPhone.Size = New System.Drawing.Size(150, 22)
        Me.lbl_txtMobileNo.Location = New System.Drawing.Point(298, 573)
        Me.lbl_txtMobileNo.Name = "lbl_txtMobileNo"
        Me.lbl_txtMobileNo.Size = New System.Drawing.Size(125, 18)
        Me.lbl_txtMobileNo.Text = "Mobile"
        Me.txtMobileNo.Location = New System.Drawing.Point(426, 570)
        Me.txtMobileNo.Name = "txtMobileNo"
        Me.txtMobileNo.Size = New System.Drawing.Size(150, 22)
        Me.lbl_txteMail.Location = New System.Drawing.Point(8, 601)
        Me.lbl_txteMail.Name = "lbl_txteMail"
        Me.lbl_txteMail.Size = New System.Drawing.Size(125, 18)
        Me.lbl_txteMail.Text = "e-Mail"
        Me.txteMail.Location = New System.Drawing.Point(136, 598)
        Me.txteMail.Name = "txteMail"
        Me.txteMail.Size = New System.Drawing.Size(150, 22)
        Me.lblSection2.AutoSize = True
        Me.lblSection2.Font = New System.Drawing.Font(Me.Font, System.Drawing.FontStyle.Bold)
        Me.lblSection2.Location = New System.Drawing.Point(8, 632)
        Me.lblSection2.Name = "lblSection2"
        Me.lblSection2.Text = "Residential address"
        Me.chkResidential.AutoSize = True
        Me.chkResidential.Location = New System.Drawing.Point(8, 656)
        Me.chkResidential.Name = "chkResidential"
        Me.chkResidential.Text = "Residential address differs"
        Me.lbl_txtFlat1.Location = New System.Drawing.Point(298, 659)
        Me.lbl_txtFlat1.Name = "lbl_txtFlat1"
        Me.lbl_txtFlat1.Size = New System.Drawing.Size(125, 18)
        Me.lbl_txtFlat1.Text = "Flat / Door"
        Me.txtFlat1.Location = New System.Drawing.Point(426, 656)
        Me.txtFlat1.Name = "txtFlat1"
        Me.txtFlat1.Size = New System.Drawing.Size(150, 22)
        Me.lbl_txtResAddr2.Location = New System.Drawing.Point(8, 687)
        Me.lbl_txtResAddr2.Name = "lbl_txtResAddr2"
        Me.lbl_txtResAddr2.Size = New System.Drawing.Size(125, 18)
        Me.lbl_txtResAddr2.Text = "Premises"
        Me.txtResAddr2.Location = New System.Drawing.Point(136, 684)
        Me.txtResAddr2.Name = "txtResAddr2"
        Me.txtResAddr2.Size = New System.Drawing.Size(150, 22)
        Me.lbl_txtRoad1.Location = New System.Drawing.Point(298, 687)
        Me.lbl_txtRoad1.Name = "lbl_txtRoad1"
        Me.lbl_txtRoad1.Size = New System.Drawing.Size(125, 18)
        Me.lbl_txtRoad1.Text = "Road / Street"
        Me.txtRoad1.Location = New System.Drawing.Point(426, 684)
        Me.txtRoad1.Name = "txtRoad1"
        Me.txtRoad1.Size = New System.Drawing.Size(150, 22)
        Me.lbl_txtArea1.Location = New System.Drawing.Point(8, 715)
        Me.lbl_txtArea1.Name = "lbl_txtArea1"
        Me.lbl_txtArea1.Size = New System.Drawing.Size(125, 18)
        Me.lbl_txtArea1.Text = "Area"
        Me.txtArea1.Location = New System.Drawing.Point(136, 712)
        Me.txtArea1.Name = "txtArea1"
        Me.txtArea1.Size = New System.Drawing.Size(150, 22)
        Me.lbl_cboTown1.Location = New System.Drawing.Point(298, 715)
        Me.lbl_cboTown1.Name = "lbl_cboTown1"
        Me.lbl_cboTown1.Size = New System.Drawing.Size(125, 18)
        Me.lbl_cboTown1.Text = "Town / City"
        Me.cboTown1.Location = New System.Drawing.Point(426, 712)
        Me.cboTown1.Name = "cboTown1"
        Me.cboTown1.Size = New System.Drawing.Size(150, 22)
        Me.lbl_txtDistrict1.Location = New System.Drawing.Point(8, 743)
        Me.lbl_txtDistrict1.Name = "lbl_txtDistrict1"
        Me.lbl_txtDistrict1.Size = New System.Drawing.Size(125, 18)
        Me.lbl_txtDistrict1.Text = "District"
        Me.txtDistrict1.Location = New System.Drawing.Point(136, 740)
        Me.txtDistrict1.Name = "txtDistrict1"
        Me.txtDistrict1.Size = New System.Drawing.Size(150, 22)
        Me.lbl_cboState1.Location = New System.Drawing.Point(298, 743)
        Me.lbl_cboState1.Name = "lbl_cboState1"
        Me.lbl_cboState1.Size = New System.Drawing.Size(125, 18)
        Me.lbl_cboState1.Text = "State"
        Me.cboState1.Location = New System.Drawing.Point(426, 740)
        Me.cboState1.Name = "cboState1"
        Me.cboState1.Size = New System.Drawing.Size(150, 22)
        Me.lbl_cboPin1.Location = New System.Drawing.Point(8, 771)
        Me.lbl_cboPin1.Name = "lbl_cboPin1"
        Me.lbl_cboPin1.Size = New System.Drawing.Size(125, 18)
        Me.lbl_cboPin1.Text = "PIN"
        Me.cboPin1.Location = New System.Drawing.Point(136, 768)
        Me.cboPin1.Name = "cboPin1"
        Me.cboPin1.Size = New System.Drawing.Size(150, 22)
        Me.lbl_txtSTDCode1.Location = New System.Drawing.Point(298, 771)
        Me.lbl_txtSTDCode1.Name = "lbl_txtSTDCode1"
        Me.lbl_txtSTDCode1.Size = New System.Drawing.Size(125, 18)
        Me.lbl_txtSTDCode1.Text = "STD Code"
        Me.txtSTDCode1.Location = New System.Drawing.Point(426, 768)
        Me.txtSTDCode1.Name = "txtSTDCode1"
        Me.txtSTDCode1.Size = New System.Drawing.Size(150, 22)
        Me.lbl_txtPhone1.Location = New System.Drawing.Point(8, 799)
        Me.lbl_txtPhone1.Name = "lbl_txtPhone1"
        Me.lbl_txtPhone1.Size = New System.Drawing.Size(125, 18)
        Me.lbl_txtPhone1.Text = "Phone"
        Me.txtPhone1.Location = New System.Drawing.Point(136, 796)
        Me.txtPhone1.Name = "txtPhone1"
        Me.txtPhone1.Size = New System.Drawing.Size(150, 22)
        Me.lbl_txtMobileNo1.Location = New System.Drawing.Point(298, 799)
        Me.lbl_txtMobileNo1.Name = "lbl_txtMobileNo1"
        Me.lbl_txtMobileNo1.Size = New System.Drawing.Size(125, 18)
        Me.lbl_txtMobileNo1.Text = "Mobile"
        Me.txtMobileNo1.Location = New System.Drawing.Point(426, 796)
        Me.txtMobileNo1.Name = "txtMobileNo1"
        Me.txtMobileNo1.Size = New System.Drawing.Size(150, 22)
        Me.lbl_txtFax1.Location = New System.Drawing.Point(8, 827)
        Me.lbl_txtFax1.Name = "lbl_txtFax1"
        Me.lbl_txtFax1.Size = New System.Drawing.Size(125, 18)
        Me.lbl_txtFax1.Text = "Fax"
        Me.txtFax1.Location = New System.Drawing.Point(136, 824)
        Me.txtFax1.Name = "txtFax1"
        Me.txtFax1.Size = New System.Drawing.Size(150, 22)
        Me.lbl_txteMail1.Location = New System.Drawing.Point(298, 827)
        Me.lbl_txteMail1.Name = "lbl_txteMail1"
        Me.lbl_txteMail1.Size = New System.Drawing.Size(125, 18)
        Me.lbl_txteMail1.Text = "e-Mail 2"
        Me.txteMail1.Location = New System.Drawing.Point(426, 824)
        Me.txteMail1.Name = "txteMail1"
        Me.txteMail1.Size = New System.Drawing.Size(150, 22)
        Me.lblSection3.AutoSize = True
        Me.lblSection3.Font = New System.Drawing.Font(Me.Font, System.Drawing.FontStyle.Bold)
        Me.lblSection3.Location = New System.Drawing.Point(8, 858)
        Me.lblSection3.Name = "lblSection3"
        Me.lblSection3.Text = "Logins and signature"
        Me.lbl_txtEFilingPWD.Location = New System.Drawing.Point(8, 885)
        Me.lbl_txtEFilingPWD.Name = "lbl_txtEFilingPWD"
        Me.lbl_txtEFilingPWD.Size = New System.Drawing.Size(125, 18)
        Me.lbl_txtEFilingPWD.Text = "e-Filing Password"
        Me.txtEFilingPWD.Location = New System.Drawing.Point(136, 882)
        Me.txtEFilingPWD.Name = "txtEFilingPWD"
        Me.txtEFilingPWD.Size = New System.Drawing.Size(150, 22)
        Me.txtEFilingPWD.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.lbl_txtTDSeFillingPwd.Location = New System.Drawing.Point(298, 885)
        Me.lbl_txtTDSeFillingPwd.Name = "lbl_txtTDSeFillingPwd"
        Me.lbl_txtTDSeFillingPwd.Size = New System.Drawing.Size(125, 18)
        Me.lbl_txtTDSeFillingPwd.Text = "TDS e-Filing Password"
        Me.txtTDSeFillingPwd.Location = New System.Drawing.Point(426, 882)
        Me.txtTDSeFillingPwd.Name = "txtTDSeFillingPwd"
        Me.txtTDSeFillingPwd.Size = New System.Drawing.Size(150, 22)
        Me.txtTDSeFillingPwd.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.lbl_txtTracesPass.Location = New System.Drawing.Point(8, 913)
        Me.lbl_txtTracesPass.Name = "lbl_txtTracesPass"
        Me.lbl_txtTracesPass.Size = New System.Drawing.Size(125, 18)
        Me.lbl_txtTracesPass.Text = "TRACES Password"
        Me.txtTracesPass.Location = New System.Drawing.Point(136, 910)
        Me.txtTracesPass.Name = "txtTracesPass"
        Me.txtTracesPass.Size = New System.Drawing.Size(150, 22)
        Me.txtTracesPass.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.lbl_txtDSCPassword.Location = New System.Drawing.Point(298, 913)
        Me.lbl_txtDSCPassword.Name = "lbl_txtDSCPassword"
        Me.lbl_txtDSCPassword.Size = New System.Drawing.Size(125, 18)
        Me.lbl_txtDSCPassword.Text = "DSC Password"
        Me.txtDSCPassword.Location = New System.Drawing.Point(426, 910)
        Me.txtDSCPassword.Name = "txtDSCPassword"
        Me.txtDSCPassword.Size = New System.Drawing.Size(150, 22)
        Me.txtDSCPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.lbl_txtDSCValid.Location = New System.Drawing.Point(8, 941)
        Me.lbl_txtDSCValid.Name = "lbl_txtDSCValid"
        Me.lbl_txtDSCValid.Size = New System.Drawing.Size(125, 18)
        Me.lbl_txtDSCValid.Text = "DSC Valid Upto"
        Me.txtDSCValid.Location = New System.Drawing.Point(136, 938)
        Me.txtDSCValid.Name = "txtDSCValid"
        Me.txtDSCValid.Size = New System.Drawing.Size(150, 22)
        Me.lblSection4.AutoSize = True
        Me.lblSection4.Font = New System.Drawing.Font(Me.Font, System.Drawing.FontStyle.Bold)
        Me.lblSection4.Location = New System.Drawing.Point(8, 972)
        Me.lblSection4.Name = "lblSection4"
        Me.lblSection4.Text = "Authorised person and representative"
        Me.lbl_txtAuthName.Location = New System.Drawing.Point(8, 999)
        Me.lbl_txtAuthName.Name = "lbl_txtAuthName"
        Me.lbl_txtAuthName.Size = New System.Drawing.Size(125, 18)
        Me.lbl_txtAuthName.Text = "Authorised Name"
        Me.txtAuthName.Location = New System.Drawing.Point(136, 996)
        Me.txtAuthName.Name = "txtAuthName"
        Me.txtAuthName.Size = New System.Drawing.Size(150, 22)
        Me.lbl_txtAuthFName.Location = New System.Drawing.Point(298, 999)
        Me.lbl_txtAuthFName.Name = "lbl_txtAuthFName"
        Me.lbl_txtAuthFName.Size = New System.Drawing.Size(125, 18)
        Me.lbl_txtAuthFName.Text = "Father's Name"
        Me.txtAuthFName.Location = New System.Drawing.Point(426, 996)
        Me.txtAuthFName.Name = "txtAuthFName"
        Me.txtAuthFName.Size = New System.Drawing.Size(150, 22)
        Me.lbl_txtAuthPAN.Location = New System.Drawing.Point(8, 1027)
        Me.lbl_txtAuthPAN.Name = "lbl_txtAuthPAN"
        Me.lbl_txtAuthPAN.Size = New System.Drawing.Size(125, 18)
        Me.lbl_txtAuthPAN.Text = "PAN"
        Me.txtAuthPAN.Location = New System.Drawing.Point(136, 1024)
        Me.txtAuthPAN.Name = "txtAuthPAN"
        Me.txtAuthPAN.Size = New System.Drawing.Size(150, 22)
        Me.lbl_txtAuthDOB.Location = New System.Drawing.Point(298, 1027)
        Me.lbl_txtAuthDOB.Name = "lbl_txtAuthDOB"
        Me.lbl_txtAuthDOB.Size = New System.Drawing.Size(125, 18)
        Me.lbl_txtAuthDOB.Text = "Date of Birth"
        Me.txtAuthDOB.Location = New System.Drawing.Point(426, 1024)
        Me.txtAuthDOB.Name = "txtAuthDOB"
        Me.txtAuthDOB.Size = New System.Drawing.Size(150, 22)
        Me.lbl_txtAuthEmailId.Location = New System.Drawing.Point(8, 1055)
        Me.lbl_txtAuthEmailId.Name = "lbl_txtAuthEmailId"
        Me.lbl_txtAuthEmailId.Size = New System.Drawing.Size(125, 18)
        Me.lbl_txtAuthEmailId.Text = "e-Mail"
        Me.txtAuthEmailId.Location = New System.Drawing.Point(136, 1052)
        Me.txtAuthEmailId.Name = "txtAuthEmailId"
        Me.txtAuthEmailId.Size = New System.Drawing.Size(150, 22)
        Me.lbl_cboAuthCapacity.Location = New System.Drawing.Point(298, 1055)
        Me.lbl_cboAuthCapacity.Name = "lbl_cboAuthCapacity"
        Me.lbl_cboAuthCapacity.Size = New System.Drawing.Size(125, 18)
        Me.lbl_cboAuthCapacity.Text = "Capacity"
        Me.cboAuthCapacity.Location = New System.Drawing.Point(426, 1052)
        Me.cboAuthCapacity.Name = "cboAuthCapacity"
        Me.cboAuthCapacity.Size = New System.Drawing.Size(150, 22)
        Me.lbl_txtAuthPhone.Location = New System.Drawing.Point(8, 1083)
        Me.lbl_txtAuthPhone.Name = "lbl_txtAuthPhone"
        Me.lbl_txtAuthPhone.Size = New System.Drawing.Size(125, 18)
        Me.lbl_txtAuthPhone.Text = "Phone"
        Me.txtAuthPhone.Location = New System.Drawing.Point(136, 1080)
        Me.txtAuthPhone.Name = "txtAuthPhone"
        Me.txtAuthPhone.Size = New System.Drawing.Size(150, 22)
        Me.chkRepresentative.AutoSize = True
        Me.chkRepresentative.Location = New System.Drawing.Point(298, 1080)
        Me.chkRepresentative.Name = "chkRepresentative"
        Me.chkRepresentative.Text = "Return by representative"
        Me.lbl_txtRepName.Location = New System.Drawing.Point(8, 1111)
        Me.lbl_txtRepName.Name = "lbl_txtRepName"
        Me.lbl_txtRepName.Size = New System.Drawing.Size(125, 18)
        Me.lbl_txtRepName.Text = "Representative Name"
        Me.txtRepName.Location = New System.Drawing.Point(136, 1108)
        Me.txtRepName.Name = "txtRepName"
        Me.txtRepName.Size = New System.Drawing.Size(150, 22)
        Me.lbl_txtRepFatherName.Location = New System.Drawing.Point(298, 1111)
        Me.lbl_txtRepFatherName.Name = "lbl_txtRepFatherName"
        Me.lbl_txtRepFatherName.Size = New System.Drawing.Size(125, 18)
        Me.lbl_txtRepFatherName.Text = "Father's Name"
        Me.txtRepFatherName.Location = New System.Drawing.Point(426, 1108)
        Me.txtRepFatherName.Name = "txtRepFatherName"
        Me.txtRepFatherName.Size = New System.Drawing.Size(150, 22)
        Me.lbl_txtRepAdd.Location = New System.Drawing.Point(8, 1139)
        Me.lbl_txtRepAdd.Name = "lbl_txtRepAdd"
        Me.lbl_txtRepAdd.Size = New System.Drawing.Size(125, 18)
        Me.lbl_txtRepAdd.Text = "Address"
        Me.txtRepAdd.Location = New System.Drawing.Point(136, 1136)
        Me.txtRepAdd.Name = "txtRepAdd"
        Me.txtRepAdd.Size = New System.Drawing.Size(150, 22)
        Me.lbl_txtRepPAN.Location = New System.Drawing.Point(298, 1139)
        Me.lbl_txtRepPAN.Name = "lbl_txtRepPAN"
        Me.lbl_txtRepPAN.Size = New System.Drawing.Size(125, 18)
        Me.lbl_txtRepPAN.Text = "PAN"
        Me.txtRepPAN.Location = New System.Drawing.Point(426, 1136)
        Me.txtRepPAN.Name = "txtRepPAN"
        Me.txtRepPAN.Size = New System.Drawing.Size(150, 22)
        Me.lbl_txtRepAadhar.Location = New System.Drawing.Point(8, 1167)
        Me.lbl_txtRepAadhar.Name = "lbl_txtRepAadhar"
        Me.lbl_txtRepAadhar.Size = New System.Drawing.Size(125, 18)
        Me.lbl_txtRepAadhar.Text = "Aadhaar"
        Me.txtRepAadhar.Location = New System.Drawing.Point(136, 1164)
        Me.txtRepAadhar.Name = "txtRepAadhar"
        Me.txtRepAadhar.Size = New System.Drawing.Size(150, 22)
        Me.lbl_cboRepCapacity.Location = New System.Drawing.Point(298, 1167)
        Me.lbl_cboRepCapacity.Name = "lbl_cboRepCapacity"
        Me.lbl_cboRepCapacity.Size = New System.Drawing.Size(125, 18)
        Me.lbl_cboRepCapacity.Text = "Capacity"
        Me.cboRepCapacity.Location = New System.Drawing.Point(426, 1164)
        Me.cboRepCapacity.Name = "cboRepCapacity"
        Me.cboRepCapacity.Size = New System.Drawing.Size(150, 22)
        Me.lblSection5.AutoSize = True
        Me.lblSection5.Font = New System.Drawing.Font(Me.Font, System.Drawing.FontStyle.Bold)
        Me.lblSection5.Location = New System.Drawing.Point(8, 1198)
        Me.lblSection5.Name = "lblSection5"
        Me.lblSection5.Text = "Other"
        Me.lbl_txtRegNo.Location = New System.Drawing.Point(8, 1225)
        Me.lbl_txtRegNo.Name = "lbl_txtRegNo"
        Me.lbl_txtRegNo.Size = New System.Drawing.Size(125, 18)
        Me.lbl_txtRegNo.Text = "Trust Registration No."
        Me.txtRegNo.Location = New System.Drawing.Point(136, 1222)
        Me.txtRegNo.Name = "txtRegNo"
        Me.txtRegNo.Size = New System.Drawing.Size(150, 22)
        Me.chkMATApplicable.AutoSize = True
        Me.chkMATApplicable.Location = New System.Drawing.Point(298, 1222)
        Me.chkMATApplicable.Name = "chkMATApplicable"
        Me.chkMATApplicable.Text = "MAT applicable"
        Me.lbl_cboFPI.Location = New System.Drawing.Point(8, 1253)
        Me.lbl_cboFPI.Name = "lbl_cboFPI"
        Me.lbl_cboFPI.Size = New System.Drawing.Size(125, 18)
        Me.lbl_cboFPI.Text = "FPI"
        Me.cboFPI.Location = New System.Drawing.Point(136, 1250)
        Me.cboFPI.Name = "cboFPI"
        Me.cboFPI.Size = New System.Drawing.Size(150, 22)
        Me.cboFPI.Items.AddRange(New Object() {"Yes", "No"})
        Me.lbl_txtSEBIRegNo.Location = New System.Drawing.Point(298, 1253)
        Me.lbl_txtSEBIRegNo.Name = "lbl_txtSEBIRegNo"
        Me.lbl_txtSEBIRegNo.Size = New System.Drawing.Size(125, 18)
        Me.lbl_txtSEBIRegNo.Text = "SEBI Regn. No."
        Me.txtSEBIRegNo.Location = New System.Drawing.Point(426, 1250)
        Me.txtSEBIRegNo.Name = "txtSEBIRegNo"
        Me.txtSEBIRegNo.Size = New System.Drawing.Size(150, 22)
        Me.lbl_txtLEINumber.Location = New System.Drawing.Point(8, 1281)
        Me.lbl_txtLEINumber.Name = "lbl_txtLEINumber"
        Me.lbl_txtLEINumber.Size = New System.Drawing.Size(125, 18)
        Me.lbl_txtLEINumber.Text = "LEI Number"
        Me.txtLEINumber.Location = New System.Drawing.Point(136, 1278)
        Me.txtLEINumber.Name = "txtLEINumber"
        Me.txtLEINumber.Size = New System.Drawing.Size(150, 22)
        Me.lbl_mskLEIDate.Location = New System.Drawing.Point(298, 1281)
        Me.lbl_mskLEIDate.Name = "lbl_mskLEIDate"
        Me.lbl_mskLEIDate.Size = New System.Drawing.Size(125, 18)
        Me.lbl_mskLEIDate.Text = "LEI Valid Upto"
        Me.mskLEIDate.Location = New System.Drawing.Point(426, 1278)
        Me.mskLEIDate.Name = "mskLEIDate"
        Me.mskLEIDate.Size = New System.Drawing.Size(150, 22)
        Me.mskLEIDate.Mask = "00/00/0000"
        Me.chk92E.AutoSize = True
        Me.chk92E.Location = New System.Drawing.Point(8, 1306)
        Me.chk92E.Name = "chk92E"
        Me.chk92E.Text = "Return u/s 92E"
        Me.chkAudited.AutoSize = True
        Me.chkAudited.Location = New System.Drawing.Point(298, 1306)
        Me.chkAudited.Name = "chkAudited"
        Me.chkAudited.Text = "Audited return"
        Me.lblSection6.AutoSize = True
        Me.lblSection6.Font = New System.Drawing.Font(Me.Font, System.Drawing.FontStyle.Bold)
        Me.lblSection6.Location = New System.Drawing.Point(8, 1340)
        Me.lblSection6.Name = "lblSection6"
        Me.lblSection6.Text = "Bank accounts"
        Me.sprBank.Location = New System.Drawing.Point(8, 1364)
        Me.sprBank.Name = "sprBank"
        Me.sprBank.Size = New System.Drawing.Size(560, 130)
        Me.sprBank.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprBank_Sheet1})
        Me.sprBank_Sheet1.RowCount = 10
        Me.sprBank_Sheet1.ColumnCount = 12
        Me.sprBank_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "IFSC Code"
        Me.sprBank_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Bank Name"
        Me.sprBank_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Branch Address"
        Me.sprBank_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "City"
        Me.sprBank_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Account Number"
        Me.sprBank_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Account Type"
        Me.sprBank_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "ECS"
        Me.sprBank_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "BSR Code"
        Me.sprBank_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "MICR Code"
        Me.sprBank_Sheet1.ColumnHeader.Cells.Get(0, 9).Value = "Cash Deposited"
        Me.sprBank_Sheet1.ColumnHeader.Cells.Get(0, 10).Value = "SWIFT Code"
        Me.sprBank_Sheet1.ColumnHeader.Cells.Get(0, 11).Value = "Country"
        Me.lblSection7.AutoSize = True
        Me.lblSection7.Font = New System.Drawing.Font(Me.Font, System.Drawing.FontStyle.Bold)
        Me.lblSection7.Location = New System.Drawing.Point(8, 1510)
        Me.lblSection7.Name = "lblSection7"
        Me.lblSection7.Text = "Schedule BA: bank accounts"
        Me.sprSchBA.Location = New System.Drawing.Point(8, 1534)
        Me.sprSchBA.Name = "sprSchBA"
        Me.sprSchBA.Size = New System.Drawing.Size(560, 130)
        Me.sprSchBA.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSchBA_Sheet1})
        Me.sprSchBA_Sheet1.RowCount = 10
        Me.sprSchBA_Sheet1.ColumnCount = 8
        Me.sprSchBA_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "IFSC"
        Me.sprSchBA_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Bank Name"
        Me.sprSchBA_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Joint Holder"
        Me.sprSchBA_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Account Number"
        Me.sprSchBA_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Balance"
        Me.sprSchBA_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Cash Deposited"
        Me.sprSchBA_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "SWIFT Code"
        Me.sprSchBA_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "Country"
        Me.pnlMain.Controls.AddRange(New System.Windows.Forms.Control() {Me.lbl_cboPrefix, Me.cboPrefix, Me.lbl_txtFirstName, Me.txtFirstName, Me.lbl_txtMiddleName, Me.txtMiddleName, Me.lbl_txtLastName, Me.txtLastName, Me.lbl_txtFatherName, Me.txtFatherName, Me.lbl_txtPAN, Me.txtPAN, Me.lbl_cboStatus, Me.cboStatus, Me.lbl_cboSubStatus, Me.cboSubStatus, Me.lbl_txtDOB, Me.txtDOB, Me.lbl_mskDOC, Me.mskDOC, Me.lbl_cboSex, Me.cboSex, Me.lbl_cboResStatus, Me.cboResStatus, Me.lbl_cboEmployerCategory, Me.cboEmployerCategory, Me.lbl_txtAadharNo, Me.txtAadharNo, Me.lbl_txtAadharId, Me.txtAadharId, Me.chkAAdharlink, Me.lbl_txtPassportNo, Me.txtPassportNo, Me.lbl_txtPassportDate, Me.txtPassportDate, Me.lbl_txtTAN, Me.txtTAN, Me.lbl_txtOfficeName, Me.txtOfficeName, Me.lbl_txtFileNo, Me.txtFileNo, Me.lbl_cboWard, Me.cboWard, Me.lbl_cboSubGroup, Me.cboSubGroup, Me.lbl_txtGSTIN, Me.txtGSTIN, Me.lbl_cboDirector, Me.cboDirector, Me.lblSection1, Me.lbl_txtFlat, Me.txtFlat, Me.lbl_txtPerAddr2, Me.txtPerAddr2, Me.lbl_txtRoad, Me.txtRoad, Me.lbl_cboArea, Me.cboArea, Me.lbl_cboTown, Me.cboTown, Me.lbl_txtDistrict, Me.txtDistrict, Me.lbl_cboState, Me.cboState, Me.lbl_cboPin, Me.cboPin, Me.lbl_cboCountry, Me.cboCountry, Me.lbl_txtZipCode, Me.txtZipCode, Me.lbl_cboPostOffice, Me.cboPostOffice, Me.lbl_txtSTDCode, Me.txtSTDCode, Me.lbl_txtPhone, Me.txtPhone, Me.lbl_txtMobileNo, Me.txtMobileNo, Me.lbl_txteMail, Me.txteMail, Me.lblSection2, Me.chkResidential, Me.lbl_txtFlat1, Me.txtFlat1, Me.lbl_txtResAddr2, Me.txtResAddr2, Me.lbl_txtRoad1, Me.txtRoad1, Me.lbl_txtArea1, Me.txtArea1, Me.lbl_cboTown1, Me.cboTown1, Me.lbl_txtDistrict1, Me.txtDistrict1, Me.lbl_cboState1, Me.cboState1, Me.lbl_cboPin1, Me.cboPin1, Me.lbl_txtSTDCode1, Me.txtSTDCode1, Me.lbl_txtPhone1, Me.txtPhone1, Me.lbl_txtMobileNo1, Me.txtMobileNo1, Me.lbl_txtFax1, Me.txtFax1, Me.lbl_txteMail1, Me.txteMail1, Me.lblSection3, Me.lbl_txtEFilingPWD, Me.txtEFilingPWD, Me.lbl_txtTDSeFillingPwd, Me.txtTDSeFillingPwd, Me.lbl_txtTracesPass, Me.txtTracesPass, Me.lbl_txtDSCPassword, Me.txtDSCPassword, Me.lbl_txtDSCValid, Me.txtDSCValid, Me.lblSection4, Me.lbl_txtAuthName, Me.txtAuthName, Me.lbl_txtAuthFName, Me.txtAuthFName, Me.lbl_txtAuthPAN, Me.txtAuthPAN, Me.lbl_txtAuthDOB, Me.txtAuthDOB, Me.lbl_txtAuthEmailId, Me.txtAuthEmailId, Me.lbl_cboAuthCapacity, Me.cboAuthCapacity, Me.lbl_txtAuthPhone, Me.txtAuthPhone, Me.chkRepresentative, Me.lbl_txtRepName, Me.txtRepName, Me.lbl_txtRepFatherName, Me.txtRepFatherName, Me.lbl_txtRepAdd, Me.txtRepAdd, Me.lbl_txtRepPAN, Me.txtRepPAN, Me.lbl_txtRepAadhar, Me.txtRepAadhar, Me.lbl_cboRepCapacity, Me.cboRepCapacity, Me.lblSection5, Me.lbl_txtRegNo, Me.txtRegNo, Me.chkMATApplicable, Me.lbl_cboFPI, Me.cboFPI, Me.lbl_txtSEBIRegNo, Me.txtSEBIRegNo, Me.lbl_txtLEINumber, Me.txtLEINumber, Me.lbl_mskLEIDate, Me.mskLEIDate, Me.chk92E, Me.chkAudited, Me.lblSection6, Me.sprBank, Me.lblSection7, Me.sprSchBA})
        Me.pnlMain.AutoScroll = True
        Me.pnlMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlMain.Name = "pnlMain"
        Me.btnSave.Location = New System.Drawing.Point(270, 4)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(90, 28)
        Me.btnSave.Text = "Save"
        Me.btnCancle.Location = New System.Drawing.Point(370, 4)
        Me.btnCancle.Name = "btnCancle"
        Me.btnCancle.Size = New System.Drawing.Size(90, 28)
        Me.btnCancle.Text = "Cancel"
        Me.lblReadOnly.AutoSize = True
        Me.lblReadOnly.Location = New System.Drawing.Point(8, 10)
        Me.lblReadOnly.Name = "lblReadOnly"
        Me.lblReadOnly.Text = "Read only"
        Me.lblReadOnly.Visible = False
        Me.lblUpdateFlag.AutoSize = True
        Me.lblUpdateFlag.Location = New System.Drawing.Point(120, 10)
        Me.lblUpdateFlag.Name = "lblUpdateFlag"
        Me.lblUpdateFlag.Text = "Add"
        Me.lblUpdateFlag.Visible = False
        Me.pnlButtons.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnSave, Me.btnCancle, Me.lblReadOnly, Me.lblUpdateFlag})
        Me.pnlButtons.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlButtons.Name = "pnlButtons"
        Me.pnlButtons.Size = New System.Drawing.Size(600, 40)
        Me.ClientSize = New System.Drawing.Size(600, 640)
        Me.Controls.Add(Me.pnlMain)
        Me.Controls.Add(Me.pnlButtons)
        Me.Name = "frmAssesseeDetails"
        Me.Text = "Assessee Details"
    End Sub
End Class
