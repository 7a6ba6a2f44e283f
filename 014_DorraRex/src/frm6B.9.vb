' Imports a chosen Form 6B XML file and opens or closes the detail boxes that depend on three
' Yes/No answers.
Partial Public Class frm6B
    Inherits System.Windows.Forms.Form

    Private Sub btnImportXML_Click(sender As Object, e As EventArgs) Handles btnImportXML.Click
        Dim OpenFile As New OpenFileDialog
        OpenFile.DefaultExt = ".xml"
        OpenFile.Filter = "XML File (*.xml)|*.xml"
        ' A cancelled dialog leaves the form untouched.
        If OpenFile.ShowDialog() = DialogResult.Cancel Then Exit Sub
        ' The form is cleared first because ImportXML overwrites only the boxes whose element is
        ' in the file and the grid rows it reaches. Without the clear, values from the previous
        ' form could remain.
        ClearDetails()
        ImportXML(OpenFile.FileName)
    End Sub

    ' A "Yes" opens the detail box; any other answer clears and closes it, as cbo7 does for its grid.
    Private Sub cbo2ii_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbo2ii.SelectedIndexChanged
        If cbo2ii.SelectedIndex = 1 Then
            txt2ii.Enabled = True
        Else
            txt2ii.Enabled = False
            txt2ii.Text = ""
        End If
    End Sub

    Private Sub cbo3ii_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbo3ii.SelectedIndexChanged
        If cbo3ii.SelectedIndex = 1 Then
            txt3iii.Enabled = True
        Else
            txt3iii.Enabled = False
            txt3iii.Text = ""
        End If
    End Sub

    Private Sub cbo15b_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbo15b.SelectedIndexChanged
        If cbo15b.SelectedIndex = 1 Then
            txt15b.Enabled = True
        Else
            txt15b.Enabled = False
            txt15b.Text = ""
        End If
    End Sub
End Class
