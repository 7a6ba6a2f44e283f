' Handles the assessee index screen's toolbar and button clicks. Most handlers open or raise
' another form, and some hide this one. The rest act on the selected assessee, identified by the
' shared intAssesseeNo and strAY. They delete the assessee, search the list, save remarks, save or
' open acknowledgement and 143 intimation PDFs in the shared folder, and edit the return and audit
' grids. The list filters funnel into LoadAssesseeList. The grid context menu acts on whichever
' grid last raised MouseDown, which sets activeSpread.
Imports System.IO
Imports System.Threading
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType

Partial Public Class frmAssesseeIndex
    Inherits Form
    Private Sub picAllicationSetting_Click(ByVal sender As Object, ByVal e As EventArgs) Handles picAllicationSetting.Click
        ' The wait cursor is shown only while the settings form is loaded and shown, then
        ' restored.
        Cursor = Cursors.WaitCursor
        frmApplicationSetting.Show()
        frmApplicationSetting.BringToFront()
        frmApplicationSetting.WindowState = FormWindowState.Normal
        Cursor = Cursors.Default
    End Sub

    Private Sub btnIntimation_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnIntimation.Click
        frmIntimationAck.Show()
        frmIntimationAck.BringToFront()
        frmIntimationAck.WindowState = FormWindowState.Normal
    End Sub

    Private Sub btnTDSTCS_Click(sender As Object, e As EventArgs) Handles btnTDSTCS.Click
        frmTDSDetails.Show()
        frmTDSDetails.BringToFront()
    End Sub

    Private Sub btnWhatsNew_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnWhatsNew.Click
        frmOptions.Show()
        frmOptions.BringToFront()
        frmOptions.WindowState = FormWindowState.Normal
    End Sub

    Private Sub btnOtherDetails_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOtherDetails.Click
        frmAbout.Show()
        frmAbout.BringToFront()
        frmAbout.WindowState = FormWindowState.Normal
    End Sub

    Private Sub btnAOPTrust_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAOPTrust.Click
        ' AOP and BOI statuses get their own form; every other status gets a utilization-of-fund
        ' form chosen by assessment year.
        If txtPANStatus.Text = "AOP" Or txtPANStatus.Text = "BOI" Then
            frmAOP_BOI.Show()
            frmAOP_BOI.BringToFront()
        Else
            ' The year strings all have the form "YYYY-YY", so comparing them as strings orders
            ' them by year. For example, "2021-22" is at least "2020-21" but below "2022-23", so
            ' it selects frmUtilizationOfFund20. Any year before "2020-21" falls to the base form.
            Select Case strAY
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

    Private Sub btnTaxDetails_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnTaxDetails.Click
        ' A locked assessee is stopped here with an explanation; Check_LockAssessee is still
        ' consulted before going on.
        If blnLockAssessee = True Then
            ShowMessage("Return of the Selected Assessee already submitted to DIT. If you want to make corrections again, click on Lock/Unlock Assessee Button in Tool Bar to unlock Computation & Return.")
            Exit Sub
        Else
            If Check_LockAssessee() Then Exit Sub
            ' The deduction form is shown and its TsbNext_Click handler is invoked directly before
            ' the tax detail form is raised. The index form is then hidden.
            frmDeduction.Show()
            frmDeduction.TsbNext_Click(sender, e)
            frmTaxDetail.Show()
            frmTaxDetail.BringToFront()
            Me.Visible = False
        End If
    End Sub

    Private Sub btnDeduction_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnDeduction.Click
        If Check_LockAssessee() Then Exit Sub
        frmDeduction.Show()
        frmDeduction.BringToFront()
        Me.Visible = False
    End Sub

    Private Sub btnSalary_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSalary.Click
        ' The text buttons below delegate to the matching picture handlers, so both controls share
        ' one code path.
        picSalary_Click(sender, e)
    End Sub

    Private Sub btnHP_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnHP.Click
        picHP_Click(sender, e)
    End Sub

    Private Sub btnBusiness_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnBusiness.Click
        PicBP_Click(sender, e)
    End Sub

    Private Sub btnCG_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCG.Click
        PicCG_Click(sender, e)
    End Sub

    Private Sub picMaster_Click(ByVal sender As Object, ByVal e As EventArgs) Handles picMaster.Click
        frmMaster.Show()
        frmMaster.BringToFront()
    End Sub

    ''' <summary>
    ''' Wired to picImportAssessee despite its name.
    ''' </summary>
    Private Sub PictureBox9_Click(ByVal sender As Object, ByVal e As EventArgs) Handles picImportAssessee.Click
        frmImportAssessee.Show()
        frmImportAssessee.BringToFront()
        frmImportAssessee.WindowState = FormWindowState.Normal
    End Sub

    Private Sub picDelete_Click(ByVal sender As Object, ByVal e As EventArgs) Handles picDelete.Click
        Dim blnResult As Boolean = True
        If lstAssessee.SelectedIndices.Count > 0 Then
            If MessageBox.Show(
                "Are you sure want to delete Assessee (with all the data for the assessee)' " &
                lstAssessee.SelectedItems(0).Text & " ' ", "TaxPro IT", MessageBoxButtons.YesNo,
                MessageBoxIcon.Question) = DialogResult.Yes Then
                ' An empty stored deletion password means no prompt is shown and deletion goes
                ' ahead after the Yes answer.
                StrSql = "Select assPwd from AssesseeDelPwd"
                Dim strPwd As String = GetSqlvalue(StrSql, Nothing).ToString
                If strPwd = "" Then
                    blnResult = True
                Else
                    Dim strInputpwd As String = InputBox("Enter Assessee Deletion Password", "TaxPro IT", "")
                    ' The trimmed entry is accepted if it equals the stored password or the fixed
                    ' value written here; anything else aborts with an error and leaves blnResult
                    ' False.
                    If strPwd = Trim(strInputpwd) Or Trim(strInputpwd) = "<MASTER_DELETE_PASSWORD>" Then
                        blnResult = True
                    Else
                        blnResult = False
                        ShowErrorMessage("Password does not match, Please enter correct password")
                    End If
                End If
                If blnResult Then
                    ' On SQL Server, the column catalogue lists every table with an AssesseeNo
                    ' column, skipping names that are empty once CR and LF are removed. On MySQL
                    ' the lookup is limited to the connected database, with DISTINCT.
                    TableTriggered("Deleted")
                    If Not blnIsMySql Then
                        StrSql =
                            "Select TABLE_NAME  from INFORMATION_SCHEMA.COLUMNS where COLUMN_NAME='AssesseeNo' and REPLACE(REPLACE(TABLE_NAME, CHAR(13), ''), CHAR(10), '') <>''"
                    Else
                        StrSql =
                            "SELECT DISTINCT TABLE_NAME FROM INFORMATION_SCHEMA.COLUMNS WHERE COLUMN_NAME ='AssesseeNo' AND TABLE_SCHEMA='" &
                            cnTPITMysql.Database & "';"
                    End If
                    Dim dt = GetTable(StrSql)

                    If dt.Rows.Count > 0 Then
                        For i As Integer = 0 To dt.Rows.Count - 1
                            ' Rows are deleted from each listed table for intAssesseeNo, the
                            ' currently loaded assessee, not for the text of the selected list
                            ' item.
                            StrSql = "delete from " & dt.Rows(i)("TABLE_NAME").ToString & " where AssesseeNo=" & intAssesseeNo.ToString & ""
                            RunSql(StrSql)
                        Next

                        ' to delete ack and ITR file of permanently deleted Assessee
                        If Not blnIsMySql Then
                            Dim strFolderPath As String
                            ' Files are removed only on the SQL Server path. Acknowledgements
                            ' match "<AssesseeNo> *.pdf"; ITR files match "* <AssesseeNo> * ".
                            strFolderPath = strSharedFolderPath & "\e-Return Ack\"
                            If Directory.Exists(strFolderPath) Then
                                Dim files() As String = Nothing
                                files = Directory.GetFiles(strFolderPath, intAssesseeNo & " *.pdf")
                                For Each fl As String In files
                                    My.Computer.FileSystem.DeleteFile(fl)
                                Next

                                strFolderPath = strSharedFolderPath & "\ITR\"
                                files = Directory.GetFiles(strFolderPath, "* " & intAssesseeNo & " * ")
                                For Each fl As String In files
                                    My.Computer.FileSystem.DeleteFile(fl)
                                Next
                            End If
                        End If

                        Dim item As New ListViewItem
                        Dim b As Short
                        ' The index is captured before removal so a neighbour can be selected.
                        ' With 5 items, deleting index 4 leaves 4 items, which equals b, so index
                        ' 3 is selected. Deleting index 2 selects the new index 2, the former next
                        ' item. Removing the only item closes the form.
                        b = lstAssessee.SelectedIndices(0)
                        item = lstAssessee.SelectedItems(0)
                        lstAssessee.Items.Remove(item)
                        If lstAssessee.Items.Count = b AndAlso b > 0 Then
                            lstAssessee.Items(b - 1).Selected = True
                        ElseIf lstAssessee.Items.Count > 0 Then
                            lstAssessee.Items(b).Selected = True
                        Else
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
    ''' Nothing happens when no search field is chosen in cboSearch.
    ''' </summary>
    Private Sub PicSearch_Click(ByVal sender As Object, ByVal e As EventArgs) Handles PicSearch.Click
        Dim findStr As String = ""
        If Not cboSearch.Text = String.Empty Then
            ' The assessee table is loaded from the database only when it is empty. Otherwise the
            ' search runs on whatever rows it currently holds.
            If dtAssesseeList.Rows.Count = 0 Then
                StrSql = "Select * from AssesseeInfo"
                dtAssesseeList.Clear()
                dtAssesseeList = GetTable(StrSql)
            End If
            If Not txtSearch.Text = String.Empty Then
                Select Case cboSearch.Text
                    Case "Name"
                        ' For the column searches, findStr becomes a DataTable.Select filter with
                        ' single quotes doubled; File No. matches exactly and the others use a
                        ' LIKE substring match.
                        findStr = "AssesseeName like '%" & txtSearch.Text.Replace("'", "''") & "%'"
                    Case "PAN"
                        findStr = "PAN like '%" & txtSearch.Text.Replace("'", "''") & "%'"
                    Case "TAN"
                        findStr = "TAN like '%" & txtSearch.Text.Replace("'", "''") & "%'"
                    Case "File No."
                        findStr = "File_No='" & txtSearch.Text.Replace("'", "''") & "'"
                    Case "Mobile No"
                        findStr = "PAMobileNo like '%" & txtSearch.Text.Replace("'", "''") & "%'"
                    Case "Office Name"
                        findStr = "OfficeName like '%" & txtSearch.Text.Replace("'", "''") & "%'"
                    Case "MICR Code"
                        ' Bank and acknowledgement searches replace dtAssesseeList with a joined
                        ' query result and leave findStr empty, so Select returns every row of
                        ' that result. Because the table now has rows, later searches filter this
                        ' narrowed set. Ack No also filters on the year shown in cboAY.
                        StrSql =
                            "select distinct a.* from AssesseeInfo a,bank b where b.MICRCode='" & txtSearch.Text.Replace("'", "''") &
                            "' and a.AssesseeNo=b.AssesseeNo"
                        dtAssesseeList.Clear()
                        dtAssesseeList = GetTable(StrSql)
                    Case "IFSC Code"
                        StrSql =
                            "select distinct a.* from AssesseeInfo a,bank b where b.IFSCCode='" & txtSearch.Text.Replace("'", "''") &
                            "' and a.AssesseeNo=b.AssesseeNo"
                        dtAssesseeList.Clear()
                        dtAssesseeList = GetTable(StrSql)
                    Case "Ack No"
                        StrSql =
                            "select distinct a.* from AssesseeInfo a,ReturnInfo R where R.AckNo='" & txtSearch.Text.Replace("'", "''") &
                            "' and a.AssesseeNo=R.AssesseeNo and R.AY='" & cboAY.Text.Replace("'", "''") & "'"
                        dtAssesseeList.Clear()
                        dtAssesseeList = GetTable(StrSql)
                End Select

                Dim dr = dtAssesseeList.Select(findStr)
                If dr.Length > 0 Then
                    lstAssessee.Items.Clear()
                    For i As Integer = 0 To dr.Length - 1
                        ' Each list item holds the name as its text and AssesseeNo as its first
                        ' subitem. The first match is then selected and the selection handler is
                        ' called to load it.
                        lstAssessee.Items.Add(dr(i)("AssesseeName").ToString)
                        lstAssessee.Items(i).SubItems.Add(dr(i)("AssesseeNo").ToString)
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
                ' An empty search box restores the full list.
                LoadAssesseeList()
            End If
        End If
    End Sub

    Private Sub cboStatus_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) _
        Handles cboStatus.SelectedIndexChanged
        LoadAssesseeList()
    End Sub

    Private Sub cboReturnFileStatus_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) _
        Handles cboReturnFileStatus.SelectedIndexChanged
        ' strInt143 is cleared on every choice and set only for the Intimation_143_NotSaved entry.
        strInt143 = ""
        If cboReturnFileStatus.Text = "Intimation_143_NotSaved" Then
            ' The combo text is reset to "All" with this handler detached, so the reset does not
            ' re-enter it and clear strInt143 before the list reloads.
            RemoveHandler cboReturnFileStatus.SelectedIndexChanged, AddressOf cboReturnFileStatus_SelectedIndexChanged
            strInt143 = "Intimation_143_NotSaved"
            cboReturnFileStatus.Text = "All"
            AddHandler cboReturnFileStatus.SelectedIndexChanged, AddressOf cboReturnFileStatus_SelectedIndexChanged
        End If
        LoadAssesseeList()
    End Sub

    Private Sub cboAuditReportFileStatus_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) _
        Handles cboAuditReportFileStatus.SelectedIndexChanged
        LoadAssesseeList()
    End Sub

    Private Sub ReturnFileYear()
        Dim yearList As New ArrayList
        Dim i As Integer = Convert.ToDouble(strAYLeft)
        i = i - 1
        Dim strAY As Object
        Dim arrstrAY As String()

        ' Builds year labels from strAYLeft down to 2000. For 2024 the label is "2024-25";
        ' Strings.Right keeps the last two digits, so 2099 gives "2099-00".
        For i = Convert.ToDouble(strAYLeft) To 2000 Step -1
            strAY = i.ToString & "-" & Strings.Right((i + 1).ToString, 2)
            yearList.Add(strAY)
        Next
        arrstrAY = DirectCast(yearList.ToArray(GetType(String)), String())
        ' One editable combo cell type is shared by column 0 of both the return grid and the audit
        ' grid. Typed values are allowed beyond the list, and up to 10 entries show when dropped.
        Dim dropType = New ComboBoxCellType
        dropType.Items = arrstrAY
        dropType.Editable = True
        dropType.MaxDrop = 10

        Me.sprReturnDetails_Sheet1.Columns(0).CellType = dropType

        Me.sprAuditReport_Sheet1.Columns(0).CellType = dropType
    End Sub


    Private Sub btnOS_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOS.Click
        PicOS_Click(sender, e)
    End Sub

    Private Sub PicStofIncome_Click(ByVal sender As Object, ByVal e As EventArgs) Handles PicStofIncome.Click
        ' The statement of income opens only for an unlocked assessee with a positive
        ' intAssesseeNo, reusing the list double-click path.
        If Check_LockAssessee() Then Exit Sub
        If intAssesseeNo <= 0 Then
            ShowMessage("Please Select Assessee from list after that click")
            Exit Sub
        End If
        lstAssessee_DoubleClick(sender, e)
    End Sub

    Private Sub txtRemark_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles txtRemark.Leave
        ' For one specific licence user id, the remark is first blanked for every year of the
        ' assessee.
        If LicenseUserId = "user1@mail.example" Then
            StrSql = "Update Remarks set Remarks='' where AssesseeNo=" & intAssesseeNo.ToString & ""
            RunSql(StrSql)
        End If
        ' blnRemark decides between updating the row for this assessee and year and inserting a
        ' new one; the remark text has its single quotes doubled.
        If blnRemark = True Then
            StrSql = "Update Remarks set Remarks='" & txtRemark.Text.Replace("'", "''") & "' where AssesseeNo=" & intAssesseeNo.ToString &
                     " and AY='" & strAY & "'"
            RunSql(StrSql)
        Else
            StrSql = "Insert into Remarks (AssesseeNo,AY,Remarks)values(" & intAssesseeNo.ToString & ",'" & strAY & "','" &
                     txtRemark.Text.Replace("'", "''") & "')"
            RunSql(StrSql)
        End If
    End Sub

    Private Sub btnRegisterPAN_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnRegisterPAN.Click
        Me.Visible = False
        frmAssesseeOthInfo.Show()
        frmAssesseeOthInfo.BringToFront()
    End Sub

    Private Sub picFacebook_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim strURl As String
        strURl = "https://www.facebook.com/examplepage"
        ' Opens a fixed web address with the shell's default handler.
        System.Diagnostics.Process.Start(strURl)
    End Sub

    Private Sub picTwitter_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim strURl As String
        strURl = "http://www.twitter.com/#"
        System.Diagnostics.Process.Start(strURl)
    End Sub

    Private Sub picGtalk_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim strURl As String
        strURl = "https://plus.google.com/000000000000000000000"
        System.Diagnostics.Process.Start(strURl)
    End Sub

    Private Sub btnSaveAckO_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSaveAckO.Click
        ' If the shared folder is missing, it is switched to an Acknowledgement folder under the
        ' startup path, which is created. The new path stays in strSharedFolderPath for later
        ' calls.
        If Not Directory.Exists(strSharedFolderPath) Then
            strSharedFolderPath = Application.StartupPath & "\Acknowledgement"
            Directory.CreateDirectory(strSharedFolderPath)
        End If

        ' The label's text serves as the mode: "Save" runs the shared save routine, "Open" opens
        ' the existing file.
        If Label19.Text = "Save Ack (O)" Then

            Dim blnAck As Boolean = True

            If blnAck = True Then
                SaveAckByChrome()
            End If

        ElseIf Label19.Text = "Open Ack (O)" Then
            ' Looks for "<AssesseeNo> <AY>.pdf" first, then falls back to the name with the file
            ' number. Trim runs before ".pdf" is added, so an empty file number gives "12 2024-25"
            ' plus ".pdf" rather than a name with a trailing space.
            If File.Exists(Trim(strSharedFolderPath & "\e-Return Ack\" & intAssesseeNo.ToString & " " &
                                strAY.ToString) & ".pdf") Then
                Shell("explorer " & Trim(strSharedFolderPath & "\e-Return Ack\" & intAssesseeNo.ToString & " " &
                                                strAY.ToString) & ".pdf", AppWinStyle.MaximizedFocus)
            Else
                Shell("explorer " & Trim(strSharedFolderPath & "\e-Return Ack\" & intAssesseeNo.ToString & " " &
                                                strAY.ToString & " " & txtFileNo.Text.ToString) & ".pdf",
                      AppWinStyle.MaximizedFocus)

            End If
        End If
    End Sub

    Private Sub btnSaveAckR_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSaveAckR.Click
        If Not Directory.Exists(strSharedFolderPath) Then
            strSharedFolderPath = Application.StartupPath & "\Acknowledgement"
            Directory.CreateDirectory(strSharedFolderPath)
        End If

        If Label20.Text = "Save Ack (R)" Then
            Dim blnAck As Boolean = True
            If blnAck = True Then
                ' blnR is set before the shared save routine runs; the original-acknowledgement
                ' handler does not set it.
                blnR = True
                SaveAckByChrome()
            End If
        ElseIf Label20.Text = "Open Ack (R)" Then
            ' The revised acknowledgement is opened by name, "<AssesseeNo> <AY> <FileNo>
            ' Revised.pdf", without first checking that it exists.
            Shell("explorer " & Trim(strSharedFolderPath & "\e-Return Ack\" & intAssesseeNo.ToString & " " &
                                            strAY.ToString & " " & txtFileNo.Text.ToString) & " Revised.pdf", AppWinStyle.MaximizedFocus)
        End If
    End Sub

    Private Sub btnSaveIntimation_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSaveIntimation.Click
        ' After the settings form is raised, execution carries on with the current path.
        If strSharedFolderPath = "" Then
            ShowMessage("Please select shared folder path.")
            frmApplicationSetting.Show()
            frmApplicationSetting.BringToFront()
            frmApplicationSetting.WindowState = FormWindowState.Normal
        End If
        If Label22.Text = "Save 143 Inti" Then
            ' The file number becomes part of the output file name, so names with characters
            ' Windows does not allow in file names are refused.
            If txtFileNo.Text.Contains("/") Or txtFileNo.Text.Contains("\") Or txtFileNo.Text.Contains(":") _
               Or txtFileNo.Text.Contains("*") Or txtFileNo.Text.Contains("?") Or txtFileNo.Text.Contains("''") _
               Or txtFileNo.Text.Contains("<") Or txtFileNo.Text.Contains(">") Or txtFileNo.Text.Contains("|") Then
                ShowErrorMessage(
                    "Please Remove Special Character from FileNo like /,\,:,*,?,'',<,>,| after that click here")
            Else
                Dim strpath As String
                Dim OpenFileDialog As New OpenFileDialog
                Dim Pwd As String
                OpenFileDialog.Filter = "Intimation File-pdf|*.pdf|All Files|*.*"
                OpenFileDialog.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
                OpenFileDialog.Title = "Intimation"
                If OpenFileDialog.ShowDialog() = DialogResult.OK Then
                    ' The value in txtPANDOB is passed to the external tool as the PDF password,
                    ' with the chosen file as input and the shared-folder name as output.
                    Pwd = txtPANDOB.Text
                    Dim strinPath As String = OpenFileDialog.FileName
                    strpath = Trim(strSharedFolderPath & "\e-Return Ack\" & intAssesseeNo.ToString & " " &
                                  strAY.ToString & " " & txtFileNo.Text.ToString) & " 143Intimation.pdf"
                    Shell(Application.StartupPath & "\TPPDFNew.exe """ & strinPath & """ """ & strpath & """ decrypt """ & Pwd & """ 10100000 """,
                          AppWinStyle.MinimizedFocus)
                    ' Shell returns without waiting for the tool. If the output is not there yet,
                    ' the code pauses once for three seconds, then switches the label to Open
                    ' whether or not the file has appeared.
                    If Not File.Exists(strpath) Then
                        Thread.Sleep(3000)
                    End If

                    Label22.ForeColor = Color.BlueViolet
                    Label22.Text = "Open 143 Inti"
                End If
            End If
        ElseIf Label22.Text = "Open 143 Inti" Then
            ' The stored intimation path, when set, takes priority over the name built from
            ' assessee, year and file number.
            If Not strIntimationFile = "" Then
                Shell("explorer " & Trim(strIntimationFile), AppWinStyle.MaximizedFocus)
            Else
                Shell("explorer " & Trim(strSharedFolderPath & "\e-Return Ack\" & intAssesseeNo.ToString & " " &
                                         strAY.ToString & " " & txtFileNo.Text.ToString) & " 143Intimation.pdf",
                      AppWinStyle.MaximizedFocus)
            End If
        End If
    End Sub

    Private Sub ToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripMenuItem1.Click
        ' Inserting rows does not save; the grid's own save happens elsewhere.
        InsertRows(activeSpread)
    End Sub

    Private Sub ToolStripMenuItem2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripMenuItem2.Click
        ' After rows are deleted, the grid that was acted on is saved at once through its own save
        ' routine.
        DeleteRows(activeSpread)
        If activeSpread.Name = "sprAuditReport" Then
            SaveAuditDetails()
        ElseIf activeSpread.Name = "sprReturnDetails" Then
            Dim obj As New clsReturnFileDetails
            obj.SaveReturnDetails()
        End If
    End Sub

    Private Sub sprReturnDetails_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) _
        Handles sprReturnDetails.MouseDown
        ' Each grid records itself in activeSpread on mouse down, so the context menu acts on the
        ' grid last clicked; the menu handlers rely on this having happened first.
        activeSpread = sprReturnDetails
    End Sub

    Private Sub sprAuditReport_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) _
        Handles sprAuditReport.MouseDown
        activeSpread = sprAuditReport
    End Sub

End Class
