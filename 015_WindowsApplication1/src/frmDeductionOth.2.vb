' Handles two actions on the deduction details form. On load, it builds the window title from the
' shared assessment year and assessee globals. It then passes group boxes, panels and buttons to
' the TextBackColor, MouseHoverEvent and MouseLeaveEvent helpers and calls DisplaySheet. A
' context-menu item deletes rows from whichever spread is active and does extra work for some
' spreads.
Imports System.Windows.Forms.CheckBox
Imports System.Windows.Forms.TreeView
Imports System.Windows.Forms.TreeNode
Imports System.Windows.Forms
Imports MySql.Data.MySqlClient

Partial Public Class frmDeductionOth
    Inherits System.Windows.Forms.Form

    Private Sub frmDeductionOth_Load(sender As Object, e As EventArgs)
        Me.Text = "TaxPro IT - Deduction Details - A.Y. " & strAY & " - " & strAssesseeName & " (" & strAssesseeStatus & " )"
        TextBackColor(grb80CCE)
        TextBackColor(grbSec80IA)
        TextBackColor(grbSec80IB)
        TextBackColor(grbSec80IC)
        TextBackColor(grbCapitalGain)
        MouseHoverEvent(btn80DClose)
        MouseHoverEvent(btn80DSave)
        MouseLeaveEvent(btnCustomise)
        MouseLeaveEvent(btnSave80IC)
        MouseLeaveEvent(btnClose80IC)
        MouseLeaveEvent(btnSave80IA)
        MouseLeaveEvent(btnClose80IA)
        MouseLeaveEvent(btnSave80IB)
        MouseLeaveEvent(btnClose80IB)
        MouseLeaveEvent(btn80CSave)
        MouseLeaveEvent(btn80Close)
        TextBackColor(pnlMain)
        TextBackColor(Pnl80DHealthIns)
        TextBackColor(btn80DInsSaveClose)
        TextBackColor(grbDeductionLoanDetails)
        TextBackColor(btnIntDeductionSave)
        TextBackColor(btnIntDeductionClose)
        MouseLeaveEvent(btnFillFromHP)
        TextBackColor(btnFillFromHP)
        DisplaySheet()

    End Sub

    Private Sub ToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem2.Click
        Dim i As Integer
        ' The branch is picked by the Name of activeSpread, so activeSpread must already point at
        ' a spread when this item is clicked.
        If activeSpread.Name = "sprInvestment" Then
            DeleteRows(activeSpread)
            txtInvestment80CAmtTotal.Text = 0
            ' Rebuilds the total from scratch over the rows left after deletion; Val turns blank
            ' cells into 0, so remaining amounts of 100 and 250 give 350.
            For i = 0 To sprInvestment_Sheet1.NonEmptyRowCount - 1
                txtInvestment80CAmtTotal.Text = Val(txtInvestment80CAmtTotal.Text) + Val(sprInvestment_Sheet1.Cells(i, 1).Value)
            Next
        ElseIf activeSpread.Name = "spr10A" Then
            ' Falls back to row 0 when ActiveRowIndex is -1, meaning no row is active.
            i = Math.Max(spr10A_Sheet1.ActiveRowIndex, 0)
            ' The database row whose ID sits in column 0 is deleted before the grid row is
            ' removed.
            StrSql = "Delete from BussAdjDetails where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & MySqlHelper.EscapeString(strAY.ToString) & "' and ID=" & (Val(spr10A_Sheet1.Cells(i, 0).Value).ToString & "")

            RunSql(StrSql)
            DeleteRows(activeSpread)
        ElseIf activeSpread.Name = "sprSpouse" Then
            DeleteRows(activeSpread)
            ' Reruns the spread's Change handler with Nothing for sender and args, so anything it
            ' derives from the rows reflects the deletion; the next two branches do the same.
            sprSpouse_Change(Nothing, Nothing)
        ElseIf activeSpread.Name = "sprDeductionLoanDetails" Then
            DeleteRows(activeSpread)
            sprDeductionLoanDetails_Change(Nothing, Nothing)
        ElseIf activeSpread.Name = "spr80DHealthIns" Then
            DeleteRows(activeSpread)
            spr80DHealthIns_Change(Nothing, Nothing)
        Else
            DeleteRows(activeSpread)
        End If
    End Sub

End Class
