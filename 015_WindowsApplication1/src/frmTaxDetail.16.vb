' Backs the tax-detail screen of the return workflow. It checks the chosen ITR form against the
' assessee status and the relief grid, and fills the Challan 281 form from the computed balance.
' It keeps the self-assessment figures chained through TextChanged handlers: net tax and interest
' feed txtSAPayable, and that feeds txtTaxOrRefund. Navigation buttons save this form's data, open
' the target screen and close this one. Shared state lives on BriteRexMain: the assessee status,
' the assessment year, the option table and the spread that was last clicked.
Imports FarPoint.Win.Spread

Partial Public Class frmTaxDetail
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Only shows messages and never stops the caller, so a wrong form choice is reported but not
    ''' blocked. A status missing from the list for the chosen form raises an error, for example
    ''' "HUF" with "ITR-1".
    ''' </summary>
    Private Sub CheckITRManually()
        Select Case cboReturn.Text
            Case "ITR-1"
                If BriteRexMain.strAssesseeStatus <> "Individual" Then
                    BriteRexMain.ShowErrorMessage("Form ITR-1 should be filled by Individual Assessee only.")
                End If
            Case "ITR-2", "ITR-2A", "ITR-3"
                If BriteRexMain.strAssesseeStatus <> "Individual" And BriteRexMain.strAssesseeStatus <> "HUF" Then
                    BriteRexMain.ShowErrorMessage("Form " & cboReturn.Text & " should be filled by Individual or HUF Assessee only.")
                End If
            Case "ITR-4"
                ' For ITR-4 the status rule only applies when strAY sorts at or before "2016-17"
                ' as text, so later years accept any status here.
                If BriteRexMain.strAssesseeStatus <> "Individual" And BriteRexMain.strAssesseeStatus <> "HUF" And BriteRexMain.strAY <= "2016-17" Then
                    BriteRexMain.ShowErrorMessage("Form " & cboReturn.Text & " should be filled by Individual or HUF Assessee only.")
                End If
            Case "ITR-6"
                If BriteRexMain.strAssesseeStatus <> "Private Company" And BriteRexMain.strAssesseeStatus <> "Public Company" And BriteRexMain.strAssesseeStatus <> "Foreign Company" Then
                    BriteRexMain.ShowErrorMessage("Form ITR-6 should be filled by Corporate Assessee only.")
                End If
            Case "ITR-5"
                If BriteRexMain.strAssesseeStatus = "Individual" Or BriteRexMain.strAssesseeStatus = "HUF" Or _
                    BriteRexMain.strAssesseeStatus = "Private Company" Or BriteRexMain.strAssesseeStatus = "Public Company" Or BriteRexMain.strAssesseeStatus = "Foreign Company" Then
                    BriteRexMain.ShowErrorMessage("Form ITR-5 not applicable for " & BriteRexMain.strAssesseeStatus & " Assessee.")
                End If

                ' An "AOP(Trust)" status passes the check above but still gets this information
                ' message about who files ITR-5.
                If BriteRexMain.strAssesseeStatus = "AOP(Trust)" Then
                    BriteRexMain.ShowMessage("ITR-5 Form is to be filed by:" & vbNewLine & "➢ Firm & Limited Liability Partnership (LLP)" & vbNewLine & "➢ Association of Persons (AOP) & Body of Individuals (BOI) (Including Trusts like Private Trust/ Private Discretionary Trust / Gratuity Trust / PF Trust which are not eligible to file Form ITR-7)" & vbNewLine & "➢ Artificial juridical person referred to in section 2(31)(vii)" & vbNewLine & "➢ Local Authority" & vbNewLine & "➢ Cooperative society (Including Primary Agricultural Credit Societies, Cooperative Banks, Co-operative Bank other than Primary agricultural credit society or a primary co-operative agricultural and rural development bank)" & vbNewLine & "➢ Estate of deceased or Estate of insolvent" & vbNewLine & "➢ Business Trust and Investment fund." & vbNewLine & "Still if you wants to file ITR-5 then please go to Assessee Index(Home page) and select the Status and Sub-status according to that.")
                End If
        End Select
        ' Scans every non-empty relief row: column 0 holds the section and column 1 the amount.
        ' Each row with section 90 or 91 and a positive amount raises its own message, so two such
        ' rows show it twice.
        If cboReturn.Text = "ITR-1" Or cboReturn.Text = "ITR-2A" Or cboReturn.Text = "ITR-4S" Then
            For intJ As Int16 = 0 To sprReliefDetails_Sheet1.NonEmptyRowCount - 1
                If (sprReliefDetails_Sheet1.Cells(intJ, 0).Text = "90" Or sprReliefDetails_Sheet1.Cells(intJ, 0).Text = "91") And Val(sprReliefDetails_Sheet1.Cells(intJ, 1).Value) > 0 Then
                    BriteRexMain.ShowErrorMessage("Relief u/s 90 and 91 is not available in ITR-1,ITR-2A and ITR-4S.")
                End If
            Next
        End If
    End Sub

    Private Sub btnChallan280_Click(sender As Object, e As EventArgs) Handles btnChallan280.Click
        picSATax1_Click(sender, e)
    End Sub

    Private Sub btnChallan281_Click(sender As Object, e As EventArgs) Handles btnChallan281.Click
        ' The challan form is shown before its fields are set, so the values below land on the
        ' visible instance.
        frmChallan281.Show()
        frmChallan281.BringToFront()

        ' Reads the DoNotRoundChallan entry from the option table and treats only the text "True"
        ' as set. A missing key leaves the flag False.
        Dim blnDoNotRoundChallan As Boolean = False
        If BriteRexMain.dtOption.Select("KeyName = 'DoNotRoundChallan'").Length > 0 Then
            If BriteRexMain.dtOption.Select("KeyName = 'DoNotRoundChallan'")(0).Item("KeyValue") = "True" Then
                blnDoNotRoundChallan = True
            End If
        End If

        ' The income-tax field is the balance scaled down by a divisor picked from the status and
        ' from whether surcharge (txtSC) is positive. For example, a balance of 11330 with
        ' surcharge gives 11330 / 113.3 * 100 = 10000. Without surcharge, 10300 / 103 * 100 =
        ' 10000.
        Select Case BriteRexMain.strAssesseeStatus
            Case "Individual", "HUF"
                If Val(txtSC.Text) > 0 Then
                    If blnDoNotRoundChallan = True Then
                        frmChallan281.txtIncomeTax.Text = Math.Round(BriteRexMain.RoundNumberToNearest10(Val(txtTaxOrRefund.Text)) / 113.3 * 100)
                    Else
                        frmChallan281.txtIncomeTax.Text = Math.Round(Val(txtTaxOrRefund.Text) / 113.3 * 100)
                    End If
                    ' The surcharge is taken from the tax on frmChallan280, not from this form, so
                    ' that form must already hold a value. Otherwise Val gives 0.
                    frmChallan281.txtSurcharge.Text = Math.Round(Val(frmChallan280.txtTax.Text)) * 0.1
                    frmChallan281.txtInterest.Text = ""
                Else
                    If blnDoNotRoundChallan = True Then
                        frmChallan281.txtIncomeTax.Text = Math.Round(BriteRexMain.RoundNumberToNearest10(Val(txtTaxOrRefund.Text)) / 103 * 100)
                    Else
                        frmChallan281.txtIncomeTax.Text = Math.Round(Val(txtTaxOrRefund.Text) / 103 * 100)
                    End If
                    frmChallan281.txtSurcharge.Text = ""
                    frmChallan281.txtInterest.Text = ""
                End If
            Case "Foreign Company"
                If Val(txtSC.Text) > 0 Then
                    If blnDoNotRoundChallan = True Then
                        ' For foreign companies with surcharge the divisor is 105.575, so 10557.5
                        ' maps to 10000. The surcharge here is 2.5% of the Challan 280 tax.
                        frmChallan281.txtIncomeTax.Text = Math.Round(BriteRexMain.RoundNumberToNearest10(Val(txtTaxOrRefund.Text) / 105.575 * 100))
                    Else
                        frmChallan281.txtIncomeTax.Text = Math.Round(Val(txtTaxOrRefund.Text) / 105.575 * 100)
                    End If
                    frmChallan281.txtSurcharge.Text = Math.Round(Val(frmChallan280.txtTax.Text) * 0.025)
                    frmChallan281.txtInterest.Text = ""
                Else
                    If blnDoNotRoundChallan = True Then
                        frmChallan281.txtIncomeTax.Text = Math.Round(BriteRexMain.RoundNumberToNearest10(Val(txtTaxOrRefund.Text) / 103 * 100))
                    Else
                        frmChallan281.txtIncomeTax.Text = Math.Round(Val(txtTaxOrRefund.Text) / 103 * 100)
                    End If
                    ' Only this branch carries the interest from txtIntOnTax into the challan;
                    ' every other branch blanks it.
                    frmChallan281.txtInterest.Text = Math.Round(Val(txtIntOnTax.Text))
                End If
            Case Else
                If Val(txtSC.Text) > 0 Then
                    If blnDoNotRoundChallan = True Then
                        frmChallan281.txtIncomeTax.Text = Math.Round(BriteRexMain.RoundNumberToNearest10(Val(txtTaxOrRefund.Text) / 113.3 * 100))
                    Else
                        frmChallan281.txtIncomeTax.Text = Math.Round(Val(txtTaxOrRefund.Text) / 113.3 * 100)
                    End If
                    frmChallan281.txtSurcharge.Text = Math.Round(Val(frmChallan280.txtTax.Text) * 0.1)
                    frmChallan281.txtInterest.Text = ""
                Else
                    If blnDoNotRoundChallan = True Then
                        frmChallan281.txtIncomeTax.Text = Math.Round(BriteRexMain.RoundNumberToNearest10(Val(txtTaxOrRefund.Text) / 103 * 100))
                    Else
                        frmChallan281.txtIncomeTax.Text = Math.Round(Val(txtTaxOrRefund.Text) / 103 * 100)
                    End If
                    frmChallan281.txtSurcharge.Text = ""
                    frmChallan281.txtInterest.Text = ""
                End If
        End Select
    End Sub

    Private Sub TsbBack_Click(sender As Object, e As EventArgs) Handles TsbBack.Click
        ' The data is saved first, and the index form is hidden before the deduction screen is
        ' shown. This form closes last.
        SaveData()
        blnBack = True
        frmAssesseeIndex.Visible = False
        frmDeduction.Show()
        frmDeduction.BringToFront()
        Me.Close()
    End Sub

    Public Sub TsbHome_Click(sender As Object, e As EventArgs) Handles TsbHome.Click
        ' Returns to the assessee index after saving; Close runs before the index is shown.
        SaveData()
        Me.Close()
        frmAssesseeIndex.Show()
        frmAssesseeIndex.BringToFront()
    End Sub

    Public Sub btnStatementOfIncome_Click(sender As Object, e As EventArgs) Handles btnStatementOfIncome.Click
        Me.Cursor = Cursors.WaitCursor
        ' The Word/PDF preview is used only when the option string is "True" and no bulk export is
        ' running. blnOpenSOIPDF is raised just for the duration of that call.
        If BriteRexMain.strOpenSOIWordPDF = "True" And BriteRexMain.blnBulkExport = False Then
            SaveData()
            BriteRexMain.blnOpenSOIPDF = True
            clsSTIncWord.PreveiwStatementOfIncomeWord()
            BriteRexMain.blnOpenSOIPDF = False
        Else
            ' During bulk export the save is skipped, and the plain statement is produced with
            ' e-mailing turned off. The view is then logged through Connect.
            If BriteRexMain.blnBulkExport = False Then
                SaveData()
            End If
            clsSTIncome.blnemail = False
            clsSTIncome.STIncome()
            Connect.TableTriggered("Viewed SOI")
        End If
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Fires when either the payable or the paid box changes. When DoNotRoundChallan is set, the
    ''' raw difference is used. Otherwise the difference goes through RoundNumberToNearest10.
    ''' </summary>
    Private Sub txtSAPayable_TextChanged(sender As Object, e As EventArgs) Handles txtSAPayable.TextChanged, txtSAPaid.TextChanged
        Dim blnDoNotRoundChallan As Boolean = False
        If BriteRexMain.dtOption.Select("KeyName = 'DoNotRoundChallan'").Length > 0 Then
            If BriteRexMain.dtOption.Select("KeyName = 'DoNotRoundChallan'")(0).Item("KeyValue") = "True" Then
                blnDoNotRoundChallan = True
            End If
        End If
        If blnDoNotRoundChallan = True Then
            txtTaxOrRefund.Text = Val(txtSAPayable.Text) - Val(txtSAPaid.Text)
        Else
            txtTaxOrRefund.Text = BriteRexMain.RoundNumberToNearest10(Val(txtSAPayable.Text) - Val(txtSAPaid.Text))
        End If
    End Sub

    Private Sub txtNetTax_TextChanged(sender As Object, e As EventArgs) Handles txtNetTax.TextChanged, txtIntOnTax.TextChanged
        ' Payable = net tax - tax paid before self-assessment + interest. For example, 50000 -
        ' 42000 + 1230 = 9230, and that assignment in turn triggers the txtTaxOrRefund update
        ' above.
        txtSAPayable.Text = Val(txtNetTax.Text) - Val(txtTaxPaidBeforeSA.Text) + Val(txtIntOnTax.Text)
    End Sub

    Private Sub txtTaxPaidBeforeSA_TextChanged(sender As Object, e As EventArgs) Handles txtTaxPaidBeforeSA.TextChanged
        ' Interest under 234B is recalculated only after loading has finished, so filling the box
        ' during load does not start a recalculation. The payable is recomputed either way.
        If blnFormLoad = False Then
            Call CalculateInterest234B()
        End If
        txtSAPayable.Text = Val(txtNetTax.Text) - Val(txtTaxPaidBeforeSA.Text) + Val(txtIntOnTax.Text)
    End Sub

    Private Sub sprTaxPaidBeforeSA_MouseDown(sender As Object, e As MouseEventArgs) Handles sprTaxPaidBeforeSA.MouseDown
        ' Records this grid as the active spread so the print menu items below act on the grid the
        ' user last clicked.
        BriteRexMain.activeSpread = sprTaxPaidBeforeSA
    End Sub

    Private Sub spr234A_EditChange(sender As Object, e As EditorNotifyEventArgs) Handles spr234A.EditChange
        ' Marks the tax details as edited whenever a 234A cell changes.
        blnTaxDetailsItemChanged = True
    End Sub

    Private Sub spr234A_MouseDown(sender As Object, e As MouseEventArgs) Handles spr234A.MouseDown
        BriteRexMain.activeSpread = spr234A
    End Sub

    Private Sub ToolStripMenuItem3_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem3.Click
        ' Both print menu items print whatever spread was last recorded in
        ' BriteRexMain.activeSpread.
        BriteRexMain.PrintSpr(BriteRexMain.activeSpread, "", "TaxPro IT")
    End Sub

    Private Sub ToolStripMenuItem4_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem4.Click
        BriteRexMain.PrintSpr(BriteRexMain.activeSpread, "", "TaxPro IT")
    End Sub

    Private Sub btnSalary_Click(sender As Object, e As EventArgs) Handles btnSalary.Click
        ' Each section button sets blnBack, saves, opens the target screen and then closes this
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
        ' Assessment years are compared as text, newest first. "2026-27" would also pass the later
        ' tests, so this order decides which form wins. For example, "2023-24" opens
        ' frmCapitalGain and "2019-20" opens frmCapitalGain19.
        If BriteRexMain.strAY >= "2026-27" Then
            frmCapitalGain26.Show()
            frmCapitalGain26.BringToFront()
        ElseIf BriteRexMain.strAY >= "2025-26" Then
            frmCapitalGain25.Show()
            frmCapitalGain25.BringToFront()
        ElseIf BriteRexMain.strAY >= "2021-22" Then
            frmCapitalGain.Show()
            frmCapitalGain.BringToFront()
        Else
            frmCapitalGain19.Show()
            frmCapitalGain19.BringToFront()
        End If
        Me.Close()
    End Sub

    Private Sub btnDeduction_Click(sender As Object, e As EventArgs) Handles btnDeduction.Click
        blnBack = True
        SaveData()
        frmDeduction.Show()
        frmDeduction.BringToFront()
        Me.Close()
    End Sub

    Private Sub btnOS_CLick(sender As Object, e As EventArgs) Handles btnOS.Click
        blnBack = True
        SaveData()
        frmOtherSource.Show()
        frmOtherSource.BringToFront()
        Me.Close()
    End Sub
End Class
