' Edits the default values printed on the audit-report forms, along with a few preview options. On
' load, the preview flags are read from the in-memory application-settings table. LoadDetails then
' reads the default-value table over a SQL Server or a MySQL connection, chosen by blnIsMySql.
' Known keys go into text boxes and every other clause goes into the spread grid as a clause/value
' pair. Saving reverses this: the table is emptied, the grid rows and fixed keys are re-added, and
' the flags are written as "True"/"False" settings; with either header/footer option checked, the
' Form3CA and Form3CB templates are copied once to a shared folder, which the label and picture
' handlers then open.
Imports System.Data.SqlClient
Imports FarPoint.Win.Spread
Imports MySql.Data.MySqlClient

Public Class frmPrintDefaultMessage
    ''' <summary>
    ''' Advance fires when navigation moves past the edge of the sheet, so adding a row when moving
    ''' forward lets the user keep typing new clauses below the last row.
    ''' </summary>
    Private Sub spr3caObservation_Advance(sender As Object, e As AdvanceEventArgs) Handles spr3caObservation.Advance
        If e.AdvanceNext Then
            spr3caObservation_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        On Error GoTo ErrPart
        Dim StrTableName As String, drDefaultValue As DataRow

        ' The table name starts with a digit, so it is quoted for the active engine: brackets for
        ' SQL Server, backticks for MySQL.
        StrTableName = If(blnIsMySql = False, "[3CDDefaultValueOnPrint]", "`3CDDefaultValueOnPrint`")

        ' Save is a full replace, so a clause removed from the grid disappears and duplicates
        ' cannot build up across saves. An error after this delete jumps to ErrPart with the rows
        ' already gone.
        StrSql = "Delete From " & StrTableName
        RunSql(StrSql)

        ' The select runs after the delete only to get an empty DataTable with the table's
        ' columns; the same query text is later passed to UpdateDataSet together with the filled
        ' table.
        StrSql = "Select * From " & StrTableName
        Dim dtDefault As DataTable = GetTable(StrSql)
        Dim intCtr As Integer
        ' Rows are read by index from 0 up to NonEmptyRowCount - 1, taking column 0 as the clause
        ' and column 1 as its value, both as display text.
        For intCtr = 0 To spr3caObservation_Sheet1.NonEmptyRowCount - 1
            drDefaultValue = dtDefault.NewRow
            drDefaultValue("Clause") = spr3caObservation_Sheet1.Cells(intCtr, 0).Text
            drDefaultValue("DefaultValue") = spr3caObservation_Sheet1.Cells(intCtr, 1).Text
            dtDefault.Rows.Add(drDefaultValue)
        Next

        ' The header fields share the table under fixed clause names. LoadDetails matches these
        ' names to send them back to the text boxes, so a grid row using one of these names would
        ' be read back into a text box rather than the grid.
        drDefaultValue = dtDefault.NewRow
        drDefaultValue("Clause") = "FirmName"
        drDefaultValue("DefaultValue") = txtFirmName.Text
        dtDefault.Rows.Add(drDefaultValue)

        drDefaultValue = dtDefault.NewRow
        drDefaultValue("Clause") = "CAName"
        drDefaultValue("DefaultValue") = txtCAName.Text
        dtDefault.Rows.Add(drDefaultValue)

        drDefaultValue = dtDefault.NewRow
        drDefaultValue("Clause") = "FirmAddress"
        drDefaultValue("DefaultValue") = txtFirmAddress.Text
        dtDefault.Rows.Add(drDefaultValue)

        drDefaultValue = dtDefault.NewRow
        drDefaultValue("Clause") = "PhoneNo"
        drDefaultValue("DefaultValue") = txtPhoneNo.Text
        dtDefault.Rows.Add(drDefaultValue)


        drDefaultValue = dtDefault.NewRow
        drDefaultValue("Clause") = "HeaderAllign"
        drDefaultValue("DefaultValue") = cboAllignment.Text
        dtDefault.Rows.Add(drDefaultValue)

        ' Nothing is written until here; all the new rows are handed over in one call.
        UpdateDataSet(StrSql, dtDefault)
        ' These options go to application settings rather than the table, as the strings
        ' "True"/"False" that the Load handler compares against.
        AddUpdateApplicationSetting("3CDFooter", txtFooterNode.Text)
        AddUpdateApplicationSetting("Auto3CDFootNote", If(chkShowAssesseeName.Checked = True, "True", "False"))
        AddUpdateApplicationSetting("PreviewBySyncfusion", If(chkSync.Checked = True, "True", "False"))
        AddUpdateApplicationSetting("Preview3CBWord", If(chk3CB.Checked = True, "True", "False"))
        AddUpdateApplicationSetting("Preview3CAWord", If(chk3CA.Checked = True, "True", "False"))
        AddUpdateApplicationSetting("Preview3CBHFWord", If(Chk3CBHF.Checked = True, "True", "False"))
        AddUpdateApplicationSetting("Preview3CAHFWord", If(Chk3CAHF.Checked = True, "True", "False"))

        ' The confirmation appears before the template copy below, so an error there still reaches
        ' ErrPart after this message.
        ShowMessage("Data Saved Successfully...")
        If Chk3CBHF.Checked = True Or Chk3CAHF.Checked = True Then

            If IO.Directory.Exists(strSharedFolderPath + "\TaxProAuditReport") = False Then
                IO.Directory.CreateDirectory(strSharedFolderPath + "\TaxProAuditReport")
            End If

            ' The copy runs only when the file is absent, so a template already edited in the
            ' shared folder is kept; IO.File.Copy without the overwrite flag would also throw on
            ' an existing file.
            If IO.File.Exists(strSharedFolderPath + "\TaxProAuditReport\Form3CA") = False Then
                IO.File.Copy(Application.StartupPath + "\Report\Form3CA", strSharedFolderPath + "\TaxProAuditReport\Form3CA")
            End If

            If IO.File.Exists(strSharedFolderPath + "\TaxProAuditReport\Form3CB") = False Then
                IO.File.Copy(Application.StartupPath + "\Report\Form3CB", strSharedFolderPath + "\TaxProAuditReport\Form3CB")
            End If

        End If

