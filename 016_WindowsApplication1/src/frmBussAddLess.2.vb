' Keeps a grid of business addition and deduction sections in step with the database and the
' on-screen totals. On load, it styles inputs and buttons, fills the section list and the saved
' details, then resets change tracking so that only later edits count as unsaved. It also shows or
' hides controls by comparing the assessment year string. Choosing, editing or deleting a grid row
' all end in the same recalculation routines. Closing asks to save only when the tracker has seen
' changes.
Imports FormulaLibrary
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win
Imports FarPoint.Win.VisualStyles
Imports BriteRex_Upgraded_.DevOfficeConnection_BriteRex
Imports BriteRex_Upgraded_.clsQC
Imports System.Threading.Thread
Partial Public Class frmBussAddLess
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The close is never cancelled: answering Yes runs the save handler with a fresh EventArgs,
    ''' and answering No closes without saving.
    ''' </summary>
    Private Sub frmBussAddLess_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs)
        If CheckChanges(FormChangedComponent1) = True Then
            If MsgBox("Do you want to save changes", MsgBoxStyle.YesNo, "TaxPro IT") = MsgBoxResult.Yes Then
                btnSave_Click(sender, New System.EventArgs)
            End If
        End If
    End Sub

    Private Sub frmBussAddLess_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    Private Sub frmBussAddLess_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)
        TextBackColor(Panel1)
        TextBackColor(txtTotalAOPIncome)
        TextBackColor(txtDeemedProfit)
        TextBackColor(txtTotalAdditionAmt)
        TextBackColor(txtTotalDeductionAmt)

        MouseLeaveEvent(btnSave)
        MouseLeaveEvent(btnClose)
        MouseHoverEvent(btnBookNotMaintained)
        MouseLeaveEvent(btnFillFromPartner)
        MouseLeaveEvent(btnFillPL)

        grpAddLess.Text = Me.Text & " " & grpAddLess.Text

        ' The section items must load before the saved details, and ResetChanges must come after
        ' both, or the loaded values would count as user edits and closing at once would prompt to
        ' save.
        Call AddLessItems()
        Call LoadBussAddLessDetails()

        ResetChanges(FormChangedComponent1)
        sprAddLess.Focus()
        sprAddLess_Sheet1.SetActiveCell(0, 0)

        lblNerProfit.Text = ""

        ' The year is compared as text, which orders correctly only because "YYYY-YY" has a fixed
        ' width. For example, "2019-20" >= "2018-19" is true, and it also shows column 3 of the
        ' goods carriage sheet. "2017-18" matches neither case, so those controls keep their
        ' designer visibility.
        Select Case strAY
            Case Is >= "2018-19"
                sprBooksNotMaintained.Visible = True
                txtLiaTot.Visible = True
                txtAssetTot.Visible = True
                If strAY >= "2019-20" Then sprGoodsCarriage_Sheet1.Columns(3).Visible = True

            Case Is <= "2016-17"
                lbl6perGTO.Visible = False
                txt6perGTO.Visible = False
                lblacGTO.Visible = False
                txtacGTO.Visible = False
                txt6Per.Visible = False
                txt6PerAbove.Visible = False
                Label37.Visible = False
                txtCivilacGTO.Visible = False
                Label4.Visible = False
                txt6perCivil.Visible = False
                txt6perCivilAbove.Visible = False
        End Select

    End Sub

    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        Call InsertRows(activeSpread)
    End Sub

    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        ' The section is read from column 0 of the active row. Its database rows are deleted
        ' first, then columns 0 to 2 of that single row are cleared and the totals recomputed.
        DeleteAddLessDetails(GetSection(sprAddLess_Sheet1.Cells(sprAddLess_Sheet1.ActiveRowIndex, 0).Text), intBussSrNo)
        sprAddLess_Sheet1.ClearRange(sprAddLess_Sheet1.ActiveRowIndex, 0, 1, 3, False)
        Call TotalAddLessAmount()
    End Sub

    ''' <summary>
    ''' Section "35" deletes by assessee, year and business serial from DeductionSec35. Any other
    ''' section also filters BussAdjDetails by section name, with backslashes and single quotes
    ''' doubled before being placed in the SQL text.
    ''' </summary>
    Private Sub DeleteAddLessDetails(ByVal AddLessSection As String, ByVal BussSrNo As Integer)
        Select Case AddLessSection
            Case "35"
                StrSql = "DELETE FROM DeductionSec35 WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND BussSrNo = " & intBussSrNo.ToString
                RunSql(StrSql)

            Case Else
                StrSql = "DELETE FROM BussAdjDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND BussSrNo = " & intBussSrNo.ToString & " AND SectionName = '" & Replace(Replace(AddLessSection, "\", "\\"), "'", "''") & "'"
                RunSql(StrSql)

        End Select
    End Sub

    ''' <summary>
    ''' Each non-empty row of the same column is compared. If rows 0 and 2 hold the same non-blank
    ''' section, choosing it in row 2 blanks that cell and recalculates that row.
    ''' </summary>
    Private Sub sprAddLess_ComboCloseUp(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprAddLess.ComboCloseUp
        Dim cnt As Integer
        For cnt = 0 To sprAddLess_Sheet1.NonEmptyRowCount - 1
            If cnt <> e.Row Then
                If sprAddLess_Sheet1.Cells(cnt, e.Column).Text = sprAddLess_Sheet1.Cells(e.Row, e.Column).Text And sprAddLess_Sheet1.Cells(cnt, e.Column).Text <> "" Then
                    MsgBox("Section already Selected")
                    sprAddLess_Sheet1.Cells(e.Row, e.Column).Text = ""
                    Call ChangeSpreadAddLess(e.Row, e.Column)
                    Exit Sub
                End If
            End If
        Next

        ' The flag is set only once the duplicate check passes. The 35AC and new-regime branches
        ' below exit before ChangeSpreadAddLess, so the chosen text stays in the cell without
        ' being recalculated here.
        blnComboClose = True

        If sprAddLess_Sheet1.Cells(e.Row, e.Column).Text = "Deduction allowable u/s 35AC" And strAY >= "2018-19" Then
            ShowMessage(" Deduction Allowable u/s 35AC Not Available from A.Y. 2018-19 ")
            Exit Sub
        End If

        If strAY >= "2021-22" And blnNewTaxRegime = True Then 'NewTaxRegime Changes for Business
            Dim clsAddlessNew As clsNewRegimeInc = New clsNewRegimeInc
            If clsAddlessNew.BPDeductionType(sprAddLess_Sheet1.Cells(e.Row, e.Column).Text) = True Then
                clsAddlessNew.NewRegimeMSG(sprAddLess_Sheet1.Cells(e.Row, e.Column).Text)
                Exit Sub
            End If
        End If

        Call ChangeSpreadAddLess(e.Row, e.Column)
    End Sub

    ''' <summary>
    ''' Committed cell changes and the in-progress edits below use the same routine, so the totals
    ''' follow each keystroke as well as the final value.
    ''' </summary>
    Private Sub sprAddLess_Change(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprAddLess.Change
        Call ChangeSpreadAddLess(e.Row, e.Column)
    End Sub

    Private Sub sprAddLess_EditChange(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprAddLess.EditChange
        Call ChangeSpreadAddLess(e.Row, e.Column)
    End Sub

End Class
