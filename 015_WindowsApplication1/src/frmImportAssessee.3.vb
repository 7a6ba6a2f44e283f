' Handles a form that imports assessee records and licence data into the application's database
' and hands return JSON files to an external import program. btnOK_Click copies the checked grid
' rows from the form-level table dtold into new AssesseeInfo rows. It translates numeric codes
' through GetStatusCompanyType and inline mappings, and skips any PAN already on file.
' btnImportLicense_Click reads two tables from an Access licence database and replaces the local
' copies, writing details before products so that products can take the TPCRN and location from
' the details. btnLoadFile_Click walks the income-details grid one row at a time, staging one JSON
' file and waiting for the external program to finish before moving to the next row. The shared
' StrSql field and helpers such as GetTable, UpdateDataSet, RunSql and ShowMessage are used
' throughout.
Imports System.Data.OleDb
Imports System.Drawing.Color
Imports System.IO

Partial Public Class frmImportAssessee
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Maps a status code held as text to its label by exact string match, so "10" gives "Public
    ''' Company". Values such as "15", "" or " 1" match no case and fall through to Nothing.
    ''' </summary>
    Public Function GetStatusCompanyType(ByVal strStatus As String) As String
        Select Case strStatus
            Case "0"
                Return "Individual"
            Case "1"
                Return "HUF"
            Case "2"
                Return "Firm"
            Case "3"
                Return "Professional Firm"
            Case "4"
                Return "Unregistered Firm"
            Case "5"
                Return "AOP"
            Case "6"
                Return "AOP(Trust)"
            Case "7"
                Return "BOI"
            Case "8"
                Return "Artificial Juridical Person"
            Case "9"
                Return "Co-operative Society"
            Case "10"
                Return "Public Company"
            Case "11"
                Return "Private Company"
            Case "12"
                Return "Local Authority"
            Case "13"
                Return "Foreign Company"
            Case "14"
                Return "Limited Liability Firm"
        End Select
        Return Nothing
    End Function

    Private Sub btnOldData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOldData.Click

    End Sub

    ''' <summary>
    ''' Hover and leave on btnOldData pass the button to the shared MouseHoverEvent and
    ''' MouseLeaveEvent helpers, and the cast requires the sender to be a Button.
    ''' </summary>
    Private Sub btnOldData_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOldData.MouseHover
        MouseHoverEvent(CType(sender, System.Windows.Forms.Button))
    End Sub

    Private Sub btnOldData_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOldData.MouseLeave
        MouseLeaveEvent(CType(sender, System.Windows.Forms.Button))
    End Sub

    ''' <summary>
    ''' Has no Handles clause, so it runs only if attached through AddHandler; it passes the sender,
    ''' cast to Button, to MouseHoverEvent.
    ''' </summary>
    Private Sub btnXML_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs)
        MouseHoverEvent(CType(sender, System.Windows.Forms.Button))
    End Sub

    ''' <summary>
    ''' The dialog result is not checked, so txtFolder receives SelectedPath whichever button closed
    ''' the dialog. btnImportLicense_Click later builds the licence database path from this text.
    ''' </summary>
    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        Dim fldFolderBrowser As New FolderBrowserDialog
        fldFolderBrowser.ShowDialog()
        txtFolder.Text = fldFolderBrowser.SelectedPath
    End Sub

    Private Sub btnCancle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancle.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Imports each checked row of sprAssesseeImport by copying the matching rows of dtold into
    ''' AssesseeInfo. Column 3 is the tick, column 2 the PAN and column 0 the old assessee number.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Dim dtNew As New DataTable
        Dim drNew As DataRow
        Dim drMatch() As DataRow
        Dim intAssesseeNo As Long = 0

        ' The -1 filter makes the result a template that carries AssesseeInfo's columns. StrSql
        ' keeps this query so that UpdateDataSet at the end writes the added rows back through it.
        StrSql = "Select * From AssesseeInfo where AssesseeNo='-1'"
        dtNew = GetTable(StrSql)

        For i As Int16 = 0 To sprAssesseeImport_Sheet1.NonEmptyRowCount - 1
            If sprAssesseeImport_Sheet1.Cells(i, 3).Value = True Then
                Dim strAssesseeNo As String = ""
                Dim strRecordFound As String = ""
                ' Backslashes and single quotes are each doubled before the PAN is embedded in the
                ' SQL literal, so a PAN typed as O'1 becomes O''1 in the query.
                strAssesseeNo = "Select AssesseeNo From AssesseeInfo where PAN='" & sprAssesseeImport_Sheet1.Cells(i, 2).Text.Replace("\", "\\").Replace("'", "''") & "'"
                strRecordFound = GetSqlvalue(strAssesseeNo, Nothing)
                ' GetSqlvalue's result goes through Val, so an empty result gives 0 and the row is
                ' imported. A found number such as "12" gives 12, and that row is reported and
                ' skipped.
                If Not Val(strRecordFound) = 0 Then
                    ShowMessage("PAN - " & sprAssesseeImport_Sheet1.Cells(i, 2).Text & " is already available.")
                Else
                    ' dtold is filtered by the numeric old assessee number from column 0, and Val
                    ' turns a blank or non-numeric cell into 0. Each matching row yields one new
                    ' record.
                    drMatch = dtold.Select("AssesseeNo=" & Val(sprAssesseeImport_Sheet1.Cells(i, 0).Value).ToString())
                    For Each dRow As DataRow In drMatch
                        drNew = dtNew.NewRow()
                        drNew("Name_Prefix") = dRow("Name_Prefix").ToString
                        drNew("FirstName") = dRow("FirstName").ToString
                        drNew("MiddleName") = dRow("MiddleName").ToString
                        drNew("LastName") = dRow("LastName").ToString

                        ' Column names differ between the two tables, for example Assessee_Name
                        ' becomes AssesseeName, so each field is copied explicitly. ToString turns
                        ' DBNull into an empty string.
                        drNew("AssesseeName") = dRow("Assessee_Name").ToString
                        drNew("FatherName") = dRow("Father_Name").ToString
                        drNew("PAN") = dRow("PAN").ToString
                        drNew("TAN") = dRow("TAN").ToString
                        drNew("OfficeName") = dRow("Office_Name").ToString
                        drNew("DOB") = dRow("Date_of_Birth").ToString

                        ' Sex code "0" becomes Male and "1" becomes Female; any other value,
                        ' including empty, stores an empty string.
                        If dRow("Sex").ToString = "0" Then
                            drNew("Sex") = "Male"
                        ElseIf dRow("Sex").ToString = "1" Then
                            drNew("Sex") = "Female"
                        Else
                            drNew("Sex") = ""
                        End If

                        ' Only "0" and "1" are recognised, and every other value, empty included,
                        ' is stored as R-NOR.
                        If dRow("Residential_Status").ToString = "0" Then
                            drNew("ResidentialStatus") = "Resident"
                        ElseIf dRow("Residential_Status").ToString = "1" Then
                            drNew("ResidentialStatus") = "Non-Resident"
                        Else
                            drNew("ResidentialStatus") = "R-NOR"
                        End If
                        drNew("PAFlat") = dRow("Address1").ToString
                        drNew("PAPremises") = dRow("Address2").ToString
                        drNew("PARoad") = dRow("Address3").ToString
                        drNew("PAArea") = dRow("Address4").ToString

                        drNew("PATown") = dRow("City").ToString
                        drNew("PADistrict") = dRow("District").ToString
                        drNew("PAState") = dRow("State").ToString

                        drNew("PAPin") = dRow("PIN").ToString
                        drNew("PASTDCode") = dRow("STDCode").ToString
                        drNew("PAPhone") = dRow("Phone").ToString
                        drNew("PAMobileNo") = dRow("MobileNo").ToString
                        drNew("PAFax") = dRow("Fax").ToString

                        drNew("RAState") = dRow("ResState").ToString
                        drNew("RAPin") = dRow("ResPIN").ToString
                        drNew("RASTDCode") = dRow("ResSTD").ToString
                        drNew("RAMobile") = dRow("ResCell").ToString
                        drNew("eFileMail") = dRow("eMail").ToString

                        drNew("Assessee_Group") = dRow("Assessee_Group").ToString
                        drNew("eFilePwd") = dRow("EfilingPassword").ToString
                        drNew("File_No") = dRow("File_No").ToString
                        drNew("Ward") = dRow("Ward").ToString
                        ' The status code is translated to its label, and an unknown code yields
                        ' Nothing instead of a label.
                        drNew("status") = GetStatusCompanyType(dRow("Status").ToString)
                        ' New records are marked enabled and keep the source AssesseeNo in
                        ' OldAssesseeNo, which links them back to their row in dtold.
                        drNew("EnableStatus") = 1
                        drNew("OldAssesseeNo") = Val(dRow("AssesseeNo").ToString)
                        dtNew.Rows.Add(drNew)
                    Next
                End If
            End If
        Next
        ' dtNew stays empty both when nothing is checked and when every checked PAN already
        ' exists, and both cases show the same prompt. On success the form closes.
        If dtNew.Rows.Count > 0 Then
            UpdateDataSet(StrSql, dtNew)
            ShowMessage("Data Imported Successfully")
            Me.Close()
        Else
            ShowMessage("Please Select Assessee from List.")
        End If
    End Sub

    Private Sub btnSelectedAssessee_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectedAssessee.Click

    End Sub

    ''' <summary>
    ''' On focus the grid is moved to the top-left corner, enlarged to 567 by 396 and brought to the
    ''' front, covering the controls around it.
    ''' </summary>
    Private Sub sprAssesseeImport_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles sprAssesseeImport.GotFocus
        sprAssesseeImport.Location = New Point(3, 3)
        sprAssesseeImport.Size = New Point(567, 396)
        sprAssesseeImport.BringToFront()
    End Sub

    ''' <summary>
    ''' Clicking this label makes the otherwise hidden btnImportFromIter visible.
    ''' </summary>
    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click
        btnImportFromIter.Visible = True
    End Sub

    Private Sub Label2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label2.Click

    End Sub

    Private Sub Label6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label6.Click

    End Sub

    Private Sub Label5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label5.Click

    End Sub

    Private Sub Label4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label4.Click

    End Sub

    Private Sub Label3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label3.Click

    End Sub

    ''' <summary>
    ''' Replaces the local LicenseDetails and LicenseProducts tables with the contents of
    ''' TPLicense.mdb, found relative to the chosen folder.
    ''' </summary>
    Private Sub btnImportLicense_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImportLicense.Click
        On Error GoTo ERR1
        Dim cnAccess As OleDbConnection = New OleDbConnection()
        Dim Connection As String
        Dim strTPCRN As String
        Dim strLocation As String
        Dim dtbleLic As DataTable = New DataTable
        Dim dtLic As DataTable = New DataTable
        Dim drLic As DataRow
        Dim i As Int16

        ' txtFolder is concatenated directly, so it needs a trailing separator. C:\App\Data\ gives
        ' C:\App\Data\..\License\, which resolves to C:\App\License\, while C:\App\Data would give
        ' C:\App\Data..\License\.
        DBTPLicensePath = Trim(txtFolder.Text) & "..\License\"
        ' Opens the Access file through the Jet OLE DB provider, passing the database password in
        ' the connection string.
        Connection = String.Concat("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=", DBTPLicensePath, "TPLicense.mdb;Jet OLEDB:Database Password=YOUR_DB_PASSWORD")
        cnAccess = New OleDbConnection(Connection)
        cnAccess.Open()

        StrSql = "Select * from LicenseDetails"
        Dim adpt1 As OleDbDataAdapter = New OleDbDataAdapter(StrSql, cnAccess)
        adpt1.Fill(dtbleLic)

        ' The local rows are deleted before the new ones are written, so an error after this step
        ' jumps to ERR1 with the local table already emptied.
        StrSql = "delete from LicenseDetails"
        RunSql(StrSql)

        ' Selecting again after the delete returns an empty table with LicenseDetails' columns,
        ' and that table receives the copied rows.
        StrSql = "Select * from LicenseDetails"
        dtLic = GetTable(StrSql)
        If dtbleLic.Rows.Count > 0 Then
            For i = 0 To dtbleLic.Rows.Count - 1
                drLic = dtLic.NewRow()
                drLic("TPCRN") = dtbleLic.Rows(i)("TPCRN").ToString
                ' strTPCRN and strLocation are overwritten on each pass, so after the loop they
                ' hold the values from the last details row. Every product row below is stamped
                ' with these values.
                strTPCRN = dtbleLic.Rows(i)("TPCRN").ToString
                drLic("Location") = dtbleLic.Rows(i)("Location").ToString
                strLocation = dtbleLic.Rows(i)("Location").ToString
                drLic("SiteKey") = dtbleLic.Rows(i)("SiteKey").ToString
                drLic("SurrenderDate") = dtbleLic.Rows(i)("SurrenderDate").ToString
                drLic("ActivationCycleNo") = dtbleLic.Rows(i)("ActivationCycleNo").ToString
                dtLic.Rows.Add(drLic)
            Next
        End If
        UpdateDataSet(StrSql, dtLic)

        StrSql = "Select * from LicenseProducts"
        adpt1 = New OleDbDataAdapter(StrSql, cnAccess)
        ' Clear drops the details rows so that the second Fill loads only LicenseProducts rows
        ' into the same table.
        dtbleLic.Clear()
        adpt1.Fill(dtbleLic)

        StrSql = "delete from LicenseProducts"
        RunSql(StrSql)
        dtLic.Clear()
        StrSql = "Select * from LicenseProducts"
        dtLic = GetTable(StrSql)
        If dtbleLic.Rows.Count > 0 Then
            For i = 0 To dtbleLic.Rows.Count - 1
                drLic = dtLic.NewRow()
                drLic("ProductName") = dtbleLic.Rows(i)("ProductName").ToString
                drLic("PCName") = dtbleLic.Rows(i)("PCName").ToString
                drLic("UnlimitedClientFlag") = dtbleLic.Rows(i)("UnlimitedClientFlag").ToString
                ' Location and TPCRN come from the last details row, not from the product source.
                drLic("Location") = strLocation
                drLic("TPCRN") = strTPCRN
                dtLic.Rows.Add(drLic)
            Next
        End If
        UpdateDataSet(StrSql, dtLic)
        ShowMessage("License Imported Successfully.Close the software and again open.")