ExitPart:
        Exit Sub

ErrPart:
        ' Any error in the handler is logged with the form and method name, then execution resumes
        ' at ExitPart and the form stays open.
        Call LogError("frmPrintDefaultMessage - btnSave_Click") : ReportErrors()
        Resume ExitPart
    End Sub

    Private Sub LoadDetails()

        If blnIsMySql = False Then

            On Error GoTo ErrPart

            ' The shared connection is reused and opened only if closed; it is left open
            ' afterwards.
            If cnTPIT.State = ConnectionState.Closed Then cnTPIT.Open()

            StrSql = "Select * From [3CDDefaultValueOnPrint]"
            Dim cmdPrintDefault As New SqlClient.SqlCommand(StrSql, cnTPIT)
            Dim drPrintDefault As SqlDataReader = cmdPrintDefault.ExecuteReader
            ' ClauseRow is the next grid row to fill and advances only for records placed in the
            ' grid, so the fixed keys leave no gaps.
            Dim ClauseRow As Integer = 0
            If drPrintDefault.HasRows = True Then
                Do While drPrintDefault.Read
                    Select Case drPrintDefault("Clause").ToString
                        Case "FirmName"
                            txtFirmName.Text = drPrintDefault("DefaultValue").ToString
                        Case "CAName"
                            txtCAName.Text = drPrintDefault("DefaultValue").ToString
                        Case "FirmAddress"
                            txtFirmAddress.Text = drPrintDefault("DefaultValue").ToString
                        Case "PhoneNo"
                            txtPhoneNo.Text = drPrintDefault("DefaultValue").ToString
                        Case "HeaderAllign"
                            cboAllignment.Text = drPrintDefault("DefaultValue").ToString
                        ' FootNote can only switch the checkbox on; any other value keeps the
                        ' state set earlier by the Load handler from Auto3CDFootNote.
                        Case "FootNote"
                            If drPrintDefault("DefaultValue").ToString = "True" Then chkShowAssesseeName.Checked = True
                        Case Else
                            ' The sheet grows ahead of the row being written, keeping a blank row
                            ' at the end. For example, with RowCount 3 and ClauseRow 2, RowCount
                            ' becomes 4 before row 2 is filled.
                            If ClauseRow >= spr3caObservation_Sheet1.RowCount - 1 Then spr3caObservation_Sheet1.RowCount += 1
                            spr3caObservation_Sheet1.Cells(ClauseRow, 0).Text = drPrintDefault("Clause").ToString
                            ' A blank clause is written but not counted, so the next record
                            ' overwrites that row and empty clauses leave no gap.
                            If spr3caObservation_Sheet1.Cells(ClauseRow, 0).Text <> "" Then
                                spr3caObservation_Sheet1.Cells(ClauseRow, 1).Value = drPrintDefault("DefaultValue").ToString
                                ClauseRow += 1
                            End If
                    End Select
                Loop
            End If
            ' Closing the reader frees the shared connection for the next command run on it.
            drPrintDefault.Close()

        Else

            On Error GoTo ErrPart

            If cnTPITMysql.State = ConnectionState.Closed Then cnTPITMysql.Open()

            StrSql = "Select * From 3CDDefaultValueOnPrint"
            Dim cmdPrintDefault As New MySqlCommand(StrSql, cnTPITMysql)
            Dim drPrintDefault As MySqlDataReader = cmdPrintDefault.ExecuteReader
            Dim ClauseRow As Integer = 0
            If drPrintDefault.HasRows = True Then
                Do While drPrintDefault.Read
                    Select Case drPrintDefault("Clause").ToString
                        Case "FirmName"
                            txtFirmName.Text = drPrintDefault("DefaultValue").ToString
                        Case "CAName"
                            txtCAName.Text = drPrintDefault("DefaultValue").ToString
                        Case "FirmAddress"
                            txtFirmAddress.Text = drPrintDefault("DefaultValue").ToString
                        Case "PhoneNo"
                            txtPhoneNo.Text = drPrintDefault("DefaultValue").ToString
                        Case "HeaderAllign"
                            cboAllignment.Text = drPrintDefault("DefaultValue").ToString
                        Case "FootNote"
                            If drPrintDefault("DefaultValue").ToString = "True" Then chkShowAssesseeName.Checked = True
                        Case Else
                            ' This branch differs from the SQL Server one in that every grid
                            ' record advances ClauseRow, including one with an empty clause.
                            If ClauseRow >= spr3caObservation_Sheet1.RowCount - 1 Then spr3caObservation_Sheet1.RowCount += 1
                            spr3caObservation_Sheet1.Cells(ClauseRow, 0).Text = drPrintDefault("Clause").ToString
                            spr3caObservation_Sheet1.Cells(ClauseRow, 1).Value = drPrintDefault("DefaultValue").ToString
                            ClauseRow += 1
                    End Select
                Loop
            End If
            drPrintDefault.Close()

        End If

