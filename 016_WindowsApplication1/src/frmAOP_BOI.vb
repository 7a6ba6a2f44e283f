' Runs a dialog that edits the AOP/BOI settings and the member income allocation of one assessee
' for the year in strAY, keeping member rows in the sprDetail grid. On load it fills the grid from
' the AOPBOIConfig and AOPIncomeAllocation tables. Grid edits keep the total text boxes and each
' row's derived columns current, and choosing a member from the column 0 list fills that row's
' details from AssesseeInfo. OK deletes and rewrites both tables for the assessee and year, copies
' the two flags to frmTaxDetail, and asks that form to recalculate. Copy Data loads the previous
' year's values into the dialog, but OK still saves them under strAY.
Imports FarPoint.Win.Spread

Public Class frmAOP_BOI
    Private Sub frmAOPBOIConfiguration_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Text = "TaxPro IT - AOP/BOI Configuration - A.Y. " & strAY & " - " & strAssesseeName & " (" & strAssesseeStatus & " )"
        TextBackColor(Panel1)
        TextBackColor(btnCancel)
        TextBackColor(btnOk)
        TextBackColor(btnCopyData)
        ' Column 5 shows a drop-down of state names from arrStateList, so the saved PartnerState
        ' is normally one of those entries.
        Dim cboItems As FarPoint.Win.Spread.CellType.ComboBoxCellType

        cboItems = New FarPoint.Win.Spread.CellType.ComboBoxCellType
        cboItems.Items = arrStateList
        sprDetail_Sheet1.Columns(5).CellType = cboItems
        SetSpreadAlternatingRowColor(sprDetail_Sheet1)

        ' Details are loaded before the member list is attached to column 0. Loading only sets
        ' cell text, so a saved member name need not match any list entry.
        LoadAOPDetails(strAY)

        ' The member list follows the group chosen on frmAssesseeIndex: "All" lists every
        ' assessee, and any other group lists only the assessees in that group.
        If frmAssesseeIndex.cboGroup.Text = "All" Then
            StrSql = "Select AssesseeName,PAN from AssesseeInfo"
        Else
            StrSql = "Select AssesseeName,PAN from AssesseeInfo where Assessee_Group='" & frmAssesseeIndex.cboGroup.Text.Replace("'", "''") & "'"
        End If
        Dim dtAssessee As DataTable
        dtAssessee = GetTable(StrSql)
        Dim arrAssessee() As String = Nothing
        ' With no matching assessees this gives an upper bound of -1, which makes an empty array.
        ' The loop then runs zero times and the drop-down is empty.
        ReDim arrAssessee(dtAssessee.Rows.Count - 1)
        Dim i As Int16
        For i = 0 To dtAssessee.Rows.Count - 1
            ' Each entry has the form "Name | PAN". sprDetail_ComboCloseUp depends on this "|"
            ' separator to split a picked entry back into the name and PAN columns.
            arrAssessee(i) = dtAssessee.Rows(i).Item("AssesseeName").ToString & " | " & dtAssessee.Rows(i).Item("PAN").ToString
        Next

        Dim CboItems1 As FarPoint.Win.Spread.CellType.ComboBoxCellType
        CboItems1 = New FarPoint.Win.Spread.CellType.ComboBoxCellType
        CboItems1.Items = arrAssessee
        ' The list can be edited, so a member can be typed rather than picked. Typed text without
        ' "|" is left as it is when the list closes.
        CboItems1.ListOffset = 0
        CboItems1.ListWidth = 0
        CboItems1.MaxDrop = 10
        CboItems1.Editable = True
        sprDetail_Sheet1.Columns(0).CellType = CboItems1

        sprDetail.Focus()
        sprDetail_Sheet1.SetActiveCell(0, 0)

    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        ' Any runtime error jumps to L0, where it is logged and reported and the dialog stays
        ' open. Steps already done before the error, such as the delete, are not undone here.
        On Error GoTo L0

        'AOPBOIConfig
        StrSql = "Delete from AOPBOIConfig where AssesseeNo='" & intAssesseeNo.ToString & "'  and AY='" & strAY.ToString & "'"
        RunSql(StrSql)
        ' The delete just above ran with the same filter, so this select returns no rows. It is
        ' used to get a table with the right columns, and the same query is then passed to
        ' UpdateDataSet to write the new row.
        StrSql = "Select * from AOPBOIConfig where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY.ToString & "'"
        Dim dtAOPBOIConfig As DataTable
        dtAOPBOIConfig = GetTable(StrSql)

        Dim rowAOPBOIConfig As DataRow
        rowAOPBOIConfig = dtAOPBOIConfig.NewRow
        rowAOPBOIConfig.Item("AssesseeNo") = intAssesseeNo.ToString
        rowAOPBOIConfig.Item("AY") = strAY.ToString

        If chkAOPSharesDetermined.Checked Then
            rowAOPBOIConfig.Item("AOPSharesDetermined") = True
            ' The flags are pushed to frmTaxDetail as well as saved, so its recalculation at the
            ' end of this handler uses them without reading the table again.
            frmTaxDetail.blnMemSharesDetermined = True
        Else
            rowAOPBOIConfig.Item("AOPSharesDetermined") = False
            frmTaxDetail.blnMemSharesDetermined = False
        End If

        If chkAOPMemIncomeExceeds.Checked Then
            rowAOPBOIConfig.Item("AOPMemIncomeExceeds") = True
            frmTaxDetail.blnMemIncomeExceeds = True
        Else
            rowAOPBOIConfig.Item("AOPMemIncomeExceeds") = False
            frmTaxDetail.blnMemIncomeExceeds = False
        End If

        rowAOPBOIConfig.Item("IsAnyMemberForeignCompany") = cboIsAnyMemberForeignCompany.Text
        rowAOPBOIConfig.Item("PercentageOfMember") = txtPercentageOfMember.Text
        dtAOPBOIConfig.Rows.Add(rowAOPBOIConfig)
        ' Exactly one config row is written for each assessee and year, because all earlier rows
        ' for that pair were deleted first.
        UpdateDataSet(StrSql, dtAOPBOIConfig)


        'AOPIncomeAllocation
        StrSql = "Delete from AOPIncomeAllocation where AssesseeNo='" & intAssesseeNo.ToString & "'  and AY='" & strAY.ToString & "'"
        RunSql(StrSql)

        StrSql = "Select * from AOPIncomeAllocation where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY.ToString & "'"
        ' The member rows use the same delete-then-empty-select pattern. The table variable is
        ' reused for AOPIncomeAllocation, so the config table is no longer needed after this
        ' point.
        dtAOPBOIConfig = New DataTable
        dtAOPBOIConfig = GetTable(StrSql)
        Dim i As Integer
        ' Rows 0 to NonEmptyRowCount - 1 are saved. Blank rows before the last filled row are
        ' still written, with empty text and zero amounts.
        For i = 0 To sprDetail_Sheet1.NonEmptyRowCount - 1
            rowAOPBOIConfig = dtAOPBOIConfig.NewRow
            rowAOPBOIConfig.Item("AssesseeNo") = intAssesseeNo.ToString
            rowAOPBOIConfig.Item("AY") = strAY.ToString
            rowAOPBOIConfig.Item("MemberName") = sprDetail_Sheet1.Cells(i, 0).Text
            rowAOPBOIConfig.Item("PartnerPAN") = sprDetail_Sheet1.Cells(i, 1).Text
            rowAOPBOIConfig.Item("MemberStatus") = sprDetail_Sheet1.Cells(i, 2).Text
            rowAOPBOIConfig.Item("PartnerAddress") = sprDetail_Sheet1.Cells(i, 3).Text
            rowAOPBOIConfig.Item("PartnerCity") = sprDetail_Sheet1.Cells(i, 4).Text
            rowAOPBOIConfig.Item("PartnerState") = sprDetail_Sheet1.Cells(i, 5).Text
            rowAOPBOIConfig.Item("PartnerPIN") = sprDetail_Sheet1.Cells(i, 6).Text
            ' Val turns blank or non-numeric cells into 0, so the amount columns 7 to 11 and 15
            ' are always stored as numbers.
            rowAOPBOIConfig.Item("Remuneration") = Val(sprDetail_Sheet1.Cells(i, 7).Value)
            rowAOPBOIConfig.Item("Interest") = Val(sprDetail_Sheet1.Cells(i, 8).Value)
            rowAOPBOIConfig.Item("ProfitRatio") = Val(sprDetail_Sheet1.Cells(i, 9).Value)
            rowAOPBOIConfig.Item("ProfitShare") = Val(sprDetail_Sheet1.Cells(i, 10).Value)
            rowAOPBOIConfig.Item("TotalIncome") = Val(sprDetail_Sheet1.Cells(i, 11).Value)
            rowAOPBOIConfig.Item("IsCompany") = sprDetail_Sheet1.Cells(i, 12).Text
            rowAOPBOIConfig.Item("DateofAdmission") = sprDetail_Sheet1.Cells(i, 13).Text
            rowAOPBOIConfig.Item("LLPNo") = sprDetail_Sheet1.Cells(i, 14).Text
            rowAOPBOIConfig.Item("IntRate") = Val(sprDetail_Sheet1.Cells(i, 15).Value)
            rowAOPBOIConfig.Item("AadharNo") = sprDetail_Sheet1.Cells(i, 16).Text

            dtAOPBOIConfig.Rows.Add(rowAOPBOIConfig)
        Next
        UpdateDataSet(StrSql, dtAOPBOIConfig)

        ' The recalculation runs only if frmTaxDetail already has a window handle. This avoids
        ' touching its controls when that form has not been created.
        If frmTaxDetail.IsHandleCreated = True Then
            frmTaxDetail.ReCalculateTaxDetails()
            frmTaxDetail.CalculateInterest234C()
        End If
        Me.Close()
        Exit Sub
