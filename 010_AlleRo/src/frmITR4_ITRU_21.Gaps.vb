' Members that the files of frmITR4_ITRU_21 call and that none of them declares, as the sibling ITR screens
' (001's frmITR1_20 and the others) hold them.
Partial Public Class frmITR4_ITRU_21
    ''' <summary>
    ''' Puts one validation message on row IntRowNum of the validation grid; from 50 rows on the grid
    ''' grows by one row per call.
    ''' </summary>
    Private Sub WriteErrorFile(ByVal IntRowNum As Integer, ByVal strText As String)
        If sprValidation_Sheet1.RowCount >= 50 Then
            sprValidation_Sheet1.RowCount += 1
        End If
        sprValidation_Sheet1.Cells(IntRowNum, 0).Text = strText
    End Sub
End Class
