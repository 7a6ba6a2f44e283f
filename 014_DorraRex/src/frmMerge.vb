' Merges two Word documents the user picks. The browse buttons fill the two path boxes, and the
' merge button appends the second document's content to the first and saves the result as a new
' DOCX file beside the first one.
Imports Syncfusion.DocIO.DLS
Imports Syncfusion.DocIO

Public Class frmMerge
    Private Sub btnMerge_Click(sender As Object, e As EventArgs) Handles btnMerge.Click
        ' Both paths must point to existing files; otherwise nothing is opened and only a prompt
        ' is shown.
        If System.IO.File.Exists(txtFirstFile.Text) And System.IO.File.Exists(txtSecondFile.Text) Then
            ' For example, C:\docs\a.docx becomes C:\docs\Merge_a.docx. The name keeps the first
            ' file's extension even though the file is always saved as DOCX.
            Dim filepath As String = System.IO.Path.GetDirectoryName(txtFirstFile.Text) + "\Merge_" + System.IO.Path.GetFileName(txtFirstFile.Text)

            Dim document2 As WordDocument
            document2 = New WordDocument(txtSecondFile.Text)

            Dim document As WordDocument
            document = New WordDocument(txtFirstFile.Text)

            ' Import file2 to file1
            document.ImportContent(document2, ImportOptions.KeepSourceFormatting)

            ' Save the final merged document
            document.Save(filepath, FormatType.Docx)

            ' Both documents are closed only after the save has finished.
            document2.Close()
            document.Close()

            DorraRex.ShowMessage("File Merge Successfully in " + filepath)
        Else
            DorraRex.ShowMessage("Please select File after that click here.")
        End If
    End Sub

    Private Sub btnFirst_Click(sender As Object, e As EventArgs) Handles btnFirst.Click
        Dim fls As New OpenFileDialog
        fls.DefaultExt = "*.docx"
        fls.Filter = "|*.docx|Word Documents|*.doc|All files (*.*)|*.*"
        ' On Cancel, the path box keeps its previous value.
        If fls.ShowDialog() = Windows.Forms.DialogResult.Cancel Then
            Exit Sub
        End If
        txtFirstFile.Text = fls.FileName
    End Sub


    ''' <summary>
    ''' Does the same as btnFirst_Click, but fills the second path.
    ''' </summary>
    Private Sub btnSecond_Click(sender As Object, e As EventArgs) Handles btnSecond.Click
        Dim fls As New OpenFileDialog
        fls.DefaultExt = "*.docx"
        fls.Filter = "|*.docx|Word Documents|*.doc|All files (*.*)|*.*"
        If fls.ShowDialog() = Windows.Forms.DialogResult.Cancel Then
            Exit Sub
        End If
        txtSecondFile.Text = fls.FileName
    End Sub
End Class
