' Starts the outstanding-demand run. Start maps the checked radio button to the group,
' current-assessee or all-assessee case of OutStandingDemand, and does nothing when none is
' checked; Escape or Close shuts the form.
Imports DITUtility.SendMessage

Imports System.Security.Cryptography
Imports System.Web
Imports BriteRex.API21

Partial Public Class frmIncomeTaxPortalAutomation


    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnStart_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnStart.Click
        ' Select Case True runs the first case whose radio button is checked.
        Select Case True
            Case rbtnGroupAssesee.Checked
                OutStandingDemand("DemandGroup")
                Exit Sub
            Case rbtnCurrentAssessee.Checked
                OutStandingDemand("DemandIndividual")
                Exit Sub
            Case rbtnAllAssessee.Checked
                OutStandingDemand("DemandALL")
                Exit Sub
        End Select
    End Sub

    Private Sub frmIncomeTaxPortalAutomation_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

End Class
