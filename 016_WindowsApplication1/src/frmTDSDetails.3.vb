' Shows the tax deducted or collected at source for one assessee and assessment year in two
' spreadsheet grids: sprTDS for the assessee's own entries and sprOtherPerson for rows whose
' TDSFor is 'Other'. The text boxes beside the grids hold running totals. Load fills the year
' combo and a deductor drop-down from SQL Server or MySQL, depending on blnIsMySql. LoadData reads
' TDSDetails rows and places them in the grids, either one row per record or summed per deductor.
' The edit handlers recompute claimed amounts and set blnFormChange, which the close paths check
' before saving, and CalculateTDS must run before the totals are passed to frmTaxDetail on close.
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread
Imports FarPoint.Win
Imports System.Data.SqlClient
Partial Public Class frmTDSDetails
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Recomputes each row's carry-forward or spouse share and rebuilds the five totals from all
    ''' non-empty rows of sprTDS. Example: brought forward 100, deducted 500, claimed 400 gives
    ''' carry-forward 100 + 500 - 400 = 200; if column 13 is "Yes", the spouse amount is 500 - 400 =
    ''' 100 and carry-forward is 0.
    ''' </summary>
    Private Sub CalculateTDS()
        ' If an error is raised partway through the loop, the handler logs and reports it, then
        ' leaves the sub, so the totals keep whatever they had summed up to the failing row.
        On Error GoTo ERR1
        Dim i As Long

        ' The totals are reset to zero first so that repeated calls do not add the same rows
        ' twice.
        txtTotalTDS.Text = 0
        txtClaimed.Text = 0
        txtbftds.Text = 0
        txtCarryfd.Text = 0
        txtPaidAmt.Text = 0
        For i = 0 To sprTDS_Sheet1.NonEmptyRowCount - 1

            ' Only the exact text "Yes" takes the spouse branch; any other text, including an
            ' empty cell, is treated as the assessee's own deduction.
            If sprTDS_Sheet1.Cells(i, 13).Text = "Yes" Then
                ' In the spouse branch, brought-forward column 8 is not part of the spouse amount,
                ' and carry-forward is forced to zero.
                sprTDS_Sheet1.Cells(i, 14).Value = Val(sprTDS_Sheet1.Cells(i, 10).Value) - Val(sprTDS_Sheet1.Cells(i, 11).Value)
                sprTDS_Sheet1.Cells(i, 12).Value = 0
            Else
                sprTDS_Sheet1.Cells(i, 12).Value = Val(sprTDS_Sheet1.Cells(i, 8).Value) + Val(sprTDS_Sheet1.Cells(i, 10).Value) - Val(sprTDS_Sheet1.Cells(i, 11).Value)
                sprTDS_Sheet1.Cells(i, 14).Value = 0
            End If
            ' The totals are summed after column 12 has been rewritten above, so txtCarryfd
            ' reflects the recomputed carry-forward and not the loaded value.
            txtbftds.Text = Val(txtbftds.Text) + Val(sprTDS_Sheet1.Cells(i, 8).Value)
            txtPaidAmt.Text = Val(txtPaidAmt.Text) + Val(sprTDS_Sheet1.Cells(i, 9).Value)
            txtTotalTDS.Text = Val(txtTotalTDS.Text) + Val(sprTDS_Sheet1.Cells(i, 10).Value)
            txtClaimed.Text = Val(txtClaimed.Text) + Val(sprTDS_Sheet1.Cells(i, 11).Value)
            txtCarryfd.Text = Val(txtCarryfd.Text) + Val(sprTDS_Sheet1.Cells(i, 12).Value)
        Next
ExitErr1:
        Exit Sub
