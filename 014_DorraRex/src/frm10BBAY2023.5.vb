' Collects and stores Form 10BB audit report data for the current assessment year. On load the
' form styles its buttons and fills the country and state lists in both the combo boxes and the
' spreadsheet columns. It then loads the assessee and auditor details and, when a PAN is present,
' restores earlier work from JSON. That JSON comes either from a database-backed store or from a
' shared-folder file named by PAN, year and assessee number. The form relies on shared values such
' as dtAssessee, strAY, intAssesseeNo, blnSaveinDB and blnSave. The load order matters: the PAN
' and year boxes must be filled before the saved-file name is built.
Imports MySql.Data.MySqlClient
Imports System.IO
Imports System.Data.OleDb
Imports ElvaTec
Imports FarPoint.Win.Spread.CellType
Imports Newtonsoft.Json
Imports FarPoint.Win.Spread.InputMap

Partial Public Class frm10BBAY2023
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs once when the form opens and fixes the order of setup: styling, lists, dates, master
    ''' data, auditor list, saved JSON, UDIN lookup, then pincode archive.
    ''' </summary>
    Private Sub frm10BBAY2023_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim strFilePath As String = ""

        Me.MdiParent = frmMainForm
        Me.WindowState = FormWindowState.Maximized

        Call DefaultSetting()

        ' Both combo boxes share one country array, so any change to arrCountryList shows in both
        ' lists.
        Me.cboBasicCountry.Items.AddRange(arrCountryList)
        Me.cbobookcountry.Items.AddRange(arrCountryList)

        Me.lblAY.Text = "AY" & strAY

        'Adding dropdown list in country field of all grid
        Dim combocountrybank As New ComboBoxCellType
        combocountrybank.Items = arrCountryList
        combocountrybank.MaxDrop = 10
        combocountrybank.ListOffset = 0
        combocountrybank.ListWidth = 0
        combocountrybank.Editable = True
        ' Column numbers differ per sheet (9, 8 and 4) because each grid has its own layout;
        ' moving a column in the designer needs the same change here.
        Me.sprManagement1_Sheet1.Columns(9).CellType = combocountrybank
        Me.sprManagement2_Sheet1.Columns(8).CellType = combocountrybank
        Me.SprSpecifyPers41_Sheet1.Columns(4).CellType = combocountrybank
        'Adding dropdown list in state field of all grid
        Dim combostatepan As New ComboBoxCellType
        combostatepan.Items = arrStateList
        combostatepan.MaxDrop = 10
        combostatepan.ListOffset = 0
        combostatepan.ListWidth = 0
        combostatepan.Editable = True
        Me.sprManagement1_Sheet1.Columns(16).CellType = combostatepan
        Me.sprManagement2_Sheet1.Columns(15).CellType = combostatepan
        Me.SprSpecifyPers41_Sheet1.Columns(11).CellType = combostatepan

        ' The date is built from the first four characters of strAY; for strAY "2023-24" this
        ' gives "31/03/2023".
        Me.txtform10bnewverDate.Text = "31/03/" & Microsoft.VisualBasic.Left(strAY, 4)
        Me.txtform10bnewbalsheeDate.Text = "31/03/" & Microsoft.VisualBasic.Left(strAY, 4)
        Me.txtform10bnewincomeDate.Text = "31/03/" & Microsoft.VisualBasic.Left(strAY, 4)

        ' LoadMasterData must come before strSavedFile is built, because it fills txtform10bnewPan
        ' and cboAYBasic, which make up the file name.
        Call LoadMasterData()
        Call LoadAuditorDetails()
        host_name = System.Net.Dns.GetHostName
        ' Takes the first address the DNS lookup returns for this machine's host name and shows it
        ' in txtIPAdd.
        ip_address = System.Net.Dns.GetHostByName(host_name).AddressList(0).ToString()
        txtIPAdd.Text = ip_address.ToString
        Call GetSharedFolderPath()
        ' For example, PAN "<PAN>", year "2023-24" and assessee 5 give "<shared
        ' path>\TaxProAuditReport\10BB<PAN>-2023-24-5.json".
        strSavedFile = strSharedFolderPath & "\TaxProAuditReport\10BB" & txtform10bnewPan.Text & "-" & cboAYBasic.Text & "-" & intAssesseeNo.ToString & ".json"
        ' Saved data is restored only when a PAN was loaded; otherwise the form stays at its
        ' loaded defaults.
        If txtform10bnewPan.Text <> "" And intAssesseeNo.ToString <> "" Then
            ' blnSaveinDB chooses the source: clsSaveXMLtoDB looks up a Form10BB .json entry and
            ' reports its path, while the other branch reads the shared-folder file directly.
            If blnSaveinDB = True Then
                Dim objClsSaveXMLtoDB As New clsSaveXMLtoDB
                objClsSaveXMLtoDB.openDBfiles("Form10BB", ".json")
                If objClsSaveXMLtoDB.isfileAvailable = True Then
                    strFilePath = objClsSaveXMLtoDB.sFilePath
                    Call ImportJson(strFilePath)
                End If
            Else
                If File.Exists(strSavedFile) = True Then
                    Call ImportJson(strSavedFile)
                Else
                    ' With no saved file, the I/We combo starts at its first item; the change
                    ' handler alters no wording for index 0.
                    Me.cboform10bnewIorWe.SelectedIndex = 0
                End If
            End If
        End If
        ' Reset after any import so the form opens with blnSave False.
        blnSave = False

        ' The caption shows the verification name, which LoadMasterData fills or the JSON import
        ' overwrites.
        Me.lblName.Text = txtform10bnewverName.Text

        'Load UDIN from UDIN Generation Desktop

        If strAY >= "2020-21" Then
            ' The string comparison works on the "yyyy-yy" pattern, for example "2023-24" >=
            ' "2020-21" is True; earlier years match UDIN rows whose Col7 is Null. Single quotes
            ' in the PAN are doubled before being placed in the SQL.
            StrSql = "select col5 from UdinDetails where  Col2='" & Replace(txtform10bnewPan.Text, "'", "''") & "' and Col7='" & strAY.ToString & "'"
        Else
            StrSql = "select col5 from UdinDetails where Col2='" & Replace(txtform10bnewPan.Text, "'", "''") & "' and Col7 is Null"
        End If

        ' The first column of the query result goes straight into the UDIN box as text.
        txtUdin3CB.Text = Getsqlvalue(StrSql, Nothing).ToString

        'Load pincode

        If System.IO.File.Exists(Application.StartupPath & "\PinCode.rar") Then
            ' The archive is extracted into the startup folder. After a successful extraction the
            ' code waits two seconds and then deletes it, so extraction happens only while the
            ' archive is present.
            If UnRar(Application.StartupPath, Application.StartupPath & "\PinCode.rar") = True Then
                System.Threading.Thread.Sleep(2000)
                System.IO.File.Delete(Application.StartupPath & "\PinCode.rar")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Applies the shared text back colour to the panel and tab pages and gives each action button
    ''' the same image as btnViolet.
    ''' </summary>
    Private Sub DefaultSetting()

        TextBackColor(Panel1)
        TextBackColor(TabPage1)
        TextBackColor(TabPage2)
        TextBackColor(TabPage4)
        TextBackColor(TabPage5)
        btnSave.BackgroundImage = btnViolet.BackgroundImage
        btnGenerateJson.BackgroundImage = btnViolet.BackgroundImage
        btnCheckWithValidator.BackgroundImage = btnViolet.BackgroundImage
        btnImportjson.BackgroundImage = btnViolet.BackgroundImage
        btnPreview.BackgroundImage = btnViolet.BackgroundImage
        btnPrint.BackgroundImage = btnViolet.BackgroundImage
        btnClose.BackgroundImage = btnViolet.BackgroundImage
        btnFillData.BackgroundImage = btnViolet.BackgroundImage

    End Sub

    ''' <summary>
    ''' Fills the CA name list from Master rows with Description 'Auditor' and a non-empty col17.
    ''' blnIsMySql picks the SQL Server or MySQL connection, which is opened only if closed and is
    ''' left open afterwards.
    ''' </summary>
    Private Sub LoadAuditorDetails()

        Cboform10bnewCaName.Items.Clear()
        Dim strSql As String = "Select col17 From Master Where Description='Auditor' and col17<>''"
        If blnIsMySql = False Then
            If cnTPIT.State = ConnectionState.Closed Then cnTPIT.Open()
            Dim cmd As SqlClient.SqlCommand = New SqlClient.SqlCommand(strSql, cnTPIT)
            Dim dr As SqlClient.SqlDataReader = cmd.ExecuteReader
            If dr.HasRows = True Then
                While dr.Read()
                    Cboform10bnewCaName.Items.Add(dr("col17").ToString)
                End While
            End If
            dr.Close()
        Else
            If cnTPITMysql.State = ConnectionState.Closed Then cnTPITMysql.Open()
            Dim cmd As MySqlCommand = New MySqlCommand(strSql, cnTPITMysql)
            Dim dr As MySqlDataReader = cmd.ExecuteReader
            If dr.HasRows = True Then
                While dr.Read()
                    Cboform10bnewCaName.Items.Add(dr("col17").ToString)
                End While
            End If
            dr.Close()
        End If
        ' Selecting the first auditor raises CboCAName_SelectedIndexChanged, which fills the
        ' membership and firm fields.
        If Cboform10bnewCaName.Items.Count > 0 Then Cboform10bnewCaName.SelectedIndex = 0
    End Sub
    Private Sub LoadMasterDataold()
        Dim dsData As New DataSet
        Dim dsName As New DataSet
        Dim dsAddress As New DataSet
        Dim DAData As New OleDb.OleDbDataAdapter

        '''''''''''''''''''''''''Load Master path''''''''''''''''''''''

        If dtAssessee.Rows.Count - 1 <> -1 Then
            Me.txtform10bnewverName.Text = IIf(IsDBNull(dtAssessee.Rows(0)("AssesseeName")) = True, "", dtAssessee.Rows(0)("AssesseeName"))

            If Not IsDBNull(dtAssessee.Rows(0)("PATown")) Or Not IsDBNull(dtAssessee.Rows(0)("PADistrict")) Then
                ' When town and district are equal, the town is used; for example, with town
                ' "Pune" and district "Pune" the place is "Pune", and with district "Thane" it is
                ' "Thane". A null value compares as "".
                If IIf(IsDBNull(dtAssessee.Rows(0)("PATown")) = True, "", dtAssessee.Rows(0)("PATown")) = IIf(IsDBNull(dtAssessee.Rows(0)("PADistrict")) = True, "", dtAssessee.Rows(0)("PADistrict")) Then
                    Me.txtform10bnewPlace.Text = dtAssessee.Rows(0)("PATown")
                Else
                    Me.txtform10bnewPlace.Text = dtAssessee.Rows(0)("PADistrict")
                End If
            End If

            Me.txtdate.Text = Format(Date.Now, "dd/MM/yyyy")
            Me.txtform10bnewauditeeName.Text = IIf(IsDBNull(dtAssessee.Rows(0)("AssesseeName")) = True, "", dtAssessee.Rows(0)("AssesseeName"))
            Me.txtform10bnewPan.Text = IIf(IsDBNull(dtAssessee.Rows(0)("PAN")) = True, "", dtAssessee.Rows(0)("PAN"))
            Me.cboAYBasic.Text = strAY
            ' The address fields are read from the AssesseeInformation table of the local dsData
            ' set.
            Me.txtaddrLine1.Text = dsData.Tables("AssesseeInformation").Rows(0)("Address1")
            If Not IsDBNull(dsData.Tables("AssesseeInformation").Rows(0)("Address2")) Then Me.txtaddrLine2.Text = dsData.Tables("AssesseeInformation").Rows(0)("Address2")
            If Not IsDBNull(dsData.Tables("AssesseeInformation").Rows(0)("Address3")) Then Me.txtpostOffice.Text = dsData.Tables("AssesseeInformation").Rows(0)("Address3")
            If Not IsDBNull(dsData.Tables("AssesseeInformation").Rows(0)("Address4")) Then Me.txtlocality.Text = dsData.Tables("AssesseeInformation").Rows(0)("Address4")
            If Not IsDBNull(dsData.Tables("AssesseeInformation").Rows(0)("City")) Then Me.txtdistrict.Text = dsData.Tables("AssesseeInformation").Rows(0)("City")
            If Not IsDBNull(dsData.Tables("AssesseeInformation").Rows(0)("PIN")) Then Me.txtpincode.Text = dsData.Tables("AssesseeInformation").Rows(0)("PIN")
            If Not IsDBNull(dsData.Tables("AssesseeInformation").Rows(0)("State")) Then Me.cboBasicState.Text = dsData.Tables("AssesseeInformation").Rows(0)("State")
            If Not IsDBNull(dsData.Tables("AssesseeInformation").Rows(0)("Country")) Then Me.cboBasicCountry.Text = dsData.Tables("AssesseeInformation").Rows(0)("Country")

        End If

    End Sub
    ''' <summary>
    ''' Copies name, PAN and year from the first dtAssessee row and joins the address parts into one
    ''' line. Spaces separate the parts and a hyphen comes before the PIN, so Flat "12", Road "MG
    ''' Road" and PIN "400001" give "12 MG Road-400001".
    ''' </summary>
    Private Sub LoadMasterData()
        Dim strAssAddr As String
        If dtAssessee.Rows.Count > 0 Then
            Me.txtform10bnewverName.Text = IIf(IsDBNull(dtAssessee.Rows(0)("AssesseeName")) = True, "", dtAssessee.Rows(0)("AssesseeName"))
            Me.txtform10bnewauditeeName.Text = IIf(IsDBNull(dtAssessee.Rows(0)("AssesseeName")) = True, "", dtAssessee.Rows(0)("AssesseeName"))
            Me.txtform10bnewPan.Text = IIf(IsDBNull(dtAssessee.Rows(0)("PAN")) = True, "", dtAssessee.Rows(0)("PAN"))
            Me.cboAYBasic.Text = strAY
            ' If PAFlat is null, strAssAddr starts as Nothing and the next part is prefixed with a
            ' space, so the address then begins with a space.
            If Not IsDBNull(dtAssessee.Rows(0)("PAFlat")) Then strAssAddr = dtAssessee.Rows(0)("PAFlat")
            If Not IsDBNull(dtAssessee.Rows(0)("PAPremises")) Then strAssAddr = strAssAddr + " " + dtAssessee.Rows(0)("PAPremises")
            If Not IsDBNull(dtAssessee.Rows(0)("PARoad")) Then strAssAddr = strAssAddr + " " + dtAssessee.Rows(0)("PARoad")
            If Not IsDBNull(dtAssessee.Rows(0)("PAArea")) Then strAssAddr = strAssAddr + " " + dtAssessee.Rows(0)("PAArea")
            If Not IsDBNull(dtAssessee.Rows(0)("PATown")) Then strAssAddr = strAssAddr + " " + dtAssessee.Rows(0)("PATown")
            If Not IsDBNull(dtAssessee.Rows(0)("PAState")) Then strAssAddr = strAssAddr + " " + dtAssessee.Rows(0)("PAState")
            If Not IsDBNull(dtAssessee.Rows(0)("PAPin")) Then strAssAddr = strAssAddr + "-" + dtAssessee.Rows(0)("PAPin")
            Me.txtform10bnewauditeeAddress.Text = strAssAddr
        End If
        ' Runs the pincode Leave handler directly with Nothing arguments, even when dtAssessee has
        ' no rows.
        txtpincode_Leave(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Resets only the direct child controls of TabPage1, TabPage2 and TabPage4; controls inside
    ''' nested containers are not visited.
    ''' </summary>
    Private Sub ClearDetails()

        For Each ctl As Control In TabPage1.Controls

            If TypeOf ctl Is DataGridView Then
                With CType(ctl, DataGridView)
                    For iRow As Integer = 0 To .RowCount - 1
                        For iCol As Integer = 0 To .ColumnCount - 1
                            ' Every cell of each DataGridView is set to an empty string rather
                            ' than removed, so the row count stays the same.
                            CType(ctl, DataGridView).Rows(iRow).Cells(iCol).Value = ""
                        Next
                    Next
                End With
            End If

            If TypeOf ctl Is TextBox Then
                CType(ctl, TextBox).Text = ""
            End If

            If TypeOf ctl Is ComboBox Then
                ' On TabPage1, a combo with items returns to its first item and an empty combo to
                ' no selection.
                If CType(ctl, ComboBox).Items.Count <> 0 Then
                    CType(ctl, ComboBox).SelectedIndex = 0
                Else
                    CType(ctl, ComboBox).SelectedIndex = -1
                End If
            End If

            If TypeOf ctl Is MaskedTextBox Then
                CType(ctl, MaskedTextBox).Text = ""
            End If

        Next

        For Each ctl As Control In TabPage2.Controls

            If TypeOf ctl Is DataGridView Then
                With CType(ctl, DataGridView)
                    For iRow As Integer = 0 To .RowCount - 1
                        For iCol As Integer = 0 To .ColumnCount - 1
                            CType(ctl, DataGridView).Rows(iRow).Cells(iCol).Value = ""
                        Next
                    Next
                End With
            End If

            If TypeOf ctl Is TextBox Then
                CType(ctl, TextBox).Text = ""
            End If

            ' On TabPage2, combo boxes are left with their current selection.
            If TypeOf ctl Is ComboBox Then
            End If

            If TypeOf ctl Is MaskedTextBox Then
                CType(ctl, MaskedTextBox).Text = ""
            End If

        Next

        For Each ctl As Control In TabPage4.Controls

            If TypeOf ctl Is TextBox Then
                CType(ctl, TextBox).Text = ""
            End If

            If TypeOf ctl Is ComboBox Then
                ' On TabPage4, every combo is set to index 0 without checking the item count.
                CType(ctl, ComboBox).SelectedIndex = 0
            End If

            If TypeOf ctl Is MaskedTextBox Then
                CType(ctl, MaskedTextBox).Text = ""
            End If

        Next

    End Sub

    ''' <summary>
    ''' Applies singular or plural wording to ten pronoun combos: index 1 gives "my"/"me" and index
    ''' 2 gives "our"/"us". Any other index leaves them unchanged.
    ''' </summary>
    Private Sub cboI_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboform10bnewIorWe.SelectedIndexChanged
        If cboform10bnewIorWe.SelectedIndex = -1 Then Exit Sub
        If cboform10bnewIorWe.SelectedIndex = 1 Then
            cboautofilldropdown.Text = "my"
            cboform10bnewautofilldropdown.Text = "me"
            cboform10bnewautofillmyour1.Text = "my"
            cboform10bnewautofillmyour2.Text = "my"
            cboform10bnewmeus.Text = "me"
            cboautofillmyour3.Text = "my"
            cboautofillmyour31.Text = "my"
            cbomeusautofill.Text = "me"
            cboautofillmyour.Text = "my"
            cboautofillmyour1.Text = "my"
        ElseIf cboform10bnewIorWe.SelectedIndex = 2 Then
            cboautofilldropdown.Text = "our"
            cboform10bnewautofilldropdown.Text = "us"
            cboform10bnewautofillmyour1.Text = "our"
            cboform10bnewautofillmyour2.Text = "our"
            cboform10bnewmeus.Text = "us"
            cboautofillmyour3.Text = "our"
            cboautofillmyour31.Text = "our"
            cbomeusautofill.Text = "us"
            cboautofillmyour.Text = "our"
            cboautofillmyour1.Text = "our"
        End If
    End Sub

    Private Sub ComboBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub
    Private Sub CboCAName_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cboform10bnewCaName.SelectedIndexChanged

        If Cboform10bnewCaName.SelectedIndex = -1 Then Exit Sub
        ' dt is a shared field and is replaced on each selection.
        dt = New DataTable
        Dim strSql As String
        ' Looks up the selected CA by col17, with single quotes doubled; only the first matching
        ' row is used.
        strSql = "SELECT * from Master Where col17  = '" & Replace(Cboform10bnewCaName.Text, "'", "''") & "'"
        dt = GetTable(strSql)

        If dt.Rows.Count <> 0 Then

            Me.txtform10bnewMemberShipNum.Text = dt.Rows(0)("col11").ToString
            ' The firm address is col6 to col9 joined with single spaces, so empty parts leave
            ' extra spaces.
            Me.txtCAFirmAddress.Text = dt.Rows(0)("col6").ToString() & " " & dt.Rows(0)("col7").ToString() & " " & dt.Rows(0)("col8").ToString() & " " & dt.Rows(0)("col9").ToString()
            Me.txtform10bnewFirmnum.Text = dt.Rows(0)("col12").ToString
            Me.txtFirmName.Text = dt.Rows(0)("col5").ToString

        Else

            ' When no Master row matches, all four CA fields are cleared so stale details from an
            ' earlier selection do not remain.
            Me.txtform10bnewMemberShipNum.Text = ""
            Me.txtCAFirmAddress.Text = ""
            Me.txtform10bnewFirmnum.Text = ""
            Me.txtFirmName.Text = ""

        End If

    End Sub

    Private Sub btnClose_Click_1(ByVal sender As Object, ByVal e As EventArgs) Handles btnClose.Click

        ' Application.Exit ends the whole application, not only this child form.
        Application.Exit()

    End Sub

    Private Sub btnGenerateJson_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnGenerateJson.Click


        Dim objSaveFile As New SaveFileDialog
        Dim _Form10BB As String = "10BB"
        objSaveFile.Filter = "json files (*.json)|*.json|All files (*.*)|*.*"
        objSaveFile.FilterIndex = 0
        ' The suggested name is PAN, year and "10BB" joined by hyphens, for example
        ' "<PAN>-2023-24-10BB", and the dialog filter adds the .json extension.
        objSaveFile.FileName = txtform10bnewPan.Text & "-" & strAY & "-" & _Form10BB
        objSaveFile.Title = "TaxPro Audit Report - Form 10BB File"

        ' Cancelling leaves blnSave unchanged and writes nothing.
        If objSaveFile.ShowDialog = Windows.Forms.DialogResult.Cancel Then
            Exit Sub
        End If

        ' blnSave is cleared before GeneratejsonFile writes to the chosen path.
        blnSave = False
        Call GeneratejsonFile(objSaveFile.FileName)


    End Sub

End Class
