' Once the user confirms, blanks columns 3 and 4 of the balance-sheet grid and both balance-sheet
' text boxes, then tells the user the data was deleted.
Partial Public Class frmFinStateNCE
    Inherits System.Windows.Forms.Form

    Private Sub btnDeleteBS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteBS.Click

        If ShowDialogMSG("Do you want to Delete Balance Sheet ?") = Windows.Forms.DialogResult.Yes Then
            ' Row 0 is never cleared. With a NonEmptyRowCount of 5, rows 1 to 4 are cleared, and a
            ' count of 1 or less clears no grid rows.
            For i As Int16 = 1 To sprBalanceSheet_Sheet1.NonEmptyRowCount - 1
                sprBalanceSheet_Sheet1.Cells(i, 3).Text = ""
                sprBalanceSheet_Sheet1.Cells(i, 4).Text = ""
            Next
            txtbscol1.Text = ""
            txtbscol2.Text = ""
            ShowMessage("Balance Sheet Data Deleted.")
        End If
    End Sub

End Class
