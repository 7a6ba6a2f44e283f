' Handles two actions on the financial statement form. The PDF icon reruns the preview with a
' shared flag raised. The delete button clears the balance sheet's entered amounts after the user
' confirms.
Imports System.Data.SQLite
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread
Imports Syncfusion.Pdf
Imports Syncfusion.DocIO.Rendering

Partial Public Class frmFinStateLPP
    Inherits System.Windows.Forms.Form

    Private Sub PicPDF_Click(sender As Object, e As EventArgs) Handles PicPDF.Click

        ' The flag is raised only around the preview call, then reset so later previews start with
        ' it cleared.
        blnPDF = True
        btnPreview_Click(Nothing, Nothing)
        blnPDF = False

    End Sub

    Private Sub btnDeleteBS_Click(sender As Object, e As EventArgs) Handles btnDeleteBS.Click

        If DorraRex.ShowDialogMSG("Do you want to Delete Balance Sheet ?") = DialogResult.Yes Then
            Dim intCount As Int16
            ' Row 0 is skipped, and columns 3 and 4 are blanked up to NonEmptyRowCount minus one;
            ' with 5 non-empty rows, rows 1 to 4 are cleared.
            For intCount = 1 To CInt(sprBalanceSheet_Sheet1.NonEmptyRowCount) - 1
                sprBalanceSheet_Sheet1.Cells(intCount, 3).Text = ""
                sprBalanceSheet_Sheet1.Cells(intCount, 4).Text = ""
            Next
            txtbscol1.Text = ""
            txtbscol2.Text = ""
            DorraRex.ShowMessage("Balance Sheet Data Deleted.")
        End If

    End Sub

End Class
