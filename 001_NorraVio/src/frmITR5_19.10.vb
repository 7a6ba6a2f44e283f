' Part of the ITR-5 form: it loads saved return data by return type, keeps totals and tax figures
' in step with what the user types, and grows the data grids as the user moves past their last row
' or column. Picking a return type builds four file paths from DBPath, intAssesseeNo and strAY,
' then imports the matching saved XML file, or asks whether to keep the data already on screen.
' The TextChanged handlers form a chain: writing one total raises the handler of the next box. One
' edit therefore flows from the income boxes through gross and total income to tax, liability,
' payable and refund. Each grid's MouseDown handler writes that grid into the shared activeSpread.
Imports NorraVio.TPITRMod1
Partial Public Class frmITR5_19
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The four paths are always rebuilt before the load guard, so they stay current even when
    ''' nothing is imported. For example, with assessee number 7 and strAY "AY1", the base file is
    ''' DBPath &amp; "\ITR\ITR-5 7 AY1". The revised, rectification and defective files add "R", "T"
    ''' and "D" to that name.
    ''' </summary>
    Private Sub cboReturnType_SelectedIndexChanged(sender As Object, e As EventArgs)
        streReturnFile = DBPath + "\ITR\ITR-5 " & intAssesseeNo & " " & strAY
        streReturnFileRevised = DBPath + "\ITR\ITR-5 " & intAssesseeNo & " " & strAY & "R"
        streReturnFileIntimation = DBPath + "\ITR\ITR-5 " & intAssesseeNo & " " & strAY & "T"
        streReturnFileDefective = DBPath + "\ITR\ITR-5 " & intAssesseeNo & " " & strAY & "D"

        ' While blnLoadFormITR is set, only the paths above are refreshed; no file is imported and
        ' no prompt appears.
        If blnLoadFormITR Then Exit Sub

        If cboReturnType.Text = "Revised" Then
            ' Dir returns an empty string when no file matches, so a non-empty result means a
            ' saved revised file exists.
            If Dir(streReturnFileRevised) <> "" Then
                ' In the revised, rectification and defective branches, FillITRDetails("") runs
                ' before the import; the default branch imports without it.
                FillITRDetails("")
                ImportFromXML(streReturnFileRevised)
                lblFillFrom.Text = "Fill from Saved Data"
                lblFillFrom.ForeColor = Color.Red
            Else
                ' Answering No clears the form. Answering Yes keeps what is already on screen and
                ' only changes the label.
                If MsgBox("Do You want to retain the Original Data", vbYesNo, "TaxPro IT") = vbNo Then
                    ClearForm()
                Else
                    lblFillFrom.Text = "Fill from Original Data"
                    lblFillFrom.ForeColor = Color.Blue
                End If
            End If

            ' The return code and acknowledgement fields are set whether or not a saved revised
            ' file was found.
            cboReturnCode.Text = "17-Revised Return-139(5)"

            txtReceiptNo.Text = strAckNo
            mskRetDate.Text = strAckDate


        ElseIf cboReturnType.Text = "Rectification" Then
            ' In this branch the receipt number and date are copied only when no saved "T" file
            ' exists, and the return code is not changed.
            txtOrgName.Focus()
            If Dir(streReturnFileIntimation) <> "" Then
                FillITRDetails("")
                ImportFromXML(streReturnFileIntimation)
                lblFillFrom.Text = "Fill from Saved Data"
                lblFillFrom.ForeColor = Color.Blue
            Else

                If MsgBox("Do You want to retain the Original Data", vbYesNo, "TaxPro IT") = vbNo Then
                    ClearForm()
                Else
                    lblFillFrom.Text = "Fill from Original Data"
                    lblFillFrom.ForeColor = Color.Blue
                End If

                txtReceiptNo.Text = strAckNo
                mskRetDate.Text = strAckDate
            End If

        ElseIf cboReturnType.Text = "Defective Return u/s139(9)" Then

            ' The defective branch follows the revised branch: it imports the saved "D" file if
            ' present, otherwise it prompts, and then it always sets return code 18 and the
            ' acknowledgement fields.
            If Dir(streReturnFileDefective) <> "" Then
                FillITRDetails("")
                ImportFromXML(streReturnFileDefective)
                lblFillFrom.Text = "Fill from Saved Data"
                lblFillFrom.ForeColor = Color.Red
            Else
                If MsgBox("Do You want to retain the Original Data", vbYesNo, "TaxPro IT") = vbNo Then
                    ClearForm()
                Else
                    lblFillFrom.Text = "Fill from Original Data"
                    lblFillFrom.ForeColor = Color.Blue
                End If
            End If

            cboReturnCode.Text = "18-Response to Notice-u/s 139(9)"
            txtReceiptNo.Text = strAckNo
            mskRetDate.Text = strAckDate

        Else
            ' Any other return-type text lands here and uses the base file without a suffix. No
            ' prompt is shown, and when no file exists the label reads "Fill from Computation".
            If Dir(streReturnFile) <> "" Then
                ImportFromXML(streReturnFile)
                lblFillFrom.Text = "Fill from Saved Data"
                lblFillFrom.ForeColor = Color.Red
            Else
                lblFillFrom.Text = "Fill from Computation"
                lblFillFrom.ForeColor = Color.Blue
            End If
        End If
    End Sub


    ''' <summary>
    ''' Like every MouseDown handler in this file, this overwrites activeSpread with the grid the
    ''' user pressed.
    ''' </summary>
    Private Sub sprOS2_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles sprOS2.MouseDown
        activeSpread = sprOS2
    End Sub
    ''' <summary>
    ''' The total is rebuilt from scratch on every change by summing column 10 over all non-empty
    ''' rows. Val turns non-numeric text into 0, so a blank or text entry adds nothing.
    ''' </summary>
    Private Sub sprMemberInfo_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprMemberInfo.Change
        txtTotalRenumeration.Text = 0
        For i As Integer = 0 To sprMemberInfo_Sheet1.NonEmptyRowCount - 1
            txtTotalRenumeration.Text = Val(txtTotalRenumeration.Text) + Val(sprMemberInfo_Sheet1.Cells(i, 10).Value)
        Next
    End Sub
    ''' <summary>
    ''' A combo entry containing "|" is split on that character and index 2 is read, so the text
    ''' needs at least two separators. For "A | B | C", column 0 becomes "C" and column 1 becomes
    ''' "B".
    ''' </summary>
    Private Sub sprBusinessActivity_ComboCloseUp(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprBusinessActivity.ComboCloseUp
        Dim strLineOfBusiness As String = sprBusinessActivity_Sheet1.Cells(e.Row, 0).Text

        If strLineOfBusiness.Contains("|") Then
            sprBusinessActivity_Sheet1.Cells(e.Row, 0).Text = Trim(Split(strLineOfBusiness, "|")(2))
            sprBusinessActivity_Sheet1.Cells(e.Row, 1).Text = Trim(Split(strLineOfBusiness, "|")(1))
        End If

    End Sub
    Private Sub sprBusinessActivity_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles sprBusinessActivity.MouseDown
        activeSpread = sprBusinessActivity
    End Sub

    ''' <summary>
    ''' A forward advance adds one row to the sheet, so entry can continue below the current last
    ''' row; backward moves change nothing.
    ''' </summary>
    Private Sub sprGoodsTraded_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprGoodsTraded.Advance
        If e.AdvanceNext Then sprGoodsTraded_Sheet1.RowCount += 1
    End Sub

    Private Sub sprGoodsTraded_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles sprGoodsTraded.MouseDown
        activeSpread = sprGoodsTraded
    End Sub

    Private Sub sprRawmaterial_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprRawmaterial.Advance
        If e.AdvanceNext Then sprRawmaterial_Sheet1.RowCount += 1
    End Sub

    Private Sub sprRawmaterial_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles sprRawmaterial.MouseDown
        activeSpread = sprRawmaterial
    End Sub

    Private Sub sprFinishedProduct_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprFinishedProduct.Advance
        If e.AdvanceNext Then sprFinishedProduct_Sheet1.RowCount += 1
    End Sub

    Private Sub sprFinishedProduct_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles sprFinishedProduct.MouseDown
        activeSpread = sprFinishedProduct
    End Sub
    ''' <summary>
    ''' Head of the income chain: txtTotal is fed by the four head totals, each of which is itself a
    ''' sum filled by a handler below. Val treats blank boxes as 0.
    ''' </summary>
    Private Sub txtHPIncome_TextChanged(sender As Object, e As EventArgs) Handles txtHPIncome.TextChanged, txtBusinessIncome.TextChanged, txtTotalOtherSourceIncome.TextChanged, txtCGIncome.TextChanged
        txtTotal.Text = Val(txtHPIncome.Text) + Val(txtBusinessIncome.Text) + Val(txtCGIncome.Text) + Val(txtTotalOtherSourceIncome.Text)
    End Sub
    ''' <summary>
    ''' Writing txtBusinessIncome raises the handler above, so business figures reach txtTotal.
    ''' </summary>
    Private Sub txtPGFromBusiness_TextChanged(sender As Object, e As EventArgs) Handles txtPFFromSpeculativeBusiness.TextChanged, txtPGFromBusiness.TextChanged, txtPFFromSpecifiedBusiness.TextChanged, txtBP115BBF.TextChanged
        txtBusinessIncome.Text = Val(txtPGFromBusiness.Text) + Val(txtPFFromSpeculativeBusiness.Text) + Val(txtPFFromSpecifiedBusiness.Text) + Val(txtBP115BBF.Text)
    End Sub

    ''' <summary>
    ''' Example: 100 at 15% plus 50 at 30% gives txtTotalSTCG 150, which then feeds txtCGIncome.
    ''' </summary>
    Private Sub txtSTCG15Per_TextChanged(sender As Object, e As EventArgs) Handles txtSTCGDTAARate.TextChanged, txtSTGCAppRate.TextChanged, txtSTCG30Per.TextChanged, txtSTCG15Per.TextChanged
        txtTotalSTCG.Text = Val(txtSTCG15Per.Text) + Val(txtSTCG30Per.Text) + Val(txtSTGCAppRate.Text) + Val(txtSTCGDTAARate.Text)
    End Sub

    Private Sub txtLTCG15Per_TextChanged(sender As Object, e As EventArgs) Handles txtLTCGDTAARate.TextChanged, txtLTCG20Per.TextChanged, txtLTCG15Per.TextChanged
        txtLTCG.Text = Val(txtLTCG15Per.Text) + Val(txtLTCG20Per.Text) + Val(txtLTCGDTAARate.Text)
    End Sub
    ''' <summary>
    ''' With txtTotalSTCG 150 and txtLTCG 200, txtCGIncome becomes 350, which in turn raises the
    ''' txtTotal handler.
    ''' </summary>
    Private Sub txtTotalSTCG_TextChanged(sender As Object, e As EventArgs) Handles txtLTCG.TextChanged, txtTotalSTCG.TextChanged
        txtCGIncome.Text = Val(txtTotalSTCG.Text) + Val(txtLTCG.Text)
    End Sub
    Private Sub txtOtherIncome_TextChanged(sender As Object, e As EventArgs) Handles txtOtherIncome.TextChanged, txtIncSplRate.TextChanged, txtRaceHorseIncome.TextChanged
        txtTotalOtherSourceIncome.Text = Val(txtOtherIncome.Text) + Val(txtIncSplRate.Text) + Val(txtRaceHorseIncome.Text)
    End Sub
    ''' <summary>
    ''' The result is clamped at zero. A total of 500 with current-year losses of 700 gives 0 rather
    ''' than -200.
    ''' </summary>
    Private Sub txtTotal_TextChanged(sender As Object, e As EventArgs) Handles txtTotal.TextChanged, txtLossesOfCurrentYear.TextChanged
        If Val(txtTotal.Text) - Val(txtLossesOfCurrentYear.Text) < 0 Then txtBalanceAftSetOff.Text = 0 Else txtBalanceAftSetOff.Text = Val(txtTotal.Text) - Val(txtLossesOfCurrentYear.Text)
    End Sub

    ''' <summary>
    ''' Brought-forward losses are set off next, again clamped at zero, giving txtGrossTotalIncome.
    ''' </summary>
    Private Sub txtBalanceAftSetOff_TextChanged(sender As Object, e As EventArgs) Handles txtBfLossesSetOff.TextChanged, txtBalanceAftSetOff.TextChanged
        If Val(txtBalanceAftSetOff.Text) - Val(txtBfLossesSetOff.Text) < 0 Then txtGrossTotalIncome.Text = 0 Else txtGrossTotalIncome.Text = Val(txtBalanceAftSetOff.Text) - Val(txtBfLossesSetOff.Text)
    End Sub

    ''' <summary>
    ''' Exempt income and Chapter VI-A deductions are both subtracted from gross total income, and a
    ''' negative result becomes 0.
    ''' </summary>
    Private Sub txtGrossTotalIncome_TextChanged(sender As Object, e As EventArgs) Handles txtIncNtFrmngPartOfTotalInc.TextChanged, txtDeductionChapVIA.TextChanged, txtGrossTotalIncome.TextChanged
        If (Val(txtGrossTotalIncome.Text) - Val(txtIncNtFrmngPartOfTotalInc.Text) - Val(txtDeductionChapVIA.Text)) < 0 Then txtBalanceTotalIncome.Text = 0 Else txtBalanceTotalIncome.Text = Val(txtGrossTotalIncome.Text) - Val(txtIncNtFrmngPartOfTotalInc.Text) - Val(txtDeductionChapVIA.Text)
    End Sub

    ''' <summary>
    ''' Sum of the three amounts that feed txtIncNtFrmngPartOfTotalInc, which then raises the
    ''' balance handler above.
    ''' </summary>
    Private Sub txtDeduction10A_TextChanged(sender As Object, e As EventArgs) Handles txtIncBusTrustRefrd.TextChanged, txtIncInvstmntFundRefrd.TextChanged, txtDeduction10A.TextChanged
        txtIncNtFrmngPartOfTotalInc.Text = Val(txtDeduction10A.Text) + Val(txtIncInvstmntFundRefrd.Text) + Val(txtIncBusTrustRefrd.Text)
    End Sub

    Private Sub txtDeductVIAI_TextChanged(sender As Object, e As EventArgs) Handles txtDeductVIAII.TextChanged, txtDeductVIAI.TextChanged
        txtDeductionChapVIA.Text = Val(txtDeductVIAI.Text) + Val(txtDeductVIAII.Text)
    End Sub
    ''' <summary>
    ''' The handler rewrites its own box with the value passed through RoundNumberToNearest10 and
    ''' Math.Round, which raises it again. The chain stops because a TextBox raises TextChanged only
    ''' when its text actually changes. The aggregate is balance minus txtSchSITotalIncome plus
    ''' agricultural income, clamped at zero. The rounded balance also goes into sprSCHAMT cell
    ''' (0,3), and sprSCHAMT_Change is then called directly with Nothing for both arguments.
    ''' </summary>
    Public Sub txtBalanceTotalIncome_TextChanged(sender As Object, e As EventArgs) Handles txtSchSITotalIncome.TextChanged, txtBalanceTotalIncome.TextChanged, txtAgriIncome.TextChanged
        txtBalanceTotalIncome.Text = Math.Round(RoundNumberToNearest10(Val(txtBalanceTotalIncome.Text)))
        If (Val(txtBalanceTotalIncome.Text) - Val(txtSchSITotalIncome.Text)) + Val(txtAgriIncome.Text) < 0 Then txtAggregateIncome.Text = 0 Else txtAggregateIncome.Text = Val(txtBalanceTotalIncome.Text) - Val(txtSchSITotalIncome.Text) + Val(txtAgriIncome.Text)

        sprSCHAMT_Sheet1.Cells(0, 3).Value = Val(txtBalanceTotalIncome.Text)

        sprSCHAMT_Change(Nothing, Nothing)

    End Sub

    ''' <summary>
    ''' Cess is 4% of deemed income plus surcharge, rounded by CInt. For example, 1000 + 100 gives
    ''' cess 44 and deemed tax 1144. Because this handler also listens to txtdeemedEducation,
    ''' writing the cess runs it once more; it writes the same text again, so the chain ends.
    ''' </summary>
    Private Sub txtdeemedIncome_TextChanged(sender As Object, e As EventArgs) Handles txtDeemedSurcharge.TextChanged, txtdeemedIncome.TextChanged, txtdeemedEducation.TextChanged
        txtdeemedEducation.Text = CInt(Val(Val(txtdeemedIncome.Text) + Val(txtDeemedSurcharge.Text)) * 0.04)
        txtdeemedTax.Text = Val(txtdeemedIncome.Text) + Val(txtDeemedSurcharge.Text) + Val(txtdeemedEducation.Text)
    End Sub

    ''' <summary>
    ''' Gross tax payable takes the larger of deemed tax and regular gross liability. For example,
    ''' 1144 against 52000 gives 52000. Both values are also copied into column 5 of sprSchAMTC,
    ''' rows 0 and 1.
    ''' </summary>
    Private Sub txtdeemedTax_TextChanged(sender As Object, e As EventArgs) Handles txtdeemedTax.TextChanged, txtGrossTaxLiability.TextChanged
        txtGrossTaxPayable.Text = IIf(Val(txtdeemedTax.Text) > Val(txtGrossTaxLiability.Text), Val(txtdeemedTax.Text), Val(txtGrossTaxLiability.Text))
        sprSchAMTC_Sheet1.Cells(0, 5).Value = Val(txtdeemedTax.Text)
        sprSchAMTC_Sheet1.Cells(1, 5).Value = Val(txtGrossTaxLiability.Text)
    End Sub


    ''' <summary>
    ''' This uses "&gt; 0" where the other handlers use "&lt; 0", but an exact zero gives 0 either
    ''' way.
    ''' </summary>
    Private Sub txtNormalRateTax_TextChanged(sender As Object, e As EventArgs) Handles txtSplRateTax.TextChanged, txtRebate.TextChanged, txtNormalRateTax.TextChanged
        If Val(Val(txtNormalRateTax.Text) + Val(txtSplRateTax.Text) - Val(txtRebate.Text)) > 0 Then txtTaxPayableOnTotalIncome.Text = Val(txtNormalRateTax.Text) + Val(txtSplRateTax.Text) - Val(txtRebate.Text) Else txtTaxPayableOnTotalIncome.Text = 0
    End Sub

    ''' <summary>
    ''' Same cess pattern as the deemed branch. For example, tax 50000 with no surcharge gives cess
    ''' 2000 and gross liability 52000. The change to txtGrossTaxLiability then raises the
    ''' gross-payable handler above.
    ''' </summary>
    Private Sub txtTaxPayableOnTotalIncome_TextChanged(sender As Object, e As EventArgs) Handles txtTaxPayableOnTotalIncome.TextChanged, txtTotSurcharge.TextChanged, txtEduCess.TextChanged
        txtEduCess.Text = CInt(Val(Val(txtTaxPayableOnTotalIncome.Text) + Val(txtTotSurcharge.Text)) * 0.04)
        txtGrossTaxLiability.Text = Val(txtTaxPayableOnTotalIncome.Text) + Val(txtTotSurcharge.Text) + Val(txtEduCess.Text)

    End Sub

    ''' <summary>
    ''' Tax already paid under 115JD is deducted from gross payable, with a floor of zero.
    ''' </summary>
    Private Sub txtGrossTaxPayable_TextChanged(sender As Object, e As EventArgs) Handles txtGrossTaxPayable.TextChanged, txtTaxPaid115JD.TextChanged
        If Val(Val(txtGrossTaxPayable.Text) - Val(txtTaxPaid115JD.Text)) < 0 Then txtTaxPayable115JD.Text = 0 Else txtTaxPayable115JD.Text = Val(txtGrossTaxPayable.Text) - Val(txtTaxPaid115JD.Text)
    End Sub

    ''' <summary>
    ''' Total relief is deducted next, again with a floor of zero, giving the net tax liability.
    ''' </summary>
    Private Sub txtTaxPayable115JD_TextChanged(sender As Object, e As EventArgs) Handles txtTotalRelief.TextChanged, txtTaxPayable115JD.TextChanged
        If Val((Val(txtTaxPayable115JD.Text) - Val(txtTotalRelief.Text))) < 0 Then txtNetTaxLiability.Text = 0 Else txtNetTaxLiability.Text = Val(txtTaxPayable115JD.Text) - Val(txtTotalRelief.Text)
    End Sub

    Private Sub txtRelief90_TextChanged(sender As Object, e As EventArgs) Handles txtRelief91.TextChanged, txtRelief90.TextChanged
        txtTotalRelief.Text = Val(txtRelief90.Text) + Val(txtRelief91.Text)
    End Sub

    ''' <summary>
    ''' Interest is added on top of net liability; there is no clamp because both inputs are added.
    ''' </summary>
    Private Sub txtNetTaxLiability_TextChanged(sender As Object, e As EventArgs) Handles txtTotalInterest.TextChanged, txtNetTaxLiability.TextChanged
        txtAggregateLiability.Text = Val(txtNetTaxLiability.Text) + Val(txtTotalInterest.Text)
    End Sub
    Private Sub txtInt234A_TextChanged(sender As Object, e As EventArgs) Handles txtInt234A.TextChanged, txtInt234F.TextChanged, txtInt234C.TextChanged, txtInt234B.TextChanged
        txtTotalInterest.Text = Val(txtInt234A.Text) + Val(txtInt234B.Text) + Val(txtInt234C.Text) + Val(txtInt234F.Text)
    End Sub
    ''' <summary>
    ''' At most one of payable and refund is non-zero, and both are 0 when liability equals taxes
    ''' paid. For example, liability 10000 with 12500 paid gives payable 0 and refund 2500.
    ''' </summary>
    Private Sub txtAggregateLiability_TextChanged(sender As Object, e As EventArgs) Handles txtTotalTaxesPaid.TextChanged, txtAggregateLiability.TextChanged
        txtTaxPayable.Text = IIf(Val(txtAggregateLiability.Text) > Val(txtTotalTaxesPaid.Text), Val(txtAggregateLiability.Text) - Val(txtTotalTaxesPaid.Text), 0)
        txtRefund.Text = IIf(Val(txtAggregateLiability.Text) < Val(txtTotalTaxesPaid.Text), (Val(txtTotalTaxesPaid.Text) - Val(txtAggregateLiability.Text)), 0)
    End Sub

    ''' <summary>
    ''' Changes here reach txtTotalTaxesPaid and then rerun the payable and refund split above.
    ''' </summary>
    Private Sub txtAdvTaxPaid_TextChanged(sender As Object, e As EventArgs) Handles txtTCSPaid.TextChanged, txtTDSPaid.TextChanged, txtAdvTaxPaid.TextChanged, txtSATaxPaid.TextChanged
        txtTotalTaxesPaid.Text = Val(txtAdvTaxPaid.Text) + Val(txtTDSPaid.Text) + Val(txtTCSPaid.Text) + Val(txtSATaxPaid.Text)
    End Sub

    Private Sub sprITR2CoOwnerProp_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprITR2CoOwnerProp.Advance
        If e.AdvanceNext Then sprITR2CoOwnerProp_Sheet1.RowCount += 1
    End Sub

    Private Sub sprTenantDetails_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprTenantDetails.Advance
        If e.AdvanceNext Then sprTenantDetails_Sheet1.RowCount += 1
    End Sub


    ''' <summary>
    ''' House properties are laid out one per column, so a forward advance here adds a column
    ''' through HPAdvanceNext rather than a row.
    ''' </summary>
    Private Sub sprHouseProperty_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprHouseProperty.Advance
        If e.AdvanceNext = True Then Call HPAdvanceNext()
    End Sub

    ''' <summary>
    ''' Each click toggles the co-owner group; BringToFront puts it above the controls it overlaps.
    ''' </summary>
    Private Sub cmdDetailsOfCoOwner_Click(sender As Object, e As EventArgs) Handles cmdDetailsOfCoOwner.Click
        If grpITR2CoOwnProperty.Visible = False Then
            grpITR2CoOwnProperty.Visible = True
            grpITR2CoOwnProperty.BringToFront()
        Else
            grpITR2CoOwnProperty.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Each time the tenant group is shown, it is moved to (11, 56) and resized to 428 by 155.
    ''' </summary>
    Private Sub btnTenantDetails_Click(sender As Object, e As System.EventArgs) Handles btnTenantDetails.Click
        If grbTenant.Visible = False Then
            grbTenant.Visible = True
            grbTenant.Location = New Point(11, 56)
            grbTenant.BringToFront()
            grbTenant.Size = New Size(428, 155)
        Else
            grbTenant.Visible = False
        End If
    End Sub

    Private Sub sprHouseProperty_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles sprHouseProperty.MouseDown
        activeSpread = sprHouseProperty
    End Sub

    Private Sub sprTenantDetails_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles sprTenantDetails.MouseDown
        activeSpread = sprTenantDetails
    End Sub

    Private Sub sprITR2CoOwnerProp_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles sprITR2CoOwnerProp.MouseDown
        activeSpread = sprITR2CoOwnerProp
    End Sub


    ''' <summary>
    ''' The new column copies the previous column's header width and font, and in each non-empty row
    ''' the previous cell's font, cell type and formula. Its header label is its own zero-based
    ''' index: growing from 3 to 4 columns labels the new one "3", since "1" is converted back to a
    ''' number for the subtraction. Rows past NonEmptyRowCount are not copied.
    ''' </summary>
    Private Sub HPAdvanceNext()
        sprHouseProperty_Sheet1.ColumnCount = sprHouseProperty_Sheet1.ColumnCount + 1
        sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(sprHouseProperty_Sheet1.ColumnCount - 1).Width = sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(sprHouseProperty_Sheet1.ColumnCount - 2).Width
        sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(sprHouseProperty_Sheet1.ColumnCount - 1).Label = sprHouseProperty_Sheet1.ColumnCount - 1.ToString
        sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(sprHouseProperty_Sheet1.ColumnCount - 1).Font = sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(sprHouseProperty_Sheet1.ColumnCount - 2).Font
        For i As Integer = 0 To sprHouseProperty_Sheet1.NonEmptyRowCount - 1
            sprHouseProperty_Sheet1.Cells(i, sprHouseProperty_Sheet1.ColumnCount - 1).Font = sprHouseProperty_Sheet1.Cells(i, sprHouseProperty_Sheet1.ColumnCount - 2).Font
            sprHouseProperty_Sheet1.Cells(i, sprHouseProperty_Sheet1.ColumnCount - 1).CellType = sprHouseProperty_Sheet1.Cells(i, sprHouseProperty_Sheet1.ColumnCount - 2).CellType
            sprHouseProperty_Sheet1.Cells(i, sprHouseProperty_Sheet1.ColumnCount - 1).Formula = sprHouseProperty_Sheet1.Cells(i, sprHouseProperty_Sheet1.ColumnCount - 2).Formula
        Next
    End Sub

    ''' <summary>
    ''' Edits in column 0 skip HPCalculation. The row-4 check runs for every edited column: when row
    ''' 4 holds "False", row 5 of that column is set to 1.
    ''' </summary>
    Private Sub sprHouseProperty_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprHouseProperty.Change
        If e.Column > 0 Then Call HPCalculation(e.Column)
        If sprHouseProperty_Sheet1.Cells(4, e.Column).Value = "False" Then sprHouseProperty_Sheet1.Cells(5, e.Column).Value = 1
    End Sub

End Class
