' Writes a validation message into column 0 of a given row of the validation sheet.
Option Strict Off
Option Explicit On
Imports Microsoft.Office.Interop

Partial Public Class frmITR6
    Inherits System.Windows.Forms.Form

    Private Sub WriteErrorFile(ByVal IntRowNum As Integer, ByVal strText As String)

        ' Adds a row only at 50 or more rows; below that, IntRowNum must already exist.
        If Not (sprValidation_Sheet1.RowCount < 50) Then
            sprValidation_Sheet1.RowCount += 1
        End If
        sprValidation_Sheet1.Cells(IntRowNum, 0).Text = strText

    End Sub

End Class
