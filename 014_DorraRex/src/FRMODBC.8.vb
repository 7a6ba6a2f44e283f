' Writes the text of a double-clicked tree node into the active spreadsheet row: the balance-sheet
' tree fills column 5 and the profit-and-loss tree fills column 6. If column 1 of the active row
' is "P", the text goes into each empty target cell of the following rows, stopping at the next
' "P" row, which also hides the tree's group box.
Partial Public Class frmodbc
    Inherits System.Windows.Forms.Form

#Region "Events"

    Private Sub tvBalanceSheet_DoubleClick(sender As Object, e As System.EventArgs) Handles tvBalanceSheet.DoubleClick
        ' Expanded nodes are skipped, so only collapsed nodes are written.
        If tvBalanceSheet.SelectedNode.IsExpanded Then
            Exit Sub
        End If

        If UCase(sprTB_Sheet1.Cells(sprTB_Sheet1.ActiveRowIndex, 1).Text) = "P" Then
            Dim i As Short

            ' With active row 3 and 10 filled rows, this covers rows 4 to 9.
            For i = sprTB_Sheet1.ActiveRowIndex + 1 To sprTB_Sheet1.NonEmptyRowCount - 1
                If UCase(sprTB_Sheet1.Cells(i, 1).Text) <> "P" Then
                    ' Cells that already have an entry keep it.
                    If sprTB_Sheet1.Cells(i, 5).Text = "" Then
                        sprTB_Sheet1.Cells(i, 5).Text = tvBalanceSheet.SelectedNode.Text
                    End If
                Else
                    grbTreeView.Visible = False
                    Exit Sub
                End If
            Next
        Else
            sprTB_Sheet1.Cells(sprTB_Sheet1.ActiveRowIndex, 5).Text = tvBalanceSheet.SelectedNode.Text
            ' Only single-row assignments are tinted.
            sprTB_Sheet1.Cells(sprTB_Sheet1.ActiveRowIndex, 5).BackColor = System.Drawing.Color.FromArgb(236, 229, 255)
            grbTreeView.Visible = False
        End If

    End Sub

    Private Sub tvPL_DoubleClick(sender As Object, e As System.EventArgs) Handles tvPL.DoubleClick
        If tvPL.SelectedNode.IsExpanded Then
            Exit Sub
        End If
        ' Same flow as the balance-sheet handler, but it writes to column 6.
        If UCase(sprTB_Sheet1.Cells(sprTB_Sheet1.ActiveRowIndex, 1).Text) = "P" Then
            Dim i As Short

            For i = sprTB_Sheet1.ActiveRowIndex + 1 To sprTB_Sheet1.NonEmptyRowCount - 1
                If UCase(sprTB_Sheet1.Cells(i, 1).Text) <> "P" Then

                    If sprTB_Sheet1.Cells(i, 6).Text = "" Then
                        sprTB_Sheet1.Cells(i, 6).Text = tvPL.SelectedNode.Text
                    End If
                Else
                    grbTreeViewPL.Visible = False
                    Exit Sub
                End If
            Next
        Else
            sprTB_Sheet1.Cells(sprTB_Sheet1.ActiveRowIndex, 6).Text = tvPL.SelectedNode.Text
            sprTB_Sheet1.Cells(sprTB_Sheet1.ActiveRowIndex, 6).BackColor = System.Drawing.Color.FromArgb(236, 229, 255)
            grbTreeViewPL.Visible = False
        End If
    End Sub

#End Region
End Class
