' Lets the user pick a CSV file and uses Excel automation to save it again beside the original as
' a text file with the same base name, then returns that text path.
Imports Microsoft.Office.Interop
Public Class clsAuditReportStatusRep
    Public Function GetExcelFile() As String
        Dim chooser As New System.Windows.Forms.OpenFileDialog()
        chooser.DefaultExt = ".csv"
        chooser.Filter = "Text File (*.csv)|*.csv|All files (*.*)|*.*"
        ' Cancelling exits before any value is assigned, so the caller receives Nothing.
        If chooser.ShowDialog() = DialogResult.Cancel Then
            Exit Function
        End If
        GetExcelFile = chooser.FileName
        If System.IO.File.Exists(chooser.FileName) Then
            Dim strfilePath As String = System.IO.Directory.GetParent(chooser.FileName).FullName & "\" & System.IO.Path.GetFileNameWithoutExtension(chooser.FileName).ToString() & ".txt"
            ' The test is case-sensitive, so a name ending in .CSV skips conversion, yet the .txt
            ' path is still returned below.
            If chooser.FileName.EndsWith(".csv") Then
                If System.IO.File.Exists(strfilePath) Then System.IO.File.Delete(strfilePath)
                Dim xlWorkBook As Excel.Workbook
                Dim xlApp As New Excel.Application

                xlWorkBook = xlApp.Workbooks.Open(chooser.FileName)

                xlWorkBook.SaveAs(strfilePath, Excel.XlFileFormat.xlText)
                xlWorkBook.Close()

            End If
            GetExcelFile = strfilePath
        Else
        End If
    End Function
End Class
