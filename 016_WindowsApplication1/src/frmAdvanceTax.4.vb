' Splits one advance-tax installment into the tax, surcharge and cess fields of frmChallan280, and
' carries the remaining installments forward as the user edits the amounts. Each button handler
' reads its installment box, picks divisors by strAY and by whether txtSC holds any surcharge,
' fills the challan and shows it. The installment TextChanged handlers form a chain: writing
' September from June raises September's handler, which writes December, whose handler writes
' March. Each step takes a cumulative share of txtTaxAfterTDS less the earlier boxes. The shared
' strAssesseeStatus, strAY and blnSeniorCitizen choose the schedule, and the last three handlers
' keep txtTaxSC equal to the sum of its three parts.
Partial Public Class frmAdvanceTax
    Inherits System.Windows.Forms.Form

    Private Sub btn15Sep_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn15Sep.Click
        frmChallan280.rdoAdvTx.Checked = True
        ' strAY is compared as a string, which orders same-shaped "YYYY-YY" values by year. For
        ' companies, or from 2017-18 on, September is the second of four installments; otherwise
        ' it is the first.
        If strAssesseeStatus = "Private Company" Or strAssesseeStatus = "Public Company" Or strAssesseeStatus = "Foreign Company" Or strAY >= "2017-18" Then
            frmChallan280.txtInstallment.Text = 2
        Else
            frmChallan280.txtInstallment.Text = 1
        End If
        Select Case strAY
            Case Is >= "2019-20"
                ' With surcharge, tax is the amount divided by 1.144, surcharge is 10% of tax, and
                ' EC is 4% of both together, so the three parts rebuild the amount. For example,
                ' 11440 gives 10000, 1000 and 440.
                If Val(txtSC.Text) > 0 Then
                    frmChallan280.txtTax.Text = Math.Round(Val(txtAdvTax15Sep.Text) / 114.4 * 100)
                    frmChallan280.txtSurcharge.Text = Math.Round(Val(txtAdvTax15Sep.Text) / 114.4 * 100 * 0.1)
                    frmChallan280.txtEC.Text = Math.Round((Val(Val(txtAdvTax15Sep.Text) / 114.4 * 100) + Val(Val(txtAdvTax15Sep.Text) / 114.4 * 100 * 0.1)) * 0.04)
                Else
                    ' Without surcharge, EC is taken as the remainder, so tax plus EC equal the
                    ' amount before rounding. For example, 10400 gives 10000 and 400.
                    frmChallan280.txtTax.Text = Math.Round(Val(txtAdvTax15Sep.Text) / 104 * 100)
                    frmChallan280.txtEC.Text = Math.Round(Val(txtAdvTax15Sep.Text) - Val(txtAdvTax15Sep.Text) / 104 * 100)
                End If
            ' Years before 2019-20 use 113.3 or 103 with a 3% factor. For example, 11330 gives tax
            ' 10000, surcharge 1000 and EC 330.
            Case Else
                If Val(txtSC.Text) > 0 Then
                    frmChallan280.txtTax.Text = Math.Round(Val(txtAdvTax15Sep.Text) / 113.3 * 100)
                    frmChallan280.txtSurcharge.Text = Math.Round(Val(txtAdvTax15Sep.Text) / 113.3 * 100 * 0.1)
                    frmChallan280.txtEC.Text = Math.Round((Val(Val(txtAdvTax15Sep.Text) / 113.3 * 100) + Val(Val(txtAdvTax15Sep.Text) / 113.3 * 100 * 0.1)) * 0.03)
                Else
                    frmChallan280.txtTax.Text = Math.Round(Val(txtAdvTax15Sep.Text) / 103 * 100)
                    frmChallan280.txtEC.Text = Math.Round(Val(txtAdvTax15Sep.Text) - Val(txtAdvTax15Sep.Text) / 103 * 100)
                End If
        End Select
        ' frmChallan280 is used through its default form instance, so the values set above stay on
        ' the form that is then shown.
        frmChallan280.Show()
        frmChallan280.BringToFront()
        frmChallan280.cboAY.Text = strAdvAY.ToString
    End Sub

    ''' <summary>
    ''' December is installment 3 under the four-part schedule and 2 otherwise. The split matches
    ''' September's, except that EC multiplies tax plus surcharge by dblCessRate instead of a fixed
    ''' factor.
    ''' </summary>
    Private Sub btn15Dec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn15Dec.Click
        frmChallan280.rdoAdvTx.Checked = True
        If strAssesseeStatus = "Private Company" Or strAssesseeStatus = "Public Company" Or strAssesseeStatus = "Foreign Company" Or strAY >= "2017-18" Then
            frmChallan280.txtInstallment.Text = 3
        Else
            frmChallan280.txtInstallment.Text = 2
        End If
        Select Case strAY
            Case Is >= "2019-20"
                If Val(txtSC.Text) > 0 Then
                    frmChallan280.txtTax.Text = Math.Round(Val(txtAdvTax15Dec.Text) / 114.4 * 100)
                    frmChallan280.txtSurcharge.Text = Math.Round(Val(txtAdvTax15Dec.Text) / 114.4 * 100 * 0.1)
                    frmChallan280.txtEC.Text = Math.Round((Val(Val(txtAdvTax15Dec.Text) / 114.4 * 100) + Val(Val(txtAdvTax15Dec.Text) / 114.4 * 100 * 0.1)) * dblCessRate)
                Else
                    frmChallan280.txtTax.Text = Math.Round(Val(txtAdvTax15Dec.Text) / 104 * 100)
                    frmChallan280.txtEC.Text = Math.Round(Val(txtAdvTax15Dec.Text) - Val(txtAdvTax15Dec.Text) / 104 * 100)
                End If
            Case Else
                If Val(txtSC.Text) > 0 Then
                    frmChallan280.txtTax.Text = Math.Round(Val(txtAdvTax15Dec.Text) / 113.3 * 100)
                    frmChallan280.txtSurcharge.Text = Math.Round(Val(txtAdvTax15Dec.Text) / 113.3 * 100 * 0.1)
                    frmChallan280.txtEC.Text = Math.Round((Val(Val(txtAdvTax15Dec.Text) / 113.3 * 100) + Val(Val(txtAdvTax15Dec.Text) / 113.3 * 100 * 0.1)) * dblCessRate)
                Else
                    frmChallan280.txtTax.Text = Math.Round(Val(txtAdvTax15Dec.Text) / 103 * 100)
                    frmChallan280.txtEC.Text = Math.Round(Val(txtAdvTax15Dec.Text) - Val(txtAdvTax15Dec.Text) / 103 * 100)
                End If
        End Select
        frmChallan280.Show()
        frmChallan280.BringToFront()
        frmChallan280.cboAY.Text = strAdvAY.ToString
    End Sub

    ''' <summary>
    ''' March is installment 4 under the four-part schedule and 3 otherwise, with the same split as
    ''' December, including dblCessRate for EC.
    ''' </summary>
    Private Sub btn15Mar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn15Mar.Click
        frmChallan280.rdoAdvTx.Checked = True
        If strAssesseeStatus = "Private Company" Or strAssesseeStatus = "Public Company" Or strAssesseeStatus = "Foreign Company" Or strAY >= "2017-18" Then
            frmChallan280.txtInstallment.Text = 4
        Else
            frmChallan280.txtInstallment.Text = 3
        End If
        Select Case strAY
            Case Is >= "2019-20"
                If Val(txtSC.Text) > 0 Then
                    frmChallan280.txtTax.Text = Math.Round(Val(txtAdvTax15Mar.Text) / 114.4 * 100)
                    frmChallan280.txtSurcharge.Text = Math.Round(Val(txtAdvTax15Mar.Text) / 114.4 * 100 * 0.1)
                    frmChallan280.txtEC.Text = Math.Round((Val(Val(txtAdvTax15Mar.Text) / 114.4 * 100) + Val(Val(txtAdvTax15Mar.Text) / 114.4 * 100 * 0.1)) * dblCessRate)
                Else
                    frmChallan280.txtTax.Text = Math.Round(Val(txtAdvTax15Mar.Text) / 104 * 100)
                    frmChallan280.txtEC.Text = Math.Round(Val(txtAdvTax15Mar.Text) - Val(txtAdvTax15Mar.Text) / 104 * 100)
                End If
            Case Else
                If Val(txtSC.Text) > 0 Then
                    frmChallan280.txtTax.Text = Math.Round(Val(txtAdvTax15Mar.Text) / 113.3 * 100)
                    frmChallan280.txtSurcharge.Text = Math.Round(Val(txtAdvTax15Mar.Text) / 113.3 * 100 * 0.1)
                    frmChallan280.txtEC.Text = Math.Round((Val(Val(txtAdvTax15Mar.Text) / 113.3 * 100) + Val(Val(txtAdvTax15Mar.Text) / 113.3 * 100 * 0.1)) * dblCessRate)
                Else
                    frmChallan280.txtTax.Text = Math.Round(Val(txtAdvTax15Mar.Text) / 103 * 100)
                    frmChallan280.txtEC.Text = Math.Round(Val(txtAdvTax15Mar.Text) - Val(txtAdvTax15Mar.Text) / 103 * 100)
                End If
        End Select
        frmChallan280.Show()
        frmChallan280.BringToFront()
        frmChallan280.cboAY.Text = strAdvAY.ToString
    End Sub

    ''' <summary>
    ''' This handler runs only for companies or from 2017-18 on. It sets the September box, and that
    ''' assignment raises September's handler, so one edit here can refill September, December and
    ''' March in turn.
    ''' </summary>
    Private Sub txtAdvTax15Jun_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAdvTax15Jun.TextChanged
        If strAssesseeStatus = "Private Company" Or strAssesseeStatus = "Public Company" Or strAssesseeStatus = "Foreign Company" Or strAY >= "2017-18" Then
            ' Any runtime error in the rest of this handler is skipped, and execution moves on to
            ' the next statement.
            On Error Resume Next

            Dim dblAdv15Jun, dblAdv15Sep, dblAdv15Dec As Double
            ' Val returns 0 for blank or non-numeric text, so each line simply stores Val of its
            ' box.
            If Val(txtAdvTax15Jun.Text) = 0 Then dblAdv15Jun = 0 Else dblAdv15Jun = Val(txtAdvTax15Jun.Text)
            If Val(txtAdvTax15Sep.Text) = 0 Then dblAdv15Sep = 0 Else dblAdv15Sep = Val(txtAdvTax15Sep.Text)
            If Val(txtAdvTax15Dec.Text) = 0 Then dblAdv15Dec = 0 Else dblAdv15Dec = Val(txtAdvTax15Dec.Text)

            ' A senior-citizen individual with no business income gets no automatic installments.
            If strAssesseeStatus = "Individual" And blnSeniorCitizen And Val(txtBusinessIncome.Text) = 0 Then Exit Sub
            ' When June is empty for a senior-citizen individual with business income, June is set
            ' to 15% of tax. That assignment raises this handler again, and June is now nonzero,
            ' so the Else branch then computes September.
            If strAssesseeStatus = "Individual" And blnSeniorCitizen And Val(txtBusinessIncome.Text) > 0 And Val(txtAdvTax15Jun.Text) = 0 Then
                If dblAdv15Jun < Val(txtTaxAfterTDS.Text) Then
                    txtAdvTax15Jun.Text = Math.Round(Val(txtTaxAfterTDS.Text) * 0.15 - dblAdv15Jun, 0)
                End If
            Else
                ' September brings the cumulative total to 45%. For example, with tax 100000 and
                ' June 15000, September becomes 30000.
                If dblAdv15Jun < Val(txtTaxAfterTDS.Text) Then
                    txtAdvTax15Sep.Text = Math.Round(Val(txtTaxAfterTDS.Text) * 0.45 - dblAdv15Jun, 0)
                Else
                    txtAdvTax15Sep.Text = 0
                End If
            End If
        End If
    End Sub

    Private Sub txtAdvTax15Sep_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAdvTax15Sep.TextChanged
        On Error Resume Next

        Dim dblAdv15Jun, dblAdv15Sep, dblAdv15Dec As Double
        If strAssesseeStatus = "Private Company" Or strAssesseeStatus = "Public Company" Or strAssesseeStatus = "Foreign Company" Or strAY >= "2017-18" Then
            If Val(txtAdvTax15Jun.Text) = 0 Then dblAdv15Jun = 0 Else dblAdv15Jun = Val(txtAdvTax15Jun.Text)
            If Val(txtAdvTax15Sep.Text) = 0 Then dblAdv15Sep = 0 Else dblAdv15Sep = Val(txtAdvTax15Sep.Text)
            If Val(txtAdvTax15Dec.Text) = 0 Then dblAdv15Dec = 0 Else dblAdv15Dec = Val(txtAdvTax15Dec.Text)

            If strAssesseeStatus = "Individual" And blnSeniorCitizen And Val(txtBusinessIncome.Text) = 0 Then Exit Sub
            ' December brings the cumulative total to 75%. Continuing the example, 75000 - 15000 -
            ' 30000 gives 30000.
            If dblAdv15Jun + dblAdv15Sep < Val(txtTaxAfterTDS.Text) Then
                txtAdvTax15Dec.Text = Math.Round(Val(txtTaxAfterTDS.Text) * 0.75 - dblAdv15Jun - dblAdv15Sep, 0)
            Else
                txtAdvTax15Dec.Text = 0
            End If
        Else
            ' Before 2017-18, non-company assessees skip June's share and use 60% by December.
            If Val(txtAdvTax15Jun.Text) = 0 Then dblAdv15Jun = 0 Else dblAdv15Jun = Val(txtAdvTax15Jun.Text)
            If Val(txtAdvTax15Sep.Text) = 0 Then dblAdv15Sep = 0 Else dblAdv15Sep = Val(txtAdvTax15Sep.Text)
            If Val(txtAdvTax15Dec.Text) = 0 Then dblAdv15Dec = 0 Else dblAdv15Dec = Val(txtAdvTax15Dec.Text)
            If dblAdv15Jun + dblAdv15Sep < Val(txtTaxAfterTDS.Text) Then
                txtAdvTax15Dec.Text = Math.Round(Val(txtTaxAfterTDS.Text) * 0.6 - dblAdv15Jun - dblAdv15Sep, 0)
            Else
                txtAdvTax15Dec.Text = 0
            End If
        End If
    End Sub
    ''' <summary>
    ''' March takes whatever tax remains after the three earlier boxes, but the test only checks
    ''' June plus September against the total. Continuing the example, 100000 - 15000 - 30000 -
    ''' 30000 gives 25000.
    ''' </summary>
    Private Sub txtAdvTax15Dec_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAdvTax15Dec.TextChanged
        On Error Resume Next

        Dim dblAdv15Jun, dblAdv15Sep, dblAdv15Dec As Double
        If Val(txtAdvTax15Jun.Text) = 0 Then dblAdv15Jun = 0 Else dblAdv15Jun = Val(txtAdvTax15Jun.Text)
        If Val(txtAdvTax15Sep.Text) = 0 Then dblAdv15Sep = 0 Else dblAdv15Sep = Val(txtAdvTax15Sep.Text)
        If Val(txtAdvTax15Dec.Text) = 0 Then dblAdv15Dec = 0 Else dblAdv15Dec = Val(txtAdvTax15Dec.Text)
        If strAssesseeStatus = "Individual" And blnSeniorCitizen And Val(txtBusinessIncome.Text) = 0 Then Exit Sub
        If dblAdv15Jun + dblAdv15Sep < Val(txtTaxAfterTDS.Text) Then
            txtAdvTax15Mar.Text = Math.Round(Val(txtTaxAfterTDS.Text) - dblAdv15Jun - dblAdv15Sep - dblAdv15Dec, 0)
        Else
            txtAdvTax15Mar.Text = 0
        End If
    End Sub
    ''' <summary>
    ''' Whichever of the three parts changes, txtTaxSC is rebuilt from all of them, so it stays in
    ''' step in any edit order. For example, 50000 + 5000 + 2200 gives 57200.
    ''' </summary>
    Private Sub txtTaxAfterRebate_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTaxAfterRebate.TextChanged
        txtTaxSC.Text = Val(txtTaxAfterRebate.Text) + Val(txtSC.Text) + Val(txtCess.Text)
    End Sub

    Private Sub txtSC_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSC.TextChanged
        txtTaxSC.Text = Val(txtTaxAfterRebate.Text) + Val(txtSC.Text) + Val(txtCess.Text)
    End Sub

    Private Sub txtCess_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCess.TextChanged
        txtTaxSC.Text = Val(txtTaxAfterRebate.Text) + Val(txtSC.Text) + Val(txtCess.Text)
    End Sub
End Class
