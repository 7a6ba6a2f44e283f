' Records a validation message in column zero of the given validation-sheet row.
Partial Public Class frmITR6
    Inherits System.Windows.Forms.Form

    Private Sub WriteErrorFile(ByVal IntRowNum As Integer, ByVal strText As String)

        ' At 50 rows or more, each call appends one row before writing.
        If sprValidation_Sheet1.RowCount >= 50 Then
            sprValidation_Sheet1.RowCount += 1
        End If

        sprValidation_Sheet1.Cells(IntRowNum, 0).Text = strText

    End Sub


End Class
