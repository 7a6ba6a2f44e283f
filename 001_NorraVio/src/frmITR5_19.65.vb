' Handles grid button clicks that open a detail box, and totals what is typed into that box. A
' click stores the clicked cell's Tag in ITRDetailsTag before ITRDetailsSheet runs. Later edits
' use that tag to choose which column of sprITRDetails is added up into txtITRDetails.
Imports DITUtility.Math2
Imports FarPoint.Win.Spread
Imports Microsoft.Office.Interop
Partial Public Class frmITR5_19
    Inherits System.Windows.Forms.Form

    Private Sub sprLTCG_ButtonClicked(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprLTCG.ButtonClicked
        ' Only the LTCG_DTAA tag opens the separate panel; every other button tag goes to the
        ' shared detail box.
        If sprLTCG_Sheet1.Cells(e.Row, e.Column).Tag = "LTCG_DTAA" Then
            pnlLTCG9.Visible = True
            pnlLTCG9.Size = New Point(879, 196)
            pnlLTCG9.Location = New Point(119, 271)
        Else
            ' Adding the group box to TabPage15 moves it onto this tab so it shows here.
            TabPage15.Controls.Add(grbITRDetails)
            grbITRDetails.BringToFront()
            grbITRDetails.Visible = True
            ITRDetailsTag = sprLTCG_Sheet1.Cells(e.Row, e.Column).Tag
            Call ITRDetailsSheet()
        End If
    End Sub

    Private Sub sprLTCGLand_ButtonClicked(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprLTCGLand.ButtonClicked
        TabPage15.Controls.Add(grbITRDetails)
        grbITRDetails.BringToFront()
        grbITRDetails.Visible = True
        ITRDetailsTag = sprLTCGLand_Sheet1.Cells(e.Row, e.Column).Tag
        Call ITRDetailsSheet()

    End Sub

    Private Sub sprITRDetails_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprITRDetails.Advance
        If e.AdvanceNext = True Then
            ' Advancing forward off the sheet adds one blank row so entry can continue.
            sprITRDetails_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprITRDetails_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprITRDetails.Change
        Dim i As Short
        ' Tags not listed keep column 1; for example, PL_OthBadD sums column 9.
        Dim ColumnIndex As Short = 1
        Select Case ITRDetailsTag
            Case "LTCG_DeemedInc"
                ColumnIndex = 4
            Case "LTCG_LandDed"
                ColumnIndex = 2
            Case "STCG_DeemedCG"
                ColumnIndex = 4
            Case "STCG_LandDed"
                ColumnIndex = 2
            Case "STCG_Land"
                ColumnIndex = 4
            Case "PL_OthBadD"
                ColumnIndex = 9
            Case "PL_44AE"
                ColumnIndex = 4
            Case "LTCG_Land"
                ColumnIndex = 4
        End Select
        ' The total restarts at 0 on each change, and Val treats blank or non-numeric cells as 0.
        txtITRDetails.Text = 0
        For i = 0 To sprITRDetails_Sheet1.NonEmptyRowCount - 1
            txtITRDetails.Text = Val(txtITRDetails.Text) + Val(sprITRDetails_Sheet1.Cells(i, ColumnIndex).Value)
        Next


    End Sub


End Class
