' Partial code-behind for the Form 10B window, which fills the form from assessee, auditor and
' UDIN records and writes its contents out as JSON. On load it sets up the year list and the
' country and state dropdown cells, fills assessee and auditor fields, and then restores earlier
' work from a database-held file or a JSON file in the shared folder. Selection handlers copy
' dependent text into related controls: salutation wording, trust or institution labels, and
' auditor details. Module-level flags tie the steps together: blnSave tracks unsaved edits, and
' blnSaveinDB chooses where saved work is read from.
Imports CrystalDecisions.Shared
Imports Newtonsoft.Json
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.Threading

Partial Public Class frm10B
    Inherits System.Windows.Forms.Form

    Private Sub frm10B_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim strDBFile As String = ""

        Me.MdiParent = frmMainForm
        Me.WindowState = FormWindowState.Maximized

        ' The colours and button images must be set before data is loaded, so that imported values
        ' appear on controls that are already styled.
        DefaultSetting()
        cboYearEndedAY.Items.AddRange(strFYList)
        cboYearEndedAY.Text = strAY

        ' Both dropdowns are editable, so a user can type a country or state that is not in the
        ' list; column 10 holds the country and column 17 the state.
        Dim cmbCountry As New FarPoint.Win.Spread.CellType.ComboBoxCellType
        cmbCountry.Items = arrCountryList
        cmbCountry.MaxDrop = 10
        cmbCountry.ListOffset = 0
        cmbCountry.ListWidth = 0
        cmbCountry.Editable = True
        sprPart3_Sheet1.Columns(10).CellType = cmbCountry

        Dim cmbState As New FarPoint.Win.Spread.CellType.ComboBoxCellType
        cmbState.Items = arrStateList
        cmbState.MaxDrop = 10
        cmbState.ListOffset = 0
        cmbState.ListWidth = 0
        cmbState.Editable = True
        sprPart3_Sheet1.Columns(17).CellType = cmbState


        ' Master data runs before auditor details. Choosing the first auditor fires
        ' CboCAName_SelectedIndexChanged, and any JSON import that follows can then overwrite
        ' those auto-filled values.
        LoadMasterData()
        LoadAuditorDetails()
        ' For example, PAN AAAAA0000A, year 2021-22 and assessee 3 give
        ' TaxProAuditReport\10BAAAAA0000A-2021-22-3.json under the shared folder.
        strSavedFile = strSharedFolderPath & "\TaxProAuditReport\" & "10B" & txtPAN.Text & "-" & cboYearEndedAY.Text & "-" & intAssesseeNo.ToString & ".json"
        If blnSaveinDB Then
            Dim dbase As New clsSaveXMLtoDB
            dbase.openDBfiles("Form10B", ".json")
            ' When database storage is on but no stored file exists, nothing is imported, and cboI
            ' and cbotrustInst9Flag keep whatever selection they already had.
            If dbase.isfileAvailable Then
                strDBFile = dbase.sFilePath
                ImportJson(strDBFile)
            End If
        ElseIf IO.File.Exists(strSavedFile) Then
            ImportJson(strSavedFile)
        Else
            cboI.SelectedIndex = 0
            cbotrustInst9Flag.SelectedIndex = 0
        End If
        ' The flag is cleared after loading, so values filled in by the import or by change
        ' handlers do not count as unsaved edits.
        blnSave = False
        lblName.Text = txtName.Text
        ' Years are compared as strings, which orders correctly for values of the same shape. For
        ' example, "2021-22" uses the year-filtered UDIN query, while "2019-20" matches only rows
        ' whose year column is null.
        If strAY >= "2020-21" Then
            StrSql = "select col5 from UdinDetails where  Col2='" & Replace(txtPAN.Text, "'", "''") & "' and Col7='" & Replace(strAY.ToString, "'", "''") & "'"
        Else
            StrSql = "select col5 from UdinDetails where Col2='" & Replace(txtPAN.Text, "'", "''") & "' and Col7 is Null"
        End If
        txtUdin3CB.Text = Getsqlvalue(StrSql, Nothing).ToString


        ' When the pin-code archive is present, it is extracted into the startup folder and then
        ' deleted, so later loads skip the extraction. There is a two-second pause before the
        ' delete.
        If IO.File.Exists(Application.StartupPath & "\PinCode.rar") Then
            If UnRar(Application.StartupPath, Application.StartupPath & "\PinCode.rar") Then
                Thread.Sleep(2000)
                IO.File.Delete(Application.StartupPath & "\PinCode.rar")
            End If
        End If

    End Sub
    Private Sub DefaultSetting()

        TextBackColor(Panel1)
        TextBackColor(TabPage1)
        TextBackColor(TabPage2)
        TextBackColor(TabPage3)
        TextBackColor(TabPage4)
        TextBackColor(TabPage5)

        btnSave.BackgroundImage = btnViolet.BackgroundImage
        btnGenerateJson.BackgroundImage = btnViolet.BackgroundImage
        btnCheckWithValidator.BackgroundImage = btnViolet.BackgroundImage
        btnImportjson.BackgroundImage = btnViolet.BackgroundImage
        btnPreview.BackgroundImage = btnViolet.BackgroundImage
        btnPrint.BackgroundImage = btnViolet.BackgroundImage
        btnClose.BackgroundImage = btnViolet.BackgroundImage

    End Sub
    ''' <summary>
    ''' Fills the auditor dropdown from non-empty col17 values on Master rows marked 'Auditor'. It
    ''' reads through the SQL Server connection or the MySQL connection depending on blnIsMySql, and
    ''' opens that connection first if it is closed.
    ''' </summary>
    Private Sub LoadAuditorDetails()

        CboCAName.Items.Clear()
        Dim sqlCmdText As String = "Select col17 From Master Where Description='Auditor' and col17<>''"
        If Not blnIsMySql Then

            If cnTPIT.State = ConnectionState.Closed Then cnTPIT.Open()
            Dim cmd As New SqlClient.SqlCommand(sqlCmdText, cnTPIT)
            Dim dr As SqlClient.SqlDataReader = cmd.ExecuteReader

            If dr.HasRows Then
                While dr.Read
                    CboCAName.Items.Add(dr("col17").ToString())
                End While
            End If
            dr.Close()
        Else
            If cnTPITMysql.State = ConnectionState.Closed Then cnTPITMysql.Open()
            Dim cmd As New MySql.Data.MySqlClient.MySqlCommand(sqlCmdText, cnTPITMysql)
            Dim dr As MySql.Data.MySqlClient.MySqlDataReader = cmd.ExecuteReader

            If dr.HasRows Then
                While dr.Read
                    CboCAName.Items.Add(dr("col17").ToString)

                End While
            End If
            dr.Close()
        End If
        ' Selecting index 0 raises the selection handler, which fills the membership, address and
        ' firm fields for the first auditor.
        If CboCAName.Items.Count > 0 Then CboCAName.SelectedIndex = 0
    End Sub
    ''' <summary>
    ''' Reads the first row of dtAssessee into name, PAN and place, and stamps today's date. If the
    ''' table has no rows, it returns before touching any control.
    ''' </summary>
    Private Sub LoadMasterData()
        Dim dsPh1 As New DataSet
        Dim dsPh2 As New DataSet
        Dim dsWCH As New DataSet
        Dim dataAdap As New OleDbDataAdapter

        If dtAssessee.Rows.Count - 1 = -1 Then Exit Sub

        txtName.Text = IIf(IsDBNull(dtAssessee.Rows(0).Item("AssesseeName")), "", dtAssessee.Rows(0).Item("AssesseeName"))
        txtPAN.Text = IIf(IsDBNull(dtAssessee.Rows(0).Item("PAN")), "", dtAssessee.Rows(0).Item("PAN"))
        ' When town and district are equal, or both read as empty after nulls become "", the town
        ' is used. A null town with a district of "Pune" compares "" with "Pune", so the district
        ' is used.
        If Not IsDBNull(dtAssessee.Rows(0).Item("PATown")) Or Not IsDBNull(dtAssessee.Rows(0).Item("PADistrict")) Then
            If IIf(IsDBNull(dtAssessee.Rows(0).Item("PATown")), "", dtAssessee.Rows(0).Item("PATown")) = IIf(IsDBNull(dtAssessee.Rows(0).Item("PADistrict")), "", dtAssessee.Rows(0).Item("PADistrict")) Then
                Me.txtPlace.Text = dtAssessee.Rows(0).Item("PATown")
            Else
                Me.txtPlace.Text = dtAssessee.Rows(0).Item("PADistrict")
            End If
        End If
        ' The date is written as day/month/year, for example 05/03/2024.
        txtdate.Text = Format(Date.Now, "dd/MM/yyyy")

    End Sub
    ''' <summary>
    ''' Blanks grid cells, text boxes and masked boxes, and moves combos to their first item, on
    ''' four tabs. Only direct children of each tab are visited, so controls inside nested panels
    ''' are not reset, and TabPage5 is not visited.
    ''' </summary>
    Private Sub ClearDetails()

        For Each t As Control In TabPage1.Controls
            If TypeOf t Is DataGridView Then
                For i = 0 To CType(t, DataGridView).RowCount - 1
                    For j = 0 To CType(t, DataGridView).ColumnCount - 1
                        CType(t, DataGridView).Rows(i).Cells(j).Value = ""
                    Next
                Next
            End If
            If TypeOf t Is TextBox Then
                CType(t, TextBox).Text = ""
            End If
            If TypeOf t Is ComboBox Then
                ' On this tab only, an empty combo is set to no selection instead of index 0.
                If CType(t, ComboBox).Items.Count = 0 Then
                    CType(t, ComboBox).SelectedIndex = -1
                Else
                    CType(t, ComboBox).SelectedIndex = 0
                End If
            End If
            If TypeOf t Is MaskedTextBox Then
                CType(t, MaskedTextBox).Text = ""
            End If
        Next

        For Each t As Control In TabPage2.Controls
            If TypeOf t Is DataGridView Then
                For i = 0 To CType(t, DataGridView).RowCount - 1
                    For j = 0 To CType(t, DataGridView).ColumnCount - 1
                        CType(t, DataGridView).Rows(i).Cells(j).Value = ""
                    Next
                Next
            End If
            If TypeOf t Is TextBox Then
                CType(t, TextBox).Text = ""
            End If
            If TypeOf t Is ComboBox Then
                CType(t, ComboBox).SelectedIndex = 0

            End If
            If TypeOf t Is MaskedTextBox Then
                CType(t, MaskedTextBox).Text = ""
            End If
        Next

        For Each t As Control In TabPage3.Controls
            If TypeOf t Is DataGridView Then
                For i = 0 To CType(t, DataGridView).RowCount - 1
                    For j = 0 To CType(t, DataGridView).ColumnCount - 1
                        CType(t, DataGridView).Rows(i).Cells(j).Value = ""
                    Next
                Next
            End If
            If TypeOf t Is TextBox Then
                CType(t, TextBox).Text = ""
            End If
            If TypeOf t Is ComboBox Then
                CType(t, ComboBox).SelectedIndex = 0

            End If
            If TypeOf t Is MaskedTextBox Then
                CType(t, MaskedTextBox).Text = ""
            End If
        Next

        ' This tab has no grid handling, so any DataGridView on it keeps its values.
        For Each t As Control In TabPage4.Controls
            If TypeOf t Is TextBox Then
                CType(t, TextBox).Text = ""
            End If
            If TypeOf t Is ComboBox Then
                CType(t, ComboBox).SelectedIndex = 0

            End If
            If TypeOf t Is MaskedTextBox Then
                CType(t, MaskedTextBox).Text = ""
            End If
        Next

    End Sub

    ''' <summary>
    ''' Index 1 sets the singular wording my/me, and index 2 the plural our/us. Index 0 leaves the
    ''' salutation boxes as they are.
    ''' </summary>
    Private Sub cboI_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles cboI.SelectedIndexChanged
        If cboI.SelectedIndex = -1 Then Exit Sub
        If cboI.SelectedIndex = 1 Then
            cboverSalut2.Text = "my"
            cboverSalut3.Text = "me"
        ElseIf cboI.SelectedIndex = 2 Then
            cboverSalut2.Text = "our"
            cboverSalut3.Text = "us"
        End If

    End Sub

    ''' <summary>
    ''' The ninth trust/institution combo drives the others: index 1 writes "Trust" into combos 1–8
    ''' and 10, and index 2 writes "Institution". Index 0 changes nothing.
    ''' </summary>
    Private Sub ComboBox2_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cbotrustInst9Flag.SelectedIndexChanged
        If cbotrustInst9Flag.SelectedIndex = -1 Then Exit Sub
        If cbotrustInst9Flag.SelectedIndex = 1 Then
            cbotrustInst1Flag.Text = "Trust"
            cbotrustInst2Flag.Text = "Trust"
            cbotrustInst3Flag.Text = "Trust"
            cbotrustInst4Flag.Text = "Trust"
            cbotrustInst5Flag.Text = "Trust"
            cbotrustInst6Flag.Text = "Trust"
            cbotrustInst7Flag.Text = "Trust"
            cbotrustInst8Flag.Text = "Trust"
            cbotrustInst10Flag.Text = "Trust"
        ElseIf cbotrustInst9Flag.SelectedIndex = 2 Then
            cbotrustInst1Flag.Text = "Institution"
            cbotrustInst2Flag.Text = "Institution"
            cbotrustInst3Flag.Text = "Institution"
            cbotrustInst4Flag.Text = "Institution"
            cbotrustInst5Flag.Text = "Institution"
            cbotrustInst6Flag.Text = "Institution"
            cbotrustInst7Flag.Text = "Institution"
            cbotrustInst8Flag.Text = "Institution"
            cbotrustInst10Flag.Text = "Institution"
        End If
    End Sub

    ''' <summary>
    ''' Looks up the selected auditor's Master row by col17 and copies col11, col5, col12 and
    ''' col6–col9 into the auditor fields. When several rows match, the first is used, and when none
    ''' match the fields are blanked. The shared dt field is replaced on every call.
    ''' </summary>
    Private Sub CboCAName_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles CboCAName.SelectedIndexChanged
        If CboCAName.SelectedIndex = -1 Then Exit Sub
        dt = New DataTable
        Dim sqlstr As String

        sqlstr = "SELECT * from Master Where col17  = '" & Replace(CboCAName.Text, "'", "''") & "'"
        dt = GetTable(sqlstr)
        If dt.Rows.Count <> 0 Then
            txtmembership.Text = dt.Rows(0).Item("col11").ToString
            ' The address joins the four columns with single spaces, so empty parts leave extra
            ' spaces behind.
            txtCAaddr.Text = dt.Rows(0).Item("col6").ToString & " " & dt.Rows(0).Item("col7").ToString & " " & dt.Rows(0).Item("col8").ToString & " " & dt.Rows(0).Item("col9").ToString
            txtFirmRegNo.Text = dt.Rows(0).Item("col12").ToString
            txtFirmName.Text = dt.Rows(0).Item("col5").ToString
        Else
            txtmembership.Text = ""
            txtCAaddr.Text = ""
            txtFirmRegNo.Text = ""
            txtFirmName.Text = ""
        End If

    End Sub
    Private Sub btnClose_Click_1(sender As Object, e As EventArgs) Handles btnClose.Click
        ' This ends the whole application, not only this child form.
        Application.Exit()
    End Sub
    Private Sub btnGenerateJson_Click(sender As Object, e As EventArgs) Handles btnGenerateJson.Click
        Dim sf As New SaveFileDialog
        sf.Filter = "json files (*.json)|*.json|All files (*.*)|*.*"
        sf.FilterIndex = 0
        ' The suggested file name is PAN-year-form, for example AAAAA0000A-2021-22-10B when
        ' strForm holds "10B".
        sf.FileName = txtPAN.Text & "-" & strAY & "-" & strForm
        sf.Title = "TaxPro Audit Report - Form 10B File"
        ' Cancelling returns before blnSave is touched, so unsaved-edit tracking stays as it was.
        If sf.ShowDialog = DialogResult.Cancel Then Return
        blnSave = False
        GeneratejsonFile(sf.FileName)
    End Sub
End Class
