' Handles the tax-detail form's text boxes, works out the figure CalcSC returns, and hands the
' assessee's return off to an external preparation program. Most income and tax boxes copy their
' numeric value into form-level fields on every edit, and those fields are what
' CalculateTaxPayable reads. TDS and advance tax form a cascade: changing TDS rewrites the
' after-TDS box, whose own handler then rewrites net tax. The TDS and agricultural income handlers
' set blnTaxDetailsItemChanged, and btnReturnOfIncome_Click uses that flag to save before it
' launches the external program for the chosen ITR form and assessment year.
Imports FarPoint.Win.Spread.CellType
Imports System.Math
Imports System.Windows.Forms

Partial Public Class frmTaxDetail
    Inherits System.Windows.Forms.Form

#Region "Variable Declaration"


#End Region

#Region "Income Details"

    ''' <summary>
    ''' Val reads only the leading number and gives 0 for blank or non-numeric text, so "12abc"
    ''' stores 12 and "" stores 0. The handlers below mirror their boxes into fields the same way.
    ''' </summary>
    Private Sub txtSalIncome_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSalIncome.TextChanged
        dblSalaryIncomeAftCurrSetoff = Val(txtSalIncome.Text)
    End Sub

    Private Sub txtHPIncome_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtHPIncome.TextChanged
        dblNetHPIncomeAftSetoff = Val(txtHPIncome.Text)
    End Sub

    Private Sub txtBussIncome_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBussIncome.TextChanged
        dblBussIncomeAftSetoff = Val(txtBussIncome.Text)
    End Sub

    Private Sub txtSTCGIncome_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSTCG111A.TextChanged
        dblSTCGIncomeAftSetoff = Val(txtSTCG111A.Text)
    End Sub

    Private Sub txtOthIncome_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtOthIncome.TextChanged
        dblTotalOthIncomeAftSetoff = Val(txtOthIncome.Text)
    End Sub

    Private Sub txtSpeculationProfit_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSpeculationProfit.TextChanged
        dblSpeculationProfitAftSetoff = Val(txtSpeculationProfit.Text)
    End Sub

    Private Sub txtCasualIncome_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCasualIncome.TextChanged
        dblCasualIncome = Val(txtCasualIncome.Text)
    End Sub

    Private Sub txtRaceHorsesProfit_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRaceHorsesProfit.TextChanged
        dblRaceHorsesProfitAftSetoff = Val(txtRaceHorsesProfit.Text)
    End Sub

    Private Sub txtClubbingIncome_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtClubbingIncome.TextChanged

    End Sub

#End Region

#Region "Open and close different groupboxes"

    ''' <summary>
    ''' Marks a section button as the open one with blue text and popup style. GroupBoxClose puts
    ''' back black text and standard style.
    ''' </summary>
    Private Sub GroupBoxOpen(ByRef btn As Button)
        btn.ForeColor = Color.Blue
        btn.FlatStyle = FlatStyle.Popup
    End Sub

    Private Sub GroupBoxClose(ByRef btn As Button)
        btn.ForeColor = Color.Black
        btn.FlatStyle = FlatStyle.Standard
    End Sub

#End Region

#Region "Tax Computation"

    Private Sub txtTaxAftRebate_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTaxAftRebate.TextChanged
        dblTaxAftRebate = Val(txtTaxAftRebate.Text)
    End Sub

    ''' <summary>
    ''' Setting txtTaxAftTDS.Text fires its own TextChanged, so one TDS edit also refreshes net tax.
    ''' For example, 50000 after relief with 12000 TDS gives 38000.
    ''' </summary>
    Sub txtTDS_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTDS.TextChanged
        blnTaxDetailsItemChanged = True
        txtTaxAftTDS.Text = Val(txtTaxAftReliefAndCredit.Text) - Val(txtTDS.Text)
    End Sub

    Private Sub txtTaxAftTDS_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTaxAftTDS.TextChanged
        ' Net tax is recomputed here and in the advance tax handler, so it follows whichever of
        ' the two boxes changed last.
        txtNetTax.Text = Val(txtTaxAftTDS.Text) - Val(txtAdvTax.Text)
    End Sub

    Private Sub txtAdvTax_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAdvTax.TextChanged
        txtNetTax.Text = Val(txtTaxAftTDS.Text) - Val(txtAdvTax.Text)

        ' The interest recalculations run only when blnFormLoad is False, in the order 234A, 234B,
        ' 234F.
        If Not blnFormLoad Then
            CalculateInterest234A()
            CalculateInterest234B()
            CalculateInterest234F()
        End If
    End Sub

