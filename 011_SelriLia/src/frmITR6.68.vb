' Fills named text objects in the report held in ReportToPreview from this form's controls and
' grid sheets, passing each value to SetCrText under a report object name. PreviewPartBTTI copies
' the tax computation, interest, taxes paid, bank and verification fields, turning numeric boxes
' into numbers with Val. PreviewScheduleHP lays out the house property schedule for at most two
' properties, with up to two co-owners and two tenants each. Co-owners and tenants are tied to a
' property through their column 0 text, which must equal the property's column number in the house
' property sheet.
Partial Public Class frmITR6
    Inherits System.Windows.Forms.Form

    Private Sub PreviewPartBTTI()
        ' Any failing call, such as a missing report object, is skipped and the next field is
        ' still filled, so one bad name does not stop the preview.
        On Error Resume Next

        ' Val reads the leading number of the text and gives 0 for blank or non-numeric input, so
        ' an empty box prints as 0 rather than failing.
        SetCrText(ReportToPreview, "txtDeemedIncomeTax115JB", Val(txtdeemedIncome.Text))
        SetCrText(ReportToPreview, "txtSurchargeOnDeemedInc", Val(txtDeemedSurcharge.Text))
        SetCrText(ReportToPreview, "txtEduCessOnDeemedInc", Val(txtdeemedEducation.Text))
        SetCrText(ReportToPreview, "txtTotalTaxPayable", Val(txtdeemedTax.Text))
        SetCrText(ReportToPreview, "txtNormalRateTax", Val(txtNormalRateTax.Text))
        SetCrText(ReportToPreview, "txtSpecialRateTax", Val(txtSplRateTax.Text))
        SetCrText(ReportToPreview, "txtTaxPayableOnTotalIncome", Val(txtTaxPayableOnTotalIncome.Text))
        SetCrText(ReportToPreview, "txtSurcharge", Val(txtSurcharge.Text))
        SetCrText(ReportToPreview, "txtEduCess", Val(txtEduCess.Text))
        SetCrText(ReportToPreview, "txtGrossTaxLiability", Val(txtGrossTaxLiability.Text))
        SetCrText(ReportToPreview, "txtGrossTax", Val(txtGrossTaxPayable.Text))
        SetCrText(ReportToPreview, "txtCredit115JAA", Val(txtTaxPaid115JD.Text))
        SetCrText(ReportToPreview, "txtTaxPayableUnder115JAA", Val(txtTaxPayable115JD.Text))
        SetCrText(ReportToPreview, "txtRelief90", Val(txtRelief90.Text))
        SetCrText(ReportToPreview, "txtRelief91", Val(txtRelief91.Text))
        SetCrText(ReportToPreview, "txtTotalRelief", Val(txtTotalRelief.Text))
        SetCrText(ReportToPreview, "txtNetTaxLiability", Val(txtNetTaxLiability.Text))

        SetCrText(ReportToPreview, "txtInt234A", Val(txtInt234A.Text))
        SetCrText(ReportToPreview, "txtInt234B", Val(txtInt234B.Text))
        SetCrText(ReportToPreview, "txtInt234C", Val(txtInt234C.Text))
        SetCrText(ReportToPreview, "txtTotalInterest", Val(txtTotalInterest.Text))
        SetCrText(ReportToPreview, "txtaggregateLiability", Val(txtAggregateLiability.Text))
        SetCrText(ReportToPreview, "txtAdvTaxPaid", Val(txtAdvTaxPaid.Text))
        SetCrText(ReportToPreview, "txtTDSPaid", Val(txtTDSPaid.Text))
        SetCrText(ReportToPreview, "txtTCSPaid", Val(txtTCSPaid.Text))
        SetCrText(ReportToPreview, "txtSATaxPaid", Val(txtSATaxPaid.Text))
        SetCrText(ReportToPreview, "txtTotalTaxesPaid", Val(txtTotalTaxesPaid.Text))
        SetCrText(ReportToPreview, "txtAmtPayable", Val(txtTaxPayable.Text))
        SetCrText(ReportToPreview, "txtRefund", Val(txtRefund.Text))
        SetCrText(ReportToPreview, "txtNoofBankAcc", Val(txtNoofBankAcc.Text))

        ' Only one of the two boxes gets the mark; any value other than exactly "Yes", including
        ' blank, marks the No box.
        If cboYNOutsideIndia.Text = "Yes" Then
            SetCrText(ReportToPreview, "txtYes", "ü")
        Else
            SetCrText(ReportToPreview, "txtNo", "ü")
        End If

        ' The verification fields are copied as raw text, so their formatting is kept as entered.
        SetCrText(ReportToPreview, "txtFullName", txtFullName.Text)
        SetCrText(ReportToPreview, "txtFatherName", txtFatherName.Text)
        SetCrText(ReportToPreview, "mskVerificationPAN", txtVerificationPAN.Text)
        SetCrText(ReportToPreview, "txtCapacity", txtDesignation.Text)
        SetCrText(ReportToPreview, "txtFormPlace", txtFormPlace.Text)
        SetCrText(ReportToPreview, "mskFormDate", mskFormDate.Text)

    End Sub
    ''' <summary>
    ''' Unlike PreviewPartBTTI, this method has no error handler, so a failing lookup here raises to
    ''' the caller.
    ''' </summary>
    Private Sub PreviewScheduleHP()
        Dim i As Integer
        Dim J As Integer
        Dim m As Integer
        Dim K As Integer
        Dim coOwnerCount As Integer


        'house Property
        i = 0
        ' Column 0 is skipped and each later column counts as a property when its row 0 cell is
        ' filled. For example, filled columns 1 and 2 give i = 2.
        For J = 1 To sprHouseProperty_Sheet1.ColumnCount - 1
            If sprHouseProperty_Sheet1.Cells(0, J).Text <> "" Then
                i = i + 1
            End If
        Next
        ' The report has per-property slots numbered 1 and 2 only; with three or more properties
        ' none are filled and the "txtHP" object in DetailSection4 is shown instead.
        If i <= 2 Then
            ' Columns 1 to i are read, so the filled properties are taken to be the first i
            ' columns with no gaps.
            For J = 1 To i
                SetCrText(ReportToPreview, "txtHPAddress" & J.ToString, sprHouseProperty_Sheet1.Cells(0, J).Text)
                SetCrText(ReportToPreview, "txtHPTownCity" & J.ToString, sprHouseProperty_Sheet1.Cells(1, J).Text)
                SetCrText(ReportToPreview, "txtHPState" & J.ToString, sprHouseProperty_Sheet1.Cells(2, J).Text)
                SetCrText(ReportToPreview, "txtHPPIN" & J.ToString, sprHouseProperty_Sheet1.Cells(3, J).Text)
                ' The ownership cell's Value is compared with the string "True"; any other value
                ' falls to the No branch.
                If sprHouseProperty_Sheet1.Cells(4, J).Value = "True" Then

                    SetCrText(ReportToPreview, "chkOwnPropertyYes" & J.ToString, "ü")
                    SetCrText(ReportToPreview, "txtPercentageOfShare" & J.ToString, sprHouseProperty_Sheet1.Cells(5, J).Text)

                    ' The co-owner rows are counted first because the layout choice depends on the
                    ' total before any row is written.
                    coOwnerCount = 0
                    For L As Int16 = 0 To sprITR2CoOwnerProp_Sheet1.NonEmptyRowCount - 1
                        If sprITR2CoOwnerProp_Sheet1.Cells(L, 0).Text = J.ToString Then
                            coOwnerCount = coOwnerCount + 1
                        End If
                    Next

                    m = 1
                    ' Co-owners fill numbered slots built from property then co-owner number, for
                    ' example the second co-owner of property 2 goes to "txtCoOwnerName22". With
                    ' zero co-owners nothing is written.
                    If coOwnerCount <= 2 Then
                        For L As Int16 = 0 To sprITR2CoOwnerProp_Sheet1.NonEmptyRowCount - 1
                            If sprITR2CoOwnerProp_Sheet1.Cells(L, 0).Text = J.ToString Then
                                SetCrText(ReportToPreview, "txtCoOwnerName" & J.ToString & m.ToString, sprITR2CoOwnerProp_Sheet1.Cells(L, 1).Text)
                                SetCrText(ReportToPreview, "txtCoOwnerPAN" & J.ToString & m.ToString, sprITR2CoOwnerProp_Sheet1.Cells(L, 2).Text)
                                SetCrText(ReportToPreview, "txtCoOwnerShare" & J.ToString & m.ToString, sprITR2CoOwnerProp_Sheet1.Cells(L, 3).Text)
                                m = m + 1
                            End If
                        Next
                    Else
                        ' Three or more co-owners leave the named slots empty and make the
                        ' per-property "txtCoOwner" object visible by turning its suppression off.
                        ReportToPreview.ReportDefinition.ReportObjects("txtCoOwner" & J.ToString).ObjectFormat.EnableSuppress = False
                    End If
                Else
                    SetCrText(ReportToPreview, "chkOwnPropertyNo" & J.ToString, "ü")
                End If

                ' The first test ignores case, but the deemed test needs the exact text "Deemed
                ' let out"; any other value marks neither box.
                If UCase(sprHouseProperty_Sheet1.Cells(6, J).Text) = "LET OUT" Then
                    SetCrText(ReportToPreview, "chkLetout" & J.ToString, "ü")
                ElseIf sprHouseProperty_Sheet1.Cells(6, J).Text = "Deemed let out" Then
                    SetCrText(ReportToPreview, "chkLetoutDeemed" & J.ToString, "ü")
                End If

                ' K counts the tenant rows for property J, using the same column 0 matching as the
                ' co-owner sheet.
                K = 0
                For L As Int16 = 0 To sprTenantDetails_Sheet1.NonEmptyRowCount - 1
                    If sprTenantDetails_Sheet1.Cells(L, 0).Text = J.ToString Then
                        K = K + 1
                    End If
                Next
                m = 1
                ' Up to two tenants fill slots such as "txtTenantName12" for property 1, tenant 2;
                ' more than two show the "txtTenant" object in DetailSection4 instead.
                If K <= 2 Then
                    For L As Int16 = 0 To sprTenantDetails_Sheet1.NonEmptyRowCount - 1
                        If sprTenantDetails_Sheet1.Cells(L, 0).Text = J.ToString Then
                            SetCrText(ReportToPreview, "txtTenantName" & J.ToString & m.ToString, sprTenantDetails_Sheet1.Cells(L, 1).Text)
                            SetCrText(ReportToPreview, "txtHPPAN" & J.ToString & m.ToString, sprTenantDetails_Sheet1.Cells(L, 2).Text)
                            m = m + 1
                        End If
                    Next
                Else
                    ReportToPreview.ReportDefinition.Sections("DetailSection4").ReportObjects("txtTenant" & J.ToString).ObjectFormat.EnableSuppress = False
                End If

                ' Rows 9 to 18 are copied as cell text, without Val, so amounts print as the grid
                ' shows them.
                SetCrText(ReportToPreview, "txtHP_AnnualLetableValue" & J.ToString, sprHouseProperty_Sheet1.Cells(9, J).Text)
                SetCrText(ReportToPreview, "txtHP_rent" & J.ToString, sprHouseProperty_Sheet1.Cells(10, J).Text)
                SetCrText(ReportToPreview, "txtHP_TaxPaidLocalAuth" & J.ToString, sprHouseProperty_Sheet1.Cells(11, J).Text)
                SetCrText(ReportToPreview, "txtHP_Total_bc" & J.ToString, sprHouseProperty_Sheet1.Cells(12, J).Text)
                SetCrText(ReportToPreview, "txtHP_Balance" & J.ToString, sprHouseProperty_Sheet1.Cells(13, J).Text)
                SetCrText(ReportToPreview, "txtHP_Annual" & J.ToString, sprHouseProperty_Sheet1.Cells(14, J).Text)
                SetCrText(ReportToPreview, "txtHP_30per" & J.ToString, sprHouseProperty_Sheet1.Cells(15, J).Text)
                SetCrText(ReportToPreview, "txtHP_InterestPayable" & J.ToString, sprHouseProperty_Sheet1.Cells(16, J).Text)
                SetCrText(ReportToPreview, "txtHP_Total_fg" & J.ToString, sprHouseProperty_Sheet1.Cells(17, J).Text)
                SetCrText(ReportToPreview, "txtHP_IncomeHP" & J.ToString, sprHouseProperty_Sheet1.Cells(18, J).Text)

            Next
        Else
            ReportToPreview.ReportDefinition.Sections("DetailSection4").ReportObjects("txtHP").ObjectFormat.EnableSuppress = False
        End If

        ' These totals sit outside the property loop and are written even when more than two
        ' properties suppress the per-property slots.
        SetCrText(ReportToPreview, "txtRentEarlierYear", Val(txtRentEarlierYear.Text))
        SetCrText(ReportToPreview, "txtArrearsOfRent", Val(txtArrearsOfRent.Text))
        SetCrText(ReportToPreview, "txtHousePropIncome", Val(txtHousePropIncome.Text))
    End Sub

End Class
