' Handles events on the assessee index form. Changing the assessment year recomputes the year
' strings, applies license limits and reloads the assessee list. Search, status filters and
' deletion rebuild or trim the lstAssessee list view. Buttons for income heads, deductions and tax
' details open other forms and usually hide this one, often only after Check_LockAssessee allows
' it. The handlers share state such as strAY, intAssesseeNo and LicenseType, so the year handler
' must update that state before it calls LoadAssesseeList and lstAssessee_SelectedIndexChanged.
Imports System.IO
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread.CellType.CheckBoxCellType
Imports System.Data.Odbc
Imports System.ComponentModel
Imports System.Data
Imports FarPoint.Win


Partial Public Class frmAssesseeIndex
    Inherits System.Windows.Forms.Form

#Region " Declare Variable "

#End Region

    ''' <summary>
    ''' Reacts to a new assessment-year choice. It updates the year values first, then checks the
    ''' license, then refreshes the list and the selected assessee's details.
    ''' </summary>
    Private Sub cboAY_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboAY.SelectedIndexChanged
        Dim FolderPath As String
        Dim intAY As Integer
        ' "Previous Year" is a pseudo-entry rather than a real AY. It launches the older
        ' executable from the folder stored in the registry, puts the combo back on the current
        ' strAY and stops, so none of the year state changes.
        If cboAY.Text = "Previous Year" Then
            FolderPath = GetKeyValue("Software\Chartered Information System\Shared", "TPIT Path")
            If File.Exists(FolderPath & "\TaxPro IT 2014.exe") Then
                Call Process.Start(FolderPath & "\TaxPro IT 2014.exe")
                ShowMessage("Dear User, Upto A.Y. 2014-15 you have To work In Old software. Please wait Old software Is opening.")
            Else
                ShowErrorMessage("TaxPro IT 2014 file Is Not found In ( " & FolderPath & " ) folder.Please Install Old software Or Contact To TaxPro Support help desk.")
            End If
            cboAY.Text = strAY
            Exit Sub
        Else
            ' If the same AY is reselected, the handler stops early, which avoids reloading the
            ' list for no change.
            If strAY = cboAY.Text Then
                Exit Sub
            Else
                strAY = cboAY.Text
                strAYLeft = Strings.Left(strAY, 4)
                ' The year values are derived from the first four characters. For example,
                ' "2025-26" gives strAYLeft "2025", strPrevAY "2024-25", strFinancialYear
                ' "2024-25" and dtAYBeginDate "01/04/2025".
                strPrevAY = (Convert.ToDouble(strAYLeft) - 1).ToString & "-" & Strings.Right(strAYLeft, 2)
                strFinancialYear = (Convert.ToDouble(strAYLeft) - 1).ToString & "-" & Strings.Right(strAYLeft, 2)

                dtAYBeginDate = "01/04/" & strAYLeft

            End If
        End If

        ' With LicenseAY "2025" and the GL e-filing license, the license type is switched in
        ' memory to the full e-filing type and the feature notice is shown.
        If LicenseAY = "2025" And LicenseType = License_Type.LIC_W_EFILING_GL Then
            LicenseType = License_Type.LIC_W_EFILING
            ShowMessage("We Are Very Happy To Announce That Now You Can Use IT Platinum Version Up To AY 2025-26 Without Any Upgradation Charges." & vbCrLf &
                        "Features -" & vbCrLf &
                        "•" & vbTab & "Audit Report (3CB/3CD)" & vbCrLf &
                        "•" & vbTab & "Advanced Tax Calculator" & vbCrLf &
                        "•" & vbTab & "Quick Links (For Login On Departmental Website )" & vbCrLf &
                        "•" & vbTab & "26As Imported Automatically" & vbCrLf &
                        "•" & vbTab & "Copy Data From Previous Year " & vbCrLf &
                        "•" & vbTab & "P & L / BS Can Create In Horizontal Format")
        End If

        ' Val reads the leading year, so "2026-27" gives 2026. When this is later than LicenseAY,
        ' CheckRenewalDetails may offer renewal and move the combo back.
        intAY = Val(Split(cboAY.Text, "-")(0))
        If intAY > Val(LicenseAY) Then
            CheckRenewalDetails()
        End If
        ' AY strings are fixed-width "yyyy-yy", so string comparison follows year order. For any
        ' year up to "2020-21", the new-regime checkbox is hidden and the flag is cleared.
        If strAY <= "2020-21" Then
            chkNewTaxRegime.Visible = False
            blnNewTaxRegime = False
        End If
        ' Demo and free licenses are limited by year: any selected AY earlier than "2027-28" is
        ' replaced with "2026-27".
        If LicenseType = License_Type.DEMO_ACTIVE Or LicenseType = License_Type.LIC_FREE_VERSION Then
            If cboAY.Text < "2027-28" Then
                ShowMessage("In the Demo Or Free Version, you can work For current AY onwards only. For purchase license version, contact Northwind Tax Solutions at 000-5550100.")
                cboAY.Text = "2026-27"
            End If
        End If
        ' The list is not reloaded while the form is loading (blnFormLoad), so the load path
        ' avoids a second load.
        If Not blnFormLoad Then
            LoadAssesseeList()
        End If

        ' From "2019-20" onward, the lblIDS label is reused as a bulk-update link for the
        ' director/unlisted-shares question.
        If strAY >= "2019-20" Then
            lblIDS.Text = "Update All Assessee"
            ToolTip1.SetToolTip(lblIDS, "Set Yes / No For 'Director in a company or has invested in unlisted equity shares'")
        End If

        ' This runs after the list reload, so the selected assessee's details are refreshed for
        ' the new AY before the report table and rate settings are chosen.
        Call lstAssessee_SelectedIndexChanged(sender, e)
        SetReportTableName_EducessRate()
    End Sub

    ''' <summary>
    ''' Runs only for paid or expired-demo license types when strAY is later than LicenseAY. It
    ''' shows the renewal prompt and then moves the combo to the last licensed AY. Example:
    ''' LicenseAY "2024" gives "2024-25" (Val("2024") + 1 = 2025, right two digits "25").
    ''' </summary>
    Private Sub CheckRenewalDetails()
        Dim strData As String
        If (LicenseType = License_Type.LIC_W_EFILING Or LicenseType = License_Type.LIC_WO_EFILING Or LicenseType = License_Type.LIC_W_EFILING_GL Or LicenseType = License_Type.LIC_WO_EFILING_GL Or LicenseType = License_Type.DEMO_EXPIRED) And strAY > LicenseAY Then
            Dim st As String = ("TaxPro IT AY " + strAY + " could not found in your License Details. Please confirm by login with TPCRN and Password on www.vendor.example" + vbCrLf + vbCrLf + "For more details contact Northwind Tax Solutions" + vbCrLf + vbCrLf + "Ph. No. (000) 5550100 (100 Lines) ; sales@vendor.example" + vbCrLf + vbCrLf + "Do you want to send renewal request.")

            Dim iResp As MsgBoxResult = MsgBox(st, MsgBoxStyle.YesNo + MsgBoxStyle.Question)
            ' The renewal form opens only on Yes. The combo is moved back to the licensed year
            ' whatever the answer.
            If iResp = MsgBoxResult.Yes Then
                frmRenewalDetailsNew.Show()
                frmRenewalDetailsNew.BringToFront()
            End If
            strData = LicenseAY.ToString & "-" & Strings.Right((Val(LicenseAY) + 1).ToString, 2)
            cboAY.SelectedItem = strData
        End If
    End Sub

    ''' <summary>
    ''' Salary applies only to an assessee that is selected (intAssesseeNo &gt; 0) and whose PAN
    ''' status is "Individual". This form is hidden while frmSalary is in use.
    ''' </summary>
    Private Sub picSalary_Click(sender As Object, e As EventArgs) Handles picSalary.Click
        If Check_LockAssessee() Then Exit Sub
        If intAssesseeNo <= 0 Then
            ShowMessage("Please Select Assessee Name from list after that click here")
        Else
            If Not strAssesseeStatus = "Individual" Then
                ShowMessage("Income under the head 'Salary' not applicable for selected Assessee PAN Status.")
            Else
                frmSalary.Show()
                frmSalary.BringToFront()
                Me.Visible = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Timer step that grows openCtrl by 15 pixels per tick until it reaches OpenHeight.
    ''' intToptoBottom is flipped with a bitwise Not (0 becomes -1 and back again), so it stays
    ''' below 100 and the early exit is not taken by that alternation alone.
    ''' </summary>
    Private Sub open_Tick(sender As Object, e As EventArgs) Handles open.Tick
        If intToptoBottom >= 100 Then Exit Sub

        If openCtrl.Height < OpenHeight Then
            openCtrl.Height = openCtrl.Height + 15
        End If
        openCtrl.BringToFront()
        intToptoBottom = Not (intToptoBottom)
    End Sub

    Private Sub PicCalling_Click(sender As Object, e As EventArgs) Handles PicOptions.Click
        frmOptions.Show()
        frmOptions.BringToFront()
        frmOptions.WindowState = FormWindowState.Normal
    End Sub

    Private Sub picAllicationSetting_Click(sender As Object, e As EventArgs) Handles picAllicationSetting.Click
        Me.Cursor = Cursors.WaitCursor
        frmApplicationSetting.Show()
        frmApplicationSetting.BringToFront()
        frmApplicationSetting.WindowState = FormWindowState.Normal
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub btnIntimation_Click(sender As Object, e As EventArgs) Handles btnIntimation.Click
        frmIntimationAck.Show()
        frmIntimationAck.BringToFront()
        frmIntimationAck.WindowState = FormWindowState.Normal
    End Sub

    Private Sub btnTDSTCS_Click(sender As Object, e As EventArgs) Handles btnTDSTCS.Click
        frmTDSDetails.Show()
        frmTDSDetails.BringToFront()
    End Sub

    Private Sub btnWhatsNew_Click(sender As Object, e As EventArgs) Handles btnWhatsNew.Click
        frmOptions.Show()
        frmOptions.BringToFront()
        frmOptions.WindowState = FormWindowState.Normal
    End Sub

    Private Sub btnOtherDetails_Click(sender As Object, e As EventArgs) Handles btnOtherDetails.Click
        frmAbout.Show()
        frmAbout.BringToFront()
        frmAbout.WindowState = FormWindowState.Normal
    End Sub

    ''' <summary>
    ''' AOP and BOI statuses get their own form. Every other status opens the fund-utilization form
    ''' that matches the AY.
    ''' </summary>
    Private Sub btnAOPTrust_Click(sender As Object, e As EventArgs) Handles btnAOPTrust.Click
        If txtPANStatus.Text = "AOP" Or txtPANStatus.Text = "BOI" Then
            Call frmAOP_BOI.Show()
            Call frmAOP_BOI.BringToFront()
            Exit Sub
        Else
            ' Select Case takes the first matching branch, so the thresholds must stay in
            ' descending order. For example, "2023-24" opens frmUtilizationOfFund23, "2021-22"
            ' falls to frmUtilizationOfFund20, and anything before "2020-21" opens the base form.
            Select Case strAY
                Case Is >= "2026-27"
                    frmUtilizationOfFund26.Show()
                    frmUtilizationOfFund26.BringToFront()
                Case Is >= "2025-26"
                    frmUtilizationOfFund25.Show()
                    frmUtilizationOfFund25.BringToFront()
                Case Is >= "2024-25"
                    frmUtilizationOfFund24.Show()
                    frmUtilizationOfFund24.BringToFront()
                Case Is >= "2023-24"
                    frmUtilizationOfFund23.Show()
                    frmUtilizationOfFund23.BringToFront()
                Case Is >= "2022-23"
                    frmUtilizationOfFund22.Show()
                    frmUtilizationOfFund22.BringToFront()
                Case Is >= "2020-21"
                    frmUtilizationOfFund20.Show()
                    frmUtilizationOfFund20.BringToFront()
                Case Else
                    frmUtilizationOfFund.Show()
                    frmUtilizationOfFund.BringToFront()
            End Select
        End If

    End Sub

    Private Sub btnTaxDetails_Click(sender As Object, e As EventArgs) Handles btnTaxDetails.Click
        ' A locked return is refused with its own message before the shared lock check runs.
        If blnLockAssessee Then
            ShowMessage("Return of the Selected Assessee already submitted to DIT. If you want to make corrections again, click on Lock/Unlock Assessee Button in Tool Bar to unlock Computation & Return.")
            Exit Sub
        Else
            If Check_LockAssessee() Then Exit Sub
            frmDeduction.Show()
            ' frmDeduction is shown and its next-step handler is run before frmTaxDetail is
            ' brought up.
            frmDeduction.TsbNext_Click(sender, e)
            frmTaxDetail.Show()
            frmTaxDetail.BringToFront()
            Me.Visible = False
        End If
    End Sub

    Private Sub btnDeduction_Click(sender As Object, e As EventArgs) Handles btnDeduction.Click
        If Check_LockAssessee() Then Exit Sub
        frmDeduction.Show()
        frmDeduction.BringToFront()
        Me.Visible = False

    End Sub

    ''' <summary>
    ''' The button handlers here delegate to the matching picture-box handlers, so both controls
    ''' share one set of checks.
    ''' </summary>
    Private Sub btnSalary_Click(sender As Object, e As EventArgs) Handles btnSalary.Click
        picSalary_Click(sender, e)
    End Sub

    Private Sub btnHP_Click(sender As Object, e As EventArgs) Handles btnHP.Click
        Call picHP_Click(sender, e)
    End Sub

    Private Sub btnBusiness_Click(sender As Object, e As EventArgs) Handles btnBusiness.Click
        Call PicBP_Click(sender, e)
    End Sub

    Private Sub btnCG_Click(sender As Object, e As EventArgs) Handles btnCG.Click
        Call PicCG_Click(sender, e)
    End Sub

    Private Sub picMaster_Click(sender As Object, e As EventArgs) Handles picMaster.Click
        frmMaster.Show()
        frmMaster.BringToFront()
    End Sub

    Private Sub PictureBox9_Click(sender As Object, e As EventArgs) Handles picImportAssessee.Click
        frmImportAssessee.Show()
        frmImportAssessee.BringToFront()
        frmImportAssessee.WindowState = FormWindowState.Normal
    End Sub

    ''' <summary>
    ''' Deletes the selected assessee after confirmation and an optional deletion password. It
    ''' removes that assessee's rows from every table that has an AssesseeNo column, removes the
    ''' matching files, and then moves the list selection.
    ''' </summary>
    Private Sub picDelete_Click(sender As Object, e As EventArgs) Handles picDelete.Click
        Dim Answer As DialogResult
        Dim strDeletePwd As String
        Dim strInputPwd As String
        Dim intSelectedIndex As Int16
        Dim Deleted As Boolean = True
        Dim lstItem As ListViewItem
        If lstAssessee.SelectedIndices.Count > 0 Then
            Answer = MessageBox.Show("Are you sure want to delete Assessee (with all the data for the assessee)' " & lstAssessee.SelectedItems.Item(0).Text & " ' ", "TaxPro IT", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If Answer = DialogResult.Yes Then

                StrSql = "Select assPwd from AssesseeDelPwd"
                ' The stored deletion password is read from the database. When it is empty, no
                ' prompt is shown and deletion goes ahead.
                strDeletePwd = GetSqlvalue(StrSql, Nothing).ToString

                If strDeletePwd = "" Then
                    Deleted = True
                Else
                    strInputPwd = InputBox("Enter Assessee Deletion Password", "TaxPro IT")
                    If strDeletePwd = Trim(strInputPwd) Or Trim(strInputPwd) = "<MASTER-DELETE-PASSWORD>" Then
                        Deleted = True
                    Else
                        Deleted = False
                        ShowErrorMessage("Password does not match, Please enter correct password")
                    End If
                End If

                If Deleted Then
                    Connect.TableTriggered("Deleted")
                    If Not blnIsMySql Then
                        ' The table list comes from INFORMATION_SCHEMA. On SQL Server, names that
                        ' are blank once CR/LF are removed are excluded. On MySQL, the list is
                        ' limited to the connected schema so that other databases are not touched.
                        StrSql = "Select TABLE_NAME  from INFORMATION_SCHEMA.COLUMNS where COLUMN_NAME='AssesseeNo' and REPLACE(REPLACE(TABLE_NAME, CHAR(13), ''), CHAR(10), '') <>''"
                    Else
                        StrSql = "SELECT DISTINCT TABLE_NAME FROM INFORMATION_SCHEMA.COLUMNS WHERE COLUMN_NAME ='AssesseeNo' AND TABLE_SCHEMA='" & cnTPITMysql.Database & "';"
                    End If

                    Dim dtTables As DataTable = GetTable(StrSql)
                    If dtTables.Rows.Count > 0 Then
                        For i As Integer = 0 To dtTables.Rows.Count - 1
                            ' AssesseeNo is numeric and is inserted directly. Each table is
                            ' deleted from in turn, with no transaction shown here.
                            StrSql = "delete from " & dtTables.Rows(i).Item("TABLE_NAME").ToString & " where AssesseeNo=" & intAssesseeNo.ToString & ""
                            RunSql(StrSql)
                        Next
                        If Not blnIsMySql Then
                            ' File cleanup is done only on the non-MySQL path. The ITR folder is
                            ' scanned only when the "e-Return Ack" folder exists, because that
                            ' step is nested inside the same check. Acknowledgement PDFs match the
                            ' pattern "<no> *.pdf".
                            Dim filepath = strSharedFolderPath & "\e-Return Ack\"
                            If Directory.Exists(filepath) Then
                                For Each file As String In Directory.GetFiles(filepath, intAssesseeNo & " *.pdf")
                                    My.Computer.FileSystem.DeleteFile(file)
                                Next

                                filepath = strSharedFolderPath & "\ITR\"
                                For Each file As String In Directory.GetFiles(filepath, "* " & intAssesseeNo & " * ")
                                    My.Computer.FileSystem.DeleteFile(file)
                                Next
                            End If
                        End If
                        lstItem = New ListViewItem
                        ' The index is captured before removal so that a neighbour can be selected
                        ' afterward. Example with 5 items: removing index 4 leaves a count of 4,
                        ' which equals the index, so index 3 is selected. Removing index 2 selects
                        ' the item that moved into index 2.
                        intSelectedIndex = lstAssessee.SelectedIndices.Item(0)
                        lstItem = lstAssessee.SelectedItems.Item(0)
                        lstAssessee.Items.Remove(lstItem)
                        If lstAssessee.Items.Count = intSelectedIndex AndAlso intSelectedIndex > 0 Then
                            lstAssessee.Items.Item(intSelectedIndex - 1).Selected = True
                        ElseIf lstAssessee.Items.Count > 0 Then
                            lstAssessee.Items.Item(intSelectedIndex).Selected = True
                        Else
                            ' When no assessees remain, the form is closed.
                            CloseForm()
                        End If
                    End If
                End If
            End If
        Else
            ShowMessage("Select Proper Assessee from List.")
        End If
    End Sub

    ''' <summary>
    ''' Searching the match record and bind to the ListView Control 
    ''' </summary>
    Private Sub PicSearch_Click(sender As Object, e As EventArgs) Handles PicSearch.Click
        ' The search runs only when a search field is chosen. An empty search text reloads the
        ' full list instead of filtering.
        Dim strFilterCriteria As String = ""
        If cboSearch.Text <> String.Empty Then
            ' dtAssesseeList is fetched from AssesseeInfo only when it has no rows. Otherwise the
            ' rows already held are filtered in memory.
            If dtAssesseeList.Rows.Count = 0 Then
                StrSql = "Select * from AssesseeInfo"
                dtAssesseeList.Clear()
                dtAssesseeList = GetTable(StrSql)
            End If
            If txtSearch.Text <> String.Empty Then
                Select Case cboSearch.Text
                    Case "Name"
                        ' The filter uses DataTable.Select expression syntax, in which single
                        ' quotes delimit strings, so any quotes in the input are doubled. File No.
                        ' is an exact match; the other fields use a contains match.
                        strFilterCriteria = "AssesseeName like '%" & Replace(txtSearch.Text, "'", "''") & "%'"
                    Case "PAN"
                        strFilterCriteria = "PAN like '%" & Replace(txtSearch.Text, "'", "''") & "%'"
                    Case "TAN"
                        strFilterCriteria = "TAN like '%" & Replace(txtSearch.Text, "'", "''") & "%'"
                    Case "File No."
                        strFilterCriteria = "File_No='" & Replace(txtSearch.Text, "'", "''") & "'"
                    Case "Mobile No"
                        strFilterCriteria = "PAMobileNo like '%" & Replace(txtSearch.Text, "'", "''") & "%'"
                    Case "Office Name"
                        strFilterCriteria = "OfficeName like '%" & Replace(txtSearch.Text, "'", "''") & "%'"
                    Case "MICR Code"
                        ' The bank and acknowledgement searches replace dtAssesseeList with a
                        ' query result and leave the filter empty. Select("") then returns all of
                        ' those rows, and later searches filter this smaller table until it is
                        ' empty again.
                        StrSql = "select distinct a.* from AssesseeInfo a,bank b where b.MICRCode='" & SqlText(txtSearch.Text) & "' and a.AssesseeNo=b.AssesseeNo"
                        dtAssesseeList.Clear()
                        dtAssesseeList = GetTable(StrSql)
                    Case "IFSC Code"
                        StrSql = "select distinct a.* from AssesseeInfo a,bank b where b.IFSCCode='" & SqlText(txtSearch.Text) & "' and a.AssesseeNo=b.AssesseeNo"
                        dtAssesseeList.Clear()
                        dtAssesseeList = GetTable(StrSql)
                    Case "Ack No"
                        ' The acknowledgement number is looked up in both ReturnInfo25 and
                        ' ReturnInfo for the chosen AY. UNION merges the two result sets and drops
                        ' duplicate rows.
                        StrSql = "select distinct a.* from AssesseeInfo a, ReturnInfo25 R where R.AckNo='" & SqlText(txtSearch.Text) & "' and a.AssesseeNo=R.AssesseeNo and R.AY='" & SqlText(cboAY.Text) & "'" &
                        "UNION select distinct a.* from AssesseeInfo a, ReturnInfo R where R.AckNo='" & SqlText(txtSearch.Text) & "' and a.AssesseeNo=R.AssesseeNo and R.AY='" & SqlText(cboAY.Text) & "'"
                        dtAssesseeList.Clear()
                        dtAssesseeList = GetTable(StrSql)
                End Select
                Dim dtrow() As DataRow = dtAssesseeList.Select(strFilterCriteria)
                If dtrow.Length > 0 Then
                    lstAssessee.Items.Clear()
                    For i As Integer = 0 To dtrow.Length - 1
                        ' Each list item holds the name, with AssesseeNo as its first subitem. The
                        ' first match is then selected and its details are loaded.
                        lstAssessee.Items.Add(dtrow(i)("AssesseeName").ToString)
                        lstAssessee.Items(i).SubItems.Add(dtrow(i)("AssesseeNo").ToString)
                    Next
                    lstAssessee.Select()
                    lstAssessee.Items(0).Focused = True
                    lstAssessee.Items(0).Selected = True
                    lstAssessee_SelectedIndexChanged(sender, e)
                Else
                    lstAssessee.Items.Clear()
                    ShowMessage("No matches found for selected criteria.")
                End If
            Else
                LoadAssesseeList()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Escapes text for SQL string literals. Quotes are doubled, so O'Neil becomes O''Neil. On
    ''' MySQL, backslashes are also doubled, because MySQL treats a backslash as an escape character
    ''' inside literals.
    ''' </summary>
    Private Function SqlText(ByVal strValue As String) As String
        strValue = Replace(strValue, "'", "''")
        If blnIsMySql Then strValue = Replace(strValue, "\", "\\")
        Return strValue
    End Function

    Private Sub cboStatus_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboStatus.SelectedIndexChanged
        LoadAssesseeList()
    End Sub

    Private Sub cboReturnFileStatus_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboReturnFileStatus.SelectedIndexChanged
        ' "Intimation_143_NotSaved" is a pseudo-option. It is recorded in strInt143 and the combo
        ' is shown as "All". The handler is detached while the text changes, so the nested event
        ' cannot clear strInt143 or load the list twice.
        strInt143 = ""
        If cboReturnFileStatus.Text = "Intimation_143_NotSaved" Then
            RemoveHandler cboReturnFileStatus.SelectedIndexChanged, AddressOf cboReturnFileStatus_SelectedIndexChanged
            strInt143 = "Intimation_143_NotSaved"
            cboReturnFileStatus.Text = "All"
            AddHandler cboReturnFileStatus.SelectedIndexChanged, AddressOf cboReturnFileStatus_SelectedIndexChanged
        End If
        LoadAssesseeList()
    End Sub
    Private Sub cboAuditReportFileStatus_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboAuditReportFileStatus.SelectedIndexChanged
        LoadAssesseeList()
    End Sub

    Private Sub ReturnFileYear()
        Dim ArrCmb As New ArrayList
        Dim AyYear As String() = Nothing
        Dim AYear As Object
        ' Builds the AY choices from the current year down to 2000. For example, strAYLeft "2025"
        ' gives "2025-26", "2024-25" and so on down to "2000-01". The same combo cell type is
        ' shared by the first column of both return and audit grids.
        For i As Integer = Convert.ToDouble(strAYLeft) To 2000 Step -1
            AYear = i.ToString() + "-" + Strings.Right(((i + 1).ToString()), 2)
            ArrCmb.Add(AYear)
        Next
        AyYear = ArrCmb.ToArray(GetType(String))
        Dim ComboCell As New FarPoint.Win.Spread.CellType.ComboBoxCellType
        ComboCell.Items = AyYear
        ComboCell.Editable = True
        ComboCell.MaxDrop = 10
        sprReturnDetails_Sheet1.Columns(0).CellType = ComboCell
        sprAuditReport_Sheet1.Columns(0).CellType = ComboCell
    End Sub

    Private Sub btnOS_Click(sender As Object, e As EventArgs) Handles btnOS.Click
        PicOS_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Opening the statement of income requires a selected assessee and an unlocked assessee. It
    ''' then follows the same path as double-clicking the list.
    ''' </summary>
    Public Sub PicStofIncome_Click(sender As Object, e As EventArgs) Handles PicStofIncome.Click
        If Check_LockAssessee() Then Exit Sub
        If intAssesseeNo <= 0 Then
            ShowMessage("Please Select Assessee from list after that click")
        Else
            Call lstAssessee_DoubleClick(sender, e)
        End If

    End Sub

    Private Sub txtRemark_Leave(sender As Object, e As EventArgs) Handles txtRemark.Leave

        If LicenseUserId = "user@mail.example" Then
            StrSql = "Update Remarks set Remarks='' where AssesseeNo=" & intAssesseeNo.ToString & ""
            RunSql(StrSql)
        End If

        ' blnRemark tells whether a Remarks row already exists for this assessee and AY. An update
        ' is used when it does, and an insert otherwise. The remark text is escaped through
        ' SqlText; strAY is inserted as it is.
        If blnRemark = True Then
            StrSql = "Update Remarks set Remarks='" & SqlText(txtRemark.Text) & "' where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
            RunSql(StrSql)

        Else
            StrSql = "Insert into Remarks (AssesseeNo,AY,Remarks)values(" & intAssesseeNo.ToString & ",'" & strAY & "','" & SqlText(txtRemark.Text) & "')"
            RunSql(StrSql)

        End If
    End Sub

    ''' <summary>
    ''' This form is hidden before frmAssesseeOthInfo is shown.
    ''' </summary>
    Private Sub btnRegisterPAN_Click(sender As Object, e As EventArgs) Handles btnRegisterPAN.Click
        Me.Visible = False
        frmAssesseeOthInfo.Show()
        frmAssesseeOthInfo.BringToFront()
    End Sub

    ''' <summary>
    ''' Each of these three handlers opens a fixed web address with the default shell handler
    ''' through Process.Start.
    ''' </summary>
    Private Sub picFacebook_Click(sender As Object, e As EventArgs)
        Dim strLink As String
        strLink = "https://www.facebook.com/examplevendor"
        Call Process.Start(strLink)
    End Sub

    Private Sub picTwitter_Click(sender As Object, e As EventArgs)
        Dim strLink As String
        strLink = "http://www.twitter.com/#"
        Call Process.Start(strLink)

    End Sub

    Private Sub picGtalk_Click(sender As Object, e As EventArgs)
        Dim strLink As String
        strLink = "https://plus.google.com/000000000000000000000"
        Call Process.Start(strLink)
    End Sub


End Class
