' Adds a menu handler that inserts rows into the active spreadsheet, and gives the depreciation
' sheet's first column a dropdown of year labels.
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType


Partial Public Class frmDeduction
    Inherits System.Windows.Forms.Form

    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object,
                                           ByVal e As System.EventArgs) _
                                       Handles ToolStripMenuItem1.Click

        InsertRows(activeSpread)

    End Sub

#Region "DepreciationList"
    Private Sub DeprecationYear()
        Dim arrlist As New ArrayList
        Dim year As Integer = CInt(strAYLeft)
        year = year - 1
        Dim strYear As Object
        Dim yearList() As String
        Dim cboCellTypeYear As ComboBoxCellType
        ' Counts down from strAYLeft to 1981 inclusive, newest first; a start below 1981 leaves
        ' the list empty.
        For year = CInt(strAYLeft) To 1981 Step -1
            ' Joins the year to the next year's last two digits, e.g. 2010 gives "2010-11".
            strYear = year.ToString & "-" & Microsoft.VisualBasic.Right((year + 1).ToString, 2)
            arrlist.Add(strYear)
        Next
        yearList = arrlist.ToArray(GetType(String))
        cboCellTypeYear = New ComboBoxCellType
        cboCellTypeYear.Items = yearList
        sprDepreciation_Sheet1.Columns(0).CellType = cboCellTypeYear
    End Sub
#End Region

End Class
