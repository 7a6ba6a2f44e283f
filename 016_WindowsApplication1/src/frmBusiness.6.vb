' Keeps the business-form inputs consistent with each other and opens two related forms. Checking
' the total-turnover box clears the three section checkboxes, and unchecking it changes nothing. A
' "Yes" in the deemed-section combo blanks and disables the three dependent combos, while any
' other text re-enables all three, even if the crore combo is not "Yes". A "Yes" in the crore
' combo then enables the two aggregate combos, and any other text disables them. The buttons show
' the My.Forms default instance of a form and bring it to front.
Partial Public Class frmBusiness
    Inherits System.Windows.Forms.Form

    Private Sub chkTotalTurnOver_CheckedChanged(sender As Object, e As EventArgs)
        If (chkTotalTurnOver.Checked = True) Then
            chk115BA.Checked = False
            chk115BAA.Checked = False
            chk115BAB.Checked = False

        End If

    End Sub

    Private Sub cboDeemedSecApp_SelectedIndexChanged(sender As Object, e As EventArgs)
        If cboDeemedSecApp.Text = "Yes" Then
            cboExceed1Crore.Text = ""
            cboAgregateReceive.Text = ""
            cboAgregateExp.Text = ""
            cboExceed1Crore.Enabled = False
            cboAgregateReceive.Enabled = False
            cboAgregateExp.Enabled = False
        Else
            cboExceed1Crore.Enabled = True
            cboAgregateReceive.Enabled = True
            cboAgregateExp.Enabled = True
        End If
    End Sub

    Private Sub cboExceed1Crore_SelectedIndexChanged(sender As Object, e As EventArgs)
        If cboExceed1Crore.Text = "Yes" Then
            cboAgregateReceive.Enabled = True
            cboAgregateExp.Enabled = True
        Else
            cboAgregateReceive.Enabled = False
            cboAgregateExp.Enabled = False
        End If
    End Sub

    Private Sub btnSh_Click(sender As Object, e As EventArgs)
        My.Forms.frmSchSH_AL.Show()
        My.Forms.frmSchSH_AL.BringToFront()
    End Sub

    Private Sub btnGST_Click(sender As Object, e As EventArgs)
        My.Forms.frmGST.Show()
        My.Forms.frmGST.BringToFront()
    End Sub
End Class