ExitPart:
        Exit Sub

ErrPart:
        Call LogError("frmPrintDefaultMessage - LoadDetails") : ReportErrors()
        Resume ExitPart

    End Sub

    Private Sub frmPrintDefaultMessage_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' Escape closes the form without saving.
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    Private Sub frmPrintDefaultMessage_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Each setting is looked up by KeyName in the first table of dsApplicationSetting, and a
        ' missing key leaves the designer default. Auto3CDFootNote is read only when 3CDFooter
        ' exists.
        If dsApplicationSetting.Tables(0).Select("KeyName ='3CDFooter'").Length > 0 Then
            txtFooterNode.Text = dsApplicationSetting.Tables(0).Select("KeyName ='3CDFooter'")(0).Item("KeyValue")
            If dsApplicationSetting.Tables(0).Select("KeyName ='Auto3CDFootNote'").Length > 0 Then
                chkShowAssesseeName.Checked = IIf(dsApplicationSetting.Tables(0).Select("KeyName ='Auto3CDFootNote'")(0).Item("KeyValue") = "True", True, False)
            End If
        End If

        If dsApplicationSetting.Tables(0).Select("KeyName ='PreviewBySyncfusion'").Length > 0 Then
            chkSync.Checked = IIf(dsApplicationSetting.Tables(0).Select("KeyName ='PreviewBySyncfusion'")(0).Item("KeyValue") = "True", True, False)
        End If

        If dsApplicationSetting.Tables(0).Select("KeyName ='Preview3CBWord'").Length > 0 Then
            chk3CB.Checked = IIf(dsApplicationSetting.Tables(0).Select("KeyName ='Preview3CBWord'")(0).Item("KeyValue") = "True", True, False)
        End If

        If dsApplicationSetting.Tables(0).Select("KeyName ='Preview3CAWord'").Length > 0 Then
            chk3CA.Checked = IIf(dsApplicationSetting.Tables(0).Select("KeyName ='Preview3CAWord'")(0).Item("KeyValue") = "True", True, False)
        End If

        If dsApplicationSetting.Tables(0).Select("KeyName ='Preview3CBHFWord'").Length > 0 Then
            Chk3CBHF.Checked = IIf(dsApplicationSetting.Tables(0).Select("KeyName ='Preview3CBHFWord'")(0).Item("KeyValue") = "True", True, False)
        End If

        If dsApplicationSetting.Tables(0).Select("KeyName ='Preview3CAHFWord'").Length > 0 Then
            Chk3CAHF.Checked = IIf(dsApplicationSetting.Tables(0).Select("KeyName ='Preview3CAHFWord'")(0).Item("KeyValue") = "True", True, False)
        End If

        ' The grid and text boxes are filled after the flags, so a FootNote row can still tick the
        ' checkbox.
        LoadDetails()

    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub spr3caObservation_ComboCloseUp(sender As Object, e As EditorNotifyEventArgs) Handles spr3caObservation.ComboCloseUp
        ' After a combo cell closes, a Tab keystroke moves editing on to the next cell.
        SendKeys.Send("{Tab}")
    End Sub

    Private Sub Label7_Click(sender As Object, e As EventArgs) Handles Label7.Click, Label8.Click
        ' Both labels open the folder of the templates in use: the shared copy if either
        ' header/footer option is checked, otherwise the Report folder under the startup path.
        If Chk3CBHF.Checked = True Or Chk3CAHF.Checked = True Then
            Process.Start(strSharedFolderPath + "\TaxProAuditReport")
        Else
            Process.Start(Application.StartupPath + "\Report")
        End If

    End Sub

    Private Sub picFinWord_Click(sender As Object, e As EventArgs) Handles pic3CBWord.Click
        ' Only the 3CB option is checked here, unlike the labels, which test both. The path is
        ' wrapped in double quotes so that spaces in it reach Explorer intact.
        If Chk3CBHF.Checked = True Then
            Shell("explorer """ + strSharedFolderPath + "\TaxProAuditReport\Form3CB""", AppWinStyle.MaximizedFocus)
        Else
            Shell("explorer """ + Application.StartupPath + "\Report\Form3CB""", AppWinStyle.MaximizedFocus)
        End If

    End Sub

    Private Sub pic3CAWord_Click(sender As Object, e As EventArgs) Handles pic3CAWord.Click
        ' The same choice is made for the 3CA template, driven by its own checkbox.
        If Chk3CAHF.Checked = True Then
            Shell("explorer """ + strSharedFolderPath + "\TaxProAuditReport\Form3CA""", AppWinStyle.MaximizedFocus)
        Else
            Shell("explorer """ + Application.StartupPath + "\Report\Form3CA""", AppWinStyle.MaximizedFocus)
        End If
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

    End Sub
End Class
