' Keeps the totals and capped deduction figures of the ITR-1U return form in step with what the
' user enters in its grids and text boxes. Grid Change handlers re-add chosen columns row by row
' into summary text boxes. Advance handlers grow a grid by one row when the user moves past its
' end. Text box handlers cap health-cost figures and pass their results on, so one edit can set
' off a chain of TextChanged events across several boxes. Changing the return type loads a saved
' return file for that type when one exists, and a button writes the shown data to the computation
' through clsSaveData.
Option Strict Off
Option Explicit On

Imports System.Data.OleDb
Imports System.Diagnostics
Imports Microsoft.Office.Interop

Imports VB = Microsoft.VisualBasic

Partial Public Class frmITR1U_20
	Inherits System.Windows.Forms.Form

    Private Sub sprExemptIncome_Change(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs)

        ' The total is rebuilt from zero on every change by adding column 2 of each row below
        ' NonEmptyRowCount. Val turns a blank or non-numeric cell into 0, and the running sum is
        ' read back from the text box on each pass.
        txtExemptOth.Text = 0
        For i As Short = 0 To sprExemptIncome_Sheet1.NonEmptyRowCount - 1
            txtExemptOth.Text = Val(txtExemptOth.Text) + Val(sprExemptIncome_Sheet1.Cells(i, 2).Value)
        Next i

    End Sub


    ''' <summary>
    ''' Builds two totals in one pass over the deduction grid: column 1 goes into txtDeduction and
    ''' column 2 into txtTotalDeduction. Both boxes are zeroed first, so a repeated call does not
    ''' add onto an earlier result.
    ''' </summary>
    Private Sub CallDeduction()
        txtDeduction.Text = 0
        txtTotalDeduction.Text = 0
        For i As Integer = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            txtDeduction.Text = Val(txtDeduction.Text) + Val(sprDeduction_Sheet1.Cells(i, 1).Value)
            txtTotalDeduction.Text = Val(txtTotalDeduction.Text) + Val(sprDeduction_Sheet1.Cells(i, 2).Value)
        Next i
    End Sub

    Private Sub cboReturnType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        On Error GoTo PError
        ' While blnFormLoad is True the handler returns at once, so nothing is imported, cleared
        ' or relabelled.
        If blnFormLoad = True Then Exit Sub
        streReturnFile = DBPath & "\ITR\ITR-1U " & intAssesseeNo & " " & strAY
        streReturnFileRevised = DBPath & "\ITR\ITR-1U " & intAssesseeNo & " " & strAY & "R"
        streReturnFileIntimation = DBPath & "\ITR\ITR-1U " & intAssesseeNo & " " & strAY & "I"
        streReturnFileDefective = DBPath & "\ITR\ITR-1U " & intAssesseeNo & " " & strAY & "D"

        If cboReturnType.Text = "Revised" Then
            ' Dir returns an empty string when the file is absent. A saved file for this type is
            ' loaded in place of the form's data; without one, the user either keeps what is on
            ' the form or has ClearForm wipe it.
            If Dir(streReturnFileRevised) <> "" Then
                ImportITRReturn(streReturnFileRevised)
                lblFillFrom.Text = "Fill from Saved Data"
                lblFillFrom.ForeColor = Color.Violet
            Else
                If MsgBox("Do You want to retain the Original Data", vbYesNo, "GalreRen IT") = vbNo Then
                    ClearForm()
                Else
                    lblFillFrom.Text = "Filled from Original Data"
                    lblFillFrom.ForeColor = Color.Violet

                End If
            End If
            ' The return code is set whichever path ran above, including after ClearForm.
            cboReturnCode.Text = "17-Revised u/s 139(5)"
        ElseIf cboReturnType.Text = "Rectification" Then
            ' Unlike the revised and defective branches, this branch leaves cboReturnCode as it
            ' was.
            txtLastName.Focus()
            If Dir(streReturnFileIntimation) <> "" Then
                ImportITRReturn(streReturnFileIntimation)
                lblFillFrom.Text = "Filled from Saved Data"
                lblFillFrom.ForeColor = Color.Blue
            Else
                If MsgBox("Do You want to retain the Original Data", vbYesNo, "GalreRen IT") = vbNo Then
                    ClearForm()
                Else
                    lblFillFrom.Text = "Filled from Original Data"
                    lblFillFrom.ForeColor = Color.Violet
                End If
            End If

        ElseIf cboReturnType.Text = "Defective Return u/s139(9)" Then
            If Dir(streReturnFileDefective) <> "" Then
                ImportITRReturn(streReturnFileDefective)
                lblFillFrom.Text = "Filled from Saved Data"
                lblFillFrom.ForeColor = Color.Red
            Else
                If MsgBox("Do You want to retain the Original Data", vbYesNo, "GalreRen IT") = vbNo Then
                    ClearForm()
                Else
                    lblFillFrom.Text = "Filled from Original Data"
                    lblFillFrom.ForeColor = Color.Blue
                End If
            End If
            cboReturnCode.Text = "18-Defective u/s 139(9)"
        Else
            ' Any other return type loads the plain saved file if present. Otherwise no prompt is
            ' shown, nothing is cleared, and the label only reports that the data came from the
            ' computation.
            If Dir(streReturnFile) <> "" Then
                ImportITRReturn(streReturnFile)
                lblFillFrom.Text = "Filled from Saved Data"
                lblFillFrom.ForeColor = Color.Red
            Else
                lblFillFrom.Text = "Filled from Computation"
                lblFillFrom.ForeColor = Color.Blue
            End If
        End If


ExitSub:
        Exit Sub
' Any runtime error in the handler is logged under a fixed tag and reported, and then control
' resumes at ExitSub, which leaves the method.
PError:
        Call LogError("frmITR1 - cboFormType()")
        ReportErrors()
        Resume ExitSub
    End Sub

    Private Sub btnSaveToComputation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' When blnImportITR is True, the save runs at once with no confirmation and no success
        ' message. Otherwise the user must first confirm, because the prompt warns that existing
        ' incomes and tax details in the computation are replaced.
        If blnImportITR = True Then
            Dim vSaveData As New clsSaveData
            vSaveData.SaveToDataBase("1")
            vSaveData = Nothing
        Else
            If MessageBox.Show("Are you sure want to Delete existing Incomes and Tax Details in Computation and Add New as per ITR Data Showing.' ", "GalreRen IT", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                Dim vSaveData As New clsSaveData
                vSaveData.SaveToDataBase("1")
                vSaveData = Nothing
                MsgBox("Data Saved Successfully..")
            End If

        End If

    End Sub

    Private Sub sprSalAllowance_Change(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs)
        txtSalAllow.Text = 0
        For i As Short = 0 To sprSalAllowance_Sheet1.NonEmptyRowCount - 1
            txtSalAllow.Text = Val(txtSalAllow.Text) + Val(sprSalAllowance_Sheet1.Cells(i, 2).Value)
        Next i
    End Sub

    Private Sub spr80GGA_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles spr80GGA.Advance
        'To Insert New Row 
        If e.AdvanceNext = True Then
            ' Moving forward past the last cell adds one row, so the grid grows as the user keeps
            ' entering data.
            spr80GGA_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub spr80GGA_Change(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles spr80GGA.Change
        txt80GGACash.Text = 0
        txt80GGADonation.Text = 0
        txt80GGAEligibleDon.Text = 0
        txt80GGAOthMode.Text = 0

        For i As Short = 0 To spr80GGA_Sheet1.NonEmptyRowCount - 1
            ' Columns 7, 8, 9 and 10 feed four separate totals, and all four boxes are zeroed
            ' first so each change recomputes them from scratch.
            txt80GGACash.Text = Val(txt80GGACash.Text) + Val(spr80GGA_Sheet1.Cells(i, 7).Value)
            txt80GGAOthMode.Text = Val(txt80GGAOthMode.Text) + Val(spr80GGA_Sheet1.Cells(i, 8).Value)
            txt80GGADonation.Text = Val(txt80GGADonation.Text) + Val(spr80GGA_Sheet1.Cells(i, 9).Value)
            txt80GGAEligibleDon.Text = Val(txt80GGAEligibleDon.Text) + Val(spr80GGA_Sheet1.Cells(i, 10).Value)
        Next i
    End Sub

    Private Sub sprSalAllowance_Enter(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The grid is enlarged while it has focus and shrunk again in the Leave handler below.
        MaximiseSpread(sprSalAllowance)
    End Sub

    Private Sub sprSalAllowance_Leave(ByVal sender As Object, ByVal e As System.EventArgs)
        MinimisedSprad(sprSalAllowance)
    End Sub
    Private Sub sprSalAllowance_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        ' Records this grid in the shared activeSpread field when it is clicked.
        activeSpread = sprSalAllowance
    End Sub

    Private Sub sprOS_Enter(ByVal sender As Object, ByVal e As System.EventArgs)
        MaximiseSpread(sprOS)
    End Sub

    Private Sub sprOS_Leave(ByVal sender As Object, ByVal e As System.EventArgs)
        MinimisedSprad(sprOS)
    End Sub
    Private Sub sprOS_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        activeSpread = sprOS
    End Sub


    Private Sub sprExemptIncome_Enter(ByVal sender As Object, ByVal e As System.EventArgs)
        MaximiseSpread(sprExemptIncome)
    End Sub

    Private Sub sprExemptIncome_Leave(ByVal sender As Object, ByVal e As System.EventArgs)
        MinimisedSprad(sprExemptIncome)
    End Sub
    Private Sub sprOS_Change(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs)
        txtOtherIncome.Text = 0
        Dim d1 As Double
        For i As Short = 0 To sprOS_Sheet1.NonEmptyRowCount - 1
            ' The column 2 amounts are summed in a local Double, and then the 57(iia) figure is
            ' subtracted. For example, rows of 1000 and 500 with a deduction of 200 give 1300.
            d1 = d1 + Val(sprOS_Sheet1.Cells(i, 2).Value)
        Next i
        txtOtherIncome.Text = d1 - Val(txtDed57iia.Text)
    End Sub
    Private Sub sprOS_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs)
        'To Insert New Row 
        If e.AdvanceNext = True Then
            sprOS_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprSalAllowance_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs)
        If e.AdvanceNext = True Then
            sprSalAllowance_Sheet1.RowCount += 1
        End If
    End Sub
    Private Sub spr80GGA_EditChange(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles spr80GGA.EditChange
        ' While a cell is being edited, column 9 of that row is recomputed as column 7 plus column
        ' 8. For example, 3000 and 2000 give 5000, which the Change handler then adds into the
        ' donation total.
        spr80GGA_Sheet1.Cells(e.Row, 9).Value = Val(spr80GGA_Sheet1.Cells(e.Row, 7).Value) + Val(spr80GGA_Sheet1.Cells(e.Row, 8).Value)
    End Sub
    Private Sub spr80GGA_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles spr80GGA.MouseDown
        activeSpread = spr80GGA
    End Sub

    Private Sub txtDed57iia_TextChanged(sender As Object, e As EventArgs)
        Dim d1 As Double
        ' Repeats the calculation in sprOS_Change, so editing either the grid or the deduction box
        ' gives the same other-income figure.
        For i As Short = 0 To sprOS_Sheet1.NonEmptyRowCount - 1
            d1 = d1 + Val(sprOS_Sheet1.Cells(i, 2).Value)
        Next i
        txtOtherIncome.Text = d1 - Val(txtDed57iia.Text)
    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs)
        ' Hands the instructions link to the operating system shell, which opens it with the
        ' default handler for web links.
        Process.Start("https://www.incometaxindiaefiling.gov.in/eFiling/Portal/StaticPDF/Instructions_ITR_1_AY_2019-20.pdf")
    End Sub
    Private Sub txtHealthInsPremSlfFam_TextChanged(sender As Object, e As EventArgs)
        ' The check-up amount is first cut to 5000, and then the sum is capped at 25000. For
        ' example, a premium of 20000 and a check-up of 7000 become 20000 + 5000 = 25000.
        If Val(txtPrevHlthChckUpSlfFam.Text) >= 5001 Then txtPrevHlthChckUpSlfFam.Text = 5000
        txtSelfAndFamily.Text = Val(txtHealthInsPremSlfFam.Text) + Val(txtPrevHlthChckUpSlfFam.Text)
        If Val(txtSelfAndFamily.Text) >= 25001 Then txtSelfAndFamily.Text = 25000
    End Sub

    Private Sub txtITRUNetAmtPayable_TextChanged(sender As Object, e As EventArgs) Handles txtITRUTax140B.TextChanged, txtITRUNetAmtPayable.TextChanged

        ' Tax due is the net payable less the amount in the 140B box, and it never goes below
        ' zero. For example, 12000 less 15000 shows 0.
        txtITRUTaxDue.Text = Val(txtITRUNetAmtPayable.Text) - Val(txtITRUTax140B.Text)
        If Val(txtITRUTaxDue.Text) < 0 Then txtITRUTaxDue.Text = 0

    End Sub

    Private Sub txtITRUAggTaxLiaRefundIssue_TextChanged(sender As Object, e As EventArgs) Handles txtITRUAggTaxLiaRefundNotIssue.TextChanged, txtITRUAggTaxLiaRefundIssue.TextChanged
        ' The additional liability is reset to 0, so the net payable equals the aggregate
        ' liability from the refund-not-issued box. Setting txtITRUNetAmtPayable then fires the
        ' handler above, which refreshes tax due.
        txtITRUAddiTaxLia.Text = 0
        Dim vTaxTot234F As Double = Val(txtITRUAggTaxLiaRefundNotIssue.Text) - Val(txtITRU234F.Text)
        txtITRUNetAmtPayable.Text = Val(txtITRUAggTaxLiaRefundNotIssue.Text) + Val(txtITRUAddiTaxLia.Text)
    End Sub

    Private Sub sprITRUReasons_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprITRUReasons.Advance
        'To Insert New Row 
        If e.AdvanceNext = True Then
            sprITRUReasons_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprITRUReturn_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprITRUReturn.Advance
        'To Insert New Row 
        If e.AdvanceNext = True Then
            sprITRUReturn_Sheet1.RowCount += 1
        End If
    End Sub
    '  For senior cizitien
    Private Sub txtHlthInsPremSlfFamSrCtzn_TextChanged(sender As Object, e As EventArgs)
        ' For senior citizens, medical expenditure is added as a third part and the cap rises to
        ' 50000. For example, 40000 + 5000 + 10000 = 55000 is shown as 50000.
        If Val(txtPrevHlthChckUpSlfFamSrCtzn.Text) >= 5001 Then txtPrevHlthChckUpSlfFamSrCtzn.Text = 5000
        txtSelfAndFamilySeniorCitizen.Text = Val(txtHlthInsPremSlfFamSrCtzn.Text) + Val(txtPrevHlthChckUpSlfFamSrCtzn.Text) + Val(txtMedicalExpSlfFamSrCtzn.Text)
        If Val(txtSelfAndFamilySeniorCitizen.Text) >= 50001 Then txtSelfAndFamilySeniorCitizen.Text = 50000
    End Sub

    Private Sub txtHlthInsPremParents_TextChanged(sender As Object, e As EventArgs)
        ' Uses the same rule as for self and family: the check-up is capped at 5000 and the total
        ' at 25000.
        If Val(txtPrevHlthChckUpParents.Text) >= 5001 Then txtPrevHlthChckUpParents.Text = 5000
        txtParents.Text = Val(txtHlthInsPremParents.Text) + Val(txtPrevHlthChckUpParents.Text)
        If Val(txtParents.Text) >= 25001 Then txtParents.Text = 25000
    End Sub

    Private Sub txtHlthInsPremParentsSrCtzn_TextChanged(sender As Object, e As EventArgs)
        If Val(txtPrevHlthChckUpParentsSrCtzn.Text) >= 5001 Then txtPrevHlthChckUpParentsSrCtzn.Text = 5000
        txtParentsSeniorCitizen.Text = Val(txtHlthInsPremParentsSrCtzn.Text) + Val(txtPrevHlthChckUpParentsSrCtzn.Text) + Val(txtMedicalExpParentsSrCtzn.Text)
        If Val(txtParentsSeniorCitizen.Text) >= 50001 Then txtParentsSeniorCitizen.Text = 50000
    End Sub

    Private Sub cboSeniorCitizenFlag_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboSeniorCitizenFlag.SelectedIndexChanged

        ' Yes enables the senior-citizen inputs and disables and zeroes the normal ones. No does
        ' the reverse.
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
            ' Any other text, such as an empty selection, disables both sets of inputs and zeroes
            ' them all.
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

    Private Sub cboParentsSeniorCitizenFlag_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboParentsSeniorCitizenFlag.SelectedIndexChanged
        ' Only Yes and No are handled here. Any other text leaves every parents field in its
        ' current state.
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

    Private Sub txtSelfAndFamily_TextChanged(sender As Object, e As EventArgs)
        ' The four category totals are summed, then capped first at gross total income and then by
        ' the 100000 check. For example, 60000 against a gross total income of 40000 gives 40000.
        txtEligibleAmountOfDedn.Text = Val(txtSelfAndFamily.Text) + Val(txtSelfAndFamilySeniorCitizen.Text) + Val(txtParents.Text) + Val(txtParentsSeniorCitizen.Text)
        If Val(txtEligibleAmountOfDedn.Text) > Val(txtGrossTotalIncome.Text) Then txtEligibleAmountOfDedn.Text = Val(txtGrossTotalIncome.Text)
        If Val(txtEligibleAmountOfDedn.Text) > 100001 Then txtEligibleAmountOfDedn.Text = 100000
    End Sub

    Private Sub cboSevenProvo_SelectedIndexChanged(sender As Object, e As EventArgs)
        'To disable all filed which not 
        If cboSevenProvo.Text = "Yes" Then
            cboDiposited1Crore.Enabled = True
            cboTravelExpenses.Enabled = True
            cboElectric.Enabled = True
            txtDiposited1Crore.Enabled = True
            txtTravelExpenses.Enabled = True
            txtElectric.Enabled = True
        Else
            ' Any answer other than Yes disables these inputs, blanks the combos and zeroes the
            ' amounts, so hidden values do not remain on the form.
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

    Private Sub sprSchDI_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs)
        'To Insert New Row 
        If e.AdvanceNext = True Then
            sprSchDI_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprSchDI_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs)

        ' The two Schedule DI totals come from columns 1 and 2 and are rebuilt from zero on each
        ' change.
        txtEligibleAmountDedTotal.Text = 0
        txtDednAttrInvstExpndTotal.Text = 0
        For i As Short = 0 To sprSchDI_Sheet1.NonEmptyRowCount - 1
            txtEligibleAmountDedTotal.Text = Val(txtEligibleAmountDedTotal.Text) + Val(sprSchDI_Sheet1.Cells(i, 1).Value)
            txtDednAttrInvstExpndTotal.Text = Val(txtDednAttrInvstExpndTotal.Text) + Val(sprSchDI_Sheet1.Cells(i, 2).Value)
        Next i
    End Sub

    Private Sub PicPrint_Click(sender As Object, e As EventArgs) 'ITR1
        ' Printing is handed off entirely to ITR_V_Word.
        ITR_V_Word()
    End Sub

End Class