#End Region

#Region "Capital Gain Income"

    Private Sub txtLTCG_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLTCG.TextChanged
        dblLTCGAftSetoff = Val(txtLTCG.Text)
    End Sub

    Private Sub txtLTCGTax_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLTCGTax.TextChanged
        dblLTCGTax = Val(txtLTCGTax.Text)
    End Sub

#End Region

#Region "Exempt Income"

    Private Sub txtAgriIncome_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAgriIncome.TextChanged
        blnTaxDetailsItemChanged = True
        ' Writing 0 back fires this handler again. On that second pass the value is no longer
        ' negative, so it stops and stores 0. A value of "-500" therefore ends up as dblAgri = 0.
        If Val(txtAgriIncome.Text) < 0 Then
            txtAgriIncome.Text = 0
        End If
        dblAgri = Val(txtAgriIncome.Text)
    End Sub
#End Region

    ''' <summary>
    ''' Errors jump to L1, which logs and reports them and then resumes at L0 to exit. If no slab
    ''' row exists for strAY, the index into drowSlabRate fails there, and the box is not updated.
    ''' </summary>
    Sub CalculateTaxPayable()
        On Error GoTo L1
        ' Stored in a form-level field and passed to CalcSC below.
        dblReturnedIncome = dblIncome + dblLTCGAftSetoff

        Dim drowSlabRate As DataRow() = dtTaxSlabAndRate.Select("AY='" & strAY & "'")
        ' The MAT and AMT captions both use dblAMTSC. Only the other branch also copies the result
        ' into dblRegSurcharge.
        If btnMAT.Text = "MAT" Then
            dblSC = dblAMTSC
        ElseIf btnMAT.Text = "AMT" Then
            dblSC = dblAMTSC
        Else
            ' Assessment years are compared as text, which keeps year order only while strAY stays
            ' in the "YYYY-YY" form. From "2017-18" on, 60% of the 115BBE income is taken off
            ' first: 100000 tax with 50000 such income passes 100000 - 30000 = 70000. Round is
            ' Math.Round, which rounds halves to even.
            If strAY >= "2017-18" Then dblSC = CalcSC(dblTaxAftRebate - Round(dbl115BBEIncome * 0.6), dblReturnedIncome, drowSlabRate(0)) Else dblSC = CalcSC(dblTaxAftRebate, dblReturnedIncome, drowSlabRate(0))
            dblRegSurcharge = dblSC
        End If

        txtSC.Text = dblSC
        ' Clamps a negative result to 0 in the text box only; dblSC keeps the negative value.
        If Val(txtSC.Text) < 0 Then
            txtSC.Text = 0
        End If
L0:
        Exit Sub
