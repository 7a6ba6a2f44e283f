''' <summary>
''' Form whose load handler does nothing, so it opens as designed.
''' </summary>
Public Class frmRepPreview
    Private Sub frmRepPreview_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
    End Sub
End Class
