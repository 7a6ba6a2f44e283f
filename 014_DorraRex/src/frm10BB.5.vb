' Runs the Form 10BB window from opening to saving. Load fills the assessee and auditor boxes and
' fixes strSavedFile from the loaded PAN, strAY and intAssesseeNo, and btnSave_Click writes to
' that path, so Load must run before any save. Both saving and exporting go through
' GenerateJsonFile: blnSave is set True for a save and False for an export, and it is also left
' False after loading. Picking an auditor fills the firm boxes from Master, opening the error tab
' runs ValidateFile, and SetDetail links each Yes/No answer to its detail box.
Imports FarPoint.Win.Spread

Partial Public Class frm10BB
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
        ' Joined to the main window before it is shown, as frm10B is: Mono hangs when a shown form is made an MDI child.
        MdiParent = frmMainForm
    End Sub

    ''' <summary>
    ''' Fills the assessee and the auditors from the database, as frm10B_Load does, then the draft saved
    ''' for this assessee and year (in the database through clsSaveXMLtoDB, or the file in the audit-report folder).
    ''' </summary>
    Private Sub frm10BB_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.WindowState = FormWindowState.Maximized
        btnSave.BackgroundImage = btnViolet.BackgroundImage
        btnGenerateJson.BackgroundImage = btnViolet.BackgroundImage
        btnImportXML.BackgroundImage = btnViolet.BackgroundImage
        btnClose.BackgroundImage = btnViolet.BackgroundImage
        cboAY.Text = strAY

        ' Only the first assessee row is used. With no rows the name, PAN and place stay blank,
        ' and strSavedFile below then has no PAN in it.
        If dtAssessee.Rows.Count > 0 Then
            txtName.Text = dtAssessee.Rows(0).Item("AssesseeName").ToString
            txtPAN.Text = dtAssessee.Rows(0).Item("PAN").ToString
            txtPlace.Text = dtAssessee.Rows(0).Item("PATown").ToString
        End If
        txtdate.Text = Format(Date.Now, "dd/MM/yyyy")

        CboCAName.Items.Clear()
        ' Auditors with a blank col17 are left out. Selecting the first item raises
        ' SelectedIndexChanged, so CboCAName_SelectedIndexChanged fills the membership, address
        ' and firm boxes for that auditor at once.
        For Each r As DataRow In GetTable("Select col17 From Master Where Description='Auditor' and col17<>''").Rows
            CboCAName.Items.Add(r("col17").ToString)
        Next
        If CboCAName.Items.Count > 0 Then CboCAName.SelectedIndex = 0

        ' The path is built once, from the PAN as loaded. With PAN P, year Y and assessee number 7
        ' it is 10BBP-Y-7.json under TaxProAuditReport in the shared folder, and btnSave_Click
        ' keeps writing there even if the PAN box is edited later.
        strSavedFile = strSharedFolderPath & "\TaxProAuditReport\10BB" & txtPAN.Text & "-" & strAY & "-" & intAssesseeNo.ToString & ".json"
        ' When blnSaveinDB is set the folder file is not checked, even if it exists. With neither
        ' source the boxes keep what was filled above.
        If blnSaveinDB Then
            Dim dbase As New clsSaveXMLtoDB
            dbase.openDBfiles("Form10BB", ".json")
            If dbase.isfileAvailable Then Import22Json(dbase.sFilePath)
        ElseIf IO.File.Exists(strSavedFile) Then
            Import22Json(strSavedFile)
        End If
        ' Whatever the import did, Load always ends with blnSave False; in this file only
        ' btnSave_Click sets it True.
        blnSave = False
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        If txtPAN.Text <> "" Then
            blnSave = True
            ' The JSON is written before the UDIN is recorded, and the message appears only after
            ' both calls return.
            GenerateJsonFile(strSavedFile)
            SaveUDIN(txtUdin3CB.Text, txtPAN.Text, CboCAName.Text, txtmembership.Text, "")
            MsgBox("Data Saved", MsgBoxStyle.Information)
        Else
            MsgBox("To save the Details, PAN on Assessee Index and on Form 10BB should be same.", MsgBoxStyle.Information)
        End If
    End Sub

    Private Sub btnGenerateJson_Click(sender As Object, e As EventArgs) Handles btnGenerateJson.Click
        Dim sf As New SaveFileDialog
        sf.Filter = "json files (*.json)|*.json|All files (*.*)|*.*"
        sf.FilterIndex = 0
        ' The suggested name is PAN-year-strForm, which the user may change. A cancel returns
        ' before blnSave is touched.
        sf.FileName = txtPAN.Text & "-" & strAY & "-" & strForm
        sf.Title = "TaxPro Audit Report - Form 10BB File"
        If sf.ShowDialog = DialogResult.Cancel Then Return
        blnSave = False
        GenerateJsonFile(sf.FileName)
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        ' Application.Exit ends the whole application, frmMainForm included, not only this window.
        Application.Exit()
    End Sub

    Private Sub btnSave_MouseHover(sender As Object, e As EventArgs) Handles btnSave.MouseHover
        btnSave.BackgroundImage = btnGreen.BackgroundImage
    End Sub
    Private Sub btnSave_MouseLeave(sender As Object, e As EventArgs) Handles btnSave.MouseLeave
        btnSave.BackgroundImage = btnViolet.BackgroundImage
    End Sub
    Private Sub btnImportXML_MouseHover(sender As Object, e As EventArgs) Handles btnImportXML.MouseHover
        btnImportXML.BackgroundImage = btnGreen.BackgroundImage
    End Sub
    Private Sub btnImportXML_MouseLeave(sender As Object, e As EventArgs) Handles btnImportXML.MouseLeave
        btnImportXML.BackgroundImage = btnViolet.BackgroundImage
    End Sub
    Private Sub btnGenerateJson_MouseHover(sender As Object, e As EventArgs) Handles btnGenerateJson.MouseHover
        btnGenerateJson.BackgroundImage = btnGreen.BackgroundImage
    End Sub
    Private Sub btnGenerateJson_MouseLeave(sender As Object, e As EventArgs) Handles btnGenerateJson.MouseLeave
        btnGenerateJson.BackgroundImage = btnViolet.BackgroundImage
    End Sub
    Private Sub btnClose_MouseHover(sender As Object, e As EventArgs) Handles btnClose.MouseHover
        btnClose.BackgroundImage = btnGreen.BackgroundImage
    End Sub
    Private Sub btnClose_MouseLeave(sender As Object, e As EventArgs) Handles btnClose.MouseLeave
        btnClose.BackgroundImage = btnViolet.BackgroundImage
    End Sub

    Private Sub TabControl1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TabControl1.SelectedIndexChanged
        ' The error list is refreshed each time its tab is opened.
        If TabControl1.SelectedTab Is TabPage5 Then ValidateFile()
    End Sub

    Private Sub CboCAName_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CboCAName.SelectedIndexChanged, CboCAName.TextChanged
        ' TextChanged is handled too, but typed text that is not an item leaves SelectedIndex at
        ' -1, so the boxes keep their previous values.
        If CboCAName.SelectedIndex = -1 Then Exit Sub
        ' Apostrophes in the name are doubled so the SQL literal stays whole. dt is the form's
        ' shared table, and only its first matching row is read.
        dt = GetTable("SELECT * from Master Where col17  = '" & Replace(CboCAName.Text, "'", "''") & "'")
        If dt.Rows.Count <> 0 Then
            txtmembership.Text = dt.Rows(0).Item("col11").ToString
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

    ' A "Yes" in point (a) opens its detail box; any other answer clears and closes it, as cboPoint15a does for its grid.
    Private Sub cboPoint12a_TextChanged(sender As Object, e As EventArgs) Handles cboPoint12a.TextChanged
        SetDetail(cboPoint12a, txtPoint12b)
    End Sub
    Private Sub cboPoint13a_TextChanged(sender As Object, e As EventArgs) Handles cboPoint13a.TextChanged
        SetDetail(cboPoint13a, txtPoint13b)
    End Sub
    Private Sub cboPoint14a_TextChanged(sender As Object, e As EventArgs) Handles cboPoint14a.TextChanged
        SetDetail(cboPoint14a, txtPoint14b)
    End Sub
    Private Sub cboPoint16b_TextChanged(sender As Object, e As EventArgs) Handles cboPoint16b.TextChanged, cboPoint16b.SelectedIndexChanged
        SetDetail(cboPoint16b, txtPoint16c)
    End Sub
    Private Sub cboPoint17a_TextChanged(sender As Object, e As EventArgs) Handles cboPoint17a.TextChanged
        SetDetail(cboPoint17a, txtPoint17b)
    End Sub
    Private Sub cboPoint18a_TextChanged(sender As Object, e As EventArgs) Handles cboPoint18a.TextChanged
        SetDetail(cboPoint18a, txtPoint18b)
    End Sub
    Private Sub cboPoint19a_TextChanged(sender As Object, e As EventArgs) Handles cboPoint19a.TextChanged
        SetDetail(cboPoint19a, txtPoint19b)
    End Sub
    ''' <summary>
    ''' The test is exact and case-sensitive: only the text Yes opens the box. Anything else, an
    ''' empty combo included, wipes the box, so detail text entered while its combo is not Yes is
    ''' lost.
    ''' </summary>
    Private Sub SetDetail(cbo As ComboBox, txt As TextBox)
        If cbo.Text = "Yes" Then
            txt.Enabled = True
        Else
            txt.Text = ""
            txt.Enabled = False
        End If
    End Sub

    Private Sub txtName_TextChanged(sender As Object, e As EventArgs) Handles txtName.TextChanged
        lblName.Text = txtName.Text
    End Sub
End Class
