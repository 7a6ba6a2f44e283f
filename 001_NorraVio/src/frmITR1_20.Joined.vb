Imports System.Data.OleDb
Imports System.Diagnostics
Imports Microsoft.Office.Interop
Imports VB = Microsoft.VisualBasic
' Members this form calls or its events need but holds nowhere, taken from the form of the same return in another
' year or part (the source is named above each one).
Partial Public Class frmITR1_20
    Inherits System.Windows.Forms.Form

    ' Taken from 001_NorraVio/src/frmITR1U_20.15.vb: this form calls it and has no copy of its own.
    Private Sub cboParentsSeniorCitizenFlag_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboParentsSeniorCitizenFlag.SelectedIndexChanged
        ' Unlike the self flag, a value other than Yes or No leaves the parents fields as they
        ' are.
        If cboParentsSeniorCitizenFlag.Text = "Yes" Then
            txtHlthInsPremParentsSrCtzn.Enabled = True
            txtPrevHlthChckUpParentsSrCtzn.Enabled = True
            txtMedicalExpParentsSrCtzn.Enabled = True
            'Normal Feilds
            txtHlthInsPremParents.Enabled = False
            txtPrevHlthChckUpParents.Enabled = False
            txtHlthInsPremParents.Text = 0
            txtPrevHlthChckUpParents.Text = 0
        ElseIf cboParentsSeniorCitizenFlag.Text = "No" Then
            txtHlthInsPremParentsSrCtzn.Enabled = False
            txtPrevHlthChckUpParentsSrCtzn.Enabled = False
            txtMedicalExpParentsSrCtzn.Enabled = False
            txtHlthInsPremParentsSrCtzn.Text = 0
            txtPrevHlthChckUpParentsSrCtzn.Text = 0
            txtMedicalExpParentsSrCtzn.Text = 0
            'Normal Feilds
            txtHlthInsPremParents.Enabled = True
            txtPrevHlthChckUpParents.Enabled = True
        End If
    End Sub

    ' Taken from 001_NorraVio/src/frmITR1U_20.15.vb: this form calls it and has no copy of its own.
    Private Sub cboSeniorCitizenFlag_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboSeniorCitizenFlag.SelectedIndexChanged

        ' Yes enables only the senior citizen fields and zeroes the normal ones. No does the
        ' reverse. Any other value disables and zeroes both sets so no stale amount is carried.
        If cboSeniorCitizenFlag.Text = "Yes" Then
            txtHlthInsPremSlfFamSrCtzn.Enabled = True
            txtPrevHlthChckUpSlfFamSrCtzn.Enabled = True
            txtMedicalExpSlfFamSrCtzn.Enabled = True
            'Normal Feilds
            txtHealthInsPremSlfFam.Enabled = False
            txtPrevHlthChckUpSlfFam.Enabled = False
            txtHealthInsPremSlfFam.Text = 0
            txtPrevHlthChckUpSlfFam.Text = 0
        ElseIf cboSeniorCitizenFlag.Text = "No" Then
            txtHlthInsPremSlfFamSrCtzn.Enabled = False
            txtPrevHlthChckUpSlfFamSrCtzn.Enabled = False
            txtMedicalExpSlfFamSrCtzn.Enabled = False
            txtHlthInsPremSlfFamSrCtzn.Text = 0
            txtPrevHlthChckUpSlfFamSrCtzn.Text = 0
            txtMedicalExpSlfFamSrCtzn.Text = 0
            'Normal Feilds
            txtHealthInsPremSlfFam.Enabled = True
            txtPrevHlthChckUpSlfFam.Enabled = True
        Else
            txtHlthInsPremSlfFamSrCtzn.Enabled = False
            txtPrevHlthChckUpSlfFamSrCtzn.Enabled = False
            txtMedicalExpSlfFamSrCtzn.Enabled = False
            txtHealthInsPremSlfFam.Enabled = False
            txtPrevHlthChckUpSlfFam.Enabled = False
            txtHlthInsPremSlfFamSrCtzn.Text = 0
            txtPrevHlthChckUpSlfFamSrCtzn.Text = 0
            txtMedicalExpSlfFamSrCtzn.Text = 0
            txtHealthInsPremSlfFam.Text = 0
            txtPrevHlthChckUpSlfFam.Text = 0
        End If
    End Sub

    ' Taken from 001_NorraVio/src/frmITR1U_20.15.vb: this form calls it and has no copy of its own.
    Private Sub cboSevenProvo_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboSevenProvo.SelectedIndexChanged
        'To disable all filed which not 
        If cboSevenProvo.Text = "Yes" Then
            cboDiposited1Crore.Enabled = True
            cboTravelExpenses.Enabled = True
            cboElectric.Enabled = True
            txtDiposited1Crore.Enabled = True
            txtTravelExpenses.Enabled = True
            txtElectric.Enabled = True
        Else
            cboDiposited1Crore.Enabled = False
            cboTravelExpenses.Enabled = False
            cboElectric.Enabled = False
            txtDiposited1Crore.Enabled = False
            txtTravelExpenses.Enabled = False
            txtElectric.Enabled = False
            cboDiposited1Crore.Text = ""
            cboTravelExpenses.Text = ""
            cboElectric.Text = ""
            txtDiposited1Crore.Text = 0
            txtTravelExpenses.Text = 0
            txtElectric.Text = 0
        End If
    End Sub

    ' Taken from 001_NorraVio/src/frmITR1U_20.15.vb: this form calls it and has no copy of its own.
    Private Sub sprSchDI_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprSchDI.Advance
        'To Insert New Row 
        If e.AdvanceNext = True Then
            sprSchDI_Sheet1.RowCount += 1
        End If
    End Sub

    ' Taken from 001_NorraVio/src/frmITR1U_20.15.vb: this form calls it and has no copy of its own.
    Private Sub sprSchDI_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprSchDI.Change

        ' Both schedule DI totals are rebuilt from columns 1 and 2 of every non-empty row.
        txtEligibleAmountDedTotal.Text = 0
        txtDednAttrInvstExpndTotal.Text = 0
        For i As Short = 0 To sprSchDI_Sheet1.NonEmptyRowCount - 1
            txtEligibleAmountDedTotal.Text = Val(txtEligibleAmountDedTotal.Text) + Val(sprSchDI_Sheet1.Cells(i, 1).Value)
            txtDednAttrInvstExpndTotal.Text = Val(txtDednAttrInvstExpndTotal.Text) + Val(sprSchDI_Sheet1.Cells(i, 2).Value)
        Next i
    End Sub

    ' Taken from 001_NorraVio/src/frmITR1U_20.15.vb: this form calls it and has no copy of its own.
    Private Sub txtHlthInsPremParentsSrCtzn_TextChanged(sender As Object, e As EventArgs) Handles txtHlthInsPremParentsSrCtzn.TextChanged, txtPrevHlthChckUpParentsSrCtzn.TextChanged, txtMedicalExpParentsSrCtzn.TextChanged
        ' For senior parents, medical expenditure is added and the total is capped at 50000.
        If Val(txtPrevHlthChckUpParentsSrCtzn.Text) >= 5001 Then txtPrevHlthChckUpParentsSrCtzn.Text = 5000
        txtParentsSeniorCitizen.Text = Val(txtHlthInsPremParentsSrCtzn.Text) + Val(txtPrevHlthChckUpParentsSrCtzn.Text) + Val(txtMedicalExpParentsSrCtzn.Text)
        If Val(txtParentsSeniorCitizen.Text) >= 50001 Then txtParentsSeniorCitizen.Text = 50000
    End Sub

    ' Taken from 001_NorraVio/src/frmITR1U_20.15.vb: this form calls it and has no copy of its own.
    Private Sub txtHlthInsPremParents_TextChanged(sender As Object, e As EventArgs) Handles txtHlthInsPremParents.TextChanged, txtPrevHlthChckUpParents.TextChanged
        ' This follows the same order as self and family: the check-up is capped at 5000, then the
        ' total at 25000.
        If Val(txtPrevHlthChckUpParents.Text) >= 5001 Then txtPrevHlthChckUpParents.Text = 5000
        txtParents.Text = Val(txtHlthInsPremParents.Text) + Val(txtPrevHlthChckUpParents.Text)
        If Val(txtParents.Text) >= 25001 Then txtParents.Text = 25000
    End Sub

    ' Taken from 001_NorraVio/src/frmITR1U_20.15.vb: this form calls it and has no copy of its own.
    Private Sub txtHlthInsPremSlfFamSrCtzn_TextChanged(sender As Object, e As EventArgs) Handles txtHlthInsPremSlfFamSrCtzn.TextChanged, txtPrevHlthChckUpSlfFamSrCtzn.TextChanged, txtMedicalExpSlfFamSrCtzn.TextChanged
        ' The senior citizen version also adds medical expenditure and allows up to 50000 instead
        ' of 25000.
        If Val(txtPrevHlthChckUpSlfFamSrCtzn.Text) >= 5001 Then txtPrevHlthChckUpSlfFamSrCtzn.Text = 5000
        txtSelfAndFamilySeniorCitizen.Text = Val(txtHlthInsPremSlfFamSrCtzn.Text) + Val(txtPrevHlthChckUpSlfFamSrCtzn.Text) + Val(txtMedicalExpSlfFamSrCtzn.Text)
        If Val(txtSelfAndFamilySeniorCitizen.Text) >= 50001 Then txtSelfAndFamilySeniorCitizen.Text = 50000
    End Sub

    ' Taken from 001_NorraVio/src/frmITR1U_20.15.vb: this form calls it and has no copy of its own.
    Private Sub txtSelfAndFamily_TextChanged(sender As Object, e As EventArgs) Handles txtSelfAndFamily.TextChanged, txtSelfAndFamilySeniorCitizen.TextChanged, txtParents.TextChanged, txtParentsSeniorCitizen.TextChanged
        txtEligibleAmountOfDedn.Text = Val(txtSelfAndFamily.Text) + Val(txtSelfAndFamilySeniorCitizen.Text) + Val(txtParents.Text) + Val(txtParentsSeniorCitizen.Text)
        ' The gross total income limit is applied before the 100000 ceiling. For example, category
        ' totals of 25000 + 50000 + 25000 + 50000 = 150000 with gross total income of 80000 give
        ' 80000.
        If Val(txtEligibleAmountOfDedn.Text) > Val(txtGrossTotalIncome.Text) Then txtEligibleAmountOfDedn.Text = Val(txtGrossTotalIncome.Text)
        If Val(txtEligibleAmountOfDedn.Text) > 100001 Then txtEligibleAmountOfDedn.Text = 100000
    End Sub
End Class
