' Event handlers and loaders for a TDS/TCS details form with two FarPoint Spread grids: sprTDS
' holds the assessee's own entries and sprOtherPerson holds entries whose TDSFor is 'Other'.
' LoadData reads TDSDetails rows for the current assessee and assessment year, either one grid row
' per record or summed per deductor, and totals the amount columns into the summary text boxes as
' it fills them. Within a row, EditChange derives the claimed and carried-forward amounts, while
' Change and ComboCloseUp call CalculateTDS to rebuild the carry-forward of non-spouse rows and
' every total. The shared blnFormChange flag is cleared on Load, set by grid edits and checked in
' FormClosing to offer a save.
Imports FarPoint.Win.Spread
Imports MySql.Data.MySqlClient
Imports BriteRexMain
Imports System.Data.SqlClient
Imports System.IO

Partial Public Class frmTDSDetails
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fires when the cursor leaves a cell through the grid's advance behaviour; moving forward
    ''' past the end grows the grid so entry can continue on a fresh line.
    ''' </summary>
    Private Sub sprTDS_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprTDS.Advance
        'Key press other than tab
        If e.AdvanceNext = True Then
            ' The new row is appended after the current last row, so the grid only grows here and
            ' never reuses earlier blank rows.
            sprTDS_Sheet1.RowCount += 1
        End If
    End Sub

    ''' <summary>
    ''' Runs when a cell value is committed, and also from sprTDS_KeyDown after a row is deleted,
    ''' where e is Nothing; e is not read here, so that call works.
    ''' </summary>
    Private Sub sprTDS_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprTDS.Change
        blnFormChange = True
        ' Totals and carry-forward figures are rebuilt from the whole grid instead of adjusted by
        ' the changed cell, so they stay consistent after deletes too.
        CalculateTDS()
    End Sub

    ''' <summary>
    ''' Column 2 lists deductors as "Name | TAN", column 13 is the spouse Yes/No choice, and any
    ''' other combo column only moves focus on.
    ''' </summary>
    Private Sub sprTDS_ComboCloseUp(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprTDS.ComboCloseUp
        If e.Column = 2 Then
            Dim strTempSplit() As String
            Dim strDeductor$

            strDeductor = sprTDS_Sheet1.Cells(e.Row, 2).Text
            ' A typed name without the separator is left as entered and column 3 is not touched,
            ' which lets a new deductor be keyed by hand.
            If strDeductor.Contains("|") Then
                ' For "Alpha Traders | X1" the parts are "Alpha Traders " and " X1", and Trim
                ' removes the spaces the Load list put around the bar; if a name holds its own
                ' bar, only the first two parts are used.
                strTempSplit = Split(strDeductor, "|")
                sprTDS_Sheet1.Cells(e.Row, 2).Text = Trim(strTempSplit(0)) 'Deductor Name
                sprTDS_Sheet1.Cells(e.Row, 3).Text = Trim(strTempSplit(1)) 'Deductor TAN
            End If
        ElseIf e.Column = 13 Then
            CalculateTDS()
        End If
        ' The synthetic Tab moves focus to the next cell after a choice, so keyboard entry
        ' continues without leaving the combo open.
        SendKeys.Send("{Tab}")
    End Sub

    ''' <summary>
    ''' Column layout used here: 8 brought forward, 9 amount paid, 10 tax deducted, 11 claimed, 12
    ''' carried forward, 13 spouse flag, 14 spouse amount.
    ''' </summary>
    Private Sub CalculateTDS()
        On Error GoTo L1
        Dim intRow As Long

        ' Totals start from zero and are rebuilt in full on every call; if an error stops the loop
        ' partway, the boxes keep the partial sums.
        txtTotalTDS.Text = 0
        txtClaimed.Text = 0
        txtbftds.Text = 0
        txtCarryfd.Text = 0
        txtPaidAmt.Text = 0

        ' NonEmptyRowCount reaches the last row holding any data, so blank rows between entries
        ' are still visited and add nothing.
        For intRow = 0 To sprTDS_Sheet1.NonEmptyRowCount - 1
            ' Rows marked "Yes" keep the carry-forward and spouse amount set in EditChange; only
            ' rows not assigned to the spouse are recomputed.
            If sprTDS_Sheet1.Cells(intRow, 13).Text = "Yes" Then
            Else
                ' Carry forward is brought forward plus deducted minus claimed, e.g. 500 + 1000 -
                ' 1200 = 300, and the spouse share is zeroed.
                sprTDS_Sheet1.Cells(intRow, 12).Value = Val(sprTDS_Sheet1.Cells(intRow, 8).Value) + Val(sprTDS_Sheet1.Cells(intRow, 10).Value) - Val(sprTDS_Sheet1.Cells(intRow, 11).Value)
                sprTDS_Sheet1.Cells(intRow, 14).Value = 0
            End If
            ' Summing happens after the recompute above, so the carry-forward total reflects the
            ' figure just written to column 12.
            txtbftds.Text = Val(txtbftds.Text) + Val(sprTDS_Sheet1.Cells(intRow, 8).Value)
            txtPaidAmt.Text = Val(txtPaidAmt.Text) + Val(sprTDS_Sheet1.Cells(intRow, 9).Value)
            txtTotalTDS.Text = Val(txtTotalTDS.Text) + Val(sprTDS_Sheet1.Cells(intRow, 10).Value)
            txtClaimed.Text = Val(txtClaimed.Text) + Val(sprTDS_Sheet1.Cells(intRow, 11).Value)
            txtCarryfd.Text = Val(txtCarryfd.Text) + Val(sprTDS_Sheet1.Cells(intRow, 12).Value)
        Next intRow
L0:
        Exit Sub
' Errors are logged under this method's name and shown, then Resume L0 leaves the sub without
' retrying the failed row.
L1:
        ClsError.LogError("frmTDSDetails - CalculateTDS()")
        ClsError.ReportErrors()
        Resume L0
    End Sub

    ''' <summary>
    ''' Closing is never cancelled here; a Yes answer saves first and the form then closes whether
    ''' the save succeeded or not.
    ''' </summary>
    Private Sub frmTDSDetails_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If blnFormChange = True Then
            If MsgBox("Do you want to save Data", MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton1, "TaxPro IT") = MsgBoxResult.Yes Then
                TsbSave_Click(sender, New System.EventArgs())
            End If
        End If
    End Sub

    ''' <summary>
    ''' Escape closes through the normal path, so FormClosing still offers to save unsaved edits.
    ''' </summary>
    Private Sub frmTDSDetails_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Alt shortcuts on the grid call the toolbar handlers directly, giving the same result as
    ''' clicking the buttons.
    ''' </summary>
    Private Sub sprTDS_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles sprTDS.KeyDown
        If e.Alt = True AndAlso e.KeyCode = Keys.D Then
            ' Removes only the active row; sprTDS_Change is then called by hand because the
            ' removal is followed by a manual refresh of the flag and totals.
            sprTDS_Sheet1.Rows.Remove(sprTDS_Sheet1.ActiveRowIndex, 1)
            sprTDS_Change(sender, Nothing)
        ElseIf e.Alt = True AndAlso e.KeyCode = Keys.S Then
            TsbSave_Click(sender, e)
        ElseIf e.Alt = True AndAlso e.KeyCode = Keys.C Then
            TsbClose_Click(sender, e)
        ElseIf e.Alt = True AndAlso e.KeyCode = Keys.P Then
            ' Alt+P and Alt+V both open the preview.
            TsbPreview_Click(sender, e)
        ElseIf e.Alt = True AndAlso e.KeyCode = Keys.V Then
            TsbPreview_Click(sender, e)
        ElseIf e.Alt = True AndAlso e.KeyCode = Keys.I Then
            Tsb26AS_Click(sender, e)
        ElseIf e.Alt = True AndAlso e.KeyCode = Keys.F Then
            TsbFillDIT_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Runs on each keystroke while a cell is edited, so the derived cells follow the typing before
    ''' the value is committed.
    ''' </summary>
    Private Sub sprTDS_EditChange(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprTDS.EditChange
        ' Changing brought forward or deducted resets claimed to their full sum, e.g. 200 + 800
        ' gives 1000 claimed, leaving nothing to carry once CalculateTDS runs.
        If e.Column = 8 Or e.Column = 10 Then
            sprTDS_Sheet1.Cells(e.Row, 11).Value = Val(sprTDS_Sheet1.Cells(e.Row, 8).Value) + Val(sprTDS_Sheet1.Cells(e.Row, 10).Value)
        End If
        ' This check is separate from the one above, so column 8 or 10 edits update claimed only
        ' and leave the carry and spouse split to CalculateTDS.
        If e.Column = 13 Then
            If sprTDS_Sheet1.Cells(e.Row, 13).Text = "Yes" Then
                ' With the spouse flag on, the whole unclaimed balance moves to the spouse column
                ' and nothing is carried forward, e.g. 0 + 1000 - 600 gives 400 to the spouse.
                sprTDS_Sheet1.Cells(e.Row, 14).Value = Val(sprTDS_Sheet1.Cells(e.Row, 8).Value) + Val(sprTDS_Sheet1.Cells(e.Row, 10).Value) - Val(sprTDS_Sheet1.Cells(e.Row, 11).Value)
                sprTDS_Sheet1.Cells(e.Row, 12).Value = 0
            Else
                sprTDS_Sheet1.Cells(e.Row, 12).Value = Val(sprTDS_Sheet1.Cells(e.Row, 8).Value) + Val(sprTDS_Sheet1.Cells(e.Row, 10).Value) - Val(sprTDS_Sheet1.Cells(e.Row, 11).Value)
                sprTDS_Sheet1.Cells(e.Row, 14).Value = 0
            End If
        ElseIf e.Column = 14 Then
            ' Editing the spouse amount lowers the carry by that amount, e.g. 0 + 1000 - 600 - 300
            ' = 100 carried forward.
            sprTDS_Sheet1.Cells(e.Row, 12).Value = Val(sprTDS_Sheet1.Cells(e.Row, 8).Value) + Val(sprTDS_Sheet1.Cells(e.Row, 10).Value) - Val(sprTDS_Sheet1.Cells(e.Row, 11).Value) - sprTDS_Sheet1.Cells(e.Row, 14).Value
        End If
        blnFormChange = True
    End Sub

    ''' <summary>
    ''' Grows the other-person grid the same way sprTDS_Advance grows the main grid.
    ''' </summary>
    Private Sub sprOtherPerson_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprOtherPerson.Advance
        'Key press other than tab
        If e.AdvanceNext = True Then
            sprOtherPerson_Sheet1.RowCount += 1
        End If
    End Sub

    ''' <summary>
    ''' Column layout matches the main grid up to 12; 13 and 14 hold the other person's income and
    ''' PAN.
    ''' </summary>
    Private Sub sprOtherPerson_EditChange(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprOtherPerson.EditChange

        ' Brought forward plus deducted becomes the claimed amount, as in the main grid.
        If e.Column = 8 Or e.Column = 10 Then
            sprOtherPerson_Sheet1.Cells(e.Row, 11).Value = Val(sprOtherPerson_Sheet1.Cells(e.Row, 8).Value) + Val(sprOtherPerson_Sheet1.Cells(e.Row, 10).Value)
        ElseIf e.Column = 11 Then
            ' Carry forward here is deducted minus claimed with no brought-forward term, e.g. 1000
            ' - 700 = 300; no totals are recomputed for this grid on edit.
            sprOtherPerson_Sheet1.Cells(e.Row, 12).Value = Val(sprOtherPerson_Sheet1.Cells(e.Row, 10).Value) - Val(sprOtherPerson_Sheet1.Cells(e.Row, 11).Value)
        End If
        blnFormChange = True
    End Sub

    ''' <summary>
    ''' The flag is cleared first so that setup below does not count as a user change.
    ''' </summary>
    Private Sub frmTDSDetails_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        blnFormChange = False
        TextBackColor(Me.Panel1)
        TextBackColor(Me.Panel3)


        ' The year list and the current year come from shared state, and cboAY.Text later drives
        ' the year filter in LoadData.
        cboAY.Items.AddRange(strAYList)
        cboAY.Text = strAY

        sprTDS.Dock = DockStyle.Fill

        ' Deductors are taken from every year stored for this assessee, so names entered in
        ' earlier years can be picked again.
        StrSql = "select distinct DeductorName,DeductorTAN from TDSDetails where AssesseeNo=" & intAssesseeNo.ToString & ""

        ' The same list is built from SQL Server or MySQL depending on the shared flag; both paths
        ' produce identical combo items.
        If blnIsMySql = False Then
            If cnTPIT.State <> ConnectionState.Open Then cnTPIT.Open()
            Dim CmdDeductor As SqlCommand
            Dim rdrDeductor As SqlClient.SqlDataReader
            CmdDeductor = New SqlCommand(StrSql, cnTPIT)
            rdrDeductor = CmdDeductor.ExecuteReader()

            Dim strDeductor() As String
            Dim aryDeductor As New ArrayList
            ' With no stored rows, column 2 keeps whatever cell type it already has.
            If rdrDeductor.HasRows Then
                Dim intRawIndex As Integer = 0
                Do While rdrDeductor.Read()
                    ' Each item joins name and TAN with " | ", the format that sprTDS_ComboCloseUp
                    ' splits back into two cells.
                    aryDeductor.Add(rdrDeductor.Item("DeductorName").ToString() & " | " & rdrDeductor.Item("DeductorTAN").ToString())
                Loop

                Dim cptDeductor As New FarPoint.Win.Spread.CellType.ComboBoxCellType
                strDeductor = DirectCast(aryDeductor.ToArray(GetType(String)), String())
                cptDeductor.Items = strDeductor
                cptDeductor.ListOffset = 0
                cptDeductor.ListWidth = 0
                cptDeductor.MaxDrop = 20
                ' An editable combo accepts text not in the list, so a deductor not yet stored can
                ' still be typed.
                cptDeductor.Editable = True
                Me.sprTDS_Sheet1.Columns(2).CellType = cptDeductor
            End If
            ' The reader is closed before other queries use the shared connection.
            rdrDeductor.Close()
        Else
            ' The connection is opened here if needed before Connect.GetReaderMysql runs the
            ' query.
            If cnTPITMysql.State <> ConnectionState.Open Then cnTPITMysql.Open()
            Dim rdrDeductorm As MySqlDataReader
            rdrDeductorm = Connect.GetReaderMysql(StrSql)

            Dim strDeductor() As String
            Dim aryDeductor As New ArrayList
            If rdrDeductorm.HasRows Then
                Dim intRawIndex As Integer = 0
                Do While rdrDeductorm.Read()
                    aryDeductor.Add(rdrDeductorm.Item("DeductorName").ToString() & " | " & rdrDeductorm.Item("DeductorTAN").ToString())
                Loop

                Dim cptDeductor As New FarPoint.Win.Spread.CellType.ComboBoxCellType
                strDeductor = DirectCast(aryDeductor.ToArray(GetType(String)), String())
                cptDeductor.Items = strDeductor
                cptDeductor.ListOffset = 0
                cptDeductor.ListWidth = 0
                cptDeductor.MaxDrop = 20
                cptDeductor.Editable = True
                Me.sprTDS_Sheet1.Columns(2).CellType = cptDeductor
            End If
            rdrDeductorm.Close()
        End If

        sprTDS.Focus()
        ' NonEmptyRowCount is the index just past the last filled row, so the cursor lands on the
        ' first free row in column 0.
        sprTDS_Sheet1.SetActiveCell(sprTDS_Sheet1.NonEmptyRowCount, 0)

        Check26ASImportDate()
        ' The PDF is looked up by PAN and assessment-year text under the shared folder; when it
        ' exists the link turns red and its tooltip shows the full path.
        If File.Exists(Trim(strSharedFolderPath & "\26AS-PDF\" & frmAssesseeIndex.txtPAN.Text.ToString & "-" & strAYLeft & ".pdf")) = True Then
            lbl26ASPDF.LinkColor = Color.Red
            lbl26ASPDF.Text = "Open 26AS.Pdf"
            ToolTip1.SetToolTip(lbl26ASPDF, strSharedFolderPath & "\26AS-PDF\" & frmAssesseeIndex.txtPAN.Text.ToString & "-" & strAYLeft & ".pdf")
        Else
            lbl26ASPDF.LinkColor = Color.Black
            lbl26ASPDF.Text = "26AS PDF"
        End If

    End Sub

    ''' <summary>
    ''' With blnEmployerwise False each stored record becomes one row and 'Other' records fill the
    ''' second grid; with True amounts are summed per deductor and the second grid is left
    ''' untouched.
    ''' </summary>
    Private Sub LoadData(Optional blnEmployerwise As Boolean = False)
        On Error GoTo L1
        Dim intRow As Integer = 0

        ' The caption shows the selected year and the assessee's name and status.
        Me.Text = "TaxPro IT - TDS / TCS Details - A.Y. " & cboAY.Text & " - " & strAssesseeName & " (" & strAssesseeStatus & " )"

        ' Only cell data in the filled rows is cleared; the row count and formatting stay, and
        ' rows are reused from index 0.
        sprTDS_Sheet1.ClearRange(0, 0, sprTDS_Sheet1.NonEmptyRowCount, sprTDS_Sheet1.ColumnCount, True)
        txtbftds.Text = ""
        txtTotalTDS.Text = ""
        txtClaimed.Text = ""
        txtCarryfd.Text = ""
        txtPaidAmt.Text = ""

        If blnEmployerwise = True Then
            ' Amounts are summed over rows sharing TAN, type, year, section, description, name and
            ' certificate, and only the assessee's own records are included; TransactionDate is
            ' not selected, so column 5 stays blank.
            StrSql = "select Description,TDSTCS,DeductorName,DeductorTAN,sum(AmountPaid) as AmountPaid,sum(TaxDeducted) as TaxDeducted,sum(TaxDeposited) as TaxDeposited,sum(AmountClaimed) as AmountClaimed,CertificateNo,DeductedYear,Section,sum(AmountBroughtfd) as AmountBroughtfd,sum(AmountCarryfd) as AmountCarryfd from TDSDetails where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & cboAY.Text.Replace("'", "''") & "' and (TDSFor='' OR TDSFor IS NULL) group by DeductorTAN,TDSTCS,DeductedYear,Section,Description,DeductorName,CertificateNo,DeductedYear order by DeductorTAN"
        Else
            ' Single quotes in the year text are doubled so they stay inside the SQL string
            ' literal.
            StrSql = "select * from TDSDetails where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & cboAY.Text.Replace("'", "''") & "' order by DeductorTAN"
        End If

        Dim aryTDSDetails As DataTable
        aryTDSDetails = Connect.GetTable(StrSql)


        Dim foundrows() As DataRow

        Dim intRowOth As Integer

        If blnEmployerwise = False Then
            ' Records are split in memory: an empty or null TDSFor goes to the main grid, 'Other'
            ' goes to the second grid, and any other value is shown in neither.
            foundrows = aryTDSDetails.Select("TDSFor='' or TDSFor is NULL")
            If foundrows.Length > 0 Then
                If foundrows.Length > sprTDS_Sheet1.RowCount Then
                    ' Extra rows are inserted before the last row so the grid holds exactly
                    ' enough, e.g. 13 records on a 10-row grid add 3 rows.
                    sprTDS_Sheet1.Rows.Add(sprTDS_Sheet1.RowCount - 1, foundrows.Length - sprTDS_Sheet1.RowCount)
                End If
                For Each dr As DataRow In foundrows
                    sprTDS_Sheet1.Cells(intRow, 0).Text = dr("Description").ToString               'Description
                    sprTDS_Sheet1.Cells(intRow, 1).Text = dr("TDSTCS").ToString   'TDSTCS
                    sprTDS_Sheet1.Cells(intRow, 2).Text = dr("DeductorName").ToString         'Deductor Name
                    sprTDS_Sheet1.Cells(intRow, 3).Text = dr("DeductorTAN").ToString          'Deductor TAN
                    sprTDS_Sheet1.Cells(intRow, 4).Text = dr("Section").ToString
                    sprTDS_Sheet1.Cells(intRow, 5).Text = dr("TransactionDate").ToString                   'Transaction Date
                    sprTDS_Sheet1.Cells(intRow, 6).Text = dr("CertificateNo").ToString
                    sprTDS_Sheet1.Cells(intRow, 7).Text = dr("DeductedYear").ToString
                    sprTDS_Sheet1.Cells(intRow, 8).Text = dr("AmountBroughtfd").ToString
                    sprTDS_Sheet1.Cells(intRow, 9).Text = dr("AmountPaid").ToString
                    sprTDS_Sheet1.Cells(intRow, 10).Text = dr("TaxDeducted").ToString
                    sprTDS_Sheet1.Cells(intRow, 11).Text = dr("AmountClaimed").ToString
                    sprTDS_Sheet1.Cells(intRow, 12).Text = dr("AmountCarryfd").ToString
                    sprTDS_Sheet1.Cells(intRow, 13).Text = dr("TDSSpouse").ToString
                    sprTDS_Sheet1.Cells(intRow, 14).Text = dr("SpouseAmount").ToString
                    sprTDS_Sheet1.Cells(intRow, 15).Text = dr("SpousePAN").ToString
                    sprTDS_Sheet1.Cells(intRow, 16).Text = dr("SpouseInc").ToString
                    ' Totals are built while filling rather than by calling CalculateTDS, so
                    ' stored carry-forward values are shown unchanged.
                    txtbftds.Text = Val(txtbftds.Text) + Val(sprTDS_Sheet1.Cells(intRow, 8).Value)
                    txtPaidAmt.Text = Val(txtPaidAmt.Text) + Val(sprTDS_Sheet1.Cells(intRow, 9).Value)
                    txtTotalTDS.Text = Val(txtTotalTDS.Text) + Val(sprTDS_Sheet1.Cells(intRow, 10).Value)
                    txtClaimed.Text = Val(txtClaimed.Text) + Val(sprTDS_Sheet1.Cells(intRow, 11).Value)
                    txtCarryfd.Text = Val(txtCarryfd.Text) + Val(sprTDS_Sheet1.Cells(intRow, 12).Value)
                    intRow = intRow + 1
                Next dr
            End If

            ' Setting the row count to 0 and then 5 empties the grid and starts it again with five
            ' blank rows.
            txtOthPerTDS.Text = 0
            sprOtherPerson_Sheet1.RowCount = 0
            sprOtherPerson_Sheet1.RowCount = 5
            foundrows = Nothing
            foundrows = aryTDSDetails.Select("TDSFor='Other'")
            If foundrows.Length > 0 Then
                If foundrows.Length > sprOtherPerson_Sheet1.RowCount Then
                    sprOtherPerson_Sheet1.Rows.Add(sprOtherPerson_Sheet1.RowCount - 1, foundrows.Length - sprOtherPerson_Sheet1.RowCount)
                End If
                intRowOth = 0
                For Each dr As DataRow In foundrows
                    sprOtherPerson_Sheet1.Cells(intRowOth, 0).Text = dr("Description").ToString               'Description
                    sprOtherPerson_Sheet1.Cells(intRowOth, 1).Text = dr("TDSTCS").ToString   'TDSTCS
                    sprOtherPerson_Sheet1.Cells(intRowOth, 2).Text = dr("DeductorName").ToString         'Deductor Name
                    sprOtherPerson_Sheet1.Cells(intRowOth, 3).Text = dr("DeductorTAN").ToString          'Deductor TAN
                    sprOtherPerson_Sheet1.Cells(intRowOth, 4).Text = dr("Section").ToString
                    sprOtherPerson_Sheet1.Cells(intRowOth, 5).Text = dr("TransactionDate").ToString                   'Transaction Date
                    sprOtherPerson_Sheet1.Cells(intRowOth, 6).Text = dr("CertificateNo").ToString
                    sprOtherPerson_Sheet1.Cells(intRowOth, 7).Text = dr("DeductedYear").ToString
                    sprOtherPerson_Sheet1.Cells(intRowOth, 8).Text = dr("AmountBroughtfd").ToString
                    sprOtherPerson_Sheet1.Cells(intRowOth, 9).Text = dr("AmountPaid").ToString
                    sprOtherPerson_Sheet1.Cells(intRowOth, 10).Text = dr("TaxDeducted").ToString
                    sprOtherPerson_Sheet1.Cells(intRowOth, 11).Text = dr("AmountClaimed").ToString
                    sprOtherPerson_Sheet1.Cells(intRowOth, 12).Text = dr("AmountCarryfd").ToString
                    sprOtherPerson_Sheet1.Cells(intRowOth, 13).Text = dr("OthIncome").ToString
                    sprOtherPerson_Sheet1.Cells(intRowOth, 14).Text = dr("OthPAN").ToString
                    ' Only the claimed column is totalled for the other person.
                    txtOthPerTDS.Text = Val(txtOthPerTDS.Text) + Val(sprOtherPerson_Sheet1.Cells(intRowOth, 11).Value)
                    intRowOth = intRowOth + 1
                Next dr
            End If
        Else
            If aryTDSDetails.Rows.Count > 0 Then
                If aryTDSDetails.Rows.Count > sprTDS_Sheet1.RowCount Then
                    sprTDS_Sheet1.Rows.Add(sprTDS_Sheet1.RowCount - 1, aryTDSDetails.Rows.Count - sprTDS_Sheet1.RowCount)
                End If
                ' Grid rows match the result rows one to one, since the grid was cleared and grown
                ' above.
                For intRow = 0 To aryTDSDetails.Rows.Count - 1
                    sprTDS_Sheet1.Cells(intRow, 0).Text = aryTDSDetails.Rows(intRow)("Description").ToString               'Description
                    sprTDS_Sheet1.Cells(intRow, 1).Text = aryTDSDetails.Rows(intRow)("TDSTCS").ToString   'TDSTCS
                    sprTDS_Sheet1.Cells(intRow, 2).Text = aryTDSDetails.Rows(intRow)("DeductorName").ToString         'Deductor Name
                    sprTDS_Sheet1.Cells(intRow, 3).Text = aryTDSDetails.Rows(intRow)("DeductorTAN").ToString          'Deductor TAN
                    sprTDS_Sheet1.Cells(intRow, 4).Text = aryTDSDetails.Rows(intRow)("Section").ToString
                    ' This branch runs only when blnEmployerwise is True, so column 5 is not
                    ' written here.
                    If blnEmployerwise = False Then
                        sprTDS_Sheet1.Cells(intRow, 5).Text = aryTDSDetails.Rows(intRow)("TransactionDate").ToString                   'Transaction Date
                    End If
                    sprTDS_Sheet1.Cells(intRow, 6).Text = aryTDSDetails.Rows(intRow)("CertificateNo").ToString
                    sprTDS_Sheet1.Cells(intRow, 7).Text = aryTDSDetails.Rows(intRow)("DeductedYear").ToString
                    sprTDS_Sheet1.Cells(intRow, 8).Text = aryTDSDetails.Rows(intRow)("AmountBroughtfd").ToString
                    sprTDS_Sheet1.Cells(intRow, 9).Text = aryTDSDetails.Rows(intRow)("AmountPaid").ToString
                    sprTDS_Sheet1.Cells(intRow, 10).Text = aryTDSDetails.Rows(intRow)("TaxDeducted").ToString
                    sprTDS_Sheet1.Cells(intRow, 11).Text = aryTDSDetails.Rows(intRow)("AmountClaimed").ToString
                    sprTDS_Sheet1.Cells(intRow, 12).Text = aryTDSDetails.Rows(intRow)("AmountCarryfd").ToString
                    txtbftds.Text = Val(txtbftds.Text) + Val(sprTDS_Sheet1.Cells(intRow, 8).Value)
                    txtPaidAmt.Text = Val(txtPaidAmt.Text) + Val(sprTDS_Sheet1.Cells(intRow, 9).Value)
                    txtTotalTDS.Text = Val(txtTotalTDS.Text) + Val(sprTDS_Sheet1.Cells(intRow, 10).Value)
                    txtClaimed.Text = Val(txtClaimed.Text) + Val(sprTDS_Sheet1.Cells(intRow, 11).Value)
                    txtCarryfd.Text = Val(txtCarryfd.Text) + Val(sprTDS_Sheet1.Cells(intRow, 12).Value)
                Next
            End If
        End If


        ' Alternating colours are applied to the main grid only, after its rows are filled.
        SetSpreadAlternatingRowColor(sprTDS_Sheet1)
L0:
        Exit Sub
' The log text names the Load handler, so errors from here appear under that name.
L1:
        ClsError.LogError("frmTDSDetails - frmTDSDetails_Load")
        ClsError.ReportErrors()
        Resume L0
    End Sub

End Class