L0:
        ClsError.LogError("frmAOPBOIConfiguration - btnOk_Click")
        ClsError.ReportErrors()
    End Sub

    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        InsertRows(activeSpread)
    End Sub

    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        DeleteRows(activeSpread)
    End Sub

    ''' <summary>
    ''' Copies the saved config and member rows for strYear into the dialog. It is called with strAY
    ''' on load and with strPrevAY by Copy Data. Nothing is loaded, and the grid is left as it is,
    ''' when no config row exists. Member rows are loaded only when a config row exists.
    ''' </summary>
    Private Sub LoadAOPDetails(ByVal strYear As String)
        StrSql = "Select * from AOPBOIConfig where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strYear & "'"
        Dim dtAOPDetails As DataTable
        dtAOPDetails = GetTable(StrSql)
        If dtAOPDetails.Rows.Count > 0 Then
            ' chkAOPSharesDetermined is set before chkAOPMemIncomeExceeds. Its CheckedChanged
            ' handler clears and disables the second box when it is unchecked, so this order lets
            ' the stored second value take effect when the first is True.
            If dtAOPDetails.Rows(0).Item("AOPSharesDetermined").ToString = "True" Then
                chkAOPSharesDetermined.Checked = True
            Else
                chkAOPSharesDetermined.Checked = False
            End If

            If dtAOPDetails.Rows(0).Item("AOPMemIncomeExceeds") = "True" Then
                chkAOPMemIncomeExceeds.Checked = True
            Else
                chkAOPMemIncomeExceeds.Checked = False
            End If
            cboIsAnyMemberForeignCompany.Text = dtAOPDetails.Rows(0).Item("IsAnyMemberForeignCompany").ToString
            txtPercentageOfMember.Text = dtAOPDetails.Rows(0).Item("PercentageOfMember").ToString

            StrSql = "Select * from AOPIncomeAllocation where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strYear & "'"
            dtAOPDetails = GetTable(StrSql)
            Dim i As Int16
            For i = 0 To dtAOPDetails.Rows.Count - 1
                ' The sheet is grown before writing a row that would fall on its last row, which
                ' keeps a blank row after the loaded data. For example, with 5 sheet rows and 6
                ' records, i = 4 makes 6 rows and i = 5 makes 7.
                If i >= sprDetail_Sheet1.Rows.Count - 1 Then
                    sprDetail_Sheet1.RowCount = sprDetail_Sheet1.RowCount + 1
                End If
                ' Only rows 0 to count - 1 are overwritten. Extra rows already in the grid, for
                ' example after Copy Data, keep their old contents.
                sprDetail_Sheet1.Cells(i, 0).Text = dtAOPDetails.Rows(i).Item("MemberName").ToString
                sprDetail_Sheet1.Cells(i, 1).Text = dtAOPDetails.Rows(i).Item("PartnerPAN").ToString
                sprDetail_Sheet1.Cells(i, 2).Text = dtAOPDetails.Rows(i).Item("MemberStatus").ToString
                sprDetail_Sheet1.Cells(i, 3).Text = dtAOPDetails.Rows(i).Item("PartnerAddress").ToString
                sprDetail_Sheet1.Cells(i, 4).Text = dtAOPDetails.Rows(i).Item("PartnerCity").ToString
                sprDetail_Sheet1.Cells(i, 5).Text = dtAOPDetails.Rows(i).Item("PartnerState").ToString
                sprDetail_Sheet1.Cells(i, 6).Text = dtAOPDetails.Rows(i).Item("PartnerPIN").ToString
                sprDetail_Sheet1.Cells(i, 7).Text = dtAOPDetails.Rows(i).Item("Remuneration").ToString
                sprDetail_Sheet1.Cells(i, 8).Text = dtAOPDetails.Rows(i).Item("Interest").ToString
                sprDetail_Sheet1.Cells(i, 9).Text = dtAOPDetails.Rows(i).Item("ProfitRatio").ToString
                sprDetail_Sheet1.Cells(i, 10).Text = dtAOPDetails.Rows(i).Item("ProfitShare").ToString
                sprDetail_Sheet1.Cells(i, 11).Text = dtAOPDetails.Rows(i).Item("TotalIncome").ToString
                sprDetail_Sheet1.Cells(i, 12).Text = dtAOPDetails.Rows(i).Item("IsCompany").ToString
                sprDetail_Sheet1.Cells(i, 13).Text = dtAOPDetails.Rows(i).Item("DateofAdmission").ToString
                sprDetail_Sheet1.Cells(i, 14).Text = dtAOPDetails.Rows(i).Item("LLPNo").ToString
                sprDetail_Sheet1.Cells(i, 15).Text = dtAOPDetails.Rows(i).Item("IntRate").ToString
                sprDetail_Sheet1.Cells(i, 16).Text = dtAOPDetails.Rows(i).Item("AadharNo").ToString

                ' The totals are added to whatever the text boxes already hold, because they are
                ' not cleared here. Column 9 feeds txtTotalProfitShare, and column 10 feeds
                ' txtTotalProfitExLTCG.
                txtTotalRemuneration.Text = Val(txtTotalRemuneration.Text) + Val(sprDetail_Sheet1.Cells(i, 7).Value)
                txtTotalInterest.Text = Val(txtTotalInterest.Text) + Val(sprDetail_Sheet1.Cells(i, 8).Value)
                txtTotalProfitShare.Text = Val(txtTotalProfitShare.Text) + Val(sprDetail_Sheet1.Cells(i, 9).Value)
                txtTotalProfitExLTCG.Text = Val(txtTotalProfitExLTCG.Text) + Val(sprDetail_Sheet1.Cells(i, 10).Value)
                txtTotalIncomeExLTCG.Text = Val(txtTotalIncomeExLTCG.Text) + Val(sprDetail_Sheet1.Cells(i, 11).Value)

            Next
        End If
    End Sub

    ''' <summary>
    ''' After any cell edit, this handler recomputes the five totals, may recompute column 10 of the
    ''' edited row, sets that row's column 11, and then recomputes the totals again so they include
    ''' the new values.
    ''' </summary>
    Private Sub sprDetail_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprDetail.Change
        txtTotalRemuneration.Text = 0
        txtTotalInterest.Text = 0
        txtTotalProfitShare.Text = 0
        txtTotalProfitExLTCG.Text = 0
        txtTotalIncomeExLTCG.Text = 0
        Dim i As Integer
        For i = 0 To sprDetail_Sheet1.NonEmptyRowCount - 1
            txtTotalRemuneration.Text = Val(txtTotalRemuneration.Text) + Val(sprDetail_Sheet1.Cells(i, 7).Value)
            txtTotalInterest.Text = Val(txtTotalInterest.Text) + Val(sprDetail_Sheet1.Cells(i, 8).Value)
            txtTotalProfitShare.Text = Val(txtTotalProfitShare.Text) + Val(sprDetail_Sheet1.Cells(i, 9).Value)
            txtTotalProfitExLTCG.Text = Val(txtTotalProfitExLTCG.Text) + Val(sprDetail_Sheet1.Cells(i, 10).Value)
            txtTotalIncomeExLTCG.Text = Val(txtTotalIncomeExLTCG.Text) + Val(sprDetail_Sheet1.Cells(i, 11).Value)
        Next
        ' When the edit is in column 7 or later and chkAutoCalculation is unchecked, column 10
        ' becomes (income on frmTaxDetail minus total column 7 minus total column 8) times column
        ' 9, divided by 100. For example, (100000 - 20000 - 10000) * 25 / 100 = 17500.
        If e.Column >= 7 And chkAutoCalculation.Checked = False Then
            ' Math.Round with 0 digits uses banker's rounding, so an exact .5 rounds to the even
            ' number: 12.5 becomes 12 and 13.5 becomes 14.
            sprDetail_Sheet1.Cells(e.Row, 10).Value = Math.Round(((Val(frmTaxDetail.txtIncome.Text) - Val(txtTotalRemuneration.Text) - Val(txtTotalInterest.Text)) * Val(sprDetail_Sheet1.Cells(e.Row, 9).Value)) / 100, 0)
        End If
        ' Column 11 is always set to column 7 plus column 8 plus column 10 for the edited row,
        ' whatever column was changed.
        sprDetail_Sheet1.Cells(e.Row, 11).Value = Val(sprDetail_Sheet1.Cells(e.Row, 7).Value) + Val(sprDetail_Sheet1.Cells(e.Row, 8).Value) + Val(sprDetail_Sheet1.Cells(e.Row, 10).Value)
        ' The first totals were taken before columns 10 and 11 changed, so they are built again
        ' from zero here.
        txtTotalRemuneration.Text = 0
        txtTotalInterest.Text = 0
        txtTotalProfitShare.Text = 0
        txtTotalProfitExLTCG.Text = 0
        txtTotalIncomeExLTCG.Text = 0
        For i = 0 To sprDetail_Sheet1.NonEmptyRowCount - 1
            txtTotalRemuneration.Text = Val(txtTotalRemuneration.Text) + Val(sprDetail_Sheet1.Cells(i, 7).Value)
            txtTotalInterest.Text = Val(txtTotalInterest.Text) + Val(sprDetail_Sheet1.Cells(i, 8).Value)
            txtTotalProfitShare.Text = Val(txtTotalProfitShare.Text) + Val(sprDetail_Sheet1.Cells(i, 9).Value)
            txtTotalProfitExLTCG.Text = Val(txtTotalProfitExLTCG.Text) + Val(sprDetail_Sheet1.Cells(i, 10).Value)
            txtTotalIncomeExLTCG.Text = Val(txtTotalIncomeExLTCG.Text) + Val(sprDetail_Sheet1.Cells(i, 11).Value)
        Next
    End Sub

    Private Sub sprDetail_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprDetail.Advance
        If e.AdvanceNext = True Then
            ' A forward advance adds one row at the end of the sheet. The alternating row colours
            ' are then applied again so the new row matches the others.
            sprDetail_Sheet1.Rows.Add(sprDetail_Sheet1.RowCount, 1)
            SetSpreadAlternatingRowColor(sprDetail_Sheet1)
        End If
    End Sub

    Private Sub sprDetail_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprDetail.MouseDown
        ' activeSpread is shared with InsertRows, DeleteRows and PrintSpr. This form sets it only
        ' on a mouse press in the grid, so those calls act on whichever grid was last clicked.
        activeSpread = Me.sprDetail
    End Sub

    Private Sub sprDetail_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles sprDetail.KeyDown
        ' Key code 46 calls the same row deletion as the context menu item.
        If e.KeyValue = 46 Then DeleteRows(activeSpread)
    End Sub

    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click
        PrintSpr(activeSpread, "", "TaxPro IT")
    End Sub

    Private Sub ToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem4.Click
        PrintSpr(activeSpread, "", "TaxPro IT")
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub sprDetail_CellClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprDetail.CellClick
    End Sub

    Private Sub sprDetail_ComboCloseUp(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprDetail.ComboCloseUp
        Dim strAOPSelected As String
        ' Runs when the member drop-down closes. A picked "Name | PAN" entry is split into columns
        ' 0 and 1, and that row is then filled from AssesseeInfo by PAN. Text without "|" is left
        ' unchanged.
        strAOPSelected = sprDetail_Sheet1.Cells(e.Row, 0).Text
        If strAOPSelected.Contains("|") Then
            sprDetail_Sheet1.Cells(e.Row, 0).Text = Trim(Split(strAOPSelected, "|")(0))
            sprDetail_Sheet1.Cells(e.Row, 1).Text = Trim(Split(strAOPSelected, "|")(1))

            Dim rdr As SqlClient.SqlDataReader
            Dim rdrMysql As MySql.Data.MySqlClient.MySqlDataReader

            ' blnIsMySql selects the reader type. Both paths run the same query and fill the same
            ' cells.
            If Not blnIsMySql Then
                '  Load Assessee Info

                If sprDetail_Sheet1.Cells(e.Row, 1).Text <> "" Then
                    StrSql = "Select PAFlat,PAPremises,PARoad,PAArea,PATown,PADistrict,PAState,PAPin,status,AadharNo,TrustReg from AssesseeInfo where PAN='" & sprDetail_Sheet1.Cells(e.Row, 1).Text.Replace("'", "''") & "'"
                    rdr = GetReader(StrSql)
                    If rdr.HasRows Then
                        rdr.Read()
                        ' A "Limited Liability Firm" status is shown as "LLP", and its TrustReg
                        ' value goes into column 14. Any other status is shown in upper case and
                        ' column 14 is left unchanged.
                        If rdr.Item("status").ToString = "Limited Liability Firm" Then
                            sprDetail_Sheet1.Cells(e.Row, 2).Text = "LLP"
                            sprDetail_Sheet1.Cells(e.Row, 14).Text = rdr.Item("TrustReg").ToString
                        Else
                            sprDetail_Sheet1.Cells(e.Row, 2).Text = UCase(rdr.Item("status").ToString)
                        End If
                        ' The address parts are joined in order with no separators between them,
                        ' for example "12" and "Main Rd" become "12Main Rd".
                        strAOPSelected = rdr.Item("PAFlat").ToString
                        strAOPSelected = strAOPSelected & rdr.Item("PAPremises").ToString
                        strAOPSelected = strAOPSelected & rdr.Item("PARoad").ToString
                        strAOPSelected = strAOPSelected & rdr.Item("PAArea").ToString
                        strAOPSelected = strAOPSelected & rdr.Item("PATown").ToString
                        sprDetail_Sheet1.Cells(e.Row, 3).Text = strAOPSelected
                        sprDetail_Sheet1.Cells(e.Row, 4).Text = rdr.Item("PADistrict").ToString
                        sprDetail_Sheet1.Cells(e.Row, 5).Text = rdr.Item("PAState").ToString
                        sprDetail_Sheet1.Cells(e.Row, 6).Text = rdr.Item("PAPin").ToString
                        sprDetail_Sheet1.Cells(e.Row, 16).Text = rdr.Item("AadharNo").ToString

                    End If
                    rdr.Close()
                End If
            Else
                If sprDetail_Sheet1.Cells(e.Row, 1).Text <> "" Then
                    ' MySQL treats backslash as an escape character in string literals, so
                    ' backslashes are doubled here before quotes are doubled. The SQL Server path
                    ' doubles only quotes.
                    StrSql = "Select PAFlat,PAPremises,PARoad,PAArea,PATown,PADistrict,PAState,PAPin,status,AadharNo,TrustReg from AssesseeInfo where PAN='" & sprDetail_Sheet1.Cells(e.Row, 1).Text.Replace("\", "\\").Replace("'", "''") & "'"
                    rdrMysql = GetReaderMysql(StrSql)
                    If rdrMysql.HasRows Then
                        rdrMysql.Read()
                        If rdrMysql.Item("status").ToString = "Limited Liability Firm" Then
                            sprDetail_Sheet1.Cells(e.Row, 2).Text = "LLP"
                            sprDetail_Sheet1.Cells(e.Row, 14).Text = rdrMysql.Item("TrustReg").ToString
                        Else
                            sprDetail_Sheet1.Cells(e.Row, 2).Text = UCase(rdrMysql.Item("status").ToString)
                        End If

                        strAOPSelected = rdrMysql.Item("PAFlat").ToString
                        strAOPSelected = strAOPSelected & rdrMysql.Item("PAPremises").ToString
                        strAOPSelected = strAOPSelected & rdrMysql.Item("PARoad").ToString
                        strAOPSelected = strAOPSelected & rdrMysql.Item("PAArea").ToString
                        strAOPSelected = strAOPSelected & rdrMysql.Item("PATown").ToString
                        sprDetail_Sheet1.Cells(e.Row, 3).Text = strAOPSelected

                        sprDetail_Sheet1.Cells(e.Row, 4).Text = rdrMysql.Item("PADistrict").ToString
                        sprDetail_Sheet1.Cells(e.Row, 5).Text = rdrMysql.Item("PAState").ToString
                        sprDetail_Sheet1.Cells(e.Row, 6).Text = rdrMysql.Item("PAPin").ToString
                        sprDetail_Sheet1.Cells(e.Row, 16).Text = rdrMysql.Item("AadharNo").ToString

                    End If
                    rdrMysql.Close()
                End If
            End If
        End If

        ' A Tab is sent even when nothing was split, so focus always moves on from column 0 after
        ' the list closes.
        SendKeys.Send("{Tab}")
    End Sub

    Private Sub chkAOPSharesDetermined_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAOPSharesDetermined.CheckedChanged
        ' Unchecking chkAOPSharesDetermined clears and locks chkAOPMemIncomeExceeds, so a saved
        ' row never has AOPMemIncomeExceeds True while AOPSharesDetermined is False.
        If chkAOPSharesDetermined.Checked = False Then
            chkAOPMemIncomeExceeds.Checked = False
            chkAOPMemIncomeExceeds.Enabled = False
        Else
            chkAOPMemIncomeExceeds.Enabled = True
        End If
    End Sub

    Private Sub btnCopyData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopyData.Click
        ' This only fills the dialog from the previous year. The values reach the database under
        ' the current year only when OK is pressed.
        LoadAOPDetails(strPrevAY)
    End Sub
End Class
