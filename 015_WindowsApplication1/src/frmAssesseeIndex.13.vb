' Holds event handlers of the assessee index form. A toggle button saves a decrypted "154
' intimation" PDF into the shared folder and later opens it. The bank grids get their lookup lists
' from the Master table and are saved by deleting and re-adding every row. Other handlers flip
' list marks, build a work-status chart and close open child forms. All of them share
' intAssesseeNo, strAY and the StrSql field, which each query overwrites before use, and
' blnIsMySql picks the SQL Server or MySQL branch.
Imports System.Data.OleDb
Imports System.Math
Imports System.Data.SqlClient
Imports System.IO
Imports System.Threading
Imports MySql.Data.MySqlClient
Partial Public Class frmAssesseeIndex
    Inherits System.Windows.Forms.Form


    Private Sub btnSave154_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave154.Click
        ' One specific license user is sent to the multiple-save handler, and none of the
        ' single-file steps below run for that user.
        If LicenseUserId = "licensed.user@customer.example" Then
            picSave154Multiple_Click(Nothing, Nothing)
            Exit Sub
        End If
        ' When no shared folder is set, the settings form is shown and brought forward so the user
        ' can choose one.
        If strSharedFolderPath = "" Then
            ShowMessage("Please select shared folder path.")
            frmApplicationSetting.Show()
            frmApplicationSetting.BringToFront()
            frmApplicationSetting.WindowState = FormWindowState.Normal
        End If
        ' The button caption doubles as the state: "Save 154 Inti" imports and decrypts the PDF,
        ' then switches the caption to "Open 154 Inti", which opens the saved copy.
        If btnSave154.Text = "Save 154 Inti" Then
            ' The file number becomes part of the output file name, so characters that Windows
            ' rejects in file names are refused before any dialog opens.
            If txtFileNo.Text.Contains("/") = True Or txtFileNo.Text.Contains("\") = True Or txtFileNo.Text.Contains(":") = True Or txtFileNo.Text.Contains("*") = True Or txtFileNo.Text.Contains("?") = True Or txtFileNo.Text.Contains("''") = True Or txtFileNo.Text.Contains("<") = True Or txtFileNo.Text.Contains(">") = True Or txtFileNo.Text.Contains("|") = True Then
                ShowErrorMessage("Please Remove Special Character from FileNo like /,\,:,*,?,'',<,>,| after that click here")
                Exit Sub
            End If

            Dim strpwd, strPDFFrom, strPDFTo As String
            Dim fdOpenFileDialog As OpenFileDialog = New OpenFileDialog()
            fdOpenFileDialog.Filter = "Intimation File-pdf|*.pdf|All Files|*.*"
            fdOpenFileDialog.InitialDirectory = System.Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
            fdOpenFileDialog.Title = "Intimation"

            If fdOpenFileDialog.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                ' The PAN/DOB text box is passed to the external tool as the PDF password.
                strpwd = txtPANDOB.Text
                strPDFFrom = fdOpenFileDialog.FileName
                ' The target is built as folder\e-Return Ack\<AssesseeNo> <AY> <FileNo>
                ' 154Intimation.pdf. For example, assessee 15, AY "2023-24" and file no "A12" give
                ' "...\e-Return Ack\15 2023-24 A12 154Intimation.pdf". Trim only strips the part
                ' before the fixed suffix.
                strPDFTo = Trim(strSharedFolderPath & "\e-Return Ack\" & intAssesseeNo.ToString & " " & strAY.ToString & " " & txtFileNo.Text.ToString) & " 154Intimation.pdf"
                ' Runs the decrypt tool from the startup folder with the quoted source, target,
                ' the word decrypt, the quoted password and a fixed argument. Wait is False, so
                ' Shell returns at once without waiting for the tool.
                Shell(Application.StartupPath & "\TPPDFNew.exe " & """" & strPDFFrom & """" & " """ & strPDFTo & """" & " decrypt """ & strpwd & """" & " " & "10100000" & " """ & "", AppWinStyle.MinimizedFocus, False)
                If File.Exists(strPDFTo) = False Then
                    ' Because the tool runs on its own, the code pauses three seconds once if the
                    ' output is not there yet. The caption changes afterwards whether or not the
                    ' file appeared.
                    System.Threading.Thread.Sleep(3000)
                End If
                btnSave154.ForeColor = Color.BlueViolet
                btnSave154.Text = "Open 154 Inti"
            End If
        ElseIf btnSave154.Text = "Open 154 Inti" Then
            ' Passing the file path to explorer opens the PDF in its associated viewer.
            If File.Exists(Trim(strSharedFolderPath & "\e-Return Ack\" & intAssesseeNo.ToString & " " & strAY.ToString & " " & txtFileNo.Text.ToString) & " 154Intimation.pdf") Then
                Shell("explorer " & Trim(strSharedFolderPath & "\e-Return Ack\" & intAssesseeNo.ToString & " " & strAY.ToString & " " & txtFileNo.Text.ToString) & " 154Intimation.pdf", AppWinStyle.MaximizedFocus)
            Else
                Shell("explorer " & Trim(strSharedFolderPath & "\e-Return Ack\" & intAssesseeNo.ToString & " " & strAY.ToString & " " & txtFileNo.Text.ToString) & " 154Intimation.pdf", AppWinStyle.MaximizedFocus)
            End If

        End If
    End Sub

    Private Sub rdoBank_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoBank.CheckedChanged
        ' Other group boxes are hidden first, so only the bank panel is shown when it slides into
        ' place.
        HideGroupBox()
        Animate(grbBank, 325, 570, 6, 259)
        grbBank.BringToFront()
        ' One combo cell type is shared by column 0 of both bank grids, so both offer the same
        ' distinct bank names from Master.
        Dim combo As New FarPoint.Win.Spread.CellType.ComboBoxCellType
        If blnIsMySql = False Then
            Dim cmdCombo As SqlCommand
            Dim drCombo As SqlDataReader
            OpenConnection()
            ' The SQL Server and MySQL branches run the same query and set up the grids the same
            ' way. Only the command and reader types and the connection differ.
            StrSql = "select distinct col1 from Master where Description='Bank' order by col1"
            cmdCombo = New SqlCommand(StrSql, cnTPIT)
            drCombo = cmdCombo.ExecuteReader
            Dim list As New ArrayList
            While drCombo.Read
                list.Add(drCombo("col1").ToString)
            End While
            drCombo.Close()
            Dim items As String() = list.ToArray(GetType(String))
            combo.Editable = True
            combo.MaxDrop = 15
            combo.ListOffset = 0
            combo.Items = items
            sprBank_Sheet1.Columns(0).CellType = combo
            sprSchBA_Sheet1.Columns(0).CellType = combo
            LoadTaxDetails()

            sprBank.Focus()
            sprBank_Sheet1.SetActiveCell(0, 0)

            ' Assessment years are compared as text. With the fixed "YYYY-YY" format this orders
            ' them by year, so "2019-20" hides the cash-deposited columns (9 in the bank grid, 4
            ' in the schedule grid) and "2017-18" keeps them.
            If strAY >= "2018-19" Then
                sprBank_Sheet1.Columns(9).Visible = False
                sprSchBA_Sheet1.Columns(4).Visible = False
            End If
        Else

            Dim cmdCombo As MySql.Data.MySqlClient.MySqlCommand
            Dim drCombo As MySqlDataReader
            OpenConnection()
            StrSql = "select distinct col1 from Master where Description='Bank' order by col1"
            cmdCombo = New MySqlCommand(StrSql, cnTPITMysql)
            drCombo = cmdCombo.ExecuteReader
            Dim list As New ArrayList
            While drCombo.Read
                list.Add(drCombo("col1").ToString)
            End While
            drCombo.Close()
            Dim items As String() = list.ToArray(GetType(String))
            combo.Editable = True
            combo.MaxDrop = 15
            combo.ListOffset = 0
            combo.Items = items
            sprBank_Sheet1.Columns(0).CellType = combo
            sprSchBA_Sheet1.Columns(0).CellType = combo
            LoadTaxDetails()

            sprBank.Focus()
            sprBank_Sheet1.SetActiveCell(0, 0)

            If strAY >= "2018-19" Then
                sprBank_Sheet1.Columns(9).Visible = False
                sprSchBA_Sheet1.Columns(4).Visible = False
            End If

        End If




    End Sub

    ''' <summary>
    ''' Saves both grids as a full replacement. Every stored row of the assessee is deleted, and
    ''' each grid row up to the last non-empty one is re-added. An empty grid therefore leaves no
    ''' rows.
    ''' </summary>
    Private Sub btnBankSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBankSave.Click
        Dim dt As New DataTable
        Dim dr As DataRow

        StrSql = "Delete from Bank where AssesseeNo=" & intAssesseeNo.ToString & ""

        RunSql(StrSql)
        StrSql = "select * from Bank where AssesseeNo=" & intAssesseeNo.ToString & ""

        ' The select runs after the delete, so it returns an empty table whose columns give the
        ' schema for the new rows.
        dt = GetTable(StrSql)

        ' The column order used here (0 bank through 11 country) is the one the lookup in
        ' sprBank_ComboCloseUp fills, and the one rdoBank_CheckedChanged hides by index.
        For intCnt As Integer = 0 To sprBank_Sheet1.NonEmptyRowCount - 1
            dr = dt.NewRow
            dr("AssesseeNo") = intAssesseeNo.ToString
            dr("BankName") = sprBank_Sheet1.Cells(intCnt, 0).Text
            dr("BranchAddress") = sprBank_Sheet1.Cells(intCnt, 1).Text
            dr("City") = sprBank_Sheet1.Cells(intCnt, 2).Text
            dr("AccountNumber") = sprBank_Sheet1.Cells(intCnt, 3).Text
            dr("AccountType") = sprBank_Sheet1.Cells(intCnt, 4).Text
            dr("ECS") = sprBank_Sheet1.Cells(intCnt, 5).Text
            dr("BSRCode") = sprBank_Sheet1.Cells(intCnt, 6).Text
            dr("MICRCode") = sprBank_Sheet1.Cells(intCnt, 7).Text
            dr("IFSCCode") = sprBank_Sheet1.Cells(intCnt, 8).Text
            dr("CashDeposited") = sprBank_Sheet1.Cells(intCnt, 9).Text
            dr("SWIFTCode") = sprBank_Sheet1.Cells(intCnt, 10).Text
            dr("CountryName") = sprBank_Sheet1.Cells(intCnt, 11).Text
            dt.Rows.Add(dr)
        Next
        UpdateDataSet(StrSql, dt)
        dt.Clear()
        ' This delete is keyed on AssesseeNo alone, so rows of every AY are removed. The rows
        ' re-added below are all stamped with the current strAY.
        StrSql = "Delete from SchBBank where AssesseeNo=" & intAssesseeNo.ToString & ""

        RunSql(StrSql)
        StrSql = "select * from SchBBank where AssesseeNo=" & intAssesseeNo.ToString & ""

        dt = GetTable(StrSql)

        For intCnt As Integer = 0 To sprSchBA_Sheet1.NonEmptyRowCount - 1
            dr = dt.NewRow
            dr("AssesseeNo") = intAssesseeNo.ToString
            dr("AY") = strAY.ToString
            dr("BankName") = sprSchBA_Sheet1.Cells(intCnt, 0).Text
            dr("AccountNumber") = sprSchBA_Sheet1.Cells(intCnt, 1).Text
            dr("BalanceAmount") = sprSchBA_Sheet1.Cells(intCnt, 2).Text
            dr("IFSC") = sprSchBA_Sheet1.Cells(intCnt, 3).Text
            dr("CashDeposited") = sprSchBA_Sheet1.Cells(intCnt, 4).Text
            dr("SWIFTCode") = sprSchBA_Sheet1.Cells(intCnt, 5).Text
            dr("CountryName") = sprSchBA_Sheet1.Cells(intCnt, 6).Text
            dt.Rows.Add(dr)
        Next
        UpdateDataSet(StrSql, dt)
        ShowMessage("Bank Details Saved Successfully.")


    End Sub
    ''' <summary>
    ''' Chains the bank lookups. Closing the bank combo in column 0 loads that bank's branches into
    ''' column 1. Closing the branch combo in column 1 copies Col3 through Col6 of the matching
    ''' Master row into City, BSR, MICR and IFSC (columns 2, 6, 7, 8).
    ''' </summary>
    Private Sub sprBank_ComboCloseUp(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprBank.ComboCloseUp
        If blnIsMySql = False Then
            Dim cmdbank As SqlCommand
            Dim drBank As SqlDataReader

            ' The connection is opened only when it is not already open, because the reader needs
            ' it open.
            If cnTPIT.State <> ConnectionState.Open Then cnTPIT.Open()
            If e.Column = 0 Then
                Dim combo As New FarPoint.Win.Spread.CellType.ComboBoxCellType
                combo.Editable = True
                combo.MaxDrop = 15
                combo.ListOffset = 0
                StrSql = "select col2 from Master where Col1=@Col1 and Description='Bank'"
                cmdbank = New SqlCommand(StrSql, cnTPIT)
                cmdbank.Parameters.AddWithValue("@Col1", sprBank_Sheet1.Cells(e.Row, 0).Text)
                drBank = cmdbank.ExecuteReader
                Dim Items() As String
                Dim list As New ArrayList
                Dim i As Int16 = 0
                While drBank.Read
                    ' Empty branch values are skipped, so the branch list holds only non-blank
                    ' entries.
                    If IIf(IsDBNull(drBank("col2").ToString) = True, "", drBank("col2").ToString) <> "" Then
                        list.Add(drBank("col2").ToString)

                    End If
                End While
                Items = list.ToArray(GetType(String))
                combo.Items = Items
                ' The combo is set on that single cell, so each row keeps the branch list of its
                ' own bank.
                sprBank_Sheet1.Cells(e.Row, 1).CellType = combo

                drBank.Close()
            ElseIf e.Column = 1 Then
                StrSql = "Select * from Master Where Col1=@Col1 and Col2=@Col2 and Description='Bank'"

                cmdbank = New SqlCommand(StrSql, cnTPIT)
                cmdbank.Parameters.AddWithValue("@Col1", sprBank_Sheet1.Cells(e.Row, 0).Text)
                cmdbank.Parameters.AddWithValue("@Col2", sprBank_Sheet1.Cells(e.Row, 1).Text)
                drBank = cmdbank.ExecuteReader
                If drBank.HasRows = True Then
                    drBank.Read()

                    ' Only the first matching Master row is used. When no row matches, the
                    ' auto-filled cells keep their earlier text.
                    sprBank_Sheet1.Cells(e.Row, 2).Text = drBank("Col3").ToString
                    sprBank_Sheet1.Cells(e.Row, 6).Text = drBank("Col4").ToString
                    sprBank_Sheet1.Cells(e.Row, 7).Text = drBank("Col5").ToString
                    sprBank_Sheet1.Cells(e.Row, 8).Text = drBank("Col6").ToString

                End If
                drBank.Close()
                ' Together with the Tab after the If block, this sends two Tabs after a branch is
                ' picked, so focus moves past the City cell just filled. Column 0 gets only the
                ' single Tab.
                SendKeys.Send("{Tab}")
            End If
            SendKeys.Send("{Tab}")
        Else


            Dim cmdbank As MySql.Data.MySqlClient.MySqlCommand
            Dim drBank As MySqlDataReader

            If cnTPITMysql.State <> ConnectionState.Open Then cnTPITMysql.Open()
            If e.Column = 0 Then
                Dim combo As New FarPoint.Win.Spread.CellType.ComboBoxCellType
                combo.Editable = True
                combo.MaxDrop = 15
                combo.ListOffset = 0
                StrSql = "select col2 from Master where Col1=@Col1 and Description='Bank'"
                cmdbank = New MySqlCommand(StrSql, cnTPITMysql)
                cmdbank.Parameters.AddWithValue("@Col1", sprBank_Sheet1.Cells(e.Row, 0).Text)
                drBank = cmdbank.ExecuteReader
                Dim Items() As String
                Dim list As New ArrayList
                Dim i As Int16 = 0
                While drBank.Read
                    If IIf(IsDBNull(drBank("col2").ToString) = True, "", drBank("col2").ToString) <> "" Then
                        list.Add(drBank("col2").ToString)

                    End If
                End While
                Items = list.ToArray(GetType(String))
                combo.Items = Items
                sprBank_Sheet1.Cells(e.Row, 1).CellType = combo

                drBank.Close()
            ElseIf e.Column = 1 Then
                StrSql = "Select * from Master Where Col1=@Col1 and Col2=@Col2 and Description='Bank'"

                cmdbank = New MySqlCommand(StrSql, cnTPITMysql)
                cmdbank.Parameters.AddWithValue("@Col1", sprBank_Sheet1.Cells(e.Row, 0).Text)
                cmdbank.Parameters.AddWithValue("@Col2", sprBank_Sheet1.Cells(e.Row, 1).Text)
                drBank = cmdbank.ExecuteReader
                If drBank.HasRows = True Then
                    drBank.Read()

                    sprBank_Sheet1.Cells(e.Row, 2).Text = drBank("Col3").ToString
                    sprBank_Sheet1.Cells(e.Row, 6).Text = drBank("Col4").ToString
                    sprBank_Sheet1.Cells(e.Row, 7).Text = drBank("Col5").ToString
                    sprBank_Sheet1.Cells(e.Row, 8).Text = drBank("Col6").ToString

                End If
                drBank.Close()
                SendKeys.Send("{Tab}")
            End If
            SendKeys.Send("{Tab}")

        End If

    End Sub

    Private Sub sprBank_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprBank.Advance
        If e.AdvanceNext = True Then
            ' Moving forward past the end of the grid adds a row, so entry can go on without a
            ' separate add-row action.
            sprBank_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprSchBA_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprSchBA.Advance
        If e.AdvanceNext = True Then
            sprSchBA_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprSchBA_ComboCloseUp(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprSchBA.ComboCloseUp
        ' Two Tabs move focus two cells ahead after any combo in the schedule grid closes.
        SendKeys.Send("{Tab}") '1
        SendKeys.Send("{Tab}") '2

    End Sub

    Private Sub sprSchBA_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprSchBA.MouseDown
        ' Records which grid was clicked last in the shared activeSpread field, for use by code
        ' that works on whichever grid is active.
        activeSpread = sprSchBA
    End Sub

    Private Sub sprBank_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprBank.MouseDown
        activeSpread = sprBank
    End Sub


    Private Sub lblIFSC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblIFSC.Click
        Process.Start("http://www.ifsccodebank.com/")
    End Sub

    Private Sub lblBSR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblBSR.Click
        Process.Start("http://www.bsrcodebank.com/")
    End Sub


    Private Sub btnOther_Click(sender As System.Object, e As System.EventArgs) Handles btnOther.Click
        ' The same button both shows and hides the panel. A second click hides it and exits before
        ' the layout is reset.
        If grbOther.Visible = True Then grbOther.Visible = False : Exit Sub
        grbOther.Visible = True
        grbOther.Location = New Point(7, 62)
        grbOther.Size = New Point(494, 96)
        grbOther.BringToFront()

    End Sub

    Private Sub CloseForm()
        ' Does nothing while the form is still loading.
        If blnFormLoad Then Exit Sub
        ' Each child form is closed only if its window handle was created, which means it has
        ' actually been shown.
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
        ' Only one capital-gain form is closed, chosen by AY. "2026-27" closes frmCapitalGain26,
        ' "2025-26" closes frmCapitalGain25, "2022-23" closes frmCapitalGain, and "2019-20" closes
        ' frmCapitalGain19.
        If strAY >= "2026-27" Then
            If frmCapitalGain26.IsHandleCreated = True Then
                frmCapitalGain26.Close()
            End If
        ElseIf strAY >= "2025-26" Then
            If frmCapitalGain25.IsHandleCreated = True Then
                frmCapitalGain25.Close()
            End If

        ElseIf strAY >= "2021-22" Then
            If frmCapitalGain.IsHandleCreated = True Then
                frmCapitalGain.Close()
            End If
        Else
            If frmCapitalGain19.IsHandleCreated = True Then
                frmCapitalGain19.Close()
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

    Private Sub picRenewal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picRenewal.Click
        ' Any error in this handler is ignored, so the renewal form is still shown.
        On Error Resume Next

        Dim strDrive As String = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Chartered Information System\TaxPro Forms", "TPW", "")
        frmRenewalDetailsNew.Show()
        frmRenewalDetailsNew.BringToFront()
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub PicPai_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicPai.Click
        ' Builds the work-status chart. Assessees are read with their return status for strAY,
        ' copied into a freshly emptied TablePrint, and that table becomes the report's data
        ' source.
        Cursor.Current = Cursors.WaitCursor
        Dim rptPIAChart As New PiaChart

        If cboGroup.Text = "" Or cboGroup.Text = "All" Then
            ' The left join keeps assessees that have no return row for strAY. Their status comes
            ' back empty and is relabelled below.
            StrSql = "Select a.AssesseeNo,A.HideStatus ,r.WorkStatus as Description from AssesseeInfo as a left join ReturnFile as r on a.AssesseeNo=r.AssesseeNo and r.AY='" & strAY & "'"

        Else
            ' Single quotes in the group name are doubled so they stay inside the SQL string
            ' literal.
            StrSql = "Select a.AssesseeNo,a.HideStatus ,a.Assessee_Group,r.WorkStatus as Description from AssesseeInfo as a left join ReturnFile as r on a.AssesseeNo=r.AssesseeNo and r.AY='" & strAY & "' where  a.Assessee_Group='" & cboGroup.Text.Replace("'", "''") & "'"
        End If

        Dim tblmain As DataTable
        tblmain = Connect.GetTable(StrSql)

        ' TablePrint must be emptied first. The loop addresses dtTable.Rows(i) right after adding
        ' a row, which only points at the new row while the table starts empty.
        StrSql = "delete from TablePrint"
        Connect.RunSql(StrSql)

        StrSql = "Select AssesseeNo,AY,Description from TablePrint"
        Dim dtTable As DataTable
        dtTable = Connect.GetTable(StrSql)
        Dim DESC As String = ""

        ' The Int16 counter limits this loop to 32,767 assessees.
        For i As Int16 = 0 To tblmain.Rows.Count - 1
            dtTable.Rows.Add()
            dtTable.Rows(i)("AssesseeNo") = tblmain.Rows(i)("AssesseeNo").ToString
            dtTable.Rows(i)("AY") = strAY.ToString
            DESC = tblmain.Rows(i)("Description").ToString
            ' The hidden flag wins over any status. For example, HideStatus "1" with status
            ' "Filed" is charted as "Hidden Assessee", and a visible assessee with no status
            ' becomes "Status Not Assigned".
            If tblmain.Rows(i)("HideStatus").ToString = "1" Then
                DESC = "Hidden Assessee"
            ElseIf DESC = "" Then
                DESC = "Status Not Assigned"
            End If
            dtTable.Rows(i)("Description") = DESC

        Next
        Connect.UpdateDataSet(StrSql, dtTable)
        rptPIAChart.SetDataSource(dtTable)
        ' The report's header text object is retitled with the current assessment year.
        CType(rptPIAChart.Section1.ReportObjects.Item("txtheater"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = "Work Status for A.Y. " & strAY
        frmReportPreview.CrystalReportViewer1.ReportSource = rptPIAChart
        frmReportPreview.Show()
        frmReportPreview.BringToFront()

    End Sub

    ''' <summary>
    ''' This handler has no Handles clause, so it is not tied to a control event here.
    ''' </summary>
    Private Sub picNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim strLink As String = "https://products.example/temp/whatsnew.pdf"
        Process.Start(strLink)
    End Sub
    ''' <summary>
    ''' Returns the register path of the newest intimation PDF for the current assessee and year, or
    ''' an empty string when none qualifies or an error occurs.
    ''' </summary>
    Private Function GetIntimationFromRegister() As String
        ' On any error, control goes to L1, which logs and reports the error, then resumes at L0
        ' and returns the empty result set at the start.
        On Error GoTo L1

        Dim FilePath As String
        Dim Str1, Str2, Str3, Str4 As String
        Dim tbl As New DataTable
        Dim drRegister As DataRow
        GetIntimationFromRegister = ""

        ' The register keys a year by the first four characters of strAY, e.g. "2024-25" becomes
        ' "2024". This first query only checks whether any intimation row lacks a receipt date.
        StrSql = "Select * From AssesseeDocumentManager Where AssesseeNo = " & intAssesseeNo.ToString & " And AY ='" & Strings.Left(strAY, 4).ToString & "' And MailType Like 'Intimation%' And ( ReceiptDate=''or ReceiptDate IS Null)"
        tbl = GetTable(StrSql)
        If tbl.Rows.Count > 0 Then
            ' The existence check picks the ordering. If some row has a blank receipt date, rows
            ' are sorted by receipt date descending; otherwise they are sorted by IntiID.
            StrSql = "Select * From AssesseeDocumentManager Where AssesseeNo = " & intAssesseeNo.ToString & " And AY ='" & Strings.Left(strAY, 4).ToString & "' And MailType Like 'Intimation%' order by datevalue(ReceiptDate) Desc"
        Else
            StrSql = "Select * From AssesseeDocumentManager Where AssesseeNo = " & intAssesseeNo.ToString & " And AY ='" & Strings.Left(strAY, 4).ToString & "' And MailType Like 'Intimation%' order by IntiID"
        End If

        tbl.Clear()
        tbl = GetTable(StrSql)
        If tbl.Rows.Count > 0 Then
            Str1 = intAssesseeNo
            Str2 = txtPAN.Text
            Str3 = Strings.Left(strAY, 4).ToString
            Str4 = tbl.Rows(0).Item("ReceiptDate").ToString

            ' A file name is built only when the first row has a receipt date. The path takes the
            ' form folder\Document
            ' Manager\Intimation\AY-2024\<AssesseeNo>-Intimation-<PAN>-<ReceiptDate>.pdf.
            If Str4 <> "" Then
                GetIntimationFromRegister = strSharedFolderPath + "\Document Manager\Intimation\AY-" + Str3 + "\" + Str1 + "-Intimation-" + Str2 + "-" & Str4 & ".pdf"
            End If

        End If

        Exit Function
L0:
        Exit Function
L1:
        Call ClsError.LogError("frmAssesseeIndex - GetIntimationFromRegister")
        Call ClsError.ReportErrors()
        Resume L0
    End Function


    ''' <summary>
    ''' Toggles the SMS mark of the selected assessee. The stored flag is read, the opposite is
    ''' written back, and the third column of the list row is coloured to match.
    ''' </summary>
    Private Sub mnuMarkSMS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuMarkSMS.Click
        Dim RetValue As Object
        If lstAssessee.SelectedItems.Count = 0 Then Exit Sub
        StrSql = "Select MarkSMSFlag from AssesseeInfo where Assesseeno=" & intAssesseeNo.ToString & ""

        RetValue = GetSqlvalue(StrSql, Nothing).ToString
        ' Val turns an empty or non-numeric result into 0, so such a value counts as unmarked.
        ' Stored 0 becomes 1 and the cell turns yellow; stored 1 becomes 0 and the cell returns to
        ' transparent.
        StrSql = "Update AssesseeInfo set MarkSMSFlag=" & IIf(CDbl(Val(RetValue)) = 0, 1, 0).ToString & " where AssesseeNo=" & intAssesseeNo.ToString & ""

        RunSql(StrSql)
        If CDbl(Val(RetValue)) = 0 Then
            Dim LstItem As New ListViewItem
            LstItem = lstAssessee.SelectedItems(0)
            LstItem.UseItemStyleForSubItems = False
            ' UseItemStyleForSubItems was set False on the line above, which is why this sub-item
            ' can take its own back colour.
            LstItem.SubItems.Item(2).BackColor = Color.Yellow
        Else
            Dim LstItem As New ListViewItem
            LstItem = lstAssessee.SelectedItems(0)
            LstItem.UseItemStyleForSubItems = False
            LstItem.SubItems.Item(2).BackColor = Color.Transparent
        End If

    End Sub

    Private Sub mnuMarkCalling_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuMarkCalling.Click
        Dim RetValue As Object
        If lstAssessee.SelectedItems.Count = 0 Then Exit Sub
        StrSql = "select MarkCallFlag from AssesseeInfo where AssesseeNo=" & intAssesseeNo.ToString
        RetValue = GetSqlvalue(StrSql, Nothing)
        ' The flag is compared against its text form "True". "True" is written back as 0 and the
        ' icon is removed; any other value is written as 1 and image 0 is shown.
        StrSql = "Update AssesseeInfo set MarkCallFlag=" & IIf(RetValue = "True", 0, 1).ToString & " where AssesseeNo=" & intAssesseeNo.ToString
        RunSql(StrSql)

        If RetValue = "True" Then
            Dim LstItem As New ListViewItem
            LstItem = lstAssessee.SelectedItems(0)
            LstItem.ImageIndex = -1

        Else
            Dim LstItem As New ListViewItem
            LstItem = lstAssessee.SelectedItems(0)
            LstItem.ImageIndex = 0

        End If
    End Sub

    Private Sub cboSearch_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cboSearch.SelectedIndexChanged
        ' Choosing a search field moves focus to the search box so typing can start at once.
        txtSearch.Focus()
    End Sub

End Class
