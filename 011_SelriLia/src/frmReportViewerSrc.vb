''' <summary>
''' Titles the report viewer window with the assessment year in strAY on load.
''' </summary>
Public Class frmReportViewerSrc

    Private Sub frmReportViewerSrc_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.Text = "GalreRen IT A.Y. " & strAY
    End Sub
End Class
