Imports FarPoint.Win.Spread
Imports Microsoft.Office.Interop

' The Excel imports that the balance sheet, P&L and IAS screens call (btnBSImport, btnPLImport,
' btnImport) and that no file holds. Each reads a workbook laid out like the screen's own grid, as the
' Excel exports write it (grid row r, column c in worksheet row r + 1, column c + 1), back into the grid.

Partial Module DorraRex

    ''' <summary>
    ''' Copies worksheet intSheetNo of the workbook into the grid, cell by cell. Locked cells (captions,
    ''' totals and formulas) and empty workbook cells leave the grid as it is; numbers go in as values.
    ''' </summary>
    Public Sub ImportExcelToSheet(ByVal strFileName As String, ByVal sprSheet As SheetView, Optional ByVal intSheetNo As Integer = 1)
        Dim xlApp As New Excel.Application
        Dim xlWorkbook As Excel.Workbook = xlApp.Workbooks.Open(strFileName)
        Dim xlWorksheet As Excel.Worksheet = xlWorkbook.Sheets(intSheetNo)
        For intRow As Integer = 0 To sprSheet.RowCount - 1
            For intCol As Integer = 0 To sprSheet.ColumnCount - 1
                If sprSheet.Cells(intRow, intCol).Locked = False And sprSheet.Cells(intRow, intCol).Formula = "" Then
                    Dim strValue As String = Trim(xlWorksheet.Cells(intRow + 1, intCol + 1).Text)
                    If strValue <> "" Then
                        If IsNumeric(strValue) Then
                            sprSheet.Cells(intRow, intCol).Value = Val(strValue.Replace(",", ""))
                        Else
                            sprSheet.Cells(intRow, intCol).Text = strValue
                        End If
                    End If
                End If
            Next
        Next
        xlWorkbook.Close(False)
        xlApp.Quit()
    End Sub

End Module

Partial Public Class frmBalanceSheet_PL
    Private Sub ImportBSIndExcel(ByVal strFileName As String)
        ImportExcelToSheet(strFileName, sprBalSheetInd_Sheet1)
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub ImportBSCompExcel(ByVal strFileName As String)
        ImportExcelToSheet(strFileName, sprBSComp_Sheet1)
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub ImportBSFirmExcel(ByVal strFileName As String)
        ImportExcelToSheet(strFileName, sprBSFirm_Sheet1)
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub ImportPLIndExcel(ByVal strFileName As String)
        ImportExcelToSheet(strFileName, sprPLAccountInd_Sheet1)
    End Sub
    Private Sub ImportPLCompExcel(ByVal strFileName As String)
        ImportExcelToSheet(strFileName, sprPLComp_Sheet1)
    End Sub
    Private Sub ImportPLFirmExcel(ByVal strFileName As String)
        ImportExcelToSheet(strFileName, sprPLFirm_Sheet1)
    End Sub
End Class

Partial Public Class frmPL_2019
    Private Sub ImportPLIndExcel(ByVal strFileName As String)
        ImportExcelToSheet(strFileName, sprPLAccountInd_Sheet1)
    End Sub
    Private Sub ImportPLCompExcel(ByVal strFileName As String)
        ImportExcelToSheet(strFileName, sprPLComp_Sheet1)
    End Sub
    Private Sub ImportPLFirmExcel(ByVal strFileName As String)
        ImportExcelToSheet(strFileName, sprPLFirm_Sheet1)
    End Sub
End Class

Partial Public Class frmIAS_BS_PL
    ''' <summary>The IAS balance sheet workbook holds the assets in its first sheet and the liabilities in its second.</summary>
    Private Sub ImportIASBSCompExcel(ByVal strFileName As String)
        ImportExcelToSheet(strFileName, sprBSAsset_Sheet1, 1)
        ImportExcelToSheet(strFileName, sprBSLiability_Sheet1, 2)
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub ImportIASPLCompExcel(ByVal strFileName As String)
        ImportExcelToSheet(strFileName, sprPLComp_Sheet1)
        Me.Cursor = Cursors.Default
    End Sub
End Class
