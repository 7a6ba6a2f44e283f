' Writes a message into the first column of the given validation sheet row.
Partial Public Class frmITR616
    Inherits System.Windows.Forms.Form

    Private Sub WriteErrorFile(IntRowNum As Integer, strText As String)
        ' Adds one row only when the sheet already has 50 or more rows.
        If Not (sprValidation_Sheet1.RowCount < 50) Then
            sprValidation_Sheet1.RowCount += 1
        End If

        sprValidation_Sheet1.Cells(IntRowNum, 0).Text = strText
    End Sub
End Class
