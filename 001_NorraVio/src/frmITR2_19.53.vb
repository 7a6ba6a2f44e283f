' Spread grid event handlers for part of this form. Advancing past the end of a sheet grows it by
' one row, or by one column for the two land grids. A mouse press records that grid in the shared
' activeSpread field. An edit in the FSI grid recomputes the smaller of two values in that row.
#Region "Imports"

Imports FarPoint.Win.Spread.CellType
Imports System.Text                 'StringBuilder
Imports Syncfusion.DocIO.DLS
Imports Syncfusion.DocIO
Imports WordShp = Microsoft.Office.Interop.Word
Imports Microsoft.Office.Interop

#End Region

Partial Public Class frmITR2_19
    Inherits System.Windows.Forms.Form

    Private Sub sprCG115AD_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprCG115AD.Advance
        If e.AdvanceNext = True Then
            ' Adds a blank row only when advancing forward, so entry can carry on past the current
            ' last row.
            sprCG115AD_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprCG112A_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprCG112A.MouseDown
        ' Records this grid as the last one pressed in the form-level activeSpread field.
        activeSpread = sprCG112A
    End Sub

    Private Sub sprCG115AD_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprCG115AD.MouseDown
        activeSpread = sprCG115AD
    End Sub

    Private Sub sprSchBA_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprSchBA.Advance
        If e.AdvanceNext = True Then
            sprSchBA_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprLTCGLand_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprLTCGLand.Advance
        If e.AdvanceNext = True Then
            sprLTCGLand_Sheet1.ColumnCount += 1
            ' The land grids grow by columns instead of rows, so SprLandWidth is applied to the
            ' sheet after each new column.
            SprLandWidth(sprLTCGLand_Sheet1)
        End If
    End Sub

    Private Sub sprSTCGLand_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprSTCGLand.Advance
        If e.AdvanceNext = True Then
            sprSTCGLand_Sheet1.ColumnCount += 1
            SprLandWidth(sprSTCGLand_Sheet1)
        End If
    End Sub

    Private Sub sprBankForeign_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs)
        If e.AdvanceNext = True Then
            sprBankForeign_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprITR2SchdFSI_EditChange(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprITR2SchdFSI.EditChange
        ' Column 7 takes the smaller of columns 5 and 6 as compared by Val. For example, 1200 and
        ' 800 give 800, and equal values take column 6.
        sprITR2SchdFSI_Sheet1.Cells(e.Row, 7).Value = IIf(Val(sprITR2SchdFSI_Sheet1.Cells(e.Row, 5).Value) < Val(sprITR2SchdFSI_Sheet1.Cells(e.Row, 6).Value), sprITR2SchdFSI_Sheet1.Cells(e.Row, 5).Value, sprITR2SchdFSI_Sheet1.Cells(e.Row, 6).Value)
    End Sub


End Class
