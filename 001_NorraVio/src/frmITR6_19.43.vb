' Writes validation messages into column zero of a spread sheet on the form, one message per given
' row.
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Partial Public Class frmITR6_19
    Inherits System.Windows.Forms.Form

    Private Sub WriteErrorFile(ByVal IntRowNum As Int32, ByVal strText As String)
        ' Sheets under 50 rows keep their size; larger ones gain one row per call.
        If sprValidation_Sheet1.RowCount < 50 Then
        Else
            sprValidation_Sheet1.RowCount += 1
        End If
        sprValidation_Sheet1.Cells(IntRowNum, 0).Text = strText
    End Sub
End Class
