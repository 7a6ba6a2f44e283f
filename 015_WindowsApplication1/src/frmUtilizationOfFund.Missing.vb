Partial Public Class frmUtilizationOfFund
    Inherits System.Windows.Forms.Form

    ' Save, Cancel, the default settings and the exempt-income grid's change handler, which the
    ' form's code and frmOtherSource call and its files do not hold: written as the same members of
    ' the next year's form (frmUtilizationOfFund20), whose screen shares these controls.

    Public Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        SaveOrUpdate()
    End Sub

    Public Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' The tax detail screen, when open, recalculates with the saved figures.
        If frmTaxDetail.Visible = True Then
            frmTaxDetail.ReCalculateTaxDetails()
            frmTaxDetail.CalculateInterest234C()
        End If
        Me.Close()
    End Sub

    Private Sub DefaultSetting()
        For Each ctl As Control In Me.Controls
            TextBackColor(ctl)
        Next
    End Sub

    ''' <summary>
    ''' Recalculates the exempt total from column 1 of every row up to NonEmptyRowCount. It starts
    ''' from 0 each time, so repeated events do not add the same rows twice.
    ''' </summary>
    Private Sub sprIncUS10_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprIncUS10.Change
        txtUs10ExemptAmtTotal.Text = 0
        For Rw As Integer = 0 To sprIncUS10_Sheet1.NonEmptyRowCount - 1
            txtUs10ExemptAmtTotal.Text = Val(txtUs10ExemptAmtTotal.Text) + Val(sprIncUS10_Sheet1.Cells(Rw, 1).Value)
        Next
    End Sub
End Class
