' Starts the e-proceeding run through eProceeding, passing 0 as the resume value, so the
' all-assessee case falls back to the stored eProcessUpto setting. Escape (key code 27) or Close
' shuts the form.
Imports OpenQA.Selenium
Imports OpenQA.Selenium.Chrome
Imports OpenQA.Selenium.Chrome.ChromeDriver
Imports OpenQA.Selenium.Firefox
Imports System.Data.OleDb
Imports DITUtility.SendMessage
Imports Newtonsoft.Json
Imports BriteRex.API21

Partial Public Class frmeProcedingAutomation

    Private Sub frmeProcedingAutomation_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = 27 Then Me.Close()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStart.Click

        ' The first checked radio button picks the case; with none checked, nothing runs.
        Select Case True
            Case rbtnGroupAssesee.Checked
                eProceeding("DemandGroup", 0)
                Exit Sub
            Case rbtnCurrentAssessee.Checked
                eProceeding("DemandIndividual", 0)
                Exit Sub
            Case rbtnAllAssessee.Checked
                eProceeding("DemandALL", 0)
                Exit Sub
        End Select
    End Sub
End Class
