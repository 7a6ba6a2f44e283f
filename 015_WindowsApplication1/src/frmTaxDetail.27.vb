' Fills the default instance of frmChallan280 from this form's totals when picSATax1 is clicked.
' One option row decides whether amounts pass through RoundNumberToNearest10, then strAY and
' strAssesseeStatus pick the formula. In each branch the net amount is txtSAPayable minus
' txtIntOnTax: it is divided by a divisor, multiplied by 100 and rounded into txtTax, and the
' surcharge is then derived from that txtTax value, so txtTax must be written first. From 2019-20
' on, the interest figure is split into interest and a penalty taken from the 234F boxes.
Imports WindowsApplication1.BriteRexMain
Partial Public Class frmTaxDetail
    Inherits System.Windows.Forms.Form

    Private Sub picSATax1_Click(sender As Object, e As EventArgs) Handles picSATax1.Click
        ' The challan form is shown and brought to front before its fields are filled, so it
        ' appears even when the net amount later turns out to be zero or negative.
        frmChallan280.Show()
        frmChallan280.BringToFront()
        Dim blnRound As Boolean = False
        ' DataTable.Select returns an array of matching rows, and checking Length first avoids
        ' indexing an empty array when the option row is absent. Any KeyValue other than the exact
        ' string "True" leaves blnRound False.
        If dtOption.Select("KeyName = 'DoNotRoundChallan'").Length > 0 Then
            If dtOption.Select("KeyName = 'DoNotRoundChallan'")(0)("KeyValue") = "True" Then
                blnRound = True
            End If
        End If
        ' strAY is compared as a string, so only labels in the same "yyyy-yy" form order like
        ' years; a label in another format is compared character by character.
        If strAY >= "2019-20" Then
            Dim dblInterest, dblPenalty As Double
            ' The penalty comes from txt234FUser when chk234F is ticked, else from txt234F, and is
            ' subtracted from txtIntOnTax so it is not also counted as interest. Example:
            ' txtIntOnTax 6000 and txt234F 5000 give interest 1000 and penalty 5000.
            If chk234F.Checked = True Then
                dblInterest = Val(txtIntOnTax.Text) - Val(txt234FUser.Text)
                dblPenalty = Val(txt234FUser.Text)
            Else
                dblInterest = Val(txtIntOnTax.Text) - Val(txt234F.Text)
                dblPenalty = Val(txt234F.Text)
            End If

            ' The Individual/HUF case and Case Else use the same divisors and surcharge rate but
            ' differ in where rounding is applied when blnRound is set.
            Select Case strAssesseeStatus
                Case "Individual", "HUF"
                    ' Val yields 0 for blank or non-numeric text. When the net amount is zero or
                    ' negative, nothing is written and the challan fields keep their earlier
                    ' contents.
                    If Val(txtSAPayable.Text) - Val(txtIntOnTax.Text) > 0 Then
                        ' A positive txtSC selects the larger divisor and fills a surcharge;
                        ' otherwise the smaller divisor is used.
                        If Val(txtSC.Text) > 0 Then
                            If blnRound Then
                                ' In this case the net amount is rounded before the division,
                                ' while the other status cases round the quotient. Example without
                                ' rounding: payable 11440 and interest 0 give 11440 / 114.4 * 100
                                ' = 10000 in txtTax.
                                frmChallan280.txtTax.Text = Math.Round((RoundNumberToNearest10(Val(txtSAPayable.Text) - Val(txtIntOnTax.Text)) / 114.4) * 100)
                            Else
                                frmChallan280.txtTax.Text = Math.Round(((Val(txtSAPayable.Text) - Val(txtIntOnTax.Text)) / 114.4) * 100)
                            End If


                            ' The already rounded txtTax is read back, so the surcharge is 10% of
                            ' the displayed tax: 10000 gives 1000. Math.Round uses banker's
                            ' rounding at exact halves.
                            frmChallan280.txtSurcharge.Text = Math.Round(Val(frmChallan280.txtTax.Text) * 0.1)
                            frmChallan280.txtInterest.Text = Math.Round(dblInterest)
                            frmChallan280.txtPenalty.Text = Math.Round(dblPenalty)
                        Else
                            If blnRound Then
                                frmChallan280.txtTax.Text = Math.Round((RoundNumberToNearest10(Val(txtSAPayable.Text) - Val(txtIntOnTax.Text)) / 104) * 100)
                            Else
                                frmChallan280.txtTax.Text = Math.Round(((Val(txtSAPayable.Text) - Val(txtIntOnTax.Text)) / 104) * 100)
                            End If


                            ' Emptied so a surcharge from an earlier click does not stay on the
                            ' challan.
                            frmChallan280.txtSurcharge.Text = ""
                            frmChallan280.txtInterest.Text = Math.Round(dblInterest)
                            frmChallan280.txtPenalty.Text = Math.Round(dblPenalty)
                        End If
                    End If
                ' Foreign Company uses 105.575 with a 2.5% surcharge when txtSC is positive, and
                ' RoundNumberToNearest10 wraps the whole quotient here.
                Case "Foreign Company"
                    If Val(txtSAPayable.Text) - Val(txtIntOnTax.Text) > 0 Then
                        If Val(txtSC.Text) > 0 Then
                            If blnRound Then
                                ' Example without rounding: payable 10557.5 and interest 0 give
                                ' 10000 in txtTax and 250 in txtSurcharge.
                                frmChallan280.txtTax.Text = Math.Round(RoundNumberToNearest10(((Val(txtSAPayable.Text) - Val(txtIntOnTax.Text)) / 105.575) * 100))
                            Else
                                frmChallan280.txtTax.Text = Math.Round(((Val(txtSAPayable.Text) - Val(txtIntOnTax.Text)) / 105.575) * 100)
                            End If


                            frmChallan280.txtSurcharge.Text = Math.Round(Val(frmChallan280.txtTax.Text) * 0.025)
                            frmChallan280.txtInterest.Text = Math.Round(dblInterest)
                            frmChallan280.txtPenalty.Text = Math.Round(dblPenalty)
                        Else
                            If blnRound Then
                                ' Without surcharge the divisor is 104, the same as for the other
                                ' statuses: a net amount of 10400 gives 10000.
                                frmChallan280.txtTax.Text = Math.Round(RoundNumberToNearest10(((Val(txtSAPayable.Text) - Val(txtIntOnTax.Text)) / 104) * 100))
                            Else
                                frmChallan280.txtTax.Text = Math.Round(((Val(txtSAPayable.Text) - Val(txtIntOnTax.Text)) / 104) * 100)
                            End If

                            frmChallan280.txtInterest.Text = Math.Round(dblInterest)
                            frmChallan280.txtPenalty.Text = Math.Round(dblPenalty)
                        End If
                    End If
                ' Every other status reuses the Individual/HUF divisors and the 10% surcharge, but
                ' rounding, when enabled, is applied to the quotient rather than to the net
                ' amount.
                Case Else
                    If Val(txtSAPayable.Text) - Val(txtIntOnTax.Text) > 0 Then
                        If Val(txtSC.Text) > 0 Then
                            If blnRound Then
                                frmChallan280.txtTax.Text = Math.Round(RoundNumberToNearest10(((Val(txtSAPayable.Text) - Val(txtIntOnTax.Text)) / 114.4) * 100))
                            Else
                                frmChallan280.txtTax.Text = Math.Round(((Val(txtSAPayable.Text) - Val(txtIntOnTax.Text)) / 114.4) * 100)
                            End If


                            frmChallan280.txtSurcharge.Text = Math.Round(Val(frmChallan280.txtTax.Text) * 0.1)
                            frmChallan280.txtInterest.Text = Math.Round(dblInterest)
                            frmChallan280.txtPenalty.Text = Math.Round(dblPenalty)

                        Else
                            If blnRound Then
                                frmChallan280.txtTax.Text = Math.Round(RoundNumberToNearest10(((Val(txtSAPayable.Text) - Val(txtIntOnTax.Text)) / 104) * 100))
                            Else
                                frmChallan280.txtTax.Text = Math.Round(((Val(txtSAPayable.Text) - Val(txtIntOnTax.Text)) / 104) * 100)
                            End If


                            frmChallan280.txtSurcharge.Text = ""
                            frmChallan280.txtInterest.Text = Math.Round(dblInterest)
                            frmChallan280.txtPenalty.Text = Math.Round(dblPenalty)
                        End If
                    End If
            End Select
        Else
            ' Before 2019-20 the divisors are 113.3 and 103, txtInterest receives the whole of
            ' txtIntOnTax, and txtPenalty is not written.
            Select Case strAssesseeStatus
                Case "Individual", "HUF"
                    If Val(txtSAPayable.Text) - Val(txtIntOnTax.Text) > 0 Then
                        If Val(txtSC.Text) > 0 Then
                            If blnRound Then
                                ' Example without rounding: payable 11330 and interest 0 give
                                ' 11330 / 113.3 * 100 = 10000 in txtTax and 1000 in txtSurcharge.
                                frmChallan280.txtTax.Text = Math.Round((RoundNumberToNearest10(Val(txtSAPayable.Text) - Val(txtIntOnTax.Text)) / 113.3) * 100)
                            Else
                                frmChallan280.txtTax.Text = Math.Round(((Val(txtSAPayable.Text) - Val(txtIntOnTax.Text)) / 113.3) * 100)
                            End If


                            frmChallan280.txtSurcharge.Text = Math.Round(Val(frmChallan280.txtTax.Text) * 0.1)
                            ' The interest is the rounded txtIntOnTax itself, with no 234F amount
                            ' split off.
                            frmChallan280.txtInterest.Text = Math.Round(Val(txtIntOnTax.Text))
                        Else
                            If blnRound Then
                                ' A net amount of 10300 gives 10300 / 103 * 100 = 10000.
                                frmChallan280.txtTax.Text = Math.Round((RoundNumberToNearest10(Val(txtSAPayable.Text) - Val(txtIntOnTax.Text)) / 103) * 100)
                            Else
                                frmChallan280.txtTax.Text = Math.Round(((Val(txtSAPayable.Text) - Val(txtIntOnTax.Text)) / 103) * 100)
                            End If


                            frmChallan280.txtSurcharge.Text = ""
                            frmChallan280.txtInterest.Text = Math.Round(Val(txtIntOnTax.Text))
                        End If
                    End If
                Case "Foreign Company"
                    If Val(txtSAPayable.Text) - Val(txtIntOnTax.Text) > 0 Then
                        If Val(txtSC.Text) > 0 Then
                            If blnRound Then
                                ' Same 105.575 divisor and 2.5% surcharge as in the later-year
                                ' Foreign Company case.
                                frmChallan280.txtTax.Text = Math.Round(RoundNumberToNearest10(((Val(txtSAPayable.Text) - Val(txtIntOnTax.Text)) / 105.575) * 100))
                            Else
                                frmChallan280.txtTax.Text = Math.Round(((Val(txtSAPayable.Text) - Val(txtIntOnTax.Text)) / 105.575) * 100)
                            End If


                            frmChallan280.txtSurcharge.Text = Math.Round(Val(frmChallan280.txtTax.Text) * 0.025)
                            frmChallan280.txtInterest.Text = Math.Round(Val(txtIntOnTax.Text))
                        Else
                            If blnRound Then
                                frmChallan280.txtTax.Text = Math.Round(RoundNumberToNearest10(((Val(txtSAPayable.Text) - Val(txtIntOnTax.Text)) / 103) * 100))
                            Else
                                frmChallan280.txtTax.Text = Math.Round(((Val(txtSAPayable.Text) - Val(txtIntOnTax.Text)) / 103) * 100)
                            End If


                            frmChallan280.txtInterest.Text = Math.Round(Val(txtIntOnTax.Text))
                        End If
                    End If
                ' Other statuses again round the quotient, not the net amount, when blnRound is
                ' set.
                Case Else
                    If Val(txtSAPayable.Text) - Val(txtIntOnTax.Text) > 0 Then
                        If Val(txtSC.Text) > 0 Then
                            If blnRound Then
                                frmChallan280.txtTax.Text = Math.Round(RoundNumberToNearest10(((Val(txtSAPayable.Text) - Val(txtIntOnTax.Text)) / 113.3) * 100))
                            Else
                                frmChallan280.txtTax.Text = Math.Round(((Val(txtSAPayable.Text) - Val(txtIntOnTax.Text)) / 113.3) * 100)
                            End If

                            frmChallan280.txtSurcharge.Text = Math.Round(Val(frmChallan280.txtTax.Text) * 0.1)
                            frmChallan280.txtInterest.Text = Math.Round(Val(txtIntOnTax.Text))
                        Else
                            If blnRound Then
                                frmChallan280.txtTax.Text = Math.Round(RoundNumberToNearest10(((Val(txtSAPayable.Text) - Val(txtIntOnTax.Text)) / 103) * 100))
                            Else
                                frmChallan280.txtTax.Text = Math.Round(((Val(txtSAPayable.Text) - Val(txtIntOnTax.Text)) / 103) * 100)
                            End If


                            ' Emptied for the same reason as in the other no-surcharge cases, so
                            ' stale surcharge text does not remain.
                            frmChallan280.txtSurcharge.Text = ""
                            frmChallan280.txtInterest.Text = Math.Round(Val(txtIntOnTax.Text))
                        End If
                    End If
            End Select
        End If

    End Sub
End Class
