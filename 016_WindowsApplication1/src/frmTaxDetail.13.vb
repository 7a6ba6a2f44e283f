' Partial form code for the tax-detail screen. It fills the Challan 281 form from this screen's
' tax-or-refund figure, and keeps a chain of text boxes in step: net tax, tax paid before
' self-assessment and interest give the self-assessment payable, which feeds the tax-or-refund
' box. It also records which grid was last clicked so the print menu knows what to print. Every
' navigation button calls SaveData before this form closes and the target form is shown.
Partial Public Class frmTaxDetail
    Inherits System.Windows.Forms.Form

    Private Sub btnChallan281_Click(sender As Object, e As EventArgs) Handles btnChallan281.Click
        frmChallan281.Show()
        frmChallan281.BringToFront()
        Dim blnDoNotRoundChallan As Boolean = False
        ' The option row is looked up by KeyName. If it is absent, or its KeyValue is anything but
        ' the exact string "True", the flag stays False.
        If dtOption.Select("KeyName = 'DoNotRoundChallan'").Length > 0 Then
            If dtOption.Select("KeyName = 'DoNotRoundChallan'")(0).Item("KeyValue") = "True" Then
                blnDoNotRoundChallan = True
            End If
        End If
        ' Every status other than Individual, HUF and Foreign Company falls into Case Else.
        Select Case strAssesseeStatus
            Case "Individual", "HUF"
                ' Val gives 0 for empty or non-numeric text, so a blank surcharge box takes the
                ' no-surcharge path.
                If Val(txtSC.Text) > 0 Then
                    ' When the option is True, the figure is passed through
                    ' RoundNumberToNearest10. In this branch that happens before the division; in
                    ' the other branches it is applied to the quotient.
                    If blnDoNotRoundChallan Then
                        frmChallan281.txtIncomeTax.Text = Math.Round(RoundNumberToNearest10(Val(txtTaxOrRefund.Text)) / 113.3 * 100)
                    Else
                        ' Worked example: a tax-or-refund of 11330 gives 11330 / 113.3 * 100 =
                        ' 10000.
                        frmChallan281.txtIncomeTax.Text = Math.Round(Val(txtTaxOrRefund.Text) / 113.3 * 100) '13% tax 3% cess & surcharge
                    End If
                    ' The surcharge is read from frmChallan280's tax box, so that form must
                    ' already hold a figure. Only the tax is rounded before multiplying by 0.1, so
                    ' the result can keep a fraction, unlike the other branches.
                    frmChallan281.txtSurcharge.Text = Math.Round(Val(frmChallan280.txtTax.Text)) * 0.1 '10% surcharge
                    frmChallan281.txtInterest.Text = ""
                Else
                    If blnDoNotRoundChallan Then
                        frmChallan281.txtIncomeTax.Text = Math.Round(RoundNumberToNearest10(Val(txtTaxOrRefund.Text)) / 103 * 100) 'Challan amount was more because it included interest 189i which is paid from Challan 280
                    Else
                        ' Worked example: 10300 / 103 * 100 = 10000.
                        frmChallan281.txtIncomeTax.Text = Math.Round(Val(txtTaxOrRefund.Text) / 103 * 100) 'Challan amount was more because it included interest 189i which is paid from Challan 280
                    End If
                    frmChallan281.txtSurcharge.Text = "" '0% surcharge 
                    frmChallan281.txtInterest.Text = ""
                End If
            Case "Foreign Company"
                If Val(txtSC.Text) > 0 Then
                    If blnDoNotRoundChallan Then
                        frmChallan281.txtIncomeTax.Text = Math.Round(RoundNumberToNearest10(Val(txtTaxOrRefund.Text) / 105.575 * 100))
                    Else
                        frmChallan281.txtIncomeTax.Text = Math.Round(Val(txtTaxOrRefund.Text) / 105.575 * 100) '5% tax 2.575% & surcharge
                    End If
                    frmChallan281.txtSurcharge.Text = Math.Round(Val(frmChallan280.txtTax.Text) * 0.025) '2.5% surcharge
                    frmChallan281.txtInterest.Text = ""
                Else
                    If blnDoNotRoundChallan Then
                        frmChallan281.txtIncomeTax.Text = Math.Round(RoundNumberToNearest10(Val(txtTaxOrRefund.Text) / 103 * 100)) 'Challan amount was more because it included interest 189i which is paid from Challan 280
                    Else
                        frmChallan281.txtIncomeTax.Text = Math.Round(Val(txtTaxOrRefund.Text) / 103 * 100) 'Challan amount was more because it included interest 189i which is paid from Challan 280
                    End If
                    ' This branch does not set txtSurcharge, so whatever that box held before
                    ' stays.
                    frmChallan281.txtInterest.Text = Math.Round(Val(txtIntOnTax.Text)) 'Sec 234B  Interest was paid in Code 100 in Challan280
                End If
            Case Else
                If Val(txtSC.Text) > 0 Then
                    If blnDoNotRoundChallan Then
                        frmChallan281.txtIncomeTax.Text = Math.Round(RoundNumberToNearest10(Val(txtTaxOrRefund.Text) / 113.3 * 100))
                    Else
                        frmChallan281.txtIncomeTax.Text = Math.Round(Val(txtTaxOrRefund.Text) / 113.3 * 100) '13% tax 3% cess & surcharge
                    End If
                    frmChallan281.txtSurcharge.Text = Math.Round(Val(frmChallan280.txtTax.Text) * 0.1) '10% surcharge
                    frmChallan281.txtInterest.Text = ""
                Else
                    If blnDoNotRoundChallan Then
                        frmChallan281.txtIncomeTax.Text = Math.Round(RoundNumberToNearest10(Val(txtTaxOrRefund.Text) / 103 * 100))
                    Else
                        frmChallan281.txtIncomeTax.Text = Math.Round(Val(txtTaxOrRefund.Text) / 103 * 100)
                    End If
                    frmChallan281.txtSurcharge.Text = ""
                    frmChallan281.txtInterest.Text = ""
                End If
        End Select
    End Sub
    ''' <summary>
    ''' SaveData runs first, while this form's controls still hold their values. The index form is
    ''' hidden rather than shown, because Back returns to the deduction screen.
    ''' </summary>
    Private Sub TsbBack_Click(sender As Object, e As EventArgs) Handles TsbBack.Click
        SaveData()
        blnBack = True
        frmAssesseeIndex.Visible = False
        frmDeduction.Show()
        frmDeduction.BringToFront()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Unlike the other navigation buttons, this one leaves blnBack unset.
    ''' </summary>
    Private Sub TsbHome_Click(sender As Object, e As EventArgs) Handles TsbHome.Click
        SaveData()
        Me.Close()
        frmAssesseeIndex.Show()
        frmAssesseeIndex.BringToFront()
    End Sub


    ''' <summary>
    ''' Public so it can also be called during bulk export, in which case the save is skipped.
    ''' blnemail is cleared so STIncome runs as a normal view, not an email send.
    ''' </summary>
    Public Sub btnStatementOfIncome_Click(sender As Object, e As EventArgs) Handles btnStatementOfIncome.Click
        Cursor = Cursors.WaitCursor
        If Not blnBulkExport Then SaveData()
        clsSTIncome.blnemail = False
        clsSTIncome.STIncome()
        Connect.TableTriggered("Viewed SOI")
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Fires when either box changes. A negative result appears when more was paid than is payable.
    ''' </summary>
    Private Sub txtSAPayable_TextChanged(sender As Object, e As EventArgs) Handles txtSAPaid.TextChanged, txtSAPayable.TextChanged
        txtTaxOrRefund.Text = RoundNumberToNearest10(Val(txtSAPayable.Text) - Val(txtSAPaid.Text))
    End Sub

    ''' <summary>
    ''' Changing net tax or interest rewrites txtSAPayable, whose own TextChanged handler then
    ''' updates the tax-or-refund box.
    ''' </summary>
    Private Sub txtNetTax_TextChanged(sender As Object, e As EventArgs) Handles txtNetTax.TextChanged, txtIntOnTax.TextChanged
        txtSAPayable.Text = Val(txtNetTax.Text) - Val(txtTaxPaidBeforeSA.Text) + Val(txtIntOnTax.Text)
    End Sub

    Private Sub txtTaxPaidBeforeSA_TextChanged(sender As Object, e As EventArgs) Handles txtTaxPaidBeforeSA.TextChanged
        ' blnFormLoad suppresses the interest recalculation while the form is filling its fields.
        If Not blnFormLoad Then
            CalculateInterest234B()
        End If
        ' Same formula as txtNetTax_TextChanged, repeated here because that handler does not
        ' listen to this box.
        txtSAPayable.Text = Val(txtNetTax.Text) - Val(txtTaxPaidBeforeSA.Text) + Val(txtIntOnTax.Text)
    End Sub

    Private Sub sprTaxPaidBeforeSA_MouseDown(sender As Object, e As MouseEventArgs) Handles sprTaxPaidBeforeSA.MouseDown
        ' Remembers the last grid clicked, so the print menu items print this grid.
        activeSpread = sprTaxPaidBeforeSA
    End Sub

    Private Sub spr234A_EditChange(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles spr234A.EditChange
        ' Marks the tax details as edited.
        blnTaxDetailsItemChanged = True
    End Sub

    Private Sub spr234A_MouseDown(sender As Object, e As MouseEventArgs) Handles spr234A.MouseDown
        activeSpread = spr234A

    End Sub

    Private Sub ToolStripMenuItem3_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem3.Click
        ' Prints whichever grid last received a mouse-down. The other menu item does exactly the
        ' same.
        PrintSpr(activeSpread, "", "TaxPro IT")
    End Sub

    Private Sub ToolStripMenuItem4_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem4.Click
        PrintSpr(activeSpread, "", "TaxPro IT")
    End Sub

    Private Sub btnSalary_Click(sender As Object, e As EventArgs) Handles btnSalary.Click
        ' Each section button sets blnBack, saves, opens its section form and then closes this
        ' form.
        blnBack = True
        SaveData()
        frmSalary.Show()
        frmSalary.BringToFront()
        Me.Close()
    End Sub

    Private Sub btnBusiness_Click(sender As Object, e As EventArgs) Handles btnBusiness.Click
        blnBack = True
        SaveData()
        frmBusiness.Show()
        frmBusiness.BringToFront()
        Me.Close()
    End Sub

    Private Sub btnHP_Click(sender As Object, e As EventArgs) Handles btnHP.Click
        blnBack = True
        SaveData()
        frmHouseProperty.Show()
        frmHouseProperty.BringToFront()
        Me.Close()

    End Sub

    Private Sub btnCG_Click(sender As Object, e As EventArgs) Handles btnCG.Click
        blnBack = True
        SaveData()
        ' This is a plain string comparison, which orders correctly because assessment years share
        ' the fixed "YYYY-YY" layout. For example, "2020-21" sorts below "2021-22" and opens
        ' frmCapitalGain19.
        If strAY >= "2021-22" Then
            frmCapitalGain.Show()
            frmCapitalGain.BringToFront()
        Else
            frmCapitalGain19.Show()
            frmCapitalGain19.BringToFront()
        End If
        Me.Close()

    End Sub

    Private Sub btnDeduction_Click(sender As Object, e As EventArgs) Handles btnDeduction.Click
        ' Same save-then-navigate sequence as the other section buttons.
        blnBack = True
        SaveData()
        frmDeduction.Show()
        frmDeduction.BringToFront()
        Me.Close()


    End Sub

    Private Sub btnOS_CLick(sender As Object, e As EventArgs) Handles btnOS.Click
        ' Same save-then-navigate sequence as the other section buttons, ending with this form
        ' closing.
        blnBack = True
        SaveData()
        frmOtherSource.Show()
        frmOtherSource.BringToFront()
        Me.Close()

    End Sub

End Class
