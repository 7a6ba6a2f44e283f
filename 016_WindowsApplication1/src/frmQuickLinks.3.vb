' Runs a quick-links screen for the assessee list. On load it restores the default browser choice
' and fills the category and assessment-year lists. It then calls LoadAssesseeInfo, which fills
' the shared table dtQuiAssessee and the list view. Selecting a list row sets IntAssesseeNoQuick,
' and LoadDetails reads that row back out of the same table, so the table has to be loaded before
' any selection is handled. Radio buttons switch the visible group box by hiding all boxes and
' showing one. The other handlers open public web pages, load auditor names and PAN questions,
' mask or reveal the stored password, and fill a login object.
Imports ElvaTec


Partial Public Class frmQuickLinks
    Inherits System.Windows.Forms.Form

    Private Sub frmQuickLinks_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' Button images are reset before anything else is shown, so every button starts with the
        ' non-hover image.
        DefaultSetting()

        ' Only the first DefaultWebBrowser row is read. A value other than the four names below
        ' leaves every browser box as the designer set it.
        If dsApplicationSetting.Tables(0).Select("KeyName ='DefaultWebBrowser'").Length > 0 Then
            Dim strWeb As String = dsApplicationSetting.Tables(0).Select("KeyName ='DefaultWebBrowser'")(0).Item("KeyValue").ToString()
            Select Case strWeb
                Case "Chrome"
                    chkChrome.Checked = True
                Case "FireFox"
                    chkMozila.Checked = True
                Case "IE"
                    chkIE.Checked = True
                Case "Edge"
                    chkEdge.Checked = True
            End Select
        End If

        ' Cleared here and set again by LoadAssesseeInfo, so the hover tooltip never shows a count
        ' left over from an earlier load.
        totalItemPresent = 0
        chkPassword.Checked = False
        txtEFillingPassword.PasswordChar = "*"
        HideAllGroupBox()
        ' The handler is called directly so gpb1 is shown on load. It only acts when rdb1 is
        ' already checked; otherwise every box stays hidden after HideAllGroupBox.
        rdb1_CheckedChanged(rdb1, e)


        ' Categories are copied in order from frmAssesseeIndex.cboGroup, so the main form's list
        ' must already be filled.
        For Z As Int16 = 0 To frmAssesseeIndex.cboGroup.Items.Count - 1
            cboAssCategory.Items.Add(frmAssesseeIndex.cboGroup.Items(Z))
        Next

        ' Years run from one past strAYLeft down to 2000. For example, strAYLeft "2024" gives
        ' 2025, so the items are "2025-26", "2024-25" and so on down to "2000-01". If Val returns
        ' 0 the start is 1 and the loop adds nothing.
        Dim intCnt As Integer = CInt(Val(strAYLeft) + 1)
        For I As Integer = intCnt To 2000 Step -1
            cboAY.Items.Add(I.ToString() + "-" + Microsoft.VisualBasic.Right(CStr(I + 1), 2))
        Next
        cboAY.Text = frmAssesseeIndex.cboAY.Text
        ' Setting the index raises cboTaxRateFor_SelectedIndexChanged, which shows the sprForOther
        ' grid.
        cboTaxRateFor.SelectedIndex = 0
        LoadAssesseeInfo(intAssesseeNo)

        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub bw_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs)
        LoadAssesseeInfo(intAssesseeNo)
    End Sub
    ''' <summary>
    ''' Button images are reset only for buttons two and three levels below the form, meaning
    ''' children of the form's direct controls and their children. Buttons placed directly on the
    ''' form or nested deeper are not touched.
    ''' </summary>
    Private Sub DefaultSetting()
        TextBackColor(Panel1)
        For Each ctrl As Control In Me.Controls
            For Each ctrlPanel As Control In ctrl.Controls
                If TypeOf (ctrlPanel) Is Button Then
                    MouseLeaveEvent(ctrlPanel)
                End If
                For Each ctrlGpb As Control In ctrlPanel.Controls
                    If TypeOf (ctrlGpb) Is Button Then
                        MouseLeaveEvent(ctrlGpb)
                    End If
                Next
            Next
        Next
    End Sub

    ''' <summary>
    ''' Chooses the query in priority order. Category "All" loads every assessee; otherwise a
    ''' nonzero intQukAss loads that one assessee; otherwise the category text is used as a group
    ''' filter, with single quotes doubled. Any error is logged and reported, and the sub then exits
    ''' through L0.
    ''' </summary>
    Public Sub LoadAssesseeInfo(ByVal intQukAss As Long)
        On Error GoTo L1
        If cboAssCategory.Text = "All" Then
            StrSql = "select * from AssesseeInfo Order by AssesseeName "
        Else
            If Not intQukAss = 0 Then
                StrSql = "select * from AssesseeInfo where AssesseeNo=" & CStr(intQukAss) & " Order by AssesseeName "
            Else
                StrSql = "select * from AssesseeInfo where Assessee_Group='" & Replace(cboAssCategory.Text, "'", "''") & "' Order by AssesseeName "
            End If
        End If

        dtQuiAssessee = New DataTable
        ' dtQuiAssessee is replaced on each call. LoadDetails filters this table, so details can
        ' only be shown for rows that the current query returned.
        dtQuiAssessee = Connect.GetTable(StrSql)
        totalItemPresent = dtQuiAssessee.Rows.Count
        lstAssessee.Items.Clear()
        If (dtQuiAssessee.Rows.Count > 0) Then
            For intRow = 0 To dtQuiAssessee.Rows.Count - 1
                ' The item text is AssesseeNo and the first added subitem is the name. The other
                ' handlers read SubItems(0) as the number and SubItems(1) as the name.
                lstAssessee.Items.Add(dtQuiAssessee.Rows(intRow).Item("AssesseeNo").ToString)
                lstAssessee.Items.Item(intRow).SubItems.Add(dtQuiAssessee.Rows(intRow).Item("AssesseeName").ToString)
            Next
            ' Selecting the first row raises SelectedIndexChanged, so its details are loaded even
            ' when no assessee number is preset.
            lstAssessee.Items(0).Selected = True
        End If
        ' When intAssesseeNo is set, the matching row also becomes selected and scrolled into
        ' view. The first row keeps its selection too unless the list view allows only one
        ' selected item.
        If Val(intAssesseeNo.ToString) > 0 Then
            For intRow = 0 To lstAssessee.Items.Count - 1
                If lstAssessee.Items.Item(intRow).SubItems(0).Text = intAssesseeNo.ToString Then
                    lstAssessee.Items.Item(intRow).Selected = True
                    lstAssessee.Items(intRow).Focused = True
                    lstAssessee.Items(intRow).EnsureVisible()
                    Exit For
                End If
            Next
        End If
L0:
        Exit Sub
L1:
        ClsError.LogError("frmQuickLinks - loadAssesseeInfo()")
        ClsError.ReportErrors()
        Resume L0
    End Sub

    Private Sub rdb1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdb1.CheckedChanged
        If rdb1.Checked = True Then
            HideAllGroupBox()
            ShowSpecificGroupBox(gpb1)
        End If
    End Sub

    Private Sub rdb2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdb2.CheckedChanged
        If rdb2.Checked = True Then
            HideAllGroupBox()
            ShowSpecificGroupBox(gpb2)
        End If
    End Sub

    Private Sub rdoCALogin_CheckedChanged(sender As Object, e As EventArgs) Handles rdoCALogin.CheckedChanged
        If rdoCALogin.Checked = True Then
            HideAllGroupBox()

            ShowSpecificGroupBox(grbCALogin)
            ' Each auditor row becomes one combo item, built as col17-col13-col14-col15 joined by
            ' hyphens. blnIsMySql chooses which shared connection and client library run the same
            ' query.
            StrSql = "SELECT col13,col14,col15,col17 from Master where Description='Auditor'"
            If Not blnIsMySql Then
                ' The shared connection is opened only when it is not already open, so repeated
                ' clicks reuse it.
                If cnTPIT.State <> ConnectionState.Open Then cnTPIT.Open()
                cboAuditorName.Items.Clear()
                Dim cmLog As New SqlClient.SqlCommand(StrSql, cnTPIT)
                Dim drLog As SqlClient.SqlDataReader = cmLog.ExecuteReader()
                If drLog.HasRows Then
                    While drLog.Read
                        cboAuditorName.Items.Add(drLog("col17").ToString & "-" & drLog("col13").ToString & "-" & drLog("col14").ToString & "-" & drLog("col15").ToString)
                    End While
                End If
                drLog.Close()
            Else
                If cnTPITMysql.State <> ConnectionState.Open Then cnTPITMysql.Open()
                cboAuditorName.Items.Clear()
                Dim cmLog As New MySql.Data.MySqlClient.MySqlCommand(StrSql, cnTPITMysql)
                Dim drLog As MySql.Data.MySqlClient.MySqlDataReader = cmLog.ExecuteReader()
                If drLog.HasRows Then
                    While drLog.Read
                        cboAuditorName.Items.Add(drLog("col17").ToString & "-" & drLog("col13").ToString & "-" & drLog("col14").ToString & "-" & drLog("col15").ToString)
                    End While
                End If
                drLog.Close()

            End If

        End If
    End Sub
    Private Sub rdb3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdb3.CheckedChanged
        If rdb3.Checked = True Then
            HideAllGroupBox()
            ' btnSubmit is made visible after HideAllGroupBox, because that call hides it.
            ' Reversing the two lines would leave the button hidden.
            btnSubmit.Visible = True
            ShowSpecificGroupBox(gpb3)
            StrSql = "Select * From PANRegQuestion where AssesseeNo=" & intAssesseeNo.ToString & ""
            Dim tblPAN As DataTable = Connect.GetTable(StrSql)
            If tblPAN.Rows.Count > 0 Then
                ' The assessee's own row is found, so its RowID is kept in intRegSrNo.
                intRegSrNo = CInt(tblPAN.Rows(0).Item("RowID").ToString)
                cboq1.Text = tblPAN.Rows(0).Item("PriQue").ToString
                txtAns1.Text = tblPAN.Rows(0).Item("PriAns").ToString
                cboq2.Text = tblPAN.Rows(0).Item("SecQue").ToString
                txtAns2.Text = tblPAN.Rows(0).Item("SecAns").ToString
                tblPAN.Dispose()
            Else
                ' With no row for this assessee, the row with the highest RowId supplies the
                ' default questions and answers.
                StrSql = "Select * From PANRegQuestion where RowId=(Select Max(RowId) from PANRegQuestion)"
                tblPAN = Connect.GetTable(StrSql)
                If tblPAN.Rows.Count > 0 Then
                    ' intRegSrNo is 0 here, which separates this case from the branch above that
                    ' stores the assessee's own RowID.
                    intRegSrNo = 0
                    cboq1.Text = tblPAN.Rows(0).Item("PriQue").ToString
                    txtAns1.Text = tblPAN.Rows(0).Item("PriAns").ToString
                    cboq2.Text = tblPAN.Rows(0).Item("SecQue").ToString
                    txtAns2.Text = tblPAN.Rows(0).Item("SecAns").ToString
                End If
                tblPAN.Dispose()
            End If
        End If
    End Sub
    Private Sub rdb4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdb4.CheckedChanged
        If rdb4.Checked = True Then
            HideAllGroupBox()
            ShowSpecificGroupBox(gpb4)
        End If
    End Sub

    Public Sub HideAllGroupBox()
        gpb1.Visible = False
        gpb2.Visible = False
        gpb3.Visible = False
        gpb4.Visible = False
        btnSubmit.Visible = False
        grbCALogin.Visible = False
    End Sub
    ''' <summary>
    ''' Every box is placed at the same fixed point and sized from Panel1. For example, a 1200x700
    ''' panel gives a 900x600 box.
    ''' </summary>
    Public Sub ShowSpecificGroupBox(ByRef box As GroupBox)
        box.Visible = True
        box.Location = New Point(294, 44)
        box.Size = New Point(Panel1.Width - 300, Panel1.Height - 100)
    End Sub
    Public Sub HideSpreadSheet()
        sprForWomen.Visible = False
        sprForSeniorCitizen.Visible = False
        sprForOther.Visible = False
        sprForFirm.Visible = False
        lblNewTaxRegimeDtls.Visible = False
    End Sub

    ''' <summary>
    ''' Each index from 0 to 4 hides all grids and the label, then shows one. Any other index,
    ''' including -1, changes nothing.
    ''' </summary>
    Private Sub cboTaxRateFor_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboTaxRateFor.SelectedIndexChanged
        Select Case cboTaxRateFor.SelectedIndex
            Case 0
                HideSpreadSheet()
                sprForOther.Visible = True
                sprForOther.Location = New Point(8, 47)
                ' Below a group box height of 660 the grid keeps a fixed 974x610 size. At 800 high
                ' it becomes the box's size minus 50 in each direction, so 750 high.
                If gpb2.Height < 660 Then
                    sprForOther.Size = New Point(974, 610)
                Else
                    sprForOther.Size = New Point(gpb2.Width - 50, gpb2.Height - 50)
                End If
                sprForOther.BringToFront()
            Case 1
                HideSpreadSheet()
                sprForWomen.Visible = True
                sprForWomen.Location = New Point(8, 47)
                sprForWomen.Size = New Point(gpb2.Width - 300, gpb2.Height - 100)
                sprForWomen.BringToFront()
            Case 2
                HideSpreadSheet()
                sprForSeniorCitizen.Location = New Point(8, 47)
                sprForSeniorCitizen.Size = New Point(gpb2.Width - 50, gpb2.Height - 50)
                sprForSeniorCitizen.Visible = True
                sprForSeniorCitizen.BringToFront()
            Case 3
                HideSpreadSheet()
                sprForFirm.Visible = True
                sprForFirm.Location = New Point(8, 47)
                sprForFirm.Size = New Point(gpb2.Width - 50, gpb2.Height - 50)
                sprForFirm.BringToFront()
            Case 4
                HideSpreadSheet()
                lblNewTaxRegimeDtls.Visible = True
                lblNewTaxRegimeDtls.Location = New Point(8, 47)
                lblNewTaxRegimeDtls.Size = New Point(gpb2.Width - 50, gpb2.Height - 50)
                lblNewTaxRegimeDtls.BringToFront()

        End Select
    End Sub

    ''' <summary>
    ''' Details are reloaded on every key press, even when the key does not change the selection.
    ''' </summary>
    Private Sub lstAssessee_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lstAssessee.KeyDown
        lstAssessee_SelectedIndexChanged(sender, e)
    End Sub

    Private Sub lstAssessee_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstAssessee.SelectedIndexChanged
        If lstAssessee.SelectedItems.Count > 0 Then
            ' SubItems(0) holds the item text, which LoadAssesseeInfo filled with AssesseeNo.
            IntAssesseeNoQuick = CLng(lstAssessee.SelectedItems(0).SubItems(0).Text)
            LoadDetails()
        End If
    End Sub

    ''' <summary>
    ''' Reads the selected assessee only from dtQuiAssessee, not from the database. A number missing
    ''' from that table leaves the fields as they were. Errors are logged and reported, and the sub
    ''' then exits.
    ''' </summary>
    Public Sub LoadDetails()
        On Error GoTo L1
        Dim dr As DataRow() = dtQuiAssessee.Select("AssesseeNo=" & IntAssesseeNoQuick.ToString & "")
        If dr.Length > 0 Then
            gpb1.Text = dr(0)("AssesseeName").ToString
            Me.Name = dr(0)("AssesseeName").ToString
            txtPAN.Text = dr(0)("PAN").ToString
            txtEFillingPassword.Text = dr(0)("eFilePwd").ToString
            txtDOB.Text = dr(0)("DOB").ToString
            txtDOB1.Text = dr(0)("DOB").ToString
            ' Example: PAN "ABCDE1234F" and DOB "01/02/1990" give "abcde1234f01021990", the
            ' lower-case PAN followed by the date with its slashes removed.
            txtPANAndDOB.Text = LCase(dr(0)("PAN").ToString) & Replace(dr(0)("DOB").ToString, "/", "")
            txtFname.Text = dr(0)("FirstName").ToString
            txtMname.Text = dr(0)("MiddleName").ToString
            txtSname.Text = dr(0)("LastName").ToString
            ' An empty last name is replaced by the first and middle names joined with no space
            ' between them.
            If txtSname.Text = "" Then txtSname.Text = txtFname.Text & txtMname.Text

            txtEmail.Text = dr(0)("eFileMail").ToString
            txtPassword.Text = dr(0)("eFilePwd").ToString
            txtPhone.Text = dr(0)("PAMobileNo").ToString
            txtUID.Text = dr(0)("PAN").ToString
            txtAadharNo.Text = dr(0)("AadharNo").ToString
            cboStatus.Text = dr(0)("status").ToString
            cboResStatus.Text = dr(0)("ResidentialStatus").ToString
        End If
L0:
        Exit Sub
L1:
        ClsError.LogError("frmQuickLinks - LoadDetails()")
        ClsError.ReportErrors()
        Resume L0
    End Sub
    Private Sub LinkLabel28_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel28.LinkClicked
        ' Each link handler passes an address to explorer and opens it maximized.
        Shell("explorer http://www.mca.gov.in/", AppWinStyle.MaximizedFocus)
    End Sub

    Private Sub LinkLabel32_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel32.LinkClicked
        Shell("explorer https://www.incometaxindia.gov.in/Pages/default.aspx", AppWinStyle.MaximizedFocus)
    End Sub

    Private Sub LinkLabel31_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel31.LinkClicked
        Shell("explorer https://www.incometax.gov.in/iec/foportal/", AppWinStyle.MaximizedFocus)
    End Sub

    Private Sub LinkLabel30_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel30.LinkClicked
        Shell("explorer https://services.gst.gov.in/services/login", AppWinStyle.MaximizedFocus)
    End Sub

    Private Sub LinkLabel29_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel29.LinkClicked
        Shell("explorer https://www.tin-nsdl.com/", AppWinStyle.MaximizedFocus)
    End Sub

    Private Sub LinkLabel26_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel26.LinkClicked
        Shell("explorer https://www.tdscpc.gov.in/en/home.html", AppWinStyle.MaximizedFocus)
    End Sub

    Private Sub LinkLabel25_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel25.LinkClicked
        If txtMICR.Text = "" Then
            MessageBox.Show("Please Enter 9 digit MICR Code")
            Exit Sub
        End If
        ' Only exactly nine characters, all digits, pass this check. For example, "12345678" or
        ' "12345678A" shows the message and nothing opens.
        If txtMICR.Text.Length > 9 Or txtMICR.Text.Length < 9 Or Not txtMICR.Text.All(AddressOf Char.IsDigit) Then
            MessageBox.Show("MICR code should contain 9 digit only")
            Exit Sub
        End If
        Shell("explorer http://indiabankbranches.com/uco-bank-micr-code/" & txtMICR.Text, AppWinStyle.MaximizedFocus)
    End Sub

    Private Sub LinkLabel27_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel27.LinkClicked
        Shell("explorer http://www.bankmicrcode.com/", AppWinStyle.MaximizedFocus)
    End Sub

    Private Sub LinkLabel33_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel33.LinkClicked
        Shell("explorer https://www.vendor.example/Product/ProductUpdates.aspx", AppWinStyle.MaximizedFocus)
    End Sub

    Private Sub LinkLabel34_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel34.LinkClicked
        Shell("explorer https://www.vendor.example/Product/ProductDownloads.aspx", AppWinStyle.MaximizedFocus)
    End Sub

    Private Sub LinkLabel35_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel35.LinkClicked
        Shell("explorer https://www.corporate.vendor.example/docs/Enterprize%20Leaflet.pdf", AppWinStyle.MaximizedFocus)
    End Sub

    Private Sub LinkLabel36_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel36.LinkClicked
        Shell("explorer https://www.vendor.example/BiometriAttMc.aspx", AppWinStyle.MaximizedFocus)
    End Sub

    Private Sub txtSearch_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSearch.TextChanged
        ' Only the first row whose name begins with the upper-cased search text is selected. The
        ' compare is case-sensitive, so names stored in lower case never match. An empty search
        ' matches the first row.
        For X As Integer = 0 To lstAssessee.Items.Count - 1
            If lstAssessee.Items.Item(X).SubItems(1).Text.StartsWith(UCase(txtSearch.Text)) Then
                lstAssessee.Items(X).Focused = True
                lstAssessee.Items(X).Selected = True
                Exit For
            End If
        Next
    End Sub
    Private Sub chkPassword_CheckedChanged(sender As Object, e As EventArgs) Handles chkPassword.CheckedChanged
        ' The password is revealed only when blnShoweFilingPwdOnlyAdmin is true and the box is
        ' checked. In every other case it stays masked.
        If Not blnShoweFilingPwdOnlyAdmin Then
            txtEFillingPassword.PasswordChar = "*"
        Else
            If chkPassword.Checked = False Then
                txtEFillingPassword.PasswordChar = "*"
            Else
                ' NullChar turns off masking and shows the real characters.
                txtEFillingPassword.PasswordChar = ControlChars.NullChar
            End If
        End If
    End Sub

    Private Sub LinkLabel18_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel18.LinkClicked
        ' This link opens minimized, unlike the other links, which open maximized.
        Shell("explorer https://www.incometax.gov.in/iec/foportal/help/assissted-filing", AppWinStyle.MinimizedFocus)
    End Sub

    Private Sub lstAssessee_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstAssessee.MouseHover
        ' The count comes from the last LoadAssesseeInfo call, not from the number of visible
        ' items.
        ToolTip1.SetToolTip(lstAssessee, totalItemPresent.ToString & " Assessee Present")
    End Sub

    ''' <summary>
    ''' The hover and leave images are borrowed from buttons on frmAssesseeIndex, so that form's
    ''' btnGreen and btnViolet must have images set.
    ''' </summary>
    Private Sub MouseHoverEvent(ByRef btn As Button)
        btn.BackgroundImage = frmAssesseeIndex.btnGreen.BackgroundImage
    End Sub
    Private Sub MouseLeaveEvent(ByRef btn As Button)
        btn.BackgroundImage = frmAssesseeIndex.btnViolet.BackgroundImage
    End Sub

    Private Sub bwDitLogin_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs)
        ' The login object takes the assessee and year from shared fields and the PAN and password
        ' from this form's text boxes. The browser is fixed as Chrome, whatever browser box is
        ' checked.
        Dim objDIT As New clsLogin
        objDIT.intAssesseeNo = intAssesseeNo
        objDIT.strAY = strAY
        objDIT.strPAN = txtPAN.Text
        objDIT.strPWD = txtEFillingPassword.Text
        objDIT.strWebBrowser = "Chrome"
        objDIT.strITR = "ITR"
        objDIT.strTask = "DashBoard"
        objDIT.DIT_Upload_Return()
    End Sub
End Class
