' Adds a grid row each time the user advances forward past the schedule sheet, and steps the tab
' pages back or forward, wrapping from the last page to the first.
Partial Public Class frmITR516
    Inherits System.Windows.Forms.Form

    Private Sub sprSchBA_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprSchBA.Advance
        If e.AdvanceNext = True Then
            sprSchBA_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub btnPrev_Click(sender As Object, e As EventArgs) Handles btnPrev.Click
        ' Going back stops at the first page rather than wrapping.
        If TabControl1.SelectedIndex > 0 Then
            TabControl1.SelectTab(TabControl1.SelectedIndex - 1)
        End If
    End Sub

    Private Sub btnNext_Click(sender As Object, e As EventArgs) Handles btnNext.Click
        If TabControl1.SelectedIndex < TabControl1.TabCount - 1 Then
            TabControl1.SelectTab(TabControl1.SelectedIndex + 1)
        Else
            ' Reached only on the last page, so this evaluates to zero; with four tabs, 3 - (4 -
            ' 1) = 0.
            TabControl1.SelectTab(TabControl1.SelectedIndex - (TabControl1.TabCount - 1))
        End If
    End Sub
End Class
