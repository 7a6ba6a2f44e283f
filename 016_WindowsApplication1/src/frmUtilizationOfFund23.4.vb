' Prepares the form: labels the tax-rate basis picked on the assessee index form, sets defaults,
' loads data, focuses the amount field and starts the timer.
Imports System.ComponentModel.Design
Imports System.Data.SqlClient
Imports FarPoint.Win.Spread

Partial Public Class frmUtilizationOfFund23
    Inherits System.Windows.Forms.Form


    Private Sub frmUtilizationOfFund_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)


        ' The first checked box wins; with none checked, the label keeps its existing text.
        If frmAssesseeIndex.chkSlabRate.Checked = True Then
            lbltaxrate.Text = "Tax Calculated @ Slab rate."
        ElseIf frmAssesseeIndex.chk30.Checked = True Then
            lbltaxrate.Text = "Tax Calculated @ 30% rate."
        ElseIf frmAssesseeIndex.chkMMR.Checked = True Then
            lbltaxrate.Text = "Tax Calculated @ MMR rate."
        End If


        cbo22provisionFlag.Text = "No"
        DefaultSetting()
        LoadData()
        txtAmtApplied.Focus()
        Timer1.Start()
        Timer1.Enabled = True
    End Sub
End Class
