' On load, titles the form with the assessment year and assessee name, styles the first tab, sets
' spread width, then loads that year's data.
Imports Microsoft.Office.Interop
Partial Public Class frmSchSH_AL
    Inherits System.Windows.Forms.Form

    Private Sub frmITR6_Oth_Load(sender As Object, e As EventArgs)
        Me.Text = "TaxPro IT - Schedule SH and AL details - A.Y. " & strAY & " - " & strAssesseeName & " "
        BriteRexMain.TextBackColor(TabPage1)
        Call SetSpreadWidth(0)

        Call LoadData(strAY)

    End Sub
End Class
