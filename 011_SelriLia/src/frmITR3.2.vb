' Moves the tab control back or forward one page from the previous and next buttons, stopping at
' the first and last tabs instead of wrapping.
Partial Public Class frmITR3
    Inherits System.Windows.Forms.Form

    Private Sub btnPrev_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrev.Click
        ' A selected index of -1, meaning no tab is selected, also exits here.
        If TabControl1.SelectedIndex <= 0 Then Exit Sub
        TabControl1.SelectTab(TabControl1.SelectedIndex - 1)
    End Sub

    Private Sub btnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNext.Click
        If TabControl1.SelectedIndex >= TabControl1.TabCount - 1 Then Exit Sub
        TabControl1.SelectTab(TabControl1.SelectedIndex + 1)
    End Sub

End Class
