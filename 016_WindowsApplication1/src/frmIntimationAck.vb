' Runs a register of income tax mails and documents, and the settings screen for the mail checking
' utility. On load, the form fills the year list and loads the grid from AssesseeDocumentManager
' through LoadOrRefreshRegister. The grid's button column opens the matching PDF under the shared
' folder, chosen by the mail type. Edits are marked in cell tags by EditChange and written back by
' btnSave, and delete buttons remove rows from the table and the grid. The settings panel reads
' from and writes to DocumentSetting, AssesseeEmailList and a registry value, and the saved
' settings are then handed to clsDcoManager.
Option Explicit On
Imports DocManager
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports FarPoint.Win

Public Class frmIntimationAck
    ''' <summary>
    ''' Scratch record id shared by btnSave and btnDelete. Each handler sets it from column 0 of the
    ''' grid before building its SQL.
    ''' </summary>
    Dim IntId As Integer
    ''' <summary>
    ''' Root for document paths, ending in a backslash. It stays Nothing when no shared folder is
    ''' set, and string concatenation then treats it as empty, so the built paths start at "Document
    ''' Manager\..." or "e-Return Ack\...".
    ''' </summary>
    Private strFileFolder As String
    ''' <summary>
    ''' Load order matters. The year list must exist and point at "All" before LoadOrRefreshRegister
    ''' runs, because that method reads cboAY.Text to build its WHERE clause.
    ''' </summary>
    Private Sub frmEmailManager_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        DefaultSetting()
        cboAY.Items.Add("All")
        Dim IntAY As Integer
        IntAY = strAYLeft
        ' Lists years from strAYLeft down to 2007, inclusive. For example, 2024 gives "All",
        ' "2024", "2023" and so on down to "2007". If strAYLeft is below 2007, the list holds only
        ' "All".
        Do Until IntAY < 2007
            cboAY.Items.Add(IntAY.ToString)
            IntAY = IntAY - 1
        Loop
        If strSharedFolderPath <> "" Then
            strFileFolder = strSharedFolderPath & "\"
        End If
        cboAY.SelectedIndex = 0
        Dim drApp() As DataRow
        ' Takes the connection string and server name from the in-memory application settings
        ' table, and only the first matching row is used.
        drApp = dsApplicationSetting.Tables(0).Select("KeyName ='SQLConnectionString'")
        If drApp.Length > 0 Then
            strRegConnectionString = drApp(0).Item("KeyValue")
        End If
        drApp = dsApplicationSetting.Tables(0).Select("KeyName ='ServerPCName'")
        If drApp.Length > 0 Then
            txtComputerName.Text = drApp(0).Item("KeyValue")
        Else
            ' Falls back to this machine's name when no ServerPCName setting exists.
            txtComputerName.Text = System.Windows.Forms.SystemInformation.ComputerName.ToString()
        End If
        Call LoadOrRefreshRegister()

        If strSharedFolderPath <> Nothing Then
            lblFilePath.Text = strSharedFolderPath.ToString & "\" & "Document Manager"
        End If
        rdoOutlook.Checked = True
        If strSharedFolderPath <> Nothing Then
            lblFilePath.Text = strSharedFolderPath.ToString & "\" & "Document Manager"
        End If
    End Sub

    ''' <summary>
    ''' Applies the shared panel colouring and puts every listed button into its normal (mouse-left)
    ''' look, so hover styling starts from a known state.
    ''' </summary>
    Private Sub DefaultSetting()
        Call TextBackColor(Panel1)
        Call TextBackColor(Panel2)
        Call MouseLeaveEvent(btnClose)
        Call MouseLeaveEvent(btnFeatures)
        Call MouseLeaveEvent(btnUtility)
        Call MouseLeaveEvent(btnRefresh)
        Call MouseLeaveEvent(btnSave)
        Call MouseLeaveEvent(btnPreview)
        Call MouseLeaveEvent(btnDelete)
        Call MouseLeaveEvent(btnDeleteAll)
        Call MouseLeaveEvent(btnOk)
        Call MouseLeaveEvent(btnSaveSetting)
        Call MouseLeaveEvent(btnRunUtility)
        Call MouseLeaveEvent(btnCloseSetting)
    End Sub
    ''' <summary>
    ''' Both context menu items act on activeSpread, which sprEmailManager_MouseDown and btnDelete
    ''' set to the register grid.
    ''' </summary>
    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        Call InsertRows(activeSpread)
    End Sub
    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        Call DeleteRows(activeSpread)
    End Sub
    ''' <summary>
    ''' Column 8 holds the open-document button. The row's id, PAN, year and mail type are combined
    ''' into a PDF path, and that path is opened in Explorer.
    ''' </summary>
    Private Sub sprEmailManager_ButtonClicked(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprEmailManager.ButtonClicked
        On Error GoTo ErrPart
        Dim strFileName As String
        Dim strPath As String
        Dim StrPAN As String
        Dim strAY As String
        Dim IntAckId As Long
        Dim strSubject As String
        If e.Column = 8 Then
            IntAckId = Val(sprEmailManager_Sheet1.Cells(e.Row, 1).Value)
            strAY = sprEmailManager_Sheet1.Cells(e.Row, 2).Text
            StrPAN = sprEmailManager_Sheet1.Cells(e.Row, 3).Text
            ' The year comes from column 6. When its first four characters are numeric, only those
            ' are kept, so "2021-22" becomes "2021". Otherwise the whole text is used.
            If IsNumeric(Microsoft.VisualBasic.Left(sprEmailManager_Sheet1.Cells(e.Row, 6).Text, 4)) Then
                strAY = Microsoft.VisualBasic.Left(sprEmailManager_Sheet1.Cells(e.Row, 6).Text, 4)
            Else
                strAY = sprEmailManager_Sheet1.Cells(e.Row, 6).Text
            End If
            strPath = ""
            ' The mail type in column 5 is matched on its first 10 characters only. That is why
            ' the Case labels are cut off, for example "ITR-V (e-R" and "E-Receipt " with a
            ' trailing space.
            strSubject = Microsoft.VisualBasic.Left(sprEmailManager_Sheet1.Cells(e.Row, 5).Text, 10)
            Select Case strSubject
                Case "Your ITR I"
                    Dim new_AY As String
                    ' Builds the two-year form from a four-digit year. "2021" gives Substring(2,2)
                    ' = "21", then Val + 1 = 22, so strAY becomes "2021-22" and the file is
                    ' "...\AY-2021-22\<id>-Intimation-<PAN>-2021-22.pdf".
                    new_AY = Val(CType((strAY).Substring(2, 2), String)) + 1
                    strAY = strAY & "-" & new_AY
                    strPath = strFileFolder & "Document Manager\Intimation\AY-" & strAY & "\" & IntAckId & "-Intimation-" & StrPAN & "-" & strAY & ".pdf"
                    ' The window style 3 opens Explorer maximized with focus. Only the Defective
                    ' branch checks that the file exists before opening it.
                    Shell("explorer " & strPath, 3)
                Case "Intimation"
                    If Microsoft.VisualBasic.Left(sprEmailManager_Sheet1.Cells(e.Row, 5).Text, 17) = "Intimation U/S 245" Then
                        strPath = strFileFolder & "Document Manager\Intimation\AY-" & strAY & "\" & IntAckId & "-Intimation245-" & StrPAN & "-" & strAY & ".pdf"
                    Else
                        strPath = strFileFolder & "Document Manager\Intimation\AY-" & strAY & "\" & IntAckId & "-Intimation-" & StrPAN & "-" & strAY & ".pdf"
                    End If
                    Shell("explorer " & strPath, 3)
                Case "ITR Intima"
                    strPath = strFileFolder & "Document Manager\Intimation\AY-" & strAY & "\" & IntAckId & "-YourITRIntimation-" & StrPAN & "-" & strAY & ".pdf"
                    Shell("explorer " & strPath, 3)
                Case "ITR-V (e-R"
                    strPath = strFileFolder & "e-Return Ack\AY-" & strAY & "\" & IntAckId & "-Ack-" & StrPAN & "-" & strAY & ".pdf"
                    Shell("explorer " & strPath, 3)
                Case "E-Receipt "
                    strPath = strFileFolder & "e-Return Ack\AY-" & strAY & "\" & IntAckId & "-Receipt-" & StrPAN & "-" & strAY & ".pdf"
                    Shell("explorer " & strPath, 3)
                Case "Others"
                    strPath = strFileFolder & "Document Manager\Others\AY-" & strAY & "\" & IntAckId & "-Others-" & StrPAN & "-" & strAY & ".pdf"
                    Shell("explorer " & strPath, 3)
                Case "Rectificat"
                    strPath = strFileFolder & "Document Manager\Intimation\AY-" & strAY & "\" & IntAckId & "-Intimation154-" & StrPAN & "-" & strAY & ".pdf"
                    Shell("explorer " & strPath, 3)
                Case "Defective"
                    strPath = strFileFolder & "Document Manager\Defective\AY-" & strAY & "\" & IntAckId & "-Defective-" & StrPAN & "-" & strAY & ".pdf"
                    If Not IO.File.Exists(strPath) Then
                        ShowMessage("File not find in " & strPath)
                    Else
                        Shell("explorer " & strPath, 3)
                    End If
            End Select
            ' The built path is shown in txtFileName. It stays empty when the mail type matches no
            ' Case.
            txtFileName.Text = strPath
        End If
ExitPart:
        Exit Sub
' Any runtime error in the handler is logged and reported, and then control resumes at the normal
' exit, so the form stays open.
ErrPart:
        Dim strProcName As String
        strProcName = "frmDocumentManager - sprRegister_ButtonClicked"
        Call ClsError.LogError(strProcName)
        Call ClsError.ReportErrors()
        Resume ExitPart
    End Sub

    ''' <summary>
    ''' Records which grid the shared row helpers (InsertRows, DeleteRows) should act on.
    ''' </summary>
    Private Sub sprEmailManager_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprEmailManager.MouseDown
        activeSpread = sprEmailManager
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Shows the features group as an overlay at a fixed position and size. btnOk hides it again.
    ''' </summary>
    Private Sub btnFeatures_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFeatures.Click
        grbFeatures.Visible = True
        grbFeatures.BringToFront()
        grbFeatures.Location = New Point(5, 3)
        grbFeatures.Size = New Point(675, 201)

    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        grbFeatures.Visible = False
    End Sub

    ''' <summary>
    ''' Opens the settings overlay and fills it with the stored values each time it is shown.
    ''' </summary>
    Private Sub btnUtility_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUtility.Click
        Panel3.Visible = True
        Panel3.BringToFront()
        Panel3.Location = New Point(5, 3)
        Panel3.Size = New Point(1008, 565)
        Call LoadUtility()
    End Sub

    Private Sub btnCloseSetting_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCloseSetting.Click
        Panel3.Visible = False
    End Sub

    Private Sub btnClose_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.MouseHover
        Call MouseHoverEvent(CType(sender, Button))
    End Sub

    Private Sub btnClose_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.MouseLeave
        Call MouseLeaveEvent(CType(sender, Button))
    End Sub

    Private Sub btnCloseSetting_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCloseSetting.MouseHover
        Call MouseHoverEvent(CType(sender, Button))
    End Sub

    Private Sub btnCloseSetting_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCloseSetting.MouseLeave
        Call MouseLeaveEvent(CType(sender, Button))
    End Sub

    Private Sub btnDelete_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.MouseHover
        Call MouseHoverEvent(CType(sender, Button))
    End Sub

    Private Sub btnDelete_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.MouseLeave
        Call MouseLeaveEvent(CType(sender, Button))
    End Sub

    Private Sub btnDeleteAll_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteAll.MouseHover
        Call MouseHoverEvent(CType(sender, Button))
    End Sub

    Private Sub btnDeleteAll_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteAll.MouseLeave
        Call MouseLeaveEvent(CType(sender, Button))
    End Sub

    Private Sub btnFeatures_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFeatures.MouseHover
        Call MouseHoverEvent(CType(sender, Button))
    End Sub

    Private Sub btnFeatures_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFeatures.MouseLeave
        Call MouseLeaveEvent(CType(sender, Button))
    End Sub

    Private Sub btnHelp_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call MouseHoverEvent(CType(sender, Button))
    End Sub

    Private Sub btnHelp_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call MouseLeaveEvent(CType(sender, Button))
    End Sub

    Private Sub btnOk_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.MouseHover
        Call MouseHoverEvent(CType(sender, Button))
    End Sub

    Private Sub btnOk_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.MouseLeave
        Call MouseLeaveEvent(CType(sender, Button))
    End Sub

    Private Sub btnPreview_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreview.MouseHover
        Call MouseHoverEvent(CType(sender, Button))
    End Sub

    Private Sub btnPreview_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreview.MouseLeave
        Call MouseLeaveEvent(CType(sender, Button))
    End Sub

    Private Sub btnPrint_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call MouseHoverEvent(CType(sender, Button))
    End Sub

    Private Sub btnPrint_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call MouseLeaveEvent(CType(sender, Button))
    End Sub

    Private Sub btnRefresh_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.MouseHover
        Call MouseHoverEvent(CType(sender, Button))
    End Sub

    Private Sub btnRefresh_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.MouseLeave
        Call MouseLeaveEvent(CType(sender, Button))
    End Sub

    ''' <summary>
    ''' Saves the current settings first, so the stored DocumentSetting and AssesseeEmailList rows
    ''' match the screen before clsDcoManager.mainform runs.
    ''' </summary>
    Private Sub btnRunUtility_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRunUtility.Click
        On Error GoTo ErrPart
        Call btnSaveSetting_Click(sender, e)
        Dim objDCO As New clsDcoManager
        objDCO.mainform()