ERR1:
        Call ClsError.LogError("frmTDSDetails - CalculateTDS()")
        Call ClsError.ReportErrors()
        Resume ExitErr1
    End Sub

    Private Sub frmTDSDetails_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Only an unsaved edit triggers the prompt. The form closes whether the answer is Yes or
        ' No, because no Cancel is offered.
        If blnFormChange = True Then
            If MsgBox("Do you want to save Data", MsgBoxStyle.YesNo, "TaxPro IT") = MsgBoxResult.Yes Then
                Call TsbSave_Click(sender, New System.EventArgs)
            End If
        End If

    End Sub

    Private Sub frmTDSDetails_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    Private Sub sprTDS_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles sprTDS.KeyDown

        ' The Alt shortcuts compare KeyCode against Keys values: 68 is D (delete row), 83 is S
        ' (save), 67 is C (close), 80 is P and 86 is V (both preview), 73 is I (26AS), and 70 is
        ' F. Each branch exits, so one keypress runs at most one action.
        If e.Alt = True And e.KeyCode = 68 Then
            ' Removes the active row, then calls the sheet's change handler directly with Nothing
            ' as its event arguments so the deletion is handled like an edit.
            sprTDS_Sheet1.Rows.Remove(sprTDS_Sheet1.ActiveRowIndex, 1)
            sprTDS_Change(sender, Nothing)
            Exit Sub
        End If

        If e.Alt = True And e.KeyCode = 83 Then
            TsbSave_Click(sender, e)
            Exit Sub
        End If

        If e.Alt = True And e.KeyCode = 67 Then
            TsbClose_Click(sender, e)
            Exit Sub
        End If

        If e.Alt = True And e.KeyCode = 80 Then
            TsbPreview_Click(sender, e)
            Exit Sub
        End If

        If e.Alt = True And e.KeyCode = 86 Then
            TsbPreview_Click(sender, e)
            Exit Sub
        End If

        If e.Alt = True And e.KeyCode = 73 Then
            Tsb26AS_Click(sender, e)
            Exit Sub
        End If

        If e.Alt = True And e.KeyCode = 70 Then
            TsbFillDIT_Click(sender, e)
            Exit Sub
        End If
    End Sub

    Private Sub sprTDS_EditChange(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprTDS.EditChange

        ' While brought-forward (column 8) or tax deducted (column 10) is being edited, claimed
        ' (column 11) is reset to their sum. Example: 100 and 500 give 600.
        If e.Column = 8 Or e.Column = 10 Then
            sprTDS_Sheet1.Cells(e.Row, 11).Value = Val(sprTDS_Sheet1.Cells(e.Row, 8).Value) + Val(sprTDS_Sheet1.Cells(e.Row, 10).Value)
        End If
        ' Any edit, in any column, marks the form as changed so that closing can offer to save.
        blnFormChange = True

    End Sub

    Private Sub sprOtherPerson_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprOtherPerson.Advance
        ' The sheet grows by one row only when the advance is forward, so moving past the last
        ' cell gives a fresh row to type into.
        If e.AdvanceNext = True Then
            sprOtherPerson_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprOtherPerson_EditChange(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprOtherPerson.EditChange
        ' Uses the same rule as sprTDS, where claimed is set to brought-forward plus deducted.
        If e.Column = 8 Or e.Column = 10 Then
            sprOtherPerson_Sheet1.Cells(e.Row, 11).Value = Val(sprOtherPerson_Sheet1.Cells(e.Row, 8).Value) + Val(sprOtherPerson_Sheet1.Cells(e.Row, 10).Value)
        ElseIf e.Column = 11 Then
            sprOtherPerson_Sheet1.Cells(e.Row, 12).Value = Val(sprOtherPerson_Sheet1.Cells(e.Row, 10).Value) - Val(sprOtherPerson_Sheet1.Cells(e.Row, 11).Value)
        End If
        blnFormChange = True
    End Sub

    Private Sub frmTDSDetails_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim i As Integer

        ' Cleared before the grids are filled, so filling them on load does not count as a user
        ' change.
        blnFormChange = False
        Call TextBackColor(Panel1)
        Call TextBackColor(Panel3)

        With cboAY
            ' The combo lists every year in strAYList and starts on strAY. LoadData later reads
            ' cboAY.Text for the title and for the AY filter.
            .Items.AddRange(strAYList)
            .Text = strAY
        End With

        sprTDS.Dock = DockStyle.Fill
        ' Collects each distinct deductor name and TAN already stored for this assessee, across
        ' all years, to offer as choices in the deductor column.
        StrSql = "select distinct DeductorName,DeductorTAN from TDSDetails where AssesseeNo=" & intAssesseeNo.ToString & ""

        If blnIsMySql = False Then
            ' The shared connection is opened only if it is not already open, and it is left open
            ' afterwards for other callers.
            If cnTPIT.State = ConnectionState.Open Then
            Else
                cnTPIT.Open()
            End If
            Dim cmd As New SqlCommand(StrSql, cnTPIT)
            Dim reader As SqlDataReader = cmd.ExecuteReader()
            If reader.HasRows Then

                i = 0

                Dim col As New ArrayList
                While reader.Read()
                    ' Each choice is the name and TAN joined with " | ", so choosing an item puts
                    ' both into the deductor-name cell.
                    col.Add(reader("DeductorName").ToString & " | " & reader("DeductorTAN").ToString & "")
                End While
                Dim comboCellType As New ComboBoxCellType
                Dim sa As String() = DirectCast(col.ToArray(GetType(String)), String())
                comboCellType.Items = sa
                comboCellType.ListOffset = 0
                comboCellType.ListWidth = 0
                ' Editable lets the user type a deductor who is not in the list. MaxDrop 20 limits
                ' how many entries the drop-down shows at once.
                comboCellType.MaxDrop = 20
                comboCellType.Editable = True
                ' This is set only when the query returns rows. With no earlier deductors, column
                ' 2 keeps its designer cell type.
                sprTDS_Sheet1.Columns(2).CellType = comboCellType

            End If
            reader.Close()
        Else
            If cnTPITMysql.State = ConnectionState.Open Then
            Else
                cnTPITMysql.Open()
            End If

            ' The MySQL path builds the same drop-down through GetReaderMysql instead of a
            ' SqlCommand.
            Dim readerMysql As MySql.Data.MySqlClient.MySqlDataReader = GetReaderMysql(StrSql)
            If readerMysql.HasRows Then

                i = 0

                Dim col As New ArrayList
                While readerMysql.Read()
                    col.Add(readerMysql("DeductorName").ToString & " | " & readerMysql("DeductorTAN").ToString & "")
                End While
                Dim comboCellType As New ComboBoxCellType
                Dim sa As String() = DirectCast(col.ToArray(GetType(String)), String())
                comboCellType.Items = sa
                comboCellType.ListOffset = 0
                comboCellType.ListWidth = 0
                comboCellType.MaxDrop = 20
                comboCellType.Editable = True
                sprTDS_Sheet1.Columns(2).CellType = comboCellType

            End If
            readerMysql.Close()
        End If

        sprTDS.Focus()

        ' Puts the cursor in column 0 of the first row after the last non-empty one, which is
        ' where a new entry goes.
        sprTDS_Sheet1.SetActiveCell(sprTDS_Sheet1.NonEmptyRowCount, 0)
        Call Check26ASImportDate()

    End Sub

    ''' <summary>
    ''' Fills the grids and totals for the selected year. With blnEmployerwise False, each stored
    ''' record becomes one row and 'Other' records go to sprOtherPerson. With True, the amounts are
    ''' summed per deductor group, and only sprTDS is refilled.
    ''' </summary>
    Private Sub LoadData(Optional ByVal blnEmployerwise As Boolean = False)
        Dim odrRows() As DataRow
        On Error GoTo ERR1
        Me.Text = "TaxPro IT - TDS / TCS Details - A.Y. " & cboAY.Text & " - " & strAssesseeName & " (" & strAssesseeStatus & " )"

        Dim dr As DataRow
        Dim i As Integer

        ' Only the rows that currently hold data are cleared. The sheet keeps its row count, so a
        ' shorter result leaves empty rows at the end.
        sprTDS_Sheet1.ClearRange(0, 0, sprTDS_Sheet1.NonEmptyRowCount, sprTDS_Sheet1.ColumnCount, True)

        ' Blank text works as zero here, because Val("") returns 0 when the first row is added to
        ' each total.
        txtbftds.Text = ""
        txtTotalTDS.Text = ""
        txtClaimed.Text = ""
        txtCarryfd.Text = ""
        txtPaidAmt.Text = ""

        If blnEmployerwise = True Then
            ' The grouped query sums the six amount columns over records with the same TAN, type,
            ' deducted year, section, description, name and certificate number, and it includes
            ' only records with no TDSFor. Apostrophes in the year are doubled so the text stays
            ' inside its SQL quotes.
            StrSql = "select Description,TDSTCS,DeductorName,DeductorTAN,sum(AmountPaid) as AmountPaid,sum(TaxDeducted) as TaxDeducted,sum(TaxDeposited) as TaxDeposited,sum(AmountClaimed) as AmountClaimed,CertificateNo,DeductedYear,Section,sum(AmountBroughtfd) as AmountBroughtfd,sum(AmountCarryfd) as AmountCarryfd from TDSDetails where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & cboAY.Text.Replace("'", "''") & "' and (TDSFor='' OR TDSFor IS NULL) group by DeductorTAN,TDSTCS,DeductedYear,Section,Description,DeductorName,CertificateNo,DeductedYear order by DeductorTAN"
        Else
            StrSql = "select * from TDSDetails where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & cboAY.Text.Replace("'", "''") & "' order by DeductorTAN"
        End If

        Dim dtCheck As DataTable = GetTable(StrSql)

        i = 0
        If blnEmployerwise = False Then
            ' Records with an empty or null TDSFor belong to the assessee, and those marked
            ' 'Other' are loaded into the second grid below.
            odrRows = dtCheck.Select("TDSFor='' or TDSFor is NULL")
            If odrRows.Length > 0 Then
                ' Missing rows are inserted before the last row. Example: with RowCount 10 and 14
                ' records, 4 rows are added at index 9, which gives 14.
                If odrRows.Length > sprTDS_Sheet1.RowCount Then sprTDS_Sheet1.Rows.Add(sprTDS_Sheet1.RowCount - 1, odrRows.Length - sprTDS_Sheet1.RowCount)
                For Each dr In odrRows
                    sprTDS_Sheet1.Cells(i, 0).Text = dr("Description").ToString
                    sprTDS_Sheet1.Cells(i, 1).Text = dr("TDSTCS").ToString
                    sprTDS_Sheet1.Cells(i, 2).Text = dr("DeductorName").ToString
                    sprTDS_Sheet1.Cells(i, 3).Text = dr("DeductorTAN").ToString
                    sprTDS_Sheet1.Cells(i, 4).Text = dr("Section").ToString
                    sprTDS_Sheet1.Cells(i, 5).Text = dr("TransactionDate").ToString
                    sprTDS_Sheet1.Cells(i, 6).Text = dr("CertificateNo").ToString
                    sprTDS_Sheet1.Cells(i, 7).Text = dr("DeductedYear").ToString
                    sprTDS_Sheet1.Cells(i, 8).Text = dr("AmountBroughtfd").ToString
                    sprTDS_Sheet1.Cells(i, 9).Text = dr("AmountPaid").ToString
                    sprTDS_Sheet1.Cells(i, 10).Text = dr("TaxDeducted").ToString
                    sprTDS_Sheet1.Cells(i, 11).Text = dr("AmountClaimed").ToString
                    sprTDS_Sheet1.Cells(i, 12).Text = dr("AmountCarryfd").ToString
                    sprTDS_Sheet1.Cells(i, 13).Text = dr("TDSSpouse").ToString
                    sprTDS_Sheet1.Cells(i, 14).Text = dr("SpouseAmount").ToString
                    sprTDS_Sheet1.Cells(i, 15).Text = dr("SpousePAN").ToString
                    sprTDS_Sheet1.Cells(i, 16).Text = dr("SpouseInc").ToString

                    ' These totals add up the stored amounts as loaded, and no carry-forward or
                    ' spouse rule is applied to them here.
                    txtbftds.Text = Val(txtbftds.Text) + Val(sprTDS_Sheet1.Cells(i, 8).Value)
                    txtPaidAmt.Text = Val(txtPaidAmt.Text) + Val(sprTDS_Sheet1.Cells(i, 9).Value)
                    txtTotalTDS.Text = Val(txtTotalTDS.Text) + Val(sprTDS_Sheet1.Cells(i, 10).Value)
                    txtClaimed.Text = Val(txtClaimed.Text) + Val(sprTDS_Sheet1.Cells(i, 11).Value)
                    txtCarryfd.Text = Val(txtCarryfd.Text) + Val(sprTDS_Sheet1.Cells(i, 12).Value)

                    i = i + 1
                Next
            End If

            txtOthPerTDS.Text = 0
            ' Setting the count to 0 and then to 5 discards the old rows and leaves five blank
            ' ones before any 'Other' records are written.
            sprOtherPerson_Sheet1.RowCount = 0
            sprOtherPerson_Sheet1.RowCount = 5

            odrRows = Nothing
            odrRows = dtCheck.Select("TDSFor='Other'")
            If odrRows.Length > 0 Then
                If odrRows.Length > sprOtherPerson_Sheet1.RowCount Then sprOtherPerson_Sheet1.Rows.Add(sprOtherPerson_Sheet1.RowCount - 1, odrRows.Length - sprOtherPerson_Sheet1.RowCount)
                i = 0
                For Each dr In odrRows
                    sprOtherPerson_Sheet1.Cells(i, 0).Text = dr("Description").ToString
                    sprOtherPerson_Sheet1.Cells(i, 1).Text = dr("TDSTCS").ToString
                    sprOtherPerson_Sheet1.Cells(i, 2).Text = dr("DeductorName").ToString
                    sprOtherPerson_Sheet1.Cells(i, 3).Text = dr("DeductorTAN").ToString
                    sprOtherPerson_Sheet1.Cells(i, 4).Text = dr("Section").ToString
                    sprOtherPerson_Sheet1.Cells(i, 5).Text = dr("TransactionDate").ToString
                    sprOtherPerson_Sheet1.Cells(i, 6).Text = dr("CertificateNo").ToString
                    sprOtherPerson_Sheet1.Cells(i, 7).Text = dr("DeductedYear").ToString
                    sprOtherPerson_Sheet1.Cells(i, 8).Text = dr("AmountBroughtfd").ToString
                    sprOtherPerson_Sheet1.Cells(i, 9).Text = dr("AmountPaid").ToString
                    sprOtherPerson_Sheet1.Cells(i, 10).Text = dr("TaxDeducted").ToString
                    sprOtherPerson_Sheet1.Cells(i, 11).Text = dr("AmountClaimed").ToString
                    sprOtherPerson_Sheet1.Cells(i, 12).Text = dr("AmountCarryfd").ToString
                    sprOtherPerson_Sheet1.Cells(i, 13).Text = dr("OthIncome").ToString
                    sprOtherPerson_Sheet1.Cells(i, 14).Text = dr("OthPAN").ToString

                    ' The other-person total adds up only the claimed column (11) of each 'Other'
                    ' record.
                    txtOthPerTDS.Text = Val(txtOthPerTDS.Text) + Val(sprOtherPerson_Sheet1.Cells(i, 11).Value)
                    i = i + 1
                Next
            End If
        Else
            If dtCheck.Rows.Count > 0 Then
                ' Uses the same growth rule as above, applied to the grouped result.
                If dtCheck.Rows.Count > sprTDS_Sheet1.RowCount Then sprTDS_Sheet1.Rows.Add(sprTDS_Sheet1.RowCount - 1, dtCheck.Rows.Count - sprTDS_Sheet1.RowCount)

                For i = 0 To dtCheck.Rows.Count - 1
                    sprTDS_Sheet1.Cells(i, 0).Text = dtCheck.Rows(i)("Description").ToString
                    sprTDS_Sheet1.Cells(i, 1).Text = dtCheck.Rows(i)("TDSTCS").ToString
                    sprTDS_Sheet1.Cells(i, 2).Text = dtCheck.Rows(i)("DeductorName").ToString
                    sprTDS_Sheet1.Cells(i, 3).Text = dtCheck.Rows(i)("DeductorTAN").ToString
                    sprTDS_Sheet1.Cells(i, 4).Text = dtCheck.Rows(i)("Section").ToString
                    If blnEmployerwise = False Then
                        sprTDS_Sheet1.Cells(i, 5).Text = dtCheck.Rows(i)("TransactionDate").ToString
                    End If

                    sprTDS_Sheet1.Cells(i, 6).Text = dtCheck.Rows(i)("CertificateNo").ToString
                    sprTDS_Sheet1.Cells(i, 7).Text = dtCheck.Rows(i)("DeductedYear").ToString
                    ' The grouped rows fill columns 0 to 12 and leave TransactionDate and the
                    ' spouse columns 13 to 16 blank, because the query does not return those
                    ' values.
                    sprTDS_Sheet1.Cells(i, 8).Text = dtCheck.Rows(i)("AmountBroughtfd").ToString
                    sprTDS_Sheet1.Cells(i, 9).Text = dtCheck.Rows(i)("AmountPaid").ToString
                    sprTDS_Sheet1.Cells(i, 10).Text = dtCheck.Rows(i)("TaxDeducted").ToString
                    sprTDS_Sheet1.Cells(i, 11).Text = dtCheck.Rows(i)("AmountClaimed").ToString
                    sprTDS_Sheet1.Cells(i, 12).Text = dtCheck.Rows(i)("AmountCarryfd").ToString


                    txtbftds.Text = Val(txtbftds.Text) + Val(sprTDS_Sheet1.Cells(i, 8).Value)
                    txtPaidAmt.Text = Val(txtPaidAmt.Text) + Val(sprTDS_Sheet1.Cells(i, 9).Value)
                    txtTotalTDS.Text = Val(txtTotalTDS.Text) + Val(sprTDS_Sheet1.Cells(i, 10).Value)
                    txtClaimed.Text = Val(txtClaimed.Text) + Val(sprTDS_Sheet1.Cells(i, 11).Value)
                    txtCarryfd.Text = Val(txtCarryfd.Text) + Val(sprTDS_Sheet1.Cells(i, 12).Value)
                Next
            End If
        End If
        ' The alternating row colour is applied after filling, so it covers any rows added above.
        SetSpreadAlternatingRowColor(sprTDS_Sheet1)
ExitErr1:
        Exit Sub
ERR1:
        ' The text logged is the Load handler's name, even though the error came from LoadData.
        Call ClsError.LogError("frmTDSDetails - frmTDSDetails_Load")
        Call ClsError.ReportErrors()
        Resume ExitErr1
    End Sub

    Private Sub TsbClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TsbClose.Click
        ' Saves first and clears the flag, so the FormClosing prompt does not ask again when
        ' Me.Close runs.
        If blnFormChange = True Then
            TsbSave_Click(sender, e)
            blnFormChange = False
        End If
        ' Recomputes the rows and totals so that the claimed total passed on below reflects the
        ' current grid values.
        Call CalculateTDS()
        If frmTaxDetail.Visible = True Then
            ' The TDS figure passed to the open tax form is the assessee's claimed total plus the
            ' other-person total. Example: 4000 + 500 gives 4500. Interest under 234C, 234A and
            ' 234B is then recalculated in that order.
            frmTaxDetail.txtTDS.Text = Val(txtClaimed.Text) + Val(txtOthPerTDS.Text)
            frmTaxDetail.CalculateInterest234C()
            frmTaxDetail.CalculateInterest234A()
            frmTaxDetail.CalculateInterest234B()
        End If
        Me.Close()
    End Sub

End Class
