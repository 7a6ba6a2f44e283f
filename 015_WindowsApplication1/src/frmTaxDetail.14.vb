' Keeps the tax-detail form's shared amount fields in step with its text boxes and recalculates
' the chained tax figures. Most income and tax handlers copy the box's number, read with Val (so
' non-numeric text counts as 0), into a field that CalculateTaxPayable and other routines read
' later. Editing TDS or advance tax flows through the text boxes: tax after relief minus TDS gives
' tax after TDS, and that minus advance tax gives net tax. CalculateTaxPayable derives surcharge
' from those fields and the slab row for the selected assessment year.
Partial Public Class frmTaxDetail
    Inherits System.Windows.Forms.Form

    'Total Salary Columns
    Private Sub txtSalIncome_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSalIncome.TextChanged
        ' Val reads only the leading number, so "12,500" yields 12, not 12500.
        dblSalaryIncomeAftCurrSetoff = Val(txtSalIncome.Text)
    End Sub

    'Total AI Columns
    Private Sub txtHPIncome_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtHPIncome.TextChanged
        dblNetHPIncomeAftSetoff = Val(txtHPIncome.Text)
    End Sub

    'Total AII Columns
    Private Sub txtBussIncome_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBussIncome.TextChanged
        dblBussIncomeAftSetoff = Val(txtBussIncome.Text)
    End Sub

    Private Sub txtSTCGIncome_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSTCG111A.TextChanged
        dblSTCGIncomeAftSetoff = Val(txtSTCG111A.Text)
    End Sub


    'Total AIV Columns
    Private Sub txtOthIncome_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtOthIncome.TextChanged
        dblTotalOthIncomeAftSetoff = Val(txtOthIncome.Text)
    End Sub

    'Speculation Columns
    Private Sub txtSpeculationProfit_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSpeculationProfit.TextChanged
        dblSpeculationProfitAftSetoff = Val(txtSpeculationProfit.Text)
    End Sub

    'Casual Income Columns
    Private Sub txtCasualIncome_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCasualIncome.TextChanged
        dblCasualIncome = Val(txtCasualIncome.Text)
    End Sub

    'Income from Race Horses Columns
    Private Sub txtRaceHorsesProfit_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtRaceHorsesProfit.TextChanged
        dblRaceHorsesProfitAftSetoff = Val(txtRaceHorsesProfit.Text)
    End Sub

    Private Sub txtClubbingIncome_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtClubbingIncome.TextChanged

    End Sub

    ''' <summary>
    ''' Styles a toggle button as its group is opened: blue popup look, which GroupBoxClose
    ''' reverses.
    ''' </summary>
    Private Sub GroupBoxOpen(ByRef btn As System.Windows.Forms.Button)
        btn.ForeColor = Color.Blue
        btn.FlatStyle = FlatStyle.Popup
    End Sub

    Private Sub GroupBoxClose(ByRef btn As System.Windows.Forms.Button)
        btn.ForeColor = Color.Black
        btn.FlatStyle = FlatStyle.Standard
    End Sub

    Private Sub txtTaxAftRebate_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTaxAftRebate.TextChanged
        dblTaxAftRebate = Val(txtTaxAftRebate.Text)
    End Sub

    Sub txtTDS_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTDS.TextChanged

        blnTaxDetailsItemChanged = True
        ' Assigning here raises txtTaxAftTDS_TextChanged, so net tax is refreshed too: relief
        ' 50000 and TDS 20000 give 30000.
        txtTaxAftTDS.Text = Val(txtTaxAftReliefAndCredit.Text) - Val(txtTDS.Text)

    End Sub

    Private Sub txtTaxAftTDS_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTaxAftTDS.TextChanged
        txtNetTax.Text = Val(txtTaxAftTDS.Text) - Val(txtAdvTax.Text)
    End Sub

    Private Sub txtAdvTax_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAdvTax.TextChanged
        ' Interest under 234A, 234B and 234F is recalculated only after loading, so filling the
        ' boxes during load does not trigger it.
        txtNetTax.Text = Val(txtTaxAftTDS.Text) - Val(txtAdvTax.Text)
        If blnFormLoad = False Then
            CalculateInterest234A()
            CalculateInterest234B()
            CalculateInterest234F()
        End If

    End Sub

    Private Sub txtLTCG_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtLTCG.TextChanged
        dblLTCGAftSetoff = Val(txtLTCG.Text)
    End Sub

    Private Sub txtLTCGTax_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtLTCGTax.TextChanged

        dblLTCGTax = Val(txtLTCGTax.Text)

    End Sub

    Private Sub txtAgriIncome_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAgriIncome.TextChanged
        blnTaxDetailsItemChanged = True
        ' Clamping rewrites the text, which re-enters this handler; the nested pass then sees 0
        ' and stores it.
        If Val(txtAgriIncome.Text) < 0 Then
            txtAgriIncome.Text = 0
        End If
        dblAgri = Val(txtAgriIncome.Text)

        'Set to False only in this procedure
        BriteRexMain.blnTaxonAgriIncome = False
        ' Strictly above 5000: an agricultural income of exactly 5000 leaves the flag False.
        If dblAgri > 5000 Then
            BriteRexMain.blnTaxonAgriIncome = True
        End If

    End Sub

    Public Sub CalculateTaxPayable()

        'Variable are declared in frmTaxDetails

        'change date 14-05-2010
        Dim strabc() As DataRow
        ' Returned income is the stored income plus long-term gains after set-off, and it feeds
        ' the slab-based surcharge.
        dblReturnedIncome = dblIncome + dblLTCGAftSetoff
        'Do not trust Slab data values if AY spacified and AY selected in combobox mismatch
        strabc = BriteRexMain.dtTaxSlabAndRate.Select("AY='" & BriteRexMain.strAY & "'")

        ' Under MAT or AMT the alternate surcharge is taken as is and dblRegSurcharge is left
        ' unchanged; only the regular path records it.
        If btnMAT.Text = "MAT" Then
            dblSC = dblAMTSC
        Else
            If btnMAT.Text = "AMT" Then
                dblSC = dblAMTSC
            Else
                ' Years compare as strings, which orders correctly for the fixed "YYYY-YY" form:
                ' "2018-19" >= "2017-18" is True.
                If BriteRexMain.strAY >= "2017-18" Then
                    ' 60% of 115BBE income is taken off the tax first: tax 50000 with 115BBE
                    ' income 10000 gives CalcSC a base of 44000. strabc(0) requires at least one
                    ' slab row for the year, or indexing fails.
                    dblSC = CalcSC((dblTaxAftRebate - Math.Round(((dbl115BBEIncome) * 0.6))), dblReturnedIncome, strabc(0))
                Else
                    dblSC = CalcSC(dblTaxAftRebate, dblReturnedIncome, strabc(0))
                End If

                dblRegSurcharge = dblSC
            End If
        End If
        txtSC.Text = dblSC
        If Val(txtSC.Text) < 0 Then
            txtSC.Text = 0
        End If

        'WWE AY 2014-15 when tax calculate from income as in frmTaxDetail then surcharge automatically calculated
        'but it not noted if income is changed from balance sheet. It is noted also when frmTaxDetail  opens nexttime.
        'it happens with casual income bz every time casual income make 0 if > 2,00,000 public holiday.
        If Val(txtSC.Text) < 0 Or Val(txtTaxAftRebate.Text) <= 0 Then
            ' Surcharge is also zeroed whenever tax after rebate is zero or negative, whatever
            ' CalcSC returned.
            txtSC.Text = 0
        End If

    End Sub

    Private Sub ShowGrbStatementofIncome()

        ' The statement-of-income panel appears only when every other detail group is hidden; then
        ' it is placed at a fixed spot and brought to the front.
        If grbInterest.Visible = True Or grbAdvance.Visible = True Or grbLTCG.Visible = True Or grbRebate.Visible = True Or grbTaxDetails.Visible = True Or grbRelief.Visible = True Or grbSA.Visible = True Or grbSelfAS.Visible = True Then
            grbSTIncome.Visible = False
        Else
            grbSTIncome.Location = New Point(395, 210)
            grbSTIncome.Size = New Point(548, 420)
            grbSTIncome.Visible = True
            grbSTIncome.BringToFront()
        End If

    End Sub

End Class
