' Writes a validation message into the first column of a given sheet row, adding one row first
' once the sheet holds at least 50 rows.
Partial Public Class frmITR5_19
    Inherits System.Windows.Forms.Form

    Private Sub WriteErrorFile(ByVal IntRowNum As Integer, ByVal strText As String)

        If sprValidation_Sheet1.RowCount < 50 Then
        Else
            sprValidation_Sheet1.RowCount += 1
        End If

        sprValidation_Sheet1.Cells(IntRowNum, 0).Text = strText

    End Sub
End Class
