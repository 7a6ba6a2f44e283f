' Shows a shared detail grid for sprLTCGLand and keeps its total current. The button handler
' places grbITRDetails on this tab, stores the chosen detail in ITRDetailsTag and calls
' ITRDetailsSheet; each edit to sprITRDetails then re-sums the column that tag selects into
' txtITRDetails.
Imports System.Math
Imports System.Data.OleDb
Imports VB = Microsoft.VisualBasic
Imports System.Xml.XPath
Partial Public Class frmITR3_19
    Inherits System.Windows.Forms.Form

#Region "CGLand"

    Private Sub sprLTCGLand_ButtonClicked(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprLTCGLand.ButtonClicked
        ' Adding the group box to this tab page re-parents it here, since a control has only one
        ' parent.
        TabPage15.Controls.Add(grbITRDetails)
        grbITRDetails.BringToFront()
        grbITRDetails.Visible = True
        ' Row 11 picks LTCG_LandDed, which the change handler totals from column 2; any other row
        ' picks LTCG_Land, totalled from column 4.
        If e.Row = 11 Then
            ITRDetailsTag = "LTCG_LandDed"
        Else
            ITRDetailsTag = "LTCG_Land"
        End If
        ITRDetailsSheet()
    End Sub
    Private Sub sprITRDetails_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprITRDetails.Change
        ' Column 1 is used for any tag not listed below.
        Dim Col As Int16 = 1
        Select Case ITRDetailsTag
            Case "LTCG_DeemedInc"
                Col = 4
            Case "LTCG_LandDed"
                Col = 2
            Case "STCG_DeemedCG"
                Col = 4
            Case "STCG_LandDed"
                Col = 2
            Case "STCG_Land"
                Col = 4
            Case "PL_OthBadD"
                Col = 9
            Case "PL_44AE"
                Col = 4
                Col = 4
            Case "LTCG_Land"
                Col = 4
        End Select
        ' The total is rebuilt from zero on every change, and Val counts blank cells or text with
        ' no leading number as 0, so cells 500, blank and 250 give 750.
        txtITRDetails.Text = 0

        For K As Int16 = 0 To sprITRDetails_Sheet1.NonEmptyRowCount - 1
            txtITRDetails.Text = Val(txtITRDetails.Text) + Val(sprITRDetails_Sheet1.Cells(K, Col).Value)
        Next

    End Sub
#End Region

End Class
