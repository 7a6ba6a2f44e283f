Imports System.IO
Imports Microsoft.Office.Interop

Public Class clsAuditReportStatusRep

    Public Sub New()
    End Sub

    Public Function GetExcelFile() As String
        Dim optionsFile As New OpenFileDialog
        Dim GetExcelFile1 As String

        optionsFile.DefaultExt = ".csv"
        optionsFile.Filter = "Text File (*.csv)|*.csv|All files (*.*)|*.*"

        If optionsFile.ShowDialog() = Windows.Forms.DialogResult.Cancel Then Exit Function

        GetExcelFile1 = optionsFile.FileName

        If File.Exists(optionsFile.FileName) Then
            Dim fileTXT As String = System.IO.Directory.GetParent(optionsFile.FileName).FullName + "\" + System.IO.Path.GetFileNameWithoutExtension(optionsFile.FileName).ToString() + ".txt"


            If optionsFile.FileName.EndsWith(".csv", StringComparison.OrdinalIgnoreCase) Then
                If System.IO.File.Exists(fileTXT) Then
                    System.IO.File.Delete(fileTXT)
                End If
                'converting file to text file(.txt)
                Dim xcelapp As Excel.Application
                Dim xcelbook As Excel.Workbook
                xcelapp = New Excel.Application()
                xcelbook = xcelapp.Workbooks.Open(optionsFile.FileName)
                xcelbook.SaveAs(fileTXT, FileFormat:=Excel.XlFileFormat.xlCurrentPlatformText, ReadOnlyRecommended:=False, AccessMode:=Excel.XlSaveAsAccessMode.xlNoChange)
                xcelbook.Close(False)
                xcelapp.Quit()
            End If
            GetExcelFile1 = fileTXT


        Else
        End If
        Return GetExcelFile1
    End Function
End Class
