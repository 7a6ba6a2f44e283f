' Event handlers and helpers for the assessee index window. They add rows to the bank grids as the
' user tabs forward, remember which bank grid was clicked last so a lookup link reads the right
' cell, and toggle per-assessee SMS and call marks in both the database and the list. They also
' build a work-status report, find intimation files, copy assessees to the TDS database and launch
' external return programs. Many handlers read state held elsewhere on the form: the assessment
' year text strAY, the selected assessee number intAssesseeNo, the shared StrSql buffer and
' activeSpread. Year checks compare "YYYY-YY" strings as text, which sorts in year order.
Partial Public Class frmAssesseeIndex
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Advance fires when the cursor moves past the edge of the sheet. Adding a row only on a
    ''' forward move gives the cursor a blank row to land on, so entry carries on past the last row.
    ''' </summary>
    Private Sub sprSchBA_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprSchBA.Advance

        If e.AdvanceNext Then
            sprSchBA_Sheet1.RowCount += 1
        End If
    End Sub

    ''' <summary>
    ''' When a combo cell closes, two Tab keystrokes are queued so focus moves two cells on.
    ''' SendKeys goes to whichever window is active, so this relies on the form still having focus.
    ''' </summary>
    Private Sub sprSchBA_ComboCloseUp(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprSchBA.ComboCloseUp
        SendKeys.Send("{Tab}")
        SendKeys.Send("{Tab}")
    End Sub

    ''' <summary>
    ''' Records this grid as the last one clicked. lblBankName_Click reads activeSpread to choose
    ''' which sheet and column hold the IFSC code.
    ''' </summary>
    Private Sub sprSchBA_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprSchBA.MouseDown
        activeSpread = sprSchBA
    End Sub

    ''' <summary>
    ''' Same as above for the second bank grid, which keeps its IFSC code in a different column.
    ''' </summary>
    Private Sub sprBank_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprBank.MouseDown
        activeSpread = sprBank
    End Sub

    ''' <summary>
    ''' Process.Start with a URL hands it to the shell, which opens the default browser on a public
    ''' code-lookup site.
    ''' </summary>
    Private Sub lblIFSC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblIFSC.Click
        System.Diagnostics.Process.Start("http://www.ifsccodebank.com/")
    End Sub

    Private Sub lblBSR_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblBSR.Click
        System.Diagnostics.Process.Start("http://www.bsrcodebank.com/")
    End Sub

    ''' <summary>
    ''' Toggles the extra-details group box. When it is shown, it is placed at 7,62 with a size of
    ''' 494 by 96 and raised above sibling controls so that nothing overlaps it.
    ''' </summary>
    Private Sub btnOther_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOther.Click
        If grbOther.Visible = True Then
            grbOther.Visible = False
        Else
            grbOther.Visible = True
            grbOther.Location = New Point(7, 62)
            grbOther.Size = New Point(494, 96)
            grbOther.BringToFront()
        End If
    End Sub

    ''' <summary>
    ''' Closes the income-head child forms that have a window handle, so forms never shown are left
    ''' alone. While blnFormLoad is True the method returns at once and leaves every form open.
    ''' </summary>
    Private Sub CloseForm()
        If blnFormLoad = True Then
            Exit Sub
        End If

        If frmSalary.IsHandleCreated = True Then
            frmSalary.Close()
        End If

        If frmHouseProperty.IsHandleCreated = True Then
            frmHouseProperty.Close()
        End If

        If frmBusiness.IsHandleCreated = True Then
            frmBusiness.Close()
        End If

        If frmOtherSource.IsHandleCreated = True Then
            frmOtherSource.Close()
        End If

        ' The capital-gain form depends on the year. For example, "2020-21" sorts below "2021-22"
        ' as text, so the older frmCapitalGain19 is closed; "2021-22" and later close
        ' frmCapitalGain.
        If strAY < "2021-22" Then
            If frmCapitalGain19.IsHandleCreated = True Then
                frmCapitalGain19.Close()
            End If
        Else
            If frmCapitalGain.IsHandleCreated = True Then
                frmCapitalGain.Close()
            End If
        End If


        If frmIncomeHead.IsHandleCreated = True Then
            frmIncomeHead.Close()
        End If

        If frmTDSDetails.IsHandleCreated = True Then
            frmTDSDetails.Close()
        End If

        If frmMAT.IsHandleCreated = True Then
            frmMAT.Close()
        End If
    End Sub

    ''' <summary>
    ''' Reads the stored registry value, then shows the renewal details window. GetValue returns the
    ''' "" default when the value name is absent. On Error Resume Next skips any failure, and the
    ''' cursor is still reset at the end.
    ''' </summary>
    Private Sub picRenewal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picRenewal.Click
        On Error Resume Next


        Dim regNode As String
        Dim regValue As String

        regNode = "HKEY_CURRENT_USER\Software\Chartered Information System\TaxPro Forms"
        regValue = My.Computer.Registry.GetValue(regNode, "TPW", "")

        frmRenewalDetails.Show()
        frmRenewalDetails.BringToFront()

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Builds a pie chart of work status for the current year. The steps are: read each assessee's
    ''' status, empty the TablePrint scratch table, refill it with one row per assessee, save it,
    ''' then bind it to the report and show the preview.
    ''' </summary>
    Private Sub PicPai_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicPai.Click
        Cursor.Current = Cursors.WaitCursor
        Dim crptAssId As New PiaChart
        Dim strStatus As String
        Dim rowIndex As Int16


        ' A blank or "All" group selects every assessee. Otherwise the group name is filtered,
        ' with its apostrophes doubled so the quoted SQL literal stays intact. The left join keeps
        ' assessees that have no return row for the year, and these come back with a null status.
        If cboGroup.Text = "" Or cboGroup.Text = "All" Then
            StrSql = "Select a.AssesseeNo,A.HideStatus ,r.WorkStatus as Description from AssesseeInfo as " &
                     "a left join ReturnFile as r on a.AssesseeNo=r.AssesseeNo and r.AY='" & strAY & "'"
        Else
            StrSql = "Select a.AssesseeNo,a.HideStatus ,a.Assessee_Group,r.WorkStatus as Description from AssesseeInfo as " &
                     "a left join ReturnFile as r on a.AssesseeNo=r.AssesseeNo and r.AY='" & strAY & "' where  a.Assessee_Group='" & cboGroup.Text.Replace("'", "''") & "'"
        End If
        Dim dtb As DataTable = GetTable(StrSql)

        ' TablePrint is emptied first so the report shows only this run's rows.
        StrSql = "delete from TablePrint"
        RunSql(StrSql)

        ' This select runs after the delete, so it returns an empty table that has TablePrint's
        ' schema. Rows added by index then line up one for one with the rows of dtb.
        StrSql = "Select AssesseeNo,AY,Description from TablePrint"
        Dim dtb1 As DataTable = GetTable(StrSql)

        strStatus = ""
        For rowIndex = 0 To dtb.Rows.Count - 1
            dtb1.Rows.Add()
            dtb1.Rows(rowIndex)("AssesseeNo") = dtb.Rows(rowIndex)("AssesseeNo").ToString
            dtb1.Rows(rowIndex)("AY") = strAY.ToString

            strStatus = dtb.Rows(rowIndex)("Description").ToString

            ' A hidden assessee overrides any status. For example, HideStatus "1" with the status
            ' "Filed" prints "Hidden Assessee". A null status reads as "" through ToString and
            ' becomes "Status Not Assigned".
            If dtb.Rows(rowIndex)("HideStatus").ToString = "1" Then
                strStatus = "Hidden Assessee"
            ElseIf strStatus = "" Then
                strStatus = "Status Not Assigned"
            End If

            dtb1.Rows(rowIndex)("Description") = strStatus

        Next
        ' StrSql still holds the TablePrint select, and it is passed with the filled table to
        ' write the new rows back.
        UpdateDataSet(StrSql, dtb1)

        crptAssId.SetDataSource(dtb1)
        ' Replaces the report's heading text object, for example "Work Status for A.Y. 2020-21".
        CType(crptAssId.Section1.ReportObjects("txtheater"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = "Work Status for A.Y. " & strAY
        frmReportPreview.CrystalReportViewer1.ReportSource = crptAssId
        frmReportPreview.Show()
        frmReportPreview.BringToFront()

    End Sub

    Private Sub picNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picNew.Click
        Dim strMsg As String
        strMsg = "https://products.taxsoft.example/temp/whatsnew.pdf"
        System.Diagnostics.Process.Start(strMsg)
    End Sub

    ''' <summary>
    ''' Returns the full path of the intimation PDF for the current assessee and year, or "" when no
    ''' matching record exists or the chosen record has no receipt date. The AY column holds only
    ''' the first four characters of strAY, so "2020-21" is looked up as "2020". After an error the
    ''' handler logs and reports it, and the function then returns Nothing rather than "".
    ''' </summary>
    Private Function GetIntimationFromRegister() As String
        On Error GoTo L1
        Dim dtbDoc As New DataTable
        Dim strIntiPath As String
        Dim strAssessNo As String
        Dim strPan As String
        Dim strYear As String
        Dim strReceiptDate As String

        strIntiPath = ""

        '----Show Date wise Intimation if available--
        StrSql = "Select * From AssesseeDocumentManager Where AssesseeNo = " & intAssesseeNo.ToString & " And AY ='" & Strings.Left(strAY, 4).ToString & "' And MailType Like 'Intimation%' And ( ReceiptDate=''or ReceiptDate IS Null)"
        dtbDoc = GetTable(StrSql)

        ' The ordering depends on whether any intimation record has a blank receipt date. If one
        ' does, the records are sorted by receipt date, newest first; DateValue turns the stored
        ' text into a date so the sort is by date, not by string. If none does, they are sorted by
        ' IntiID. Only the first row is used.
        If dtbDoc.Rows.Count > 0 Then
            StrSql = "Select * From AssesseeDocumentManager Where AssesseeNo = " & intAssesseeNo.ToString & " And AY ='" & Strings.Left(strAY, 4).ToString & "' And MailType Like 'Intimation%' order by datevalue(ReceiptDate) Desc"
        Else
            StrSql = "Select * From AssesseeDocumentManager Where AssesseeNo = " & intAssesseeNo.ToString & " And AY ='" & Strings.Left(strAY, 4).ToString & "' And MailType Like 'Intimation%' order by IntiID"

        End If
        dtbDoc.Clear()
        dtbDoc = GetTable(StrSql)

        If dtbDoc.Rows.Count > 0 Then
            strAssessNo = intAssesseeNo
            strPan = txtPAN.Text
            strYear = Strings.Left(strAY, 4).ToString
            strReceiptDate = dtbDoc.Rows(0)("ReceiptDate").ToString
            If strReceiptDate <> "" Then
                ' The path is built from the record. For example, assessee 12, PAN X and receipt
                ' date D in year "2020" give <shared folder>\Document
                ' Manager\Intimation\AY-2020\12-Intimation-X-D.pdf.
                strIntiPath = strSharedFolderPath & "\Document Manager\Intimation\" & "AY-" & strYear & "\" & strAssessNo & "-Intimation-" & strPan & "-" & strReceiptDate & ".pdf"
            End If

        End If
        Return strIntiPath
L0:
        Exit Function
L1:
        Call LogError("frmAssesseeIndex - GetIntimationFromRegister")
        Call ReportErrors()
        Resume L0

    End Function

    ''' <summary>
    ''' Flips the SMS mark for intAssesseeNo, which is assumed to be the selected list item. The
    ''' current flag is read and its opposite written. Val turns "" or "0" into 0, so an unset flag
    ''' counts as unmarked and becomes 1.
    ''' </summary>
    Private Sub mnuMarkSMS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuMarkSMS.Click
        Dim intSelMarkSMS As Object


        If lstAssessee.SelectedItems.Count = 0 Then Exit Sub

        StrSql = "Select MarkSMSFlag from AssesseeInfo where Assesseeno=" & intAssesseeNo.ToString & ""
        intSelMarkSMS = GetSqlvalue(StrSql, Nothing).ToString

        StrSql = "Update AssesseeInfo set MarkSMSFlag=" & IIf(Val(intSelMarkSMS) = 0, 1, 0).ToString & " where AssesseeNo=" & intAssesseeNo.ToString & ""
        RunSql(StrSql)

        If Val(intSelMarkSMS) = 0 Then

            Dim lst As New ListViewItem
            lst = lstAssessee.SelectedItems(0)
            ' Sub-item colours show only when the item's own style is turned off. The third column
            ' turns yellow when the mark is newly set and transparent when it is cleared.
            lst.UseItemStyleForSubItems = False
            lst.SubItems(2).BackColor = Color.Yellow


        Else
            Dim lst As New ListViewItem
            lst = lstAssessee.SelectedItems(0)
            lst.UseItemStyleForSubItems = False
            lst.SubItems(2).BackColor = Color.Transparent


        End If


    End Sub

    ''' <summary>
    ''' Flips the call mark. The stored flag is compared with the text "True", so any other value,
    ''' including Nothing, counts as unmarked and is set to 1. The list icon follows the flag: image
    ''' 0 when marked, and -1 for no image.
    ''' </summary>
    Private Sub mnuMarkCalling_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuMarkCalling.Click
        Dim intSelMarkCall As Object

        If lstAssessee.SelectedItems.Count = 0 Then Exit Sub
        StrSql = "select MarkCallFlag from AssesseeInfo where AssesseeNo=" & intAssesseeNo.ToString
        intSelMarkCall = GetSqlvalue(StrSql, Nothing)

        StrSql = "Update AssesseeInfo set MarkCallFlag=" & IIf(intSelMarkCall = "True", 0, 1).ToString & " where AssesseeNo=" & intAssesseeNo.ToString
        RunSql(StrSql)

        If intSelMarkCall = "True" Then

            Dim lst As New ListViewItem
            lst = lstAssessee.SelectedItems(0)
            lst.ImageIndex = -1
        Else
            Dim lst As New ListViewItem
            lst = lstAssessee.SelectedItems(0)
            lst.ImageIndex = 0
        End If
    End Sub

    ''' <summary>
    ''' After the user picks a search field, focus moves to the search box so typing can start at
    ''' once.
    ''' </summary>
    Private Sub cboSearch_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboSearch.SelectedIndexChanged
        txtSearch.Focus()
    End Sub

    ''' <summary>
    ''' Launches the external return program for the ITR type in the Return Details row whose first
    ''' column matches the year in cboAY. A locked assessee stops the method. Mode "P" is passed for
    ''' the e-filing licence types and "D" for all others.
    ''' </summary>
    Private Sub picITR_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picITR.Click
        Dim intRow As Int16
        Dim strMode As String
        Dim blnAlreadyFill As Boolean

        blnAlreadyFill = False

        If Check_LockAssessee() = True Then
            Exit Sub
        End If

        If LicenseType = BriteRexMain.License_Type.LIC_W_EFILING Or LicenseType = License_Type.LIC_W_EFILING_GL Then
            strMode = "P"
        Else
            strMode = "D"
        End If

        For intRow = 0 To sprReturnDetails_Sheet1.NonEmptyRowCount - 1

            If cboAY.Text = Trim(sprReturnDetails_Sheet1.Cells(intRow, 0).Text) And sprReturnDetails_Sheet1.Cells(intRow, 2).Text <> "" Then

                ' From "2018-19" on, the newer program is called with "year number ITR-n mode".
                ' Earlier years call the older program and insert "IT" before the form name.
                If strAY >= "2018-19" Then

                    ' Digits are tested in order from 1 to 7 and the first match wins. For
                    ' example, a cell reading "ITR-4" has no 1, 2 or 3, so ITR-4 is launched.
                    If sprReturnDetails_Sheet1.Cells(intRow, 2).Text.Contains("1") Then
                        Process.Start(Application.StartupPath & "\TaxPro ITeR 2018.exe ", strAY & " " & intAssesseeNo.ToString & " ITR-1 " & strMode)
                        Exit Sub
                    ElseIf sprReturnDetails_Sheet1.Cells(intRow, 2).Text.Contains("2") Then
                        Process.Start(Application.StartupPath & "\TaxPro ITeR 2018.exe ", strAY & " " & intAssesseeNo.ToString & " ITR-2 " & strMode)
                        Exit Sub

                    ElseIf sprReturnDetails_Sheet1.Cells(intRow, 2).Text.Contains("3") Then
                        Process.Start(Application.StartupPath & "\TaxPro ITeR 2018.exe ", strAY & " " & intAssesseeNo.ToString & " ITR-3 " & strMode)
                        Exit Sub

                    ElseIf sprReturnDetails_Sheet1.Cells(intRow, 2).Text.Contains("4") Then
                        Process.Start(Application.StartupPath & "\TaxPro ITeR 2018.exe ", strAY & " " & intAssesseeNo.ToString & " ITR-4 " & strMode)
                        Exit Sub

                    ElseIf sprReturnDetails_Sheet1.Cells(intRow, 2).Text.Contains("5") Then
                        Process.Start(Application.StartupPath & "\TaxPro ITeR 2018.exe ", strAY & " " & intAssesseeNo.ToString & " ITR-5 " & strMode)
                        Exit Sub

                    ElseIf sprReturnDetails_Sheet1.Cells(intRow, 2).Text.Contains("6") Then
                        Process.Start(Application.StartupPath & "\TaxPro ITeR 2018.exe ", strAY & " " & intAssesseeNo.ToString & " ITR-6 " & strMode)
                        Exit Sub

                    ElseIf sprReturnDetails_Sheet1.Cells(intRow, 2).Text.Contains("7") Then
                        Process.Start(Application.StartupPath & "\TaxPro ITeR 2018.exe ", strAY & " " & intAssesseeNo.ToString & " ITR-7 " & strMode)
                        Exit Sub

                    End If
                Else
                    If sprReturnDetails_Sheet1.Cells(intRow, 2).Text.Contains("1") Then
                        Process.Start(Application.StartupPath & "\TaxPro ITeR 2015.exe ", strAY & " " & intAssesseeNo.ToString & " IT ITR-1 " & strMode)
                        Exit Sub

                    ElseIf UCase(sprReturnDetails_Sheet1.Cells(intRow, 2).Text).Contains("2A") Then
                        Process.Start(Application.StartupPath & "\TaxPro ITeR 2015.exe", strAY & " " & intAssesseeNo.ToString & " IT ITR-2A " & strMode)
                        Exit Sub

                    ElseIf sprReturnDetails_Sheet1.Cells(intRow, 2).Text.Contains("2") Then
                        Process.Start(Application.StartupPath & "\TaxPro ITeR 2015.exe", strAY & " " & intAssesseeNo.ToString & " IT ITR-2 " & strMode)
                        Exit Sub

                    ElseIf sprReturnDetails_Sheet1.Cells(intRow, 2).Text.Contains("3") Then
                        Process.Start(Application.StartupPath & "\TaxPro ITeR 2015.exe ", strAY & " " & intAssesseeNo.ToString & " IT ITR-3 " & strMode)
                        Exit Sub

                    ElseIf UCase(sprReturnDetails_Sheet1.Cells(intRow, 2).Text).Contains("4S") Then
                        Process.Start(Application.StartupPath & "\TaxPro ITeR 2015.exe ", strAY & " " & intAssesseeNo.ToString & " IT ITR-4S " & strMode)
                        Exit Sub

                    ElseIf sprReturnDetails_Sheet1.Cells(intRow, 2).Text.Contains("4") Then
                        Process.Start(Application.StartupPath & "\TaxPro ITeR 2015.exe ", strAY & " " & intAssesseeNo.ToString & " IT ITR-4 " & strMode)
                        Exit Sub

                    ElseIf sprReturnDetails_Sheet1.Cells(intRow, 2).Text.Contains("5") Then
                        Process.Start(Application.StartupPath & "\TaxPro ITeR 2015.exe ", strAY & " " & intAssesseeNo.ToString & " IT ITR-5 " & strMode)
                        Exit Sub

                    ElseIf sprReturnDetails_Sheet1.Cells(intRow, 2).Text.Contains("6") Then
                        Process.Start(Application.StartupPath & "\TaxPro ITeR 2015.exe ", strAY & " " & intAssesseeNo.ToString & " IT ITR-6 " & strMode)
                        Exit Sub

                    ElseIf sprReturnDetails_Sheet1.Cells(intRow, 2).Text.Contains("7") Then
                        Process.Start(Application.StartupPath & "\TaxPro ITeR 2015.exe ", strAY & " " & intAssesseeNo.ToString & " IT ITR-7 " & strMode)
                        Exit Sub

                    End If
                End If
                ' This line is reached only when the matching row names no recognised ITR type,
                ' because every launch exits the method first.
                blnAlreadyFill = True
            End If
        Next
        ' The loop counter stays 0 only when the sheet has no filled rows. So the message appears
        ' when the sheet is empty or the matching row had no known type. Rows that exist but don't
        ' match the year produce no message.
        If intRow = 0 Or blnAlreadyFill = True Then
            MsgBox("Please Select A.Y. and ITR from Return Detail sheet.")
        End If

    End Sub

    ''' <summary>
    ''' Opens a bank lookup page for the IFSC code in the active row of the last grid clicked:
    ''' column 3 in sprSchBA, column 8 in sprBank. Any error is ignored.
    ''' </summary>
    Private Sub lblBankName_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblBankName.Click
        On Error Resume Next

        If activeSpread.Name = "sprSchBA" Then
            System.Diagnostics.Process.Start("http://ifsc.bankifsccode.com/" & Trim(sprSchBA_Sheet1.Cells(sprSchBA_Sheet1.ActiveRowIndex, 3).Text))

        ElseIf activeSpread.Name = "sprBank" Then
            System.Diagnostics.Process.Start("http://ifsc.bankifsccode.com/" & Trim(sprBank_Sheet1.Cells(sprBank_Sheet1.ActiveRowIndex, 8).Text))
        End If



    End Sub

    ''' <summary>
    ''' Copies every assessee in the list into the TDS database's assessee table after a Yes/No
    ''' confirmation. Errors jump to the handler, which logs and reports them.
    ''' </summary>
    Private Sub mnuAddAllinTDS_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuAddAllinTDS.Click
        On Error GoTo L0

        Dim answer As DialogResult
        Dim strDataSource As String
        Dim strDBName As String
        Dim i As Int16
        Dim strAssesseeList As String
        Dim dtbAssessee As DataTable


        answer = MessageBox.Show("Are you sure want to Add Assessee in e-TDS Software.", "TaxPro IT", MessageBoxButtons.YesNo)
        If answer = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If


        ' Replace is case-sensitive and swaps every "BriteRex" in the string. A connection string
        ' without it is returned unchanged and points at the same database.
        strDataSource = strRegConnectionString.Replace("BriteRex", "TaxProTDS")
        strDBName = strRegConnectionString.Replace("BriteRex", "master")

        strAssesseeList = ""
        ' Builds a comma-separated list of assessee numbers from the second column, for example
        ' "12,15,40". The numbers go unquoted into IN (...), so each must be numeric. An empty
        ' list gives "IN ()", which fails and lands in the error handler.
        For i = 0 To Val(lstAssessee.Items.Count).ToString - 1
            If strAssesseeList = "" Then
                strAssesseeList = lstAssessee.Items(i).SubItems(1).Text
            Else
                strAssesseeList = strAssesseeList & "," & lstAssessee.Items(i).SubItems(1).Text
            End If

        Next
        dtbAssessee = New DataTable
        StrSql = "Select * from AssesseeInfo where AssesseeNo in (" & strAssesseeList & ")"
        dtbAssessee = GetTable(StrSql)

        If Not blnIsMySql Then


            ' A separate SQL Server connection is opened to the TDS database using the derived
            ' connection string.
            Dim cnDB As New SqlClient.SqlConnection(strDataSource)
            Dim daTDS As SqlClient.SqlDataAdapter
            Dim dtbAssesseeTDS As DataTable
            Dim drwAssesseeTDS As DataRow
            Dim j, intNewRow As Int16
            Dim cmdBldTDS As SqlClient.SqlCommandBuilder

            cnDB.Open()
            dtbAssesseeTDS = New DataTable
            ' No row has AssesseeNo -1, so Fill returns an empty table that carries the TDS
            ' schema. New rows are added to this table, and the same select lets the command
            ' builder generate the INSERT.
            StrSql = "Select * From TDS_AssesseeInfo Where AssesseeNo=-1"

            daTDS = New SqlClient.SqlDataAdapter(StrSql, cnDB)

            daTDS.Fill(dtbAssesseeTDS)

            ' Each source row becomes one new TDS row with its columns renamed. For example,
            ' AssesseeName goes to Assessee_Name and PAFlat to Address1. Columns with no source
            ' value are set to "".
            For j = 0 To dtbAssessee.Rows.Count - 1

                drwAssesseeTDS = dtbAssesseeTDS.NewRow
                drwAssesseeTDS("Name_Prefix") = dtbAssessee.Rows(j)("Name_Prefix").ToString
                drwAssesseeTDS("Assessee_Name") = dtbAssessee.Rows(j)("AssesseeName").ToString
                drwAssesseeTDS("Assessee_Group") = dtbAssessee.Rows(j)("Assessee_Group").ToString

                drwAssesseeTDS("Father_Name") = dtbAssessee.Rows(j)("FatherName").ToString
                drwAssesseeTDS("PAN") = dtbAssessee.Rows(j)("PAN").ToString
                drwAssesseeTDS("TAN") = dtbAssessee.Rows(j)("TAN").ToString
                drwAssesseeTDS("Office_Name") = dtbAssessee.Rows(j)("OfficeName").ToString
                drwAssesseeTDS("Address1") = dtbAssessee.Rows(j)("PAFlat").ToString
                drwAssesseeTDS("Address2") = dtbAssessee.Rows(j)("PAPremises").ToString
                drwAssesseeTDS("City") = dtbAssessee.Rows(j)("PATown").ToString

                drwAssesseeTDS("District") = dtbAssessee.Rows(j)("PADistrict").ToString
                drwAssesseeTDS("State") = dtbAssessee.Rows(j)("PAState").ToString
                drwAssesseeTDS("PIN") = dtbAssessee.Rows(j)("PAPin").ToString
                drwAssesseeTDS("Phone") = dtbAssessee.Rows(j)("PAPhone").ToString
                drwAssesseeTDS("eMail") = dtbAssessee.Rows(j)("eFileMail").ToString
                drwAssesseeTDS("Status") = dtbAssessee.Rows(j)("status").ToString
                drwAssesseeTDS("Residential_Status") = dtbAssessee.Rows(j)("ResidentialStatus").ToString
                drwAssesseeTDS("Date_of_Birth") = dtbAssessee.Rows(j)("DOB").ToString
                drwAssesseeTDS("Ward") = dtbAssessee.Rows(j)("Ward").ToString
                drwAssesseeTDS("Sex") = dtbAssessee.Rows(j)("Sex").ToString
                drwAssesseeTDS("File_No") = dtbAssessee.Rows(j)("File_No").ToString
                drwAssesseeTDS("Remarks") = ""

                drwAssesseeTDS("FirstName") = dtbAssessee.Rows(j)("FirstName").ToString
                drwAssesseeTDS("MiddleName") = dtbAssessee.Rows(j)("MiddleName").ToString
                drwAssesseeTDS("LastName") = dtbAssessee.Rows(j)("LastName").ToString
                drwAssesseeTDS("Address3") = dtbAssessee.Rows(j)("PARoad").ToString
                drwAssesseeTDS("Address4") = dtbAssessee.Rows(j)("PAArea").ToString
                drwAssesseeTDS("Fax") = dtbAssessee.Rows(j)("PAFax").ToString
                drwAssesseeTDS("MobileNo") = dtbAssessee.Rows(j)("PAMobileNo").ToString
                drwAssesseeTDS("STDCode") = dtbAssessee.Rows(j)("PASTDCode").ToString
                drwAssesseeTDS("AltSTD") = ""
                drwAssesseeTDS("AltPhone") = ""
                drwAssesseeTDS("MobileNo2") = dtbAssessee.Rows(j)("RAMobile").ToString
                drwAssesseeTDS("Email2") = dtbAssessee.Rows(j)("eMail2").ToString
                drwAssesseeTDS("BranchName") = ""
                drwAssesseeTDS("DeductorType") = ""
                drwAssesseeTDS("SubGroup") = ""
                drwAssesseeTDS("Category") = ""
                drwAssesseeTDS("AsdhaarNo") = ""
                drwAssesseeTDS("TANRegNo") = ""
                drwAssesseeTDS("ITEfilingPassword") = ""
                drwAssesseeTDS("NSDLLogin") = ""
                drwAssesseeTDS("NSDLPassword") = ""
                drwAssesseeTDS("TRACESLogin") = ""
                drwAssesseeTDS("TRACESPassword") = ""
                drwAssesseeTDS("TDSLogin") = ""
                drwAssesseeTDS("TDSPassword") = ""
                drwAssesseeTDS("TaxPayerID") = ""
                drwAssesseeTDS("TaxPayerPassword") = ""

                dtbAssesseeTDS.Rows.Add(drwAssesseeTDS)
            Next

            cmdBldTDS = New SqlClient.SqlCommandBuilder()
            ' The builder attached to daTDS derives the INSERT from the select, and Update then
            ' sends one insert for each row in the Added state.
            cmdBldTDS = New SqlClient.SqlCommandBuilder(daTDS)
            daTDS.Update(dtbAssesseeTDS)

            Call ShowMessage("Assessee Added Successfully in e-TDS Software.")

        Else
            'MySql


        End If

        Exit Sub
' The handler is reached on any error, so nothing after the failing step runs. If the failure
' comes before Update, no TDS rows are written.
L0:
        Call LogError("frmAssesseeIndex - mnuAddAllAssesseeeinTDS_Click")
        Call ReportErrors()
    End Sub

    ''' <summary>
    ''' Shell runs explorer with the address, which opens the public income-tax site in the default
    ''' browser, with the window minimised.
    ''' </summary>
    Private Sub lblIncomeTaxAct_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lblIncomeTaxAct.LinkClicked
        Shell("explorer http://www.incometaxindia.gov.in/pages/acts/income-tax-act.aspx", AppWinStyle.MinimizedFocus)
    End Sub

    Private Sub lblIncomeTaxRules_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lblIncomeTaxRules.LinkClicked
        Shell("explorer https://www.incometaxindia.gov.in/Pages/deadline.aspx", AppWinStyle.MinimizedFocus)
    End Sub

    ''' <summary>
    ''' From "2019-20" on, the import form opens with its director-update flag set. Earlier years
    ''' launch the older external program with "IT Form1 P" for the current assessee.
    ''' </summary>
    Private Sub lblIDS_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lblIDS.LinkClicked
        If strAY >= "2019-20" Then
            frmImportExcel.blnUpdateDirector = True
            frmImportExcel.Show()
            frmImportExcel.BringToFront()
        Else
            Process.Start(Application.StartupPath & "\TaxPro ITeR 2015.exe ", strAY & " " & intAssesseeNo.ToString & " IT Form1 P")

        End If



    End Sub
End Class