L1:
        Dim strStr As String = "frmTaxDetail - CalculateTaxPayable()"
        LogError(strStr)
        ReportErrors()
        Resume L0
    End Sub

    Private Sub ShowGrbStatementofIncome()
        ' The statement of income panel is shown only when every listed panel is hidden. It is
        ' then given a fixed position and size and brought to the front; otherwise it is hidden.
        If grbInterest.Visible = True Or grbAdvance.Visible = True Or grbLTCG.Visible = True Or grbRebate.Visible = True Or grbTaxDetails.Visible = True Or grbRelief.Visible = True Or grbSA.Visible = True Or grbSelfAS.Visible = True Then
            grbSTIncome.Visible = False
        Else
            grbSTIncome.Location = New Point(395, 210)
            grbSTIncome.Size = New Point(548, 420)
            grbSTIncome.Visible = True
            grbSTIncome.BringToFront()
        End If
    End Sub

    Private Sub btnReturnOfIncome_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReturnOfIncome.Click
        On Error GoTo L2
        ' Pending edits are saved before the external program starts, so it reads current data.
        ' The flag is cleared only after SaveData returns.
        If blnTaxDetailsItemChanged Then
            SaveData()
            blnTaxDetailsItemChanged = False
        End If

        Dim strMultiInstTDS As String = ""

        ' The option is read only when a row with KeyName "MulInstance" exists. Any other value,
        ' or a missing row, counts as not "True".
        If dtOption.Select("KeyName ='" & "MulInstance" & "'").Length > 0 Then
            strMultiInstTDS = dtOption.Select("KeyName ='" & "MulInstance" & "'")(0).Item("KeyValue").ToString
        End If

        If strMultiInstTDS <> "True" Then
            Dim strAYFY As String = strAY
            ' The cases are tested from the newest threshold down. This way "2022-23" matches only
            ' the first case, and running copies of only that year band's executable are closed.
            Select Case strAYFY
                Case Is >= "2021-22"
                    Dim processList As Process() = Process.GetProcessesByName(("TaxPro ITeR 2021"))
                    For Each p As Process In processList
                        p.Kill()
                    Next
                Case Is >= "2018-19"
                    Dim processList As Process() = Process.GetProcessesByName(("TaxPro ITeR 2018"))
                    For Each p As Process In processList
                        p.Kill()
                    Next
                Case Else
                    Dim processList As Process() = Process.GetProcessesByName(("TaxPro ITeR 2015"))
                    For Each p As Process In processList
                        p.Kill()
                    Next
            End Select
        End If

        ' The same variable is reused from here on as the mode token passed as the last
        ' command-line argument.
        strMultiInstTDS = ""

        ' Mid takes the first four characters, so "2019-20" is compared as "2019". The e-filing
        ' licence types get "D" or "P" depending on blnNotGenXML; all other licence cases fall
        ' through to the later branches.
        If (LicenseType = License_Type.LIC_W_EFILING Or LicenseType = License_Type.LIC_W_EFILING_GL) And (LicenseAY >= Mid("" & strAY, 1, 4)) Then

            If blnNotGenXML Then strMultiInstTDS = "D" Else strMultiInstTDS = "P"
        ElseIf LicenseType = License_Type.LIC_FREE_VERSION And blnClient Then
            strMultiInstTDS = "FC"
        ElseIf LicenseType = License_Type.LIC_FREE_VERSION Then
            strMultiInstTDS = "F"
        ElseIf LicenseType = License_Type.DEMO_ACTIVE Then
            strMultiInstTDS = "P"
        Else
            strMultiInstTDS = "D"
        End If

        ' CheckITRManually returns no result, and nothing here tests anything after it, so the
        ' launch below follows its messages.
        CheckITRManually()

        If strAY >= "2021-22" Then

            ' Arguments are the year, the assessee number, the form name and the mode token,
            ' separated by spaces. A form name not listed here starts nothing.
            Select Case (cboReturn.Text)
                Case "ITR-1" : Process.Start(Application.StartupPath & "\TaxPro ITeR 2021.exe ", strAY & " " & intAssesseeNo.ToString & " ITR-1 " & strMultiInstTDS)
                Case "ITR-2" : Process.Start(Application.StartupPath & "\TaxPro ITeR 2021.exe", strAY & " " & intAssesseeNo.ToString & " ITR-2 " & strMultiInstTDS)
                Case "ITR-3" : Process.Start(Application.StartupPath & "\TaxPro ITeR 2021.exe ", strAY & " " & intAssesseeNo.ToString & " ITR-3 " & strMultiInstTDS)
                Case "ITR-4" : Process.Start(Application.StartupPath & "\TaxPro ITeR 2021.exe ", strAY & " " & intAssesseeNo.ToString & " ITR-4 " & strMultiInstTDS)
                Case "ITR-5" : Process.Start(Application.StartupPath & "\TaxPro ITeR 2021.exe ", strAY & " " & intAssesseeNo.ToString & " ITR-5 " & strMultiInstTDS)
                Case "ITR-6" : Process.Start(Application.StartupPath & "\TaxPro ITeR 2021.exe ", strAY & " " & intAssesseeNo.ToString & " ITR-6 " & strMultiInstTDS)
                Case "ITR-7" : Process.Start(Application.StartupPath & "\TaxPro ITeR 2021.exe ", strAY & " " & intAssesseeNo.ToString & " ITR-7 " & strMultiInstTDS)
            End Select
        ElseIf strAY >= "2018-19" Then

            Select Case (cboReturn.Text)
                Case "ITR-1" : Process.Start(Application.StartupPath & "\TaxPro ITeR 2018.exe ", strAY & " " & intAssesseeNo.ToString & " ITR-1 " & strMultiInstTDS)
                Case "ITR-2" : Process.Start(Application.StartupPath & "\TaxPro ITeR 2018.exe", strAY & " " & intAssesseeNo.ToString & " ITR-2 " & strMultiInstTDS)
                Case "ITR-3" : Process.Start(Application.StartupPath & "\TaxPro ITeR 2018.exe ", strAY & " " & intAssesseeNo.ToString & " ITR-3 " & strMultiInstTDS)
                Case "ITR-4" : Process.Start(Application.StartupPath & "\TaxPro ITeR 2018.exe ", strAY & " " & intAssesseeNo.ToString & " ITR-4 " & strMultiInstTDS)
                Case "ITR-5" : Process.Start(Application.StartupPath & "\TaxPro ITeR 2018.exe ", strAY & " " & intAssesseeNo.ToString & " ITR-5 " & strMultiInstTDS)
                Case "ITR-6" : Process.Start(Application.StartupPath & "\TaxPro ITeR 2018.exe ", strAY & " " & intAssesseeNo.ToString & " ITR-6 " & strMultiInstTDS)
                Case "ITR-7" : Process.Start(Application.StartupPath & "\TaxPro ITeR 2018.exe ", strAY & " " & intAssesseeNo.ToString & " ITR-7 " & strMultiInstTDS)
            End Select
        Else
            ' Before "2018-19" the arguments carry an extra "IT" token ahead of the form name.
            ' This band also accepts ITR-2A and ITR-4S.
            Select Case (cboReturn.Text)
                Case "ITR-1" : Process.Start(Application.StartupPath & "\TaxPro ITeR 2015.exe ", strAY & " " & intAssesseeNo.ToString & " IT ITR-1 " & strMultiInstTDS)
                Case "ITR-2A" : Process.Start(Application.StartupPath & "\TaxPro ITeR 2015.exe", strAY & " " & intAssesseeNo.ToString & " IT ITR-2A " & strMultiInstTDS)
                Case "ITR-2" : Process.Start(Application.StartupPath & "\TaxPro ITeR 2015.exe", strAY & " " & intAssesseeNo.ToString & " IT ITR-2 " & strMultiInstTDS)
                Case "ITR-3" : Process.Start(Application.StartupPath & "\TaxPro ITeR 2015.exe ", strAY & " " & intAssesseeNo.ToString & " IT ITR-3 " & strMultiInstTDS)
                Case "ITR-4" : Process.Start(Application.StartupPath & "\TaxPro ITeR 2015.exe ", strAY & " " & intAssesseeNo.ToString & " IT ITR-4 " & strMultiInstTDS)
                Case "ITR-4S" : Process.Start(Application.StartupPath & "\TaxPro ITeR 2015.exe ", strAY & " " & intAssesseeNo.ToString & " IT ITR-4S " & strMultiInstTDS)
                Case "ITR-5" : Process.Start(Application.StartupPath & "\TaxPro ITeR 2015.exe ", strAY & " " & intAssesseeNo.ToString & " IT ITR-5 " & strMultiInstTDS)
                Case "ITR-6" : Process.Start(Application.StartupPath & "\TaxPro ITeR 2015.exe ", strAY & " " & intAssesseeNo.ToString & " IT ITR-6 " & strMultiInstTDS)
                Case "ITR-7" : Process.Start(Application.StartupPath & "\TaxPro ITeR 2015.exe ", strAY & " " & intAssesseeNo.ToString & " IT ITR-7 " & strMultiInstTDS)
            End Select
        End If
