Imports Word = Microsoft.Office.Interop.Word

' PreviewFinalAccount, which the Word export of frmFinalAccount calls and no file holds. It fills the
' copy of the Report\FinalAcc template: <<Name>> and <<Date>> take the heading boxes, <<FinalAccount>>
' the final account grid, one line per row with its cells separated by tabs.
Partial Public Class frmFinalAccount

    Private Sub PreviewFinalAccount()
        Dim strBody As New System.Text.StringBuilder
        For intRow As Integer = 0 To sprFinancialAccount_Sheet1.NonEmptyRowCount - 1
            Dim strCells As New List(Of String)
            For intCol As Integer = 0 To sprFinancialAccount_Sheet1.ColumnCount - 1
                If sprFinancialAccount_Sheet1.Columns(intCol).Visible Then strCells.Add(sprFinancialAccount_Sheet1.Cells(intRow, intCol).Text)
            Next
            If strBody.Length > 0 Then strBody.Append(vbCr)
            strBody.Append(String.Join(vbTab, strCells))
        Next
        With ITRDoc.ActiveWindow.Selection.Find
            .Execute(FindText:="<<Name>>", ReplaceWith:=txtFinalName.Text, Replace:=Word.WdReplace.wdReplaceAll)
            .Execute(FindText:="<<Date>>", ReplaceWith:=txtFinalDate.Text, Replace:=Word.WdReplace.wdReplaceAll)
            .Execute(FindText:="<<FinalAccount>>", ReplaceWith:=strBody.ToString, Replace:=Word.WdReplace.wdReplaceAll)
        End With
    End Sub

End Class
