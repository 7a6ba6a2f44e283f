' Shows proceedings records from tblProceedings in a spreadsheet grid and lets the user refill
' them through BL.clsWorklist.Eprocedding, edit remarks, delete rows, filter and print. Load
' styles the controls and calls LoadSpread. The check button picks a mode string from the radio
' buttons, runs Eprocedding, then calls LoadSpread again to redraw the grid. Edit, change and
' paste events put the Tag "U" on column 0 of the active row, and Save writes back the Remark of
' flagged rows only. The form relies on shared globals: StrSql, strAY, activeSpread,
' dsApplicationSetting and frmAssesseeIndex.cboGroup.
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread
Public Class frmEproceedings
    Private Sub frmDemandStatus_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        TextBackColor(Me.Panel1)
        TextBackColor(Me.Panel2)
        MouseLeaveEvent(Me.btnSave)
        MouseLeaveEvent(Me.btnPreview)
        MouseLeaveEvent(Me.btnCheckDeemadStatus)
        MouseLeaveEvent(Me.btnClose)
        Panel1.BorderStyle = BorderStyle.FixedSingle
        LoadSpread()
        sprDemandstatus.Width = Me.Width - 50
        ' When the assessee index already has a specific group selected (not "All" and not empty),
        ' group mode is preselected.
        If frmAssesseeIndex.cboGroup.Text <> "All" And frmAssesseeIndex.cboGroup.Text <> "" Then
            rdoSelectGroup.Checked = True
        End If
    End Sub

    Private Sub btnCheckDeemadStatus_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCheckDeemadStatus.MouseHover
        MouseHoverEvent(sender)
    End Sub

    Private Sub btnCheckDeemadStatus_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCheckDeemadStatus.MouseLeave
        MouseLeaveEvent(sender)
    End Sub
    Private Sub btnSave_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.MouseHover
        MouseHoverEvent(sender)
    End Sub

    Private Sub btnSave_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.MouseLeave
        MouseLeaveEvent(sender)
    End Sub
    Private Sub btnPreview_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreview.MouseHover
        MouseHoverEvent(sender)
    End Sub

    Private Sub btnPreview_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreview.MouseLeave
        MouseLeaveEvent(sender)
    End Sub

    Private Sub btnClose_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.MouseHover
        MouseHoverEvent(sender)
    End Sub

    Private Sub btnClose_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.MouseLeave
        MouseLeaveEvent(sender)
    End Sub

    Private Sub btnCheckDeemadStatus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCheckDeemadStatus.Click
        If rdoIndividual.Checked = True Then
            Dim clsWorklist As New BL.clsWorklist
            clsWorklist.Eprocedding("DemandIndividual", 0)
            clsWorklist = Nothing
            LoadSpread()
        ElseIf rdoSelectAll.Checked = True Then
            If ShowDialogMSG("Are you sure want to Fill for All Assessee?") = Windows.Forms.DialogResult.No Then
                Exit Sub
            End If
            Dim AssCount As Integer
            ' The eProcessUpto application setting, when present, becomes the count passed to
            ' Eprocedding. Without it the count stays 0.
            If dsApplicationSetting.Tables(0).Select("KeyName ='eProcessUpto'").Length > 0 And AssCount = 0 Then
                AssCount = CInt(dsApplicationSetting.Tables(0).Select("KeyName ='eProcessUpto'")(0)("KeyValue"))
            End If
            ' Recheck overrides any stored setting and always sends 0.
            If chkRecheck.Checked = True Then AssCount = 0
            Dim clsWorklist As New BL.clsWorklist
            clsWorklist.Eprocedding("DemandALL", AssCount)
            clsWorklist = Nothing
            LoadSpread()
        ElseIf rdoSelectGroup.Checked = True Then
            ' The group is checked again at click time because it may have changed on the assessee
            ' index since the form loaded.
            If frmAssesseeIndex.cboGroup.Text <> "All" And frmAssesseeIndex.cboGroup.Text <> "" Then
                Dim clsWorklist As New BL.clsWorklist
                clsWorklist.Eprocedding("DemandGroup", 0)
                clsWorklist = Nothing
                LoadSpread()
            Else
                ShowMessage("Please Select Group from Assessee List after that click here.")
            End If
        End If
    End Sub
    ''' <summary>
    ''' Copies every tblProceedings row into the grid, using columns 1 to 7 and 9 to 10. Column 11
    ''' gets the WorkDate of the matching 'eProcess' entry in WorkDoneOn for the current strAY.
    ''' Column 0 holds the edit flag, and column 8 is not written.
    ''' </summary>
    Public Sub LoadSpread()
        StrSql = "Select * From WorkDoneOn Where AY ='" & strAY & "' and WorkDesc ='eProcess'"
        Dim tblAssIT As DataTable = GetTable(StrSql)
        StrSql = "select * from tblProceedings"
        Dim tblAss As DataTable = GetTable(StrSql)
        Dim mRow As DataRow()
        For i As Int16 = 0 To tblAss.Rows.Count - 1
            ' Keeps one spare row past the current index. For example, with 50 rows and 60
            ' records, RowCount becomes 51 at i=49 and 61 by i=59.
            If i >= sprDemandstatus_Sheet1.RowCount - 1 Then sprDemandstatus_Sheet1.RowCount += 1
            sprDemandstatus_Sheet1.Cells(i, 1).Text = tblAss.Rows(i)("RowId").ToString
            sprDemandstatus_Sheet1.Cells(i, 2).Text = tblAss.Rows(i)("AssesseeNo").ToString
            sprDemandstatus_Sheet1.Cells(i, 3).Text = tblAss.Rows(i)("AssesseeName").ToString
            sprDemandstatus_Sheet1.Cells(i, 4).Text = tblAss.Rows(i)("AssesseePAN").ToString
            sprDemandstatus_Sheet1.Cells(i, 5).Text = tblAss.Rows(i)("AY").ToString
            sprDemandstatus_Sheet1.Cells(i, 6).Text = tblAss.Rows(i)("ProceedingName").ToString
            sprDemandstatus_Sheet1.Cells(i, 7).Text = tblAss.Rows(i)("ProceedingStatus").ToString
            sprDemandstatus_Sheet1.Cells(i, 9).Text = tblAss.Rows(i)("Noticeus").ToString
            sprDemandstatus_Sheet1.Cells(i, 10).Text = tblAss.Rows(i)("Remark").ToString
            ' Val turns AssesseeNo into a number so the filter compares numerically; text that is
            ' not numeric becomes 0. Only the first match is used.
            mRow = tblAssIT.Select("AssesseeNo=" & Val(tblAss.Rows(i)("AssesseeNo").ToString).ToString & "")
            If mRow.Length > 0 Then
                sprDemandstatus_Sheet1.Cells(i, 11).Text = mRow(0)("WorkDate").ToString
            End If
        Next
        ' Both tables are emptied once their values have been copied into the grid.
        tblAssIT.Clear()
        tblAss.Clear()
    End Sub


    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub


    Private Sub sprDemandstatus_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprDemandstatus.Advance
        ' Advancing past the last row adds a new row so navigation can continue.
        If e.AdvanceNext = True Then sprDemandstatus_Sheet1.RowCount += 1
    End Sub

    Private Sub txtSearch_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSearch.TextChanged
        ' Matching ignores case and checks columns 3, 4 and 7. An empty search text matches every
        ' row, so all rows are shown again.
        For i = 0 To sprDemandstatus_Sheet1.NonEmptyRowCount - 1
            If UCase(sprDemandstatus_Sheet1.Cells(i, 3).Text).Contains(UCase(txtSearch.Text)) Or UCase(sprDemandstatus_Sheet1.Cells(i, 4).Text).Contains(UCase(txtSearch.Text)) _
                Or UCase(sprDemandstatus_Sheet1.Cells(i, 7).Text).Contains(UCase(txtSearch.Text)) Then
                sprDemandstatus_Sheet1.Rows(i).Visible = True
            Else
                sprDemandstatus_Sheet1.Rows(i).Visible = False
            End If
        Next
    End Sub

    Private Sub mnuDeleteRow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDeleteRow.Click
        ' The RowId in column 1 of the active row selects the database row. DeleteRows then
        ' removes the row from activeSpread, which MouseDown sets to this grid.
        StrSql = "Delete tblProceedings WHERE RowId = " & Val(sprDemandstatus_Sheet1.Cells(sprDemandstatus_Sheet1.ActiveRowIndex, 1).Value).ToString & " "
        RunSql(StrSql)
        DeleteRows(activeSpread)
    End Sub

    Private Sub sprDemandstatus_MouseDown(sender As Object, e As MouseEventArgs) Handles sprDemandstatus.MouseDown
        activeSpread = sprDemandstatus
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        ' Only rows flagged "U" are updated, and single quotes in the remark are doubled. The flag
        ' is not cleared here, so a later save updates those rows again.
        For i = 0 To sprDemandstatus_Sheet1.NonEmptyRowCount - 1
            If sprDemandstatus_Sheet1.Cells(i, 0).Tag = "U" Then
                StrSql = "Update tblProceedings set Remark = '" & Replace(sprDemandstatus_Sheet1.Cells(i, 10).Text, "'", "''") & "' WHERE RowId = " & Val(sprDemandstatus_Sheet1.Cells(i, 1).Value).ToString & " "
                RunSql(StrSql)
            End If
        Next
        MsgBox("Saved Successfully.")
    End Sub

    Private Sub sprDemandstatus_ClipboardPasting(sender As Object, e As FarPoint.Win.Spread.ClipboardPastingEventArgs) Handles sprDemandstatus.ClipboardPasting
        ' A paste flags only the active row for saving.
        sprDemandstatus_Sheet1.Cells(sprDemandstatus_Sheet1.ActiveRowIndex, 0).Tag = "U"
    End Sub

    Private Sub sprDemandstatus_EditChange(sender As Object, e As EditorNotifyEventArgs) Handles sprDemandstatus.EditChange
        ' Typing in a cell flags the active row so Save will write its Remark.
        sprDemandstatus_Sheet1.Cells(sprDemandstatus_Sheet1.ActiveRowIndex, 0).Tag = "U"
    End Sub

    Private Sub sprDemandstatus_Change(sender As Object, e As ChangeEventArgs) Handles sprDemandstatus.Change
        ' A committed cell change flags the active row as well.
        sprDemandstatus_Sheet1.Cells(sprDemandstatus_Sheet1.ActiveRowIndex, 0).Tag = "U"
    End Sub

    Private Sub btnPreview_Click(sender As Object, e As EventArgs) Handles btnPreview.Click
        PrintSpr(sprDemandstatus, "", "TaxPro IT")
    End Sub

    Private Sub mnuDeleteAllData_Click(sender As Object, e As EventArgs) Handles mnuDeleteAllData.Click
        ' The database delete uses only the active row's RowId. The grid is then reset to 50 empty
        ' rows.
        StrSql = "Delete tblProceedings WHERE RowId = " & Val(sprDemandstatus_Sheet1.Cells(sprDemandstatus_Sheet1.ActiveRowIndex, 1).Value).ToString & " "
        RunSql(StrSql)
        sprDemandstatus_Sheet1.RowCount = 0
        sprDemandstatus_Sheet1.RowCount = 50
    End Sub
End Class
