' Shows or hides a tax details group box from a toggle button, opens the TDS details form, and
' decides on closing whether to populate advanced tax calculation details or to save and return to
' the assessee index.
Imports System.Data.SqlClient
Imports System
Imports MySql.Data.MySqlClient
Imports System.Drawing
Partial Public Class frmTaxDetail
    Inherits System.Windows.Forms.Form

    Private Sub btnTaxDetails_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTaxDetails.Click

        ' When hidden, the group box is shown at a fixed position and size on top, and the caption
        ' becomes "<<"; otherwise it is hidden with ">>".
        If grbTaxDetails.Visible = False Then
            grbTaxDetails.Visible = True
            grbTaxDetails.Location = New Point(395, 100)
            grbTaxDetails.Size = New Point(550, 330)
            grbTaxDetails.BringToFront()
            btnTaxDetails.Text = "<<"
            GroupBoxOpen(btnTaxDetails)
        Else

            grbTaxDetails.Visible = False
            btnTaxDetails.Text = ">>"
            GroupBoxClose(btnTaxDetails)

        End If

        ' Runs after either branch of the toggle.
        ShowGrbStatementofIncome()


    End Sub
    Private Sub btnTDSDetails_Click(sender As Object, e As EventArgs) Handles btnTDSDetails.Click
        frmTDSDetails.Show()
        frmTDSDetails.BringToFront()
        frmTDSDetails.WindowState = FormWindowState.Normal
    End Sub
   
    Private Sub frmTaxDetail_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' With the flag set, closing populates the advanced tax details and clears the flag,
        ' skipping SaveData.
        If blnAdvTaxCalc = True Then
            PopulateAdvTaxCalcDetails()
            blnAdvTaxCalc = False
        Else
            SaveData()
            ' The assessee index reopens only when both blnBack and blnCrtl are False.
            If blnBack = False And blnCrtl = False Then
                frmAssesseeIndex.Show()
            End If
        End If

    End Sub



End Class
