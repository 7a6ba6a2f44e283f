' Shows a computation report in a Spread sheet for the assessee in lblName and year strAY, shades
' alternate editable rows on load, and hands the sheet with a heading to PrintSpreadSheet for
' preview.
Imports FarPoint.Win.Spread
Imports ElvaTec
Public Class frmComputationDetails

    Private Sub frmComputationDetails_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim i As Short

        Me.Text = "Computation Details- " & Me.lblName.Text & " for A.Y. " & strAY.ToString
        TextBackColor(Panel1)
        ' Starts at row 1, so row 0 stays unshaded; only unlocked odd rows turn lavender, e.g.
        ' unlocked row 3 but not row 2 or locked row 5.
        For i = 1 To CInt(sprComputationReport_Sheet1.RowCount - 1)
            If i Mod 2 = 1 And sprComputationReport_Sheet1.Rows(CInt(i)).Locked = False Then
                sprComputationReport_Sheet1.Rows(CInt(i)).BackColor = Color.FromArgb(CType(236, Byte), CType(229, Byte), CType(255, Byte))
            End If
        Next

    End Sub


    Private Sub btnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreview.Click
        Dim strHead As String
        ' Name and year follow the header's formatting codes.
        strHead = "/c/fb1 Computation Detail/n/n/c Assessee Name: /fb1" & Me.lblName.Text & "/n/n/c A.Y.   :/fb1" & strAY.ToString & "/n/n"
        PrintSpreadSheet(sprComputationReport, strHead, "")
    End Sub

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
