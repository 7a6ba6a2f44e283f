' Shows a plain-text hover tip for each of the three name boxes, paints those tips with the
' standard background, border and text when the tooltip is owner-drawn, and moves the tab control
' one page back or forward from the two buttons.
Partial Public Class frmITR2
    Inherits System.Windows.Forms.Form

    Private Sub txtFirstName_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFirstName.MouseEnter
        ToolTip1.SetToolTip(txtFirstName, "First Name")
    End Sub

    Private Sub txtMiddleName_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMiddleName.MouseEnter
        ToolTip1.SetToolTip(txtMiddleName, "Middle Name")
    End Sub

    Private Sub txtLastName_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLastName.MouseEnter
        ToolTip1.SetToolTip(txtLastName, "Last Name")
    End Sub

    Private Sub ToolTip1_Draw(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawToolTipEventArgs) Handles ToolTip1.Draw
        ' Background must be painted first, or it would cover the border and text drawn after it.
        e.DrawBackground()
        e.DrawBorder()
        e.DrawText()
    End Sub
    Private Sub btnPrev_Click(sender As System.Object, e As System.EventArgs) Handles btnPrev.Click
        ' At the first tab (index 0) the click does nothing, so paging never wraps around.
        If TabControl1.SelectedIndex > 0 Then
            TabControl1.SelectTab(TabControl1.SelectedIndex - 1)
        End If
    End Sub
    Private Sub btnNext_Click(sender As System.Object, e As System.EventArgs) Handles btnNext.Click
        ' With four tabs the last index is 3, so Next at index 3 is ignored.
        If TabControl1.SelectedIndex < TabControl1.TabCount - 1 Then
            TabControl1.SelectTab(TabControl1.SelectedIndex + 1)
        End If
    End Sub


End Class
