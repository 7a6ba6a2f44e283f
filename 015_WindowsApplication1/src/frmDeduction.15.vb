' Button handlers that leave the deduction screen for another income or tax screen: each sets the
' shared blnCrtl flag, runs TsbNext_Click with the same arguments, shows and raises the target
' form, then closes this form.
Imports System.Data.SqlClient
Imports DradaRio
Partial Public Class frmDeduction
    Inherits Form
    Private Sub btnHP_Click(sender As Object, e As EventArgs) Handles btnHP.Click
        ' The flag is set before TsbNext_Click, so that handler runs with it already true.
        blnCrtl = True
        TsbNext_Click(sender, e)
        frmHouseProperty.Show()
        frmHouseProperty.BringToFront()
        Me.Close()
    End Sub
    Private Sub btnCG_Click(sender As Object, e As EventArgs) Handles btnCG.Click
        blnCrtl = True
        TsbNext_Click(sender, e)
        ' Assessment years compare as same-width strings, so text order matches year order; for
        ' example "2025-26" fails this first test and selects frmCapitalGain25.
        If strAY >= "2026-27" Then
            frmCapitalGain26.Show()
            frmCapitalGain26.BringToFront()
        ElseIf strAY >= "2025-26" Then
            frmCapitalGain25.Show()
            frmCapitalGain25.BringToFront()
        ElseIf strAY >= "2021-22" Then
            frmCapitalGain.Show()
            frmCapitalGain.BringToFront()
        Else
            frmCapitalGain19.Show()
            frmCapitalGain19.BringToFront()
        End If
        Me.Close()
    End Sub
    Private Sub btnOS_Click(sender As Object, e As EventArgs) Handles btnOS.Click
        blnCrtl = True
        TsbNext_Click(sender, e)
        frmOtherSource.Show()
        frmOtherSource.BringToFront()
        Me.Close()
    End Sub
    Private Sub btnTaxDetails_Click(sender As Object, e As EventArgs) Handles btnTaxDetails.Click
        blnCrtl = True
        TsbNext_Click(sender, e)
        frmTaxDetail.Show()
        frmTaxDetail.BringToFront()
        Me.Close()
    End Sub
End Class