ExitSub1:
        Exit Sub

' Any failure is logged under this form and handler name and then reported. Control resumes at
' ExitSub1, which skips the success message.
ERR1:
        LogError("frmImportAssessee - btnImportLicense_Click")
        ReportErrors()
        Resume ExitSub1
    End Sub

    Private Sub btnUpdateAssessee_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdateAssessee.Click

    End Sub

    ''' <summary>
    ''' The new Checked state is not read, so every change, including unticking, sets column 3 to
    ''' True on all non-empty rows.
    ''' </summary>
    Private Sub chkSelectAll_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSelectAll.CheckedChanged
        Dim intRow As Int16
        For intRow = 0 To sprAssesseeImport_Sheet1.NonEmptyRowCount - 1
            sprAssesseeImport_Sheet1.Cells(intRow, 3).Value = True
        Next
    End Sub

    Private Sub btnUpdateBank_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdateBank.Click

    End Sub

    Private Sub btnAuditor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAuditor.Click

    End Sub

    Private Sub btnImportFromIter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImportFromIter.Click

    End Sub

    Private Sub btnAuth_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAuth.Click

    End Sub

    ''' <summary>
    ''' Only the change to checked reruns btnSelectedAssessee's handler; unchecking does nothing.
    ''' </summary>
    Private Sub chkShowAll_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkShowAll.CheckedChanged
        If chkShowAll.Checked = True Then
            btnSelectedAssessee_Click(sender, e)
        End If
    End Sub

    Private Sub Label8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label8.Click
        btnOldData.Visible = True
    End Sub

    ''' <summary>
    ''' CheckedChanged fires both when the button is checked and when it is unchecked, and either
    ''' way this panel is shown, docked to fill and raised to the front.
    ''' </summary>
    Private Sub rdoFromDataBase_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoFromDataBase.CheckedChanged
        pnlDataBase.Visible = True
        pnlDataBase.Dock = DockStyle.Fill
        pnlDataBase.BringToFront()
    End Sub

    Private Sub rdoXML_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoXML.CheckedChanged
        pnlXML.Visible = True
        pnlXML.Dock = DockStyle.Fill
        pnlXML.BringToFront()
    End Sub

    ''' <summary>
    ''' Unlike btnBrowse, cancelling stops here, so the path is stored and LoadMultipleFileJson runs
    ''' only for a confirmed folder.
    ''' </summary>
    Private Sub btnBrowseData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowseData.Click
        Dim fldFolderBrowser As New FolderBrowserDialog
        If fldFolderBrowser.ShowDialog = Windows.Forms.DialogResult.Cancel Then
            Exit Sub
        End If
        txtFilePath.Text = fldFolderBrowser.SelectedPath
        LoadMultipleFileJson()
    End Sub

    ''' <summary>
    ''' Processes the income-details grid row by row. Column 1 names the staged file, column 4 holds
    ''' the form type, column 5 the source JSON path and column 6 a year number.
    ''' </summary>
    Private Sub btnLoadFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLoadFile.Click
        On Error GoTo Err1
        ' ImportXML under the startup folder is the staging folder that receives one JSON file per
        ' row, and it is created if missing.
        If Not Directory.Exists(Application.StartupPath & "\ImportXML") Then
            Directory.CreateDirectory(Application.StartupPath & "\ImportXML")
        End If
        Dim intRow1 As Int16
        For intRow1 = 0 To sprIncomeDetails_Sheet1.NonEmptyRowCount - 1
            ' The staging folder is emptied at the start of every row, so only the current row's
            ' file is present when the program starts.
            Dim di As New IO.DirectoryInfo(Application.StartupPath & "\ImportXML")
            Dim aryFi As IO.FileInfo() = di.GetFiles()
            Dim fi As IO.FileInfo
            For Each fi In aryFi
                fi.Delete()
            Next
            'Run old version software
            Dim strYear2020 As String = "2022-23"
            Dim strYear2021 As String = "2023-24"
            If strYear2020 <= "2023-24" Then
                ' Val returns a Double, and the string literal is converted to a number for the
                ' comparison. When column 6 reaches that threshold, the later year string is
                ' passed instead.
                If Val(sprIncomeDetails_Sheet1.Cells(intRow1, 6).Value) >= "2023" Then
                    strYear2020 = "2023-24"
                End If
                ' Each form type from ITR-1 to ITR-7 copies the source file as the column 1 name
                ' plus .json. It then starts the program with the year, the form-level
                ' intAssesseeNo, the form type and P X as arguments. Any other text copies and
                ' starts nothing.
                If sprIncomeDetails_Sheet1.Cells(intRow1, 4).Text = "ITR-1" Then
                    File.Copy(sprIncomeDetails_Sheet1.Cells(intRow1, 5).Text, Application.StartupPath & "\ImportXML\" & sprIncomeDetails_Sheet1.Cells(intRow1, 1).Text & ".json")
                    System.Diagnostics.Process.Start(Application.StartupPath & "\TaxPro ITeR 2021.exe ", strYear2020 & " " & intAssesseeNo.ToString & " ITR-1 P X")
                ElseIf sprIncomeDetails_Sheet1.Cells(intRow1, 4).Text = "ITR-2" Then
                    File.Copy(sprIncomeDetails_Sheet1.Cells(intRow1, 5).Text, Application.StartupPath & "\ImportXML\" & sprIncomeDetails_Sheet1.Cells(intRow1, 1).Text & ".json")
                    System.Diagnostics.Process.Start(Application.StartupPath & "\TaxPro ITeR 2021.exe", strYear2020 & " " & intAssesseeNo.ToString & " ITR-2 P X")
                ElseIf sprIncomeDetails_Sheet1.Cells(intRow1, 4).Text = "ITR-3" Then
                    File.Copy(sprIncomeDetails_Sheet1.Cells(intRow1, 5).Text, Application.StartupPath & "\ImportXML\" & sprIncomeDetails_Sheet1.Cells(intRow1, 1).Text & ".json")
                    System.Diagnostics.Process.Start(Application.StartupPath & "\TaxPro ITeR 2021.exe ", strYear2020 & " " & intAssesseeNo.ToString & " ITR-3 P X")
                ElseIf sprIncomeDetails_Sheet1.Cells(intRow1, 4).Text = "ITR-4" Then
                    File.Copy(sprIncomeDetails_Sheet1.Cells(intRow1, 5).Text, Application.StartupPath & "\ImportXML\" & sprIncomeDetails_Sheet1.Cells(intRow1, 1).Text & ".json")
                    System.Diagnostics.Process.Start(Application.StartupPath & "\TaxPro ITeR 2021.exe ", strYear2020 & " " & intAssesseeNo.ToString & " ITR-4 P X")
                ElseIf sprIncomeDetails_Sheet1.Cells(intRow1, 4).Text = "ITR-5" Then
                    File.Copy(sprIncomeDetails_Sheet1.Cells(intRow1, 5).Text, Application.StartupPath & "\ImportXML\" & sprIncomeDetails_Sheet1.Cells(intRow1, 1).Text & ".json")
                    System.Diagnostics.Process.Start(Application.StartupPath & "\TaxPro ITeR 2021.exe ", strYear2020 & " " & intAssesseeNo.ToString & " ITR-5 P X")
                ElseIf sprIncomeDetails_Sheet1.Cells(intRow1, 4).Text = "ITR-6" Then
                    File.Copy(sprIncomeDetails_Sheet1.Cells(intRow1, 5).Text, Application.StartupPath & "\ImportXML\" & sprIncomeDetails_Sheet1.Cells(intRow1, 1).Text & ".json")
                    System.Diagnostics.Process.Start(Application.StartupPath & "\TaxPro ITeR 2021.exe ", strYear2020 & " " & intAssesseeNo.ToString & " ITR-6 P X")
                ElseIf sprIncomeDetails_Sheet1.Cells(intRow1, 4).Text = "ITR-7" Then
                    File.Copy(sprIncomeDetails_Sheet1.Cells(intRow1, 5).Text, Application.StartupPath & "\ImportXML\" & sprIncomeDetails_Sheet1.Cells(intRow1, 1).Text & ".json")
                    System.Diagnostics.Process.Start(Application.StartupPath & "\TaxPro ITeR 2021.exe ", strYear2020 & " " & intAssesseeNo.ToString & " ITR-7 P X")
                End If


OldYear1:
                ' Polls the process list until no process of that name remains, so the next row's
                ' clear-and-copy waits for the running import. The form is blocked meanwhile, and
                ' the loop ends at once if nothing was started.
                Dim test1 As Process() = Process.GetProcessesByName("TaxPro ITeR 2021")
                If test1.Length = 0 Then
                Else
                    GoTo OldYear1
                End If

                ' Green marks the row as processed, and it is painted even for form types that
                ' launched nothing.
                sprIncomeDetails_Sheet1.Rows(intRow1).BackColor = System.Drawing.Color.Green
            Else
                ' Mirrors the branch above, using the later program and the later year strings.
                If strYear2021 <= "2024-25" Then
                    If Val(sprIncomeDetails_Sheet1.Cells(intRow1, 6).Value) >= "2024" Then
                        strYear2021 = "2024-25"
                    End If
                    If sprIncomeDetails_Sheet1.Cells(intRow1, 4).Text = "ITR-1" Then
                        File.Copy(sprIncomeDetails_Sheet1.Cells(intRow1, 5).Text, Application.StartupPath & "\ImportXML\" & sprIncomeDetails_Sheet1.Cells(intRow1, 1).Text & ".json")
                        System.Diagnostics.Process.Start(Application.StartupPath & "\TaxPro ITeR 2024.exe ", strYear2021 & " " & intAssesseeNo.ToString & " ITR-1 P X")
                    ElseIf sprIncomeDetails_Sheet1.Cells(intRow1, 4).Text = "ITR-2" Then
                        File.Copy(sprIncomeDetails_Sheet1.Cells(intRow1, 5).Text, Application.StartupPath & "\ImportXML\" & sprIncomeDetails_Sheet1.Cells(intRow1, 1).Text & ".json")
                        System.Diagnostics.Process.Start(Application.StartupPath & "\TaxPro ITeR 2024.exe", strYear2021 & " " & intAssesseeNo.ToString & " ITR-2 P X")
                    ElseIf sprIncomeDetails_Sheet1.Cells(intRow1, 4).Text = "ITR-3" Then
                        File.Copy(sprIncomeDetails_Sheet1.Cells(intRow1, 5).Text, Application.StartupPath & "\ImportXML\" & sprIncomeDetails_Sheet1.Cells(intRow1, 1).Text & ".json")
                        System.Diagnostics.Process.Start(Application.StartupPath & "\TaxPro ITeR 2024.exe ", strYear2021 & " " & intAssesseeNo.ToString & " ITR-3 P X")
                    ElseIf sprIncomeDetails_Sheet1.Cells(intRow1, 4).Text = "ITR-4" Then
                        File.Copy(sprIncomeDetails_Sheet1.Cells(intRow1, 5).Text, Application.StartupPath & "\ImportXML\" & sprIncomeDetails_Sheet1.Cells(intRow1, 1).Text & ".json")
                        System.Diagnostics.Process.Start(Application.StartupPath & "\TaxPro ITeR 2024.exe ", strYear2021 & " " & intAssesseeNo.ToString & " ITR-4 P X")
                    ElseIf sprIncomeDetails_Sheet1.Cells(intRow1, 4).Text = "ITR-5" Then
                        File.Copy(sprIncomeDetails_Sheet1.Cells(intRow1, 5).Text, Application.StartupPath & "\ImportXML\" & sprIncomeDetails_Sheet1.Cells(intRow1, 1).Text & ".json")
                        System.Diagnostics.Process.Start(Application.StartupPath & "\TaxPro ITeR 2024.exe ", strYear2021 & " " & intAssesseeNo.ToString & " ITR-5 P X")
                    ElseIf sprIncomeDetails_Sheet1.Cells(intRow1, 4).Text = "ITR-6" Then
                        File.Copy(sprIncomeDetails_Sheet1.Cells(intRow1, 5).Text, Application.StartupPath & "\ImportXML\" & sprIncomeDetails_Sheet1.Cells(intRow1, 1).Text & ".json")
                        System.Diagnostics.Process.Start(Application.StartupPath & "\TaxPro ITeR 2024.exe ", strYear2021 & " " & intAssesseeNo.ToString & " ITR-6 P X")
                    ElseIf sprIncomeDetails_Sheet1.Cells(intRow1, 4).Text = "ITR-7" Then
                        File.Copy(sprIncomeDetails_Sheet1.Cells(intRow1, 5).Text, Application.StartupPath & "\ImportXML\" & sprIncomeDetails_Sheet1.Cells(intRow1, 1).Text & ".json")
                        System.Diagnostics.Process.Start(Application.StartupPath & "\TaxPro ITeR 2024.exe ", strYear2021 & " " & intAssesseeNo.ToString & " ITR-7 P X")
                    End If

Year2021:
                    ' Waits the same way on the later program before marking the row.
                    Dim test1 As Process() = Process.GetProcessesByName("TaxPro ITeR 2024")
                    If test1.Length = 0 Then
                    Else
                        GoTo Year2021
                    End If

                    sprIncomeDetails_Sheet1.Rows(intRow1).BackColor = System.Drawing.Color.Green
                End If
            End If
        Next
        ' Reached only after every row is done. An error such as a failed File.Copy jumps to Err1,
        ' leaving earlier rows green and later rows untouched.
        ShowMessage("Data Imported Successfully...")
ExitSub2:
        Exit Sub
Err1:
        LogError("frmImportAssessee - btnLoadFile_Click")
        ReportErrors()
        Resume ExitSub2
    End Sub

End Class
