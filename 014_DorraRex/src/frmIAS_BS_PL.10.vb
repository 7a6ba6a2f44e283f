' Handles a button click that lets the user choose an .xls workbook and passes its full path to
' ImportIASBSCompExcel.
Imports System.IO
Imports Microsoft.Office.Interop
Imports ElvaTec
Imports FarPoint.Win.Spread.Model
Imports FarPoint.Win.Spread
Imports BriteRex.DataCon
Imports Newtonsoft.Json.Linq
Imports Newtonsoft.Json

Partial Public Class frmIAS_BS_PL
    Inherits System.Windows.Forms.Form

    Private Sub btnBSExcel_Click(sender As Object, e As EventArgs) Handles btnBSExcel.Click

        Dim openFilDlg As New OpenFileDialog
        openFilDlg.DefaultExt = ".xls"
        openFilDlg.Filter = "Excel File (*.xls)|*.xls"
        Dim result As DialogResult = openFilDlg.ShowDialog()
        ' Cancelling the dialog leaves the cursor unchanged and imports nothing.
        If result = Windows.Forms.DialogResult.Cancel Then
            Exit Sub
        End If
        Dim filePath As String = openFilDlg.FileName
        ' The wait cursor is set before the import runs.
        Cursor = Cursors.WaitCursor
        ImportIASBSCompExcel(filePath)

    End Sub

End Class