ExitPart:
        Exit Sub
ErrPart:
        Dim strProcName As String
        strProcName = "frmDocumentManager - cmdRunUtility_Click"
        Call ClsError.LogError(strProcName)
        Call ClsError.ReportErrors()
        Resume ExitPart
    End Sub
    ''' <summary>
    ''' Here following code is giving problem so instead of backgroundworker().RunWorkerAsync() 
    ''' directly call to class
    ''' </summary>
    Private Sub BackgroundWorker1_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        ' Runs the utility only when blnIsMySql is False; with MySQL the worker does nothing.
        If Not blnIsMySql Then
            Dim objDCO As New clsDcoManager
            objDCO.mainform()
        Else
        End If
    End Sub


    Private Sub btnRunUtility_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRunUtility.MouseHover
        Call MouseHoverEvent(CType(sender, Button))
    End Sub

    Private Sub btnRunUtility_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRunUtility.MouseLeave
        Call MouseLeaveEvent(CType(sender, Button))
    End Sub

    Private Sub btnSave_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.MouseHover
        Call MouseHoverEvent(CType(sender, Button))
    End Sub

    Private Sub btnSave_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.MouseLeave
        Call MouseLeaveEvent(CType(sender, Button))
    End Sub

    Private Sub btnSaveSetting_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveSetting.MouseHover
        Call MouseHoverEvent(CType(sender, Button))
    End Sub

    Private Sub btnSaveSetting_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveSetting.MouseLeave
        Call MouseLeaveEvent(CType(sender, Button))
    End Sub

    Private Sub btnUtility_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUtility.MouseHover
        Call MouseHoverEvent(CType(sender, Button))
    End Sub

    Private Sub btnUtility_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUtility.MouseLeave
        Call MouseLeaveEvent(CType(sender, Button))
    End Sub

    ''' <summary>
    ''' Replaces the single settings row. All existing rows are deleted, and the now empty table is
    ''' fetched for its schema. One new row is then filled from the screen and written back through
    ''' UpdateDataSet.
    ''' </summary>
    Private Sub btnSaveSetting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveSetting.Click
        StrSql = "Delete From DocumentSetting"
        Call Connect.RunSql(StrSql)
        StrSql = "Select * From DocumentSetting"
        Dim DtTab As DataTable
        Dim drCurrRow As DataRow
        DtTab = Connect.GetTable(StrSql)
        drCurrRow = DtTab.NewRow()
        drCurrRow.Item("IntimationSearch") = txtIntimation.Text
        drCurrRow.Item("ITRVSearch") = txtITRV.Text
        drCurrRow.Item("SearchDate") = mskSearchDate.Text
        drCurrRow.Item("ITRVReceipt") = txtITRVReceipt.Text
        drCurrRow.Item("ComputerName") = txtComputerName.Text
        ' The host, port, IMAP and SSL values are written as fixed values. The txtPop3Host and
        ' txtPort boxes that LoadUtility fills are not read here.
        drCurrRow.Item("Pop3Host") = "imap.gmail.com"
        drCurrRow.Item("PortNumber") = 993
        drCurrRow.Item("UseIMAP") = 1
        ' SettingFlag 1 means the POP3/IMAP mode and 0 means the Outlook mode. LoadUtility maps it
        ' back to the radio buttons.
        If rdoPop3Setting.Checked Then
            drCurrRow.Item("SettingFlag") = 1
        Else
            drCurrRow.Item("SettingFlag") = 0
        End If
        drCurrRow.Item("UseSSL") = 1
        ' Joins the additional addresses into one comma-separated value. Rows "a@x" and "b@y" give
        ' "a@x,b@y", and LoadUtility splits that value again.
        For intRow As Integer = 0 To sprAdditionalEmail_Sheet1.NonEmptyRowCount - 1
            If intRow = 0 Then
                drCurrRow.Item("AdditionalEmail") = sprAdditionalEmail_Sheet1.Cells(intRow, 0).Text
            Else
                drCurrRow.Item("AdditionalEmail") = drCurrRow.Item("AdditionalEmail").ToString + "," + sprAdditionalEmail_Sheet1.Cells(intRow, 0).Text
            End If
        Next
        DtTab.Rows.Add(drCurrRow)
        Call Connect.UpdateDataSet(StrSql, DtTab)

        ' The account list is rewritten only in POP3/IMAP mode. In Outlook mode, the existing
        ' AssesseeEmailList rows are left unchanged.
        If rdoPop3Setting.Checked Then
            StrSql = "Delete from AssesseeEmailList"
            Call Connect.RunSql(StrSql)

            StrSql = "select * from AssesseeEmailList"

            Dim DtTable As New DataTable

            DtTable = Connect.GetTable(StrSql)

            Dim drCurrRow1 As DataRow
            For intRow As Integer = 0 To sprEmailAccount_Sheet1.NonEmptyRowCount - 1
                drCurrRow1 = DtTable.NewRow()
                drCurrRow1.Item("UserMailId") = sprEmailAccount_Sheet1.Cells(intRow, 0).Text
                ' The password cell is read through Value rather than Text, unlike the other cells
                ' in the row.
                drCurrRow1.Item("UserPassword") = sprEmailAccount_Sheet1.Cells(intRow, 1).Value
                drCurrRow1.Item("CheckIt") = sprEmailAccount_Sheet1.Cells(intRow, 2).Text
                drCurrRow1.Item("FolderName") = sprEmailAccount_Sheet1.Cells(intRow, 3).Text
                DtTable.Rows.Add(drCurrRow1)
            Next
            Call Connect.UpdateDataSet(StrSql, DtTable)
        End If

        ' CStr of a Boolean stores "True" or "False". LoadUtility compares the stored value
        ' against "True".
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Chartered Information System\Shared", "AutoRunMailChecking", CStr(rdoAutoRun.Checked))
        MsgBox("Data Saved Successfully", MsgBoxStyle.OkOnly)
    End Sub

    ''' <summary>
    ''' Fills the settings panel from the first DocumentSetting row, or from fixed default search
    ''' phrases when the table is empty. It then loads the account grid from AssesseeEmailList.
    ''' </summary>
    Private Sub LoadUtility()
        Dim DtTab As New DataTable
        StrSql = "Select * From DocumentSetting"
        DtTab = Connect.GetTable(StrSql)
        If DtTab.Rows.Count > 0 Then

            txtIntimation.Text() = DtTab.Rows(0).Item("IntimationSearch").ToString
            txtITRV.Text() = DtTab.Rows(0).Item("ITRVSearch").ToString
            mskSearchDate.Text() = DtTab.Rows(0).Item("SearchDate").ToString
            txtITRVReceipt.Text() = DtTab.Rows(0).Item("ITRVReceipt").ToString
            txtComputerName.Text() = DtTab.Rows(0).Item("ComputerName").ToString
            txtPop3Host.Text = DtTab.Rows(0).Item("Pop3Host").ToString
            txtPort.Text = DtTab.Rows(0).Item("PortNumber").ToString
            Dim strRow As String
            strRow = DtTab.Rows(0).Item("AdditionalEmail").ToString
            ' String.Split always returns at least one element. An empty stored value therefore
            ' gives one empty row in the additional address grid, never zero rows.
            Dim strsplit() As String = strRow.Split(",")
            If strsplit.Length > 0 Then
                sprAdditionalEmail_Sheet1.RowCount = strsplit.Length
            End If
            For intRow As Int16 = 0 To strsplit.Length - 1
                sprAdditionalEmail_Sheet1.Cells(intRow, 0).Text = strsplit(intRow).ToString
            Next
            If Val(DtTab.Rows(0).Item("SettingFlag").ToString) = 1 Then
                rdoPop3Setting.Checked = True
            Else
                rdoOutlook.Checked = True
            End If

            If GetKeyValue("Software\Chartered Information System\Shared", "AutoRunMailChecking") = "True" Then
                rdoAutoRun.Checked = True
            Else
                rdoAutoRun.Checked = False
            End If
        Else
            txtIntimation.Text = "Your ITR Intimation"
            txtITRV.Text = "Confirmation message for Successful Efiling ReturnReference :ITRV"
            txtITRVReceipt.Text = "Income Tax Return for PAN"
            mskSearchDate.Text = "01/04/2021"
            rdoAutoRun.Checked = False
        End If

        StrSql = "Select * from AssesseeEmailList"
        Dim DtTable As DataTable

        DtTable = Connect.GetTable(StrSql)

        ' Grows the account grid while rows load and keeps it one row ahead of the current index.
        ' Rows left over from an earlier load are overwritten but not removed.
        For intRow As Int16 = 0 To DtTable.Rows.Count - 1
            If intRow >= sprEmailAccount_Sheet1.RowCount - 1 Then
                sprEmailAccount_Sheet1.RowCount += 1
            End If

            sprEmailAccount_Sheet1.Cells(intRow, 0).Text = DtTable.Rows(intRow).Item("UserMailId").ToString
            sprEmailAccount_Sheet1.Cells(intRow, 1).Text = DtTable.Rows(intRow).Item("UserPassword").ToString
            sprEmailAccount_Sheet1.Cells(intRow, 2).Text = DtTable.Rows(intRow).Item("CheckIt").ToString
            sprEmailAccount_Sheet1.Cells(intRow, 3).Text = DtTable.Rows(intRow).Item("FolderName").ToString
        Next
    End Sub

    ''' <summary>
    ''' Writes back only the remark (column 11) and rectification date (column 12) of rows that have
    ''' an id and whose cell tag was set by EditChange. Single quotes are doubled for the SQL text.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Dim IntRow As Integer
        For IntRow = 0 To sprEmailManager_Sheet1.NonEmptyRowCount - 1
            ' Val of the column 0 value gives the numeric id used in the WHERE clause. Rows with
            ' an empty id are skipped.
            If sprEmailManager_Sheet1.Cells(IntRow, 0).Text <> "" Then
                IntId = Val(sprEmailManager_Sheet1.Cells(IntRow, 0).Value)
                If sprEmailManager_Sheet1.Cells(IntRow, 11).Tag = "1" Then
                    StrSql = "Update AssesseeDocumentManager Set MailRemark='" & Replace(sprEmailManager_Sheet1.Cells(IntRow, 11).Text, "'", "''") & "' Where IntiID =" & IntId.ToString
                    Call Connect.RunSql(StrSql)
                End If
                If sprEmailManager_Sheet1.Cells(IntRow, 12).Tag = "1" Then
                    StrSql = "Update AssesseeDocumentManager Set RectificationFiledOn='" & Replace(sprEmailManager_Sheet1.Cells(IntRow, 12).Text, "'", "''") & "' Where IntiID =" & IntId.ToString
                    Call Connect.RunSql(StrSql)
                End If
            End If
        Next
        Call ShowMessage("Data Updated Successfully.")
    End Sub

    ''' <summary>
    ''' Loads every record ordered by IntiID, with no filter. It writes into the existing grid rows
    ''' without growing the sheet, unlike LoadOrRefreshRegister.
    ''' </summary>
    Private Sub LoadRegister()
        Dim DtTab As New DataTable
        Dim DtTabAssessee As New DataTable
        ' ClearRange with True clears the cell data of the whole sheet before refilling it.
        sprEmailManager_Sheet1.ClearRange(0, 0, sprEmailManager_Sheet1.RowCount, sprEmailManager_Sheet1.ColumnCount, True)
        StrSql = "Select * From AssesseeDocumentManager order BY IntiID "
        DtTab = Connect.GetTable(StrSql)
        If DtTab.Rows.Count > 0 Then
            For IntRow As Integer = 0 To DtTab.Rows.Count - 1
                ' IIf converts DBNull to an empty string for display. Column 8 is skipped because
                ' it holds the open-document button.
                sprEmailManager_Sheet1.Cells(IntRow, 0).Text = IIf(IsDBNull(DtTab.Rows(IntRow).Item("IntiID")), "", DtTab.Rows(IntRow).Item("IntiID"))
                sprEmailManager_Sheet1.Cells(IntRow, 1).Text = IIf(IsDBNull(DtTab.Rows(IntRow).Item("AssesseeNo")), "", DtTab.Rows(IntRow).Item("AssesseeNo"))
                sprEmailManager_Sheet1.Cells(IntRow, 2).Text = IIf(IsDBNull(DtTab.Rows(IntRow).Item("ReceiptDate")), "", DtTab.Rows(IntRow).Item("ReceiptDate"))
                sprEmailManager_Sheet1.Cells(IntRow, 3).Text = IIf(IsDBNull(DtTab.Rows(IntRow).Item("PAN")), "", DtTab.Rows(IntRow).Item("PAN"))
                sprEmailManager_Sheet1.Cells(IntRow, 4).Text = IIf(IsDBNull(DtTab.Rows(IntRow).Item("Assessee_Name")), "", DtTab.Rows(IntRow).Item("Assessee_Name"))
                sprEmailManager_Sheet1.Cells(IntRow, 5).Text = IIf(IsDBNull(DtTab.Rows(IntRow).Item("MailType")), "", DtTab.Rows(IntRow).Item("MailType"))
                sprEmailManager_Sheet1.Cells(IntRow, 6).Text = IIf(IsDBNull(DtTab.Rows(IntRow).Item("AY")), "", DtTab.Rows(IntRow).Item("AY"))
                sprEmailManager_Sheet1.Cells(IntRow, 7).Text = IIf(IsDBNull(DtTab.Rows(IntRow).Item("MailSubject")), "", DtTab.Rows(IntRow).Item("MailSubject"))
                sprEmailManager_Sheet1.Cells(IntRow, 9).Text = IIf(IsDBNull(DtTab.Rows(IntRow).Item("ReturnDate")), "", DtTab.Rows(IntRow).Item("ReturnDate"))
                sprEmailManager_Sheet1.Cells(IntRow, 10).Text = IIf(IsDBNull(DtTab.Rows(IntRow).Item("AckNo")), "", DtTab.Rows(IntRow).Item("AckNo"))
                sprEmailManager_Sheet1.Cells(IntRow, 11).Text = IIf(IsDBNull(DtTab.Rows(IntRow).Item("MailRemark")), "", DtTab.Rows(IntRow).Item("MailRemark"))
                sprEmailManager_Sheet1.Cells(IntRow, 12).Text = IIf(IsDBNull(DtTab.Rows(IntRow).Item("RectificationFiledOn")), "", DtTab.Rows(IntRow).Item("RectificationFiledOn"))
            Next
        End If
    End Sub

    ''' <summary>
    ''' Marks an edited cell by setting its Tag to 1. btnSave checks these marks to decide which
    ''' cells to write back.
    ''' </summary>
    Private Sub sprEmailManager_EditChange(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprEmailManager.EditChange
        If e.Column = 10 Then
            sprEmailManager_Sheet1.Cells(e.Row, 10).Tag = 1
        ElseIf e.Column = 11 Then
            sprEmailManager_Sheet1.Cells(e.Row, 11).Tag = 1
        ElseIf e.Column = 12 Then
            sprEmailManager_Sheet1.Cells(e.Row, 12).Tag = 1
        End If
    End Sub

    ''' <summary>
    ''' Deletes the record whose id is in column 0 of the active row, then removes that row from the
    ''' grid. An empty id cell gives Val = 0, so the SQL becomes "IntiID=0".
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        activeSpread = sprEmailManager
        If MsgBox("Do you want to Delete selected row ?", MsgBoxStyle.DefaultButton2 Or MsgBoxStyle.Question Or MsgBoxStyle.YesNo) = vbYes Then
            IntId = Val(sprEmailManager_Sheet1.Cells(sprEmailManager_Sheet1.ActiveRowIndex, 0).Value)
            StrSql = "Delete from AssesseeDocumentManager where IntiID=" & IntId & ""
            Call Connect.RunSql(StrSql)
            Call DeleteRows(activeSpread)
        End If
    End Sub

    ''' <summary>
    ''' Deletes every record in the table. Only the grid's cell data is cleared, and its row count
    ''' stays as it was.
    ''' </summary>
    Private Sub btnDeleteAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteAll.Click
        If MsgBox("Do you want to Delete All row ?", MsgBoxStyle.DefaultButton2 Or MsgBoxStyle.Question Or MsgBoxStyle.YesNo) = vbYes Then
            StrSql = "Delete from AssesseeDocumentManager"
            Call Connect.RunSql(StrSql)
            sprEmailManager_Sheet1.ClearRange(0, 0, sprEmailManager_Sheet1.RowCount, sprEmailManager_Sheet1.ColumnCount, True)
        End If
    End Sub

    ''' <summary>
    ''' Adds a row when the user moves forward past the last cell, so new addresses can be typed in
    ''' without a separate add button.
    ''' </summary>
    Private Sub sprAdditionalEmail_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprAdditionalEmail.Advance
        If e.AdvanceNext Then
            sprAdditionalEmail_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub btnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreview.Click
        Call PrintSpr(sprEmailManager, "", "TaxPro IT")
    End Sub

    ''' <summary>
    ''' Shows every filled row first, then hides the rows that do not match. Name matching ignores
    ''' case, while PAN and Mail Subject matching are case-sensitive. Any other filter choice leaves
    ''' all rows visible.
    ''' </summary>
    Private Sub picSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picSearch.Click
        Dim intRow As Int16 = 0
        For intRow = 0 To sprEmailManager_Sheet1.NonEmptyRowCount - 1
            sprEmailManager_Sheet1.Rows(intRow).Visible = True
        Next intRow
        If cboFilter.Text = "Name" Then
            For intRow = 0 To sprEmailManager_Sheet1.NonEmptyRowCount - 1
                If UCase(sprEmailManager_Sheet1.Cells(intRow, 4).Text).Contains(UCase(txtSearch.Text)) Then
                    sprEmailManager_Sheet1.Rows(intRow).Visible = True
                Else
                    sprEmailManager_Sheet1.Rows(intRow).Visible = False
                End If
            Next intRow
        ElseIf cboFilter.Text = "PAN" Then
            For intRow = 0 To sprEmailManager_Sheet1.NonEmptyRowCount - 1

                If sprEmailManager_Sheet1.Cells(intRow, 3).Text.Contains(txtSearch.Text) Then
                    sprEmailManager_Sheet1.Rows(intRow).Visible = True
                Else
                    sprEmailManager_Sheet1.Rows(intRow).Visible = False
                End If
            Next intRow
        ElseIf cboFilter.Text = "Mail Subject" Then
            For intRow = 0 To sprEmailManager_Sheet1.NonEmptyRowCount - 1
                If sprEmailManager_Sheet1.Cells(intRow, 7).Text.Contains(txtSearch.Text) Then
                    sprEmailManager_Sheet1.Rows(intRow).Visible = True
                Else
                    sprEmailManager_Sheet1.Rows(intRow).Visible = False
                End If
            Next intRow
        End If
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        LoadOrRefreshRegister()
    End Sub

    ''' <summary>
    ''' Builds the query from the two combo boxes. With cboFilter empty or "All" and cboAY "2021",
    ''' the SQL is "Select * From AssesseeDocumentManager  Where AY ='2021' Order by
    ''' Assessee_Name,IntiID Desc".
    ''' </summary>
    Private Sub LoadOrRefreshRegister()
        On Error GoTo ErrPart
        Dim IntRow As Long
        Dim DtTab As New DataTable
        sprEmailManager_Sheet1.ClearRange(0, 0, sprEmailManager_Sheet1.RowCount, sprEmailManager_Sheet1.ColumnCount, True)
        StrSql = "Select * From AssesseeDocumentManager "
        ' A filter value adds a prefix match on MailType. The AY condition then joins with And
        ' instead of starting its own Where.
        If cboFilter.Text <> "All" And cboFilter.Text <> "" Then
            StrSql = StrSql & " Where MailType Like'" & Replace(cboFilter.Text, "'", "''") & "%'"
        End If
        If cboAY.Text <> "All" And cboAY.Text <> "" Then
            If (cboFilter.Text = "All" Or cboFilter.Text = "") Then
                StrSql = StrSql & " Where AY ='" & Replace(cboAY.Text, "'", "''") & "'"
            Else
                If cboAY.Text <> "All" And cboAY.Text <> "" Then
                    StrSql = StrSql & " And AY ='" & Replace(cboAY.Text, "'", "''") & "'"
                End If
            End If
        End If
        StrSql = StrSql & " Order by Assessee_Name,IntiID Desc"
        DtTab.Clear()
        DtTab = Connect.GetTable(StrSql)
        For IntRow = 0 To DtTab.Rows.Count - 1
            ' Grows the grid while filling it and keeps a spare row past the current index. With
            ' RowCount 5, index 4 meets 4 >= 4, so RowCount becomes 6.
            If IntRow >= sprEmailManager_Sheet1.RowCount - 1 Then
                sprEmailManager_Sheet1.RowCount += 1
            End If
            sprEmailManager_Sheet1.Cells(IntRow, 0).Text = IIf(IsDBNull(DtTab.Rows(IntRow).Item("IntiID")), "", DtTab.Rows(IntRow).Item("IntiID"))
            sprEmailManager_Sheet1.Cells(IntRow, 1).Text = IIf(IsDBNull(DtTab.Rows(IntRow).Item("AssesseeNo")), "", DtTab.Rows(IntRow).Item("AssesseeNo"))
            sprEmailManager_Sheet1.Cells(IntRow, 2).Text = IIf(IsDBNull(DtTab.Rows(IntRow).Item("ReceiptDate")), "", DtTab.Rows(IntRow).Item("ReceiptDate"))
            sprEmailManager_Sheet1.Cells(IntRow, 3).Text = IIf(IsDBNull(DtTab.Rows(IntRow).Item("PAN")), "", DtTab.Rows(IntRow).Item("PAN"))
            sprEmailManager_Sheet1.Cells(IntRow, 4).Text = IIf(IsDBNull(DtTab.Rows(IntRow).Item("Assessee_Name")), "", DtTab.Rows(IntRow).Item("Assessee_Name"))
            sprEmailManager_Sheet1.Cells(IntRow, 5).Text = IIf(IsDBNull(DtTab.Rows(IntRow).Item("MailType")), "", DtTab.Rows(IntRow).Item("MailType"))
            sprEmailManager_Sheet1.Cells(IntRow, 6).Text = IIf(IsDBNull(DtTab.Rows(IntRow).Item("AY")), "", DtTab.Rows(IntRow).Item("AY"))
            sprEmailManager_Sheet1.Cells(IntRow, 7).Text = IIf(IsDBNull(DtTab.Rows(IntRow).Item("MailSubject")), "", DtTab.Rows(IntRow).Item("MailSubject"))
            sprEmailManager_Sheet1.Cells(IntRow, 9).Text = IIf(IsDBNull(DtTab.Rows(IntRow).Item("ReturnDate")), "", DtTab.Rows(IntRow).Item("ReturnDate"))
            sprEmailManager_Sheet1.Cells(IntRow, 10).Text = IIf(IsDBNull(DtTab.Rows(IntRow).Item("AckNo")), "", DtTab.Rows(IntRow).Item("AckNo"))
            sprEmailManager_Sheet1.Cells(IntRow, 11).Text = IIf(IsDBNull(DtTab.Rows(IntRow).Item("MailRemark")), "", DtTab.Rows(IntRow).Item("MailRemark"))
            sprEmailManager_Sheet1.Cells(IntRow, 12).Text = IIf(IsDBNull(DtTab.Rows(IntRow).Item("RectificationFiledOn")), "", DtTab.Rows(IntRow).Item("RectificationFiledOn"))
        Next
ExitPart:
        Exit Sub
ErrPart:
        Dim strProcName As String
        strProcName = "frmDocumentManager - LoadOrRefreshRegister"
        Call ClsError.LogError(strProcName)
        Call ClsError.ReportErrors()
        Resume ExitPart
    End Sub

    ''' <summary>
    ''' Copies the full mail subject of the entered row into txtMailSubject.
    ''' </summary>
    Private Sub sprEmailManager_EnterCell(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EnterCellEventArgs) Handles sprEmailManager.EnterCell
        txtMailSubject.Text = sprEmailManager_Sheet1.Cells(e.Row, 7).Text
    End Sub

    Private Sub cboMailOn_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboMailOn.SelectedIndexChanged
    End Sub

    ''' <summary>
    ''' Only shows the time fields. Unchecking leaves their visibility unchanged.
    ''' </summary>
    Private Sub rdoAutoRun_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoAutoRun.CheckedChanged
        If rdoAutoRun.Checked = True Then
            mskTime.Visible = True
            cboAMPM.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Runs on every change of the radio's state, checked or unchecked. It shows the settings group
    ''' at a fixed position and resets cboMailOn to its first item.
    ''' </summary>
    Private Sub rdoPop3Setting_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoPop3Setting.CheckedChanged
        grbPop3Setting.Visible = True
        cboMailOn.SelectedIndex = 0
        grbPop3Setting.Location = New Point(8, 35)
        grbPop3Setting.Size = New Point(907, 441)
    End Sub

    Private Sub rdoOutlook_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoOutlook.CheckedChanged
        grbPop3Setting.Visible = False
    End Sub

    ''' <summary>
    ''' Adds an account row when the user moves forward past the last cell, as with the additional
    ''' address grid.
    ''' </summary>
    Private Sub sprEmailAccount_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprEmailAccount.Advance
        If e.AdvanceNext Then
            sprEmailAccount_Sheet1.RowCount += 1
        End If
    End Sub

    ''' <summary>
    ''' Opens a fixed help image address through Explorer.
    ''' </summary>
    Private Sub Label21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label21.Click
        Shell("EXPLORER.EXE https://help.example/temp/popsetting.jpg", 3)
    End Sub

    ''' <summary>
    ''' Opens the folder shown in lblFilePath, which the load event sets to the shared folder plus
    ''' "\Document Manager".
    ''' </summary>
    Private Sub lblFilePath_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblFilePath.Click
        Shell("EXPLORER.EXE " + lblFilePath.Text, 3)
    End Sub
End Class
