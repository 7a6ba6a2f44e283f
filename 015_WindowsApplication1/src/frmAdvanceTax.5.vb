' Splits the tax still due into four instalment boxes and fills frmChallan280 with the December or
' March instalment broken into parts. Typing in the June box sets September, whose handler sets
' December, whose handler sets March. Each assignment to a box's Text raises that box's
' TextChanged event at once, so one edit recomputes every box after it. The splits work from
' txtTaxAfterTDS and from strAssesseeStatus, strAY and blnSeniorCitizen, which are read here but
' never set. Three further handlers keep txtTaxSC equal to the sum of its three input boxes.
Partial Public Class frmAdvanceTax
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Splits the amount in txtAdvTax15Dec into tax, surcharge and EC parts on frmChallan280, using
    ''' the formula chosen by strAY.
    ''' </summary>
    Private Sub btn15Dec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn15Dec.Click
        Dim dblSCRate, dblEPRate, dblSCEPRate As Double

        ' Example: txtTaxAfterRebate 100000 and txtSC 10000 give dblSCRate 10, dblEPRate (100 +
        ' 10) × 0.04 = 4.4 and dblSCEPRate 114.4. These are computed every time, but only the
        ' "2023-24" branch reads them.
        dblSCRate = (Val(txtSC.Text) / Val(txtTaxAfterRebate.Text)) * 100
        dblEPRate = (100 + dblSCRate) * 0.04
        dblSCEPRate = 100 + dblSCRate + dblEPRate

        frmChallan280.rdoAdvTx.Checked = True

        ' Or does not short-circuit. strAY >= "2017-18" is a string comparison, so years are
        ' ordered character by character. The integer 3 or 2 becomes text on assignment.
        If strAssesseeStatus = "Private Company" Or strAssesseeStatus = "Public Company" _
            Or strAssesseeStatus = "Foreign Company" Or strAY >= "2017-18" Then
            frmChallan280.txtInstallment.Text = 3
        Else
            frmChallan280.txtInstallment.Text = 2
        End If


        ' Cases are tried top down, so a year at or after "2023-24" never reaches the "2019-20"
        ' formula.
        Select Case strAY
            Case Is >= "2023-24"
                If Val(txtSC.Text) > 0 Then
                    ' Continuing the example, 11440 / 114.4 × 100 gives tax 10000, then surcharge
                    ' 10000 × 10 / 100 = 1000, then EC (10000 + 1000) × 0.04 = 440, summing back
                    ' to 11440. Surcharge and EC are read back from the rounded text just written.
                    ' Math.Round rounds halves to even.
                    frmChallan280.txtTax.Text = Math.Round(Val(txtAdvTax15Dec.Text) / dblSCEPRate * 100)
                    frmChallan280.txtSurcharge.Text = Math.Round(Val(frmChallan280.txtTax.Text) * (dblSCRate / 100))
                    frmChallan280.txtEC.Text = Math.Round((Math.Round(Val(frmChallan280.txtTax.Text)) + Math.Round(Val(frmChallan280.txtSurcharge.Text))) * 0.04, 0)
                Else
                    ' With no txtSC the amount is split as 100 parts tax in every 104, and EC is
                    ' the rest, so 10400 gives 10000 and 400. txtSurcharge keeps whatever it held.
                    frmChallan280.txtTax.Text = Math.Round(Val(txtAdvTax15Dec.Text) / 104 * 100)
                    frmChallan280.txtEC.Text = Math.Round(Val(txtAdvTax15Dec.Text) - (Val(txtAdvTax15Dec.Text) / 104 * 100))
                End If

            Case Is >= "2019-20"
                If Val(txtSC.Text) > 0 Then
                    ' Here the divisor is fixed at 114.4 and surcharge is 10% of tax, so 11440
                    ' gives tax 10000 and surcharge 1000. EC applies dblCessRate to their
                    ' unrounded sum, so the parts need not add back to the entered amount.
                    frmChallan280.txtTax.Text = Math.Round(Val(txtAdvTax15Dec.Text) / 114.4 * 100)
                    frmChallan280.txtSurcharge.Text = Math.Round(Val(txtAdvTax15Dec.Text) / 114.4 * 100 * 0.1)
                    frmChallan280.txtEC.Text = Math.Round((Val(Val(txtAdvTax15Dec.Text) / 114.4 * 100) + Val(Val(txtAdvTax15Dec.Text) / 114.4 * 100 * 0.1)) * dblCessRate)
                Else
                    frmChallan280.txtTax.Text = Math.Round(Val(txtAdvTax15Dec.Text) / 104 * 100)
                    frmChallan280.txtEC.Text = Math.Round(Val(txtAdvTax15Dec.Text) - (Val(txtAdvTax15Dec.Text) / 104 * 100))
                End If

            Case Else
                If Val(txtSC.Text) > 0 Then
                    ' This is the branch above with divisor 113.3, so 11330 gives tax 10000 and
                    ' surcharge 1000.
                    frmChallan280.txtTax.Text = Math.Round(Val(txtAdvTax15Dec.Text) / 113.3 * 100)
                    frmChallan280.txtSurcharge.Text = Math.Round(Val(txtAdvTax15Dec.Text) / 113.3 * 100 * 0.1)
                    frmChallan280.txtEC.Text = Math.Round((Val(Val(txtAdvTax15Dec.Text) / 113.3 * 100) + Val(Val(txtAdvTax15Dec.Text) / 113.3 * 100 * 0.1)) * dblCessRate)
                Else
                    ' 10300 gives tax 10000 and EC 300.
                    frmChallan280.txtTax.Text = Math.Round(Val(txtAdvTax15Dec.Text) / 103 * 100)
                    frmChallan280.txtEC.Text = Math.Round(Val(txtAdvTax15Dec.Text) - (Val(txtAdvTax15Dec.Text) / 103 * 100))
                End If
        End Select

        ' The challan form is shown before its year box is set from strAdvAY.
        frmChallan280.Show()
        frmChallan280.BringToFront()
        frmChallan280.cboAY.Text = strAdvAY.ToString
    End Sub

    ''' <summary>
    ''' This works like the December button but splits txtAdvTax15Mar, and numbers the instalment 4,
    ''' or 3 in the cases the If below does not match.
    ''' </summary>
    Private Sub btn15Mar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn15Mar.Click
        Dim dblSCRate, dblEPRate, dblSCEPRate As Double

        dblSCRate = (Val(txtSC.Text) / Val(txtTaxAfterRebate.Text)) * 100
        dblEPRate = (100 + dblSCRate) * 0.04
        dblSCEPRate = 100 + dblSCRate + dblEPRate

        frmChallan280.rdoAdvTx.Checked = True

        If strAssesseeStatus = "Private Company" Or strAssesseeStatus = "Public Company" _
            Or strAssesseeStatus = "Foreign Company" Or strAY >= "2017-18" Then
            frmChallan280.txtInstallment.Text = 4
        Else
            frmChallan280.txtInstallment.Text = 3
        End If


        Select Case strAY
            Case Is >= "2023-24"
                If Val(txtSC.Text) > 0 Then
                    frmChallan280.txtTax.Text = Math.Round(Val(txtAdvTax15Mar.Text) / dblSCEPRate * 100)
                    frmChallan280.txtSurcharge.Text = Math.Round(Val(frmChallan280.txtTax.Text) * (dblSCRate / 100))
                    frmChallan280.txtEC.Text = Math.Round((Math.Round(Val(frmChallan280.txtTax.Text)) + Math.Round(Val(frmChallan280.txtSurcharge.Text))) * 0.04, 0)
                Else
                    frmChallan280.txtTax.Text = Math.Round(Val(txtAdvTax15Mar.Text) / 104 * 100)
                    frmChallan280.txtEC.Text = Math.Round(Val(txtAdvTax15Mar.Text) - (Val(txtAdvTax15Mar.Text) / 104 * 100))
                End If

            Case Is >= "2019-20"
                If Val(txtSC.Text) > 0 Then
                    frmChallan280.txtTax.Text = Math.Round(Val(txtAdvTax15Mar.Text) / 114.4 * 100)
                    frmChallan280.txtSurcharge.Text = Math.Round(Val(txtAdvTax15Mar.Text) / 114.4 * 100 * 0.1)
                    frmChallan280.txtEC.Text = Math.Round((Val(Val(txtAdvTax15Mar.Text) / 114.4 * 100) + Val(Val(txtAdvTax15Mar.Text) / 114.4 * 100 * 0.1)) * dblCessRate)
                Else
                    frmChallan280.txtTax.Text = Math.Round(Val(txtAdvTax15Mar.Text) / 104 * 100)
                    frmChallan280.txtEC.Text = Math.Round(Val(txtAdvTax15Mar.Text) - (Val(txtAdvTax15Mar.Text) / 104 * 100))
                End If

            Case Else
                If Val(txtSC.Text) > 0 Then
                    frmChallan280.txtTax.Text = Math.Round(Val(txtAdvTax15Mar.Text) / 113.3 * 100)
                    frmChallan280.txtSurcharge.Text = Math.Round(Val(txtAdvTax15Mar.Text) / 113.3 * 100 * 0.1)
                    frmChallan280.txtEC.Text = Math.Round((Val(Val(txtAdvTax15Mar.Text) / 113.3 * 100) + Val(Val(txtAdvTax15Mar.Text) / 113.3 * 100 * 0.1)) * dblCessRate)
                Else
                    frmChallan280.txtTax.Text = Math.Round(Val(txtAdvTax15Mar.Text) / 103 * 100)
                    frmChallan280.txtEC.Text = Math.Round(Val(txtAdvTax15Mar.Text) - (Val(txtAdvTax15Mar.Text) / 103 * 100))
                End If
        End Select

        frmChallan280.Show()
        frmChallan280.BringToFront()
        frmChallan280.cboAY.Text = strAdvAY.ToString
    End Sub

    ''' <summary>
    ''' Starts the cascade by writing the September box, whose own handler then fills December and
    ''' March. Its body runs only for the three company statuses or a strAY from "2017-18".
    ''' </summary>
    Private Sub txtAdvTax15Jun_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAdvTax15Jun.TextChanged
        Dim dblAT15Jun, dblAT15Sep, dblAT15Dec As Double

        If strAssesseeStatus = "Private Company" Or strAssesseeStatus = "Public Company" _
            Or strAssesseeStatus = "Foreign Company" Or strAY >= "2017-18" Then
            ' Each amount is Val of its box, so blank or non-numeric text counts as 0.
            On Error Resume Next
            If Val(txtAdvTax15Jun.Text) = 0 Then
                dblAT15Jun = 0
            Else
                dblAT15Jun = Val(txtAdvTax15Jun.Text)
            End If

            If Val(txtAdvTax15Sep.Text) = 0 Then
                dblAT15Sep = 0
            Else
                dblAT15Sep = Val(txtAdvTax15Sep.Text)
            End If

            If Val(txtAdvTax15Dec.Text) = 0 Then
                dblAT15Dec = 0
            Else
                dblAT15Dec = Val(txtAdvTax15Dec.Text)
            End If

            ' An individual reaches this line only through the strAY test above. A senior citizen
            ' with no txtBusinessIncome gets no instalments filled.
            If strAssesseeStatus = "Individual" And blnSeniorCitizen = True And Val(txtBusinessIncome.Text) = 0 Then Exit Sub

            ' With business income and an empty June box, June is set to 15% of txtTaxAfterTDS.
            ' That assignment re-enters this handler before Exit Sub, and on re-entry June is
            ' nonzero, so September is computed then.
            If strAssesseeStatus = "Individual" And blnSeniorCitizen = True And Val(txtBusinessIncome.Text) > 0 And Val(txtAdvTax15Jun.Text) = 0 Then
                If dblAT15Jun < Val(txtTaxAfterTDS.Text) Then
                    txtAdvTax15Jun.Text = Math.Round((Val(txtTaxAfterTDS.Text) * 15 / 100) - dblAT15Jun, 0)
                End If
                Exit Sub
            End If

            ' Targets are cumulative. For example, txtTaxAfterTDS 100000 gives June 15000, then
            ' September 45000 − 15000 = 30000, December 75000 − 45000 = 30000 and March 25000.
            ' Once June alone reaches the total, September is 0.
            If dblAT15Jun < Val(txtTaxAfterTDS.Text) Then
                txtAdvTax15Sep.Text = Math.Round(Val(txtTaxAfterTDS.Text) * 45 / 100 - dblAT15Jun, 0)
            Else
                txtAdvTax15Sep.Text = 0
            End If
        End If
    End Sub

    Private Sub txtAdvTax15Sep_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAdvTax15Sep.TextChanged
        Dim dblAT15Jun, dblAT15Sep, dblAT15Dec As Double
        ' Errors are skipped line by line, so a failed step leaves the box it would set unchanged.
        On Error Resume Next
        If strAssesseeStatus = "Private Company" Or strAssesseeStatus = "Public Company" _
            Or strAssesseeStatus = "Foreign Company" Or strAY >= "2017-18" Then
            If Val(txtAdvTax15Jun.Text) = 0 Then
                dblAT15Jun = 0
            Else
                dblAT15Jun = Val(txtAdvTax15Jun.Text)
            End If

            If Val(txtAdvTax15Sep.Text) = 0 Then
                dblAT15Sep = 0
            Else
                dblAT15Sep = Val(txtAdvTax15Sep.Text)
            End If

            If Val(txtAdvTax15Dec.Text) = 0 Then
                dblAT15Dec = 0
            Else
                dblAT15Dec = Val(txtAdvTax15Dec.Text)
            End If

            If strAssesseeStatus = "Individual" And blnSeniorCitizen = True And Val(txtBusinessIncome.Text) = 0 Then Exit Sub

            ' December brings the running total to 75% of txtTaxAfterTDS, so 100000 with 15000 and
            ' 30000 already entered gives 30000. If June and September already cover the total,
            ' December is 0, and the cascade carries on from that.
            If dblAT15Jun + dblAT15Sep < Val(txtTaxAfterTDS.Text) Then
                txtAdvTax15Dec.Text = Math.Round(Val(txtTaxAfterTDS.Text) * 75 / 100 - dblAT15Jun - dblAT15Sep, 0)
            Else
                txtAdvTax15Dec.Text = 0
            End If
        Else
            ' Other statuses before "2017-18" use a 60% December target. For example, 100000 with
            ' nothing in June and 30000 in September gives 30000.
            If Val(txtAdvTax15Jun.Text) = 0 Then
                dblAT15Jun = 0
            Else
                dblAT15Jun = Val(txtAdvTax15Jun.Text)
            End If

            If Val(txtAdvTax15Sep.Text) = 0 Then
                dblAT15Sep = 0
            Else
                dblAT15Sep = Val(txtAdvTax15Sep.Text)
            End If

            If Val(txtAdvTax15Dec.Text) = 0 Then
                dblAT15Dec = 0
            Else
                dblAT15Dec = Val(txtAdvTax15Dec.Text)
            End If

            If dblAT15Jun + dblAT15Sep < Val(txtTaxAfterTDS.Text) Then
                txtAdvTax15Dec.Text = Math.Round(Val(txtTaxAfterTDS.Text) * 60 / 100 - dblAT15Jun - dblAT15Sep, 0)
            Else
                txtAdvTax15Dec.Text = 0
            End If
        End If
    End Sub

    ''' <summary>
    ''' Last step of the cascade: March gets whatever part of txtTaxAfterTDS the other three do not
    ''' cover, e.g. 100000 − 15000 − 30000 − 30000 = 25000. Unlike the handlers above, it ignores
    ''' status and year apart from the senior-citizen exit.
    ''' </summary>
    Private Sub txtAdvTax15Dec_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAdvTax15Dec.TextChanged
        Dim dblAT15Jun, dblAT15Sep, dblAT15Dec As Double
        On Error Resume Next
        If Val(txtAdvTax15Jun.Text) = 0 Then
            dblAT15Jun = 0
        Else
            dblAT15Jun = Val(txtAdvTax15Jun.Text)
        End If

        If Val(txtAdvTax15Sep.Text) = 0 Then
            dblAT15Sep = 0
        Else
            dblAT15Sep = Val(txtAdvTax15Sep.Text)
        End If

        If Val(txtAdvTax15Dec.Text) = 0 Then
            dblAT15Dec = 0
        Else
            dblAT15Dec = Val(txtAdvTax15Dec.Text)
        End If

        If strAssesseeStatus = "Individual" And blnSeniorCitizen = True And Val(txtBusinessIncome.Text) = 0 Then Exit Sub

        ' Only June and September decide between the remainder and 0. December is subtracted but
        ' not tested, so the remainder can fall below 0.
        If dblAT15Jun + dblAT15Sep < Val(txtTaxAfterTDS.Text) Then
            txtAdvTax15Mar.Text = Math.Round(Val(txtTaxAfterTDS.Text) - dblAT15Jun - dblAT15Sep - dblAT15Dec, 0)
        Else
            txtAdvTax15Mar.Text = 0
        End If
    End Sub

    ''' <summary>
    ''' Each of these three handlers recomputes txtTaxSC as txtTaxAfterRebate + txtSC + txtCess, so
    ''' editing any one keeps the total current, and a blank box adds 0.
    ''' </summary>
    Private Sub txtTaxAfterRebate_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTaxAfterRebate.TextChanged
        txtTaxSC.Text = Val(txtTaxAfterRebate.Text) + Val(txtSC.Text) + Val(txtCess.Text)
    End Sub

    Private Sub txtSC_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSC.TextChanged
        txtTaxSC.Text = Val(txtTaxAfterRebate.Text) + Val(txtSC.Text) + Val(txtCess.Text)
    End Sub

    Private Sub txtCess_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCess.TextChanged
        txtTaxSC.Text = Val(txtTaxAfterRebate.Text) + Val(txtSC.Text) + Val(txtCess.Text)
    End Sub
End Class
