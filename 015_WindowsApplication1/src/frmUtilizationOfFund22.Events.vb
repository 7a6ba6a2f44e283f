Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Partial Public Class frmUtilizationOfFund22
    Inherits System.Windows.Forms.Form

    ' Handlers of this screen's events that its own files do not hold: the same members of
    ' frmUtilizationOfFund23, whose screen shares these controls.

    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        InsertRows(activeSpread)
    End Sub

    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        DeleteRows(activeSpread)
        ' The totals are recomputed after a delete by calling the grids' change handlers that this
        ' screen holds (frmUtilizationOfFund23 also calls sprSchJB_Change, a grid this year lacks).
        sprSchKPartB_Change(Nothing, Nothing) : sprSchjA2_Change(Nothing, Nothing) : sprScheduleD_Change(Nothing, Nothing)
        sprAccumulated_Change(Nothing, Nothing)
    End Sub

    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click
        ' Only sprER gets a heading with the assessment year and assessee name. Every other grid
        ' prints with just the product name.
        If (activeSpread.Name = "sprER") Then
            Dim heading As String = "/n /n " + "A.Y : " + strAY + "/n /n Name  : " + strAssesseeName + _
                                    "/n /c Amount applied to Charitable or religious purpose in India during the " + _
                                    "Previous Year  Revenue Account./n/n/n     "
            PrintSpr(activeSpread, heading, "")
        Else
            PrintSpr(activeSpread, "", "TaxPro IT")
        End If
    End Sub

    Private Sub ToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem4.Click
        PrintSpr(activeSpread, "", "TaxPro IT")
    End Sub
End Class
