' Fills the fields of the ReportToPreview report from the form's spread sheets and text boxes,
' writing each value into a named report object through SetCrText. Salary rows and house-property
' columns go into numbered field slots only when they fit: up to two employers, two properties,
' and two co-owners and two tenants per property. Past that limit, a hidden overflow object in the
' report is made visible instead. Co-owner and tenant rows are tied to a property by matching
' their first column to the property's column number. Because errors resume on the next statement,
' a missing report object or cell skips only that write.
Option Explicit On

Partial Public Class frmITR2
    Inherits System.Windows.Forms.Form

    Private Sub PreviewPage3()

        On Error Resume Next

        ' The salary overflow object starts hidden and is shown only in the Else branch, when the
        ' sheet has three or more non-empty rows.
        ReportToPreview.ReportDefinition.Sections("DetailSection4").ReportObjects("txtSalary").ObjectFormat.EnableSuppress = True


        If sprSalary_Sheet1.NonEmptyRowCount < 3 Then
            ReportToPreview.ReportDefinition.Sections("DetailSection4").ReportObjects("txtSalary").ObjectFormat.EnableSuppress = True
            ' Field suffixes start at 2, so sheet row 0 fills txtNameOfEmployer2 and row 1 fills
            ' txtNameOfEmployer3. Columns 0 to 15 of each row map in order to the sixteen field
            ' names below.
            For ii As Int16 = 0 To sprSalary_Sheet1.NonEmptyRowCount - 1
                SetCrText(ReportToPreview, "txtNameOfEmployer" & (ii + 2).ToString, sprSalary_Sheet1.Cells(ii, 0).Text)
                SetCrText(ReportToPreview, "txtSchSPAN" & (ii + 2).ToString, sprSalary_Sheet1.Cells(ii, 1).Text)
                SetCrText(ReportToPreview, "txtEmployerAddress" & (ii + 2).ToString, sprSalary_Sheet1.Cells(ii, 2).Text)
                SetCrText(ReportToPreview, "txtEmployerCity" & (ii + 2).ToString, sprSalary_Sheet1.Cells(ii, 3).Text)
                SetCrText(ReportToPreview, "txtEmployerState" & (ii + 2).ToString, sprSalary_Sheet1.Cells(ii, 4).Text)
                SetCrText(ReportToPreview, "txtSchSPIN" & (ii + 2).ToString, sprSalary_Sheet1.Cells(ii, 5).Text)
                SetCrText(ReportToPreview, "txtSalary" & (ii + 2).ToString, sprSalary_Sheet1.Cells(ii, 6).Text)
                SetCrText(ReportToPreview, "txtTravelConcession" & (ii + 2).ToString, sprSalary_Sheet1.Cells(ii, 7).Text)
                SetCrText(ReportToPreview, "txtNonMonetPrequisite" & (ii + 2).ToString, sprSalary_Sheet1.Cells(ii, 8).Text)
                SetCrText(ReportToPreview, "txtAllowOnHouseRent" & (ii + 2).ToString, sprSalary_Sheet1.Cells(ii, 9).Text)
                SetCrText(ReportToPreview, "txtOthAllownace" & (ii + 2).ToString, sprSalary_Sheet1.Cells(ii, 10).Text)
                SetCrText(ReportToPreview, "txtAllowNotExempt" & (ii + 2).ToString, sprSalary_Sheet1.Cells(ii, 11).Text)
                SetCrText(ReportToPreview, "txtValOfPerquisites" & (ii + 2).ToString, sprSalary_Sheet1.Cells(ii, 12).Text)
                SetCrText(ReportToPreview, "txtProfitsInLieuOfSal" & (ii + 2).ToString, sprSalary_Sheet1.Cells(ii, 13).Text)
                SetCrText(ReportToPreview, "txtDeduvtion16" & (ii + 2).ToString, sprSalary_Sheet1.Cells(ii, 14).Text)
                SetCrText(ReportToPreview, "txtSalaryIncome" & (ii + 2).ToString, sprSalary_Sheet1.Cells(ii, 15).Text)
            Next
        Else
            ' With three or more employers, none of the numbered salary fields are written and
            ' only the overflow object appears.
            ReportToPreview.ReportDefinition.Sections("DetailSection4").ReportObjects("txtSalary").ObjectFormat.EnableSuppress = False
        End If
        ' The total is taken from the text box as shown, not summed from the sheet rows.
        SetCrText(ReportToPreview, "txtTotSalary", txtSalaryIncome.Text)

        Dim d As Int32 = 0
        ' Counts properties by the non-empty text in row 0 of each column, starting at column 1.
        ' Column 0 is never read here.
        For ij As Int16 = 1 To sprHouseProperty_Sheet1.ColumnCount - 1
            If sprHouseProperty_Sheet1.Cells(0, ij).Text <> "" Then
                d = d + 1
            End If
        Next
        If d <= 2 Then


            ' Reads columns 1 through d in order. For example, d = 2 reads columns 1 and 2 and
            ' fills the fields ending in 1 and 2.
            For ij As Int32 = 1 To d
                SetCrText(ReportToPreview, "txtHPAddress" & ij.ToString, sprHouseProperty_Sheet1.Cells(0, ij).Text)
                SetCrText(ReportToPreview, "txtHPCity" & ij.ToString, sprHouseProperty_Sheet1.Cells(1, ij).Text)
                SetCrText(ReportToPreview, "txtHPState" & ij.ToString, sprHouseProperty_Sheet1.Cells(2, ij).Text)
                SetCrText(ReportToPreview, "txtHPPIN" & ij.ToString, sprHouseProperty_Sheet1.Cells(3, ij).Text)

                Dim cou As Int32
                Dim coo As Int32
                ' Row 4 holds the ownership flag and row 5 the share percentage, which is written
                ' only for owned property.
                If sprHouseProperty_Sheet1.Cells(4, ij).Value = True Then
                    ' The same "ü" string is written into every check field on this page as its
                    ' mark.
                    SetCrText(ReportToPreview, "chkOwnPropertyYes" & ij.ToString, "ü")
                    SetCrText(ReportToPreview, "txtPercentageOfShare" & ij.ToString, sprHouseProperty_Sheet1.Cells(5, ij).Text)

                    Dim co As Int32 = 0
                    ' A co-owner row belongs to property ij when its column 0 text equals ij as
                    ' text, e.g. "1" for the first property column.
                    For j As Int16 = 0 To sprITR2CoOwnerProp_Sheet1.NonEmptyRowCount - 1
                        If sprITR2CoOwnerProp_Sheet1.Cells(j, 0).Text = ij.ToString Then
                            co = co + 1
                        End If
                    Next
                    ' coo is the slot number within this property. It restarts at 1 here and again
                    ' before the tenant loop.
                    coo = 1
                    If co <= 2 Then

                        For j As Int16 = 0 To sprITR2CoOwnerProp_Sheet1.NonEmptyRowCount - 1
                            If sprITR2CoOwnerProp_Sheet1.Cells(j, 0).Text = ij.ToString Then
                                ' Field names join the property number and the slot, so the second
                                ' co-owner of property 1 goes to txtCoOwnerName12.
                                SetCrText(ReportToPreview, "txtCoOwnerName" & ij.ToString & coo.ToString, sprITR2CoOwnerProp_Sheet1.Cells(j, 1).Text)
                                SetCrText(ReportToPreview, "txtCoOwnerPAN" & ij.ToString & coo.ToString, sprITR2CoOwnerProp_Sheet1.Cells(j, 2).Text)
                                SetCrText(ReportToPreview, "txtCoOwnerShare" & ij.ToString & coo.ToString, sprITR2CoOwnerProp_Sheet1.Cells(j, 3).Text)
                                coo = coo + 1
                            End If
                        Next

                    Else
                        ' With more than two co-owners, no co-owner rows are written and the
                        ' per-property overflow object is shown.
                        ReportToPreview.ReportDefinition.Sections("DetailSection53").ReportObjects("txtCoOwner" & ij.ToString).ObjectFormat.EnableSuppress = False

                    End If


                Else
                    ' Any value other than True in row 4 marks the No box, and the co-owner fields
                    ' are left alone.
                    SetCrText(ReportToPreview, "chkOwnPropertyNo" & ij.ToString, "ü")

                End If

                ' "LET OUT" is matched in any letter case, but "Deemed let out" only in exactly
                ' this case. Any other text ticks neither box.
                If UCase(sprHouseProperty_Sheet1.Cells(6, ij).Text) = "LET OUT" Then
                    SetCrText(ReportToPreview, "chkLetout" & ij.ToString, "ü")
                ElseIf sprHouseProperty_Sheet1.Cells(6, ij).Text = "Deemed let out" Then
                    SetCrText(ReportToPreview, "chkLetoutDeemed" & ij.ToString, "ü")
                End If

                cou = 0
                ' Tenants are counted and matched to properties in the same way as co-owners.
                For k As Int16 = 0 To sprTenantDetails_Sheet1.NonEmptyRowCount - 1
                    If sprTenantDetails_Sheet1.Cells(k, 0).Text = ij.ToString Then
                        cou = cou + 1
                    End If
                Next
                coo = 1
                If cou <= 2 Then

                    For k As Int16 = 0 To sprTenantDetails_Sheet1.NonEmptyRowCount - 1
                        If sprTenantDetails_Sheet1.Cells(k, 0).Text = ij.ToString Then
                            SetCrText(ReportToPreview, "txtTenantName" & ij.ToString & coo.ToString, sprTenantDetails_Sheet1.Cells(k, 1).Text)
                            SetCrText(ReportToPreview, "txtHPPAN" & ij.ToString & coo.ToString, sprTenantDetails_Sheet1.Cells(k, 2).Text)
                            coo = coo + 1
                        End If
                    Next

                Else
                    ' With more than two tenants, the tenant overflow object for this property is
                    ' shown and no tenant names are written.
                    ReportToPreview.ReportDefinition.Sections("DetailSection53").ReportObjects("txtTenant" & ij.ToString).ObjectFormat.EnableSuppress = False

                End If


                ' Rows 9 to 18 of the property column are copied one-to-one. Rows 7 and 8 are not
                ' read on this page.
                SetCrText(ReportToPreview, "txtAnnualLetableval" & ij.ToString, sprHouseProperty_Sheet1.Cells(9, ij).Text)
                SetCrText(ReportToPreview, "txtRent" & ij.ToString, sprHouseProperty_Sheet1.Cells(10, ij).Text)
                SetCrText(ReportToPreview, "txtTaxPaid" & ij.ToString, sprHouseProperty_Sheet1.Cells(11, ij).Text)
                SetCrText(ReportToPreview, "txtTotalD" & ij.ToString, sprHouseProperty_Sheet1.Cells(12, ij).Text)
                SetCrText(ReportToPreview, "txtBalanceE" & ij.ToString, sprHouseProperty_Sheet1.Cells(13, ij).Text)
                SetCrText(ReportToPreview, "txtProperty" & ij.ToString, sprHouseProperty_Sheet1.Cells(14, ij).Text)
                SetCrText(ReportToPreview, "txt30F" & ij.ToString, sprHouseProperty_Sheet1.Cells(15, ij).Text)
                SetCrText(ReportToPreview, "txtInterestG" & ij.ToString, sprHouseProperty_Sheet1.Cells(16, ij).Text)
                SetCrText(ReportToPreview, "txtTotalH" & ij.ToString, sprHouseProperty_Sheet1.Cells(17, ij).Text)
                SetCrText(ReportToPreview, "txtHPIncomeI" & ij.ToString, sprHouseProperty_Sheet1.Cells(18, ij).Text)
            Next
        Else
            ' With three or more properties, no property fields are filled and only the txtHP
            ' overflow object is shown.
            ReportToPreview.ReportDefinition.Sections("DetailSection53").ReportObjects("txtHP").ObjectFormat.EnableSuppress = False
        End If


        ' Unlike the fields above, these three pass Val of the text. That is the leading numeric
        ' part, or 0 when the box is empty or starts with non-numeric text.
        SetCrText(ReportToPreview, "txtRentEarlierYear", Val(txtRentEarlierYear.Text))
        SetCrText(ReportToPreview, "txtArrearsOfRent", Val(txtArrearsOfRent.Text))

        SetCrText(ReportToPreview, "txtHousePropIncome", Val(txtHousePropIncome.Text))
    End Sub

End Class
