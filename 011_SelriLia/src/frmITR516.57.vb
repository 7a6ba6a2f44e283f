' Records an error message in the error report grid, writing the text into column 0 of the row the
' caller names.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System.IO
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Partial Public Class frmITR516
    Inherits System.Windows.Forms.Form

    Private Sub WriteErrorFile(ByVal IntRowNum As Integer, ByVal strText As String) 'Add/Update Error File Detail
        ' Once the sheet has 50 or more rows, it grows by one row per call (for example, 50
        ' becomes 51); below 50, the row count stays the same.
        If sprErrorReport_Sheet1.RowCount >= 50 Then
            sprErrorReport_Sheet1.RowCount += 1
        End If
        sprErrorReport_Sheet1.Cells(IntRowNum, 0).Text = strText
    End Sub
End Class