L1:
        Exit Sub
L2:
        Dim strStr As String = "frmTaxDetail - btnReturnOfIncome_Click"
        LogError(strStr)
        ReportErrors()
        Resume L1

    End Sub

    ''' <summary>
    ''' Only shows messages when the form does not suit the assessee status; it changes no state.
    ''' The ITR-4 status check applies only up to "2016-17", and ITR-7 has no status check.
    ''' </summary>
    Private Sub CheckITRManually()
        Select Case cboReturn.Text

            Case "ITR-1"
                If strAssesseeStatus <> "Individual" Then ShowErrorMessage("Form ITR-1 should be filled by Individual Assessee only.")

            Case "ITR-2", "ITR-2A", "ITR-3"
                If strAssesseeStatus <> "Individual" And strAssesseeStatus <> "HUF" Then ShowErrorMessage("Form " + cboReturn.Text + " should be filled by Individual or HUF Assessee only.")

            Case "ITR-4"
                If strAssesseeStatus <> "Individual" And strAssesseeStatus <> "HUF" And strAY <= "2016-17" Then ShowErrorMessage("Form " + cboReturn.Text + " should be filled by Individual or HUF Assessee only.")
            Case "ITR-6"
                If strAssesseeStatus <> "Private Company" And strAssesseeStatus <> "Public Company" And strAssesseeStatus <> "Foreign Company" Then ShowErrorMessage("Form ITR-6 should be filled by Corporate Assessee only.")
            Case "ITR-5"
                If strAssesseeStatus = "Individual" Or strAssesseeStatus = "HUF" Or strAssesseeStatus = "Private Company" Or strAssesseeStatus = "Public Company" Or strAssesseeStatus = "Foreign Company" Then ShowErrorMessage("Form ITR-5 not applicable for " + strAssesseeStatus + " Assessee.")
        End Select
        If cboReturn.Text = "ITR-1" Or cboReturn.Text = "ITR-2A" Or cboReturn.Text = "ITR-4S" Then 'checking relief details
            ' Walks the non-empty relief rows. Each row whose column 0 reads "90" or "91" and
            ' whose column 1 amount is above 0 shows the message once, so two such rows show it
            ' twice.
            For i As Short = 0 To sprReliefDetails_Sheet1.NonEmptyRowCount - 1
                If (sprReliefDetails_Sheet1.Cells(i, 0).Text = "90" Or sprReliefDetails_Sheet1.Cells(i, 0).Text = "91") And Val(sprReliefDetails_Sheet1.Cells(i, 1).Value) > 0 Then
                    ShowErrorMessage("Relief u/s 90 and 91 is not available in ITR-1,ITR-2A and ITR-4S.")
                End If
            Next
        End If


    End Sub


    Private Sub btnChallan280_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChallan280.Click
        ' Passes the same sender and arguments on to picSATax1_Click.
        picSATax1_Click(sender, e)
    End Sub

End Class
