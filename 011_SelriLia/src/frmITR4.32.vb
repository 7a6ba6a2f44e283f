' Fills page 8 of the frmITR4 Crystal Reports preview from the form's spreadsheet sheets: a single
' employer's salary block, up to two house properties with their co-owners and tenants, and three
' house-property totals. PreviewPage8 writes each value into ReportToPreview through SetCrText. It
' turns off EnableSuppress on "as attached" objects when the data has more entries than the report
' has slots. Co-owner and tenant rows are linked to a property by that property's column number,
' stored as text in column 0 of their sheets. ReportToPreview must hold a ReportDocument, because
' the suppress toggles cast it to one.
Option Strict Off
Option Explicit On

Imports System.Convert
Imports VB = Microsoft.VisualBasic
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Partial Public Class frmITR4
    Inherits System.Windows.Forms.Form

    Private Sub PreviewPage8()

        ' Under On Error Resume Next, a report object name that is not found or a cell read that
        ' fails skips only that statement, so the rest of the page still fills.
        On Error Resume Next
        Dim ctr1 As Integer
        Dim ctr7 As Integer
        Dim ctr8 As Short
        Dim ctr9 As Short
        Dim ctr10 As Short

        Dim ctrCTR3 As Integer
        Dim ctrTenants As Integer
        Dim pid As Integer

        ' Fewer than two non-empty salary rows means at most one employer, which fits the report's
        ' own fields, so row 0, columns 0 to 15, is copied in order. Two or more employers leave
        ' those fields empty.
        If sprSalary_Sheet1.NonEmptyRowCount < 2 Then

            'Salary Income
            CType(ReportToPreview, ReportDocument).ReportDefinition.ReportObjects("txtSalaryAsAttched").ObjectFormat.EnableSuppress = True

            'CR Form Sheet 5 and 6
            'Salary
            SetCrText(ReportToPreview, "txtNameOfEmployer", sprSalary_Sheet1.Cells(0, 0).Text)
            SetCrText(ReportToPreview, "mskEmployerPAN1", sprSalary_Sheet1.Cells(0, 1).Text)
            SetCrText(ReportToPreview, "txtEmployerAddress", sprSalary_Sheet1.Cells(0, 2).Text)
            SetCrText(ReportToPreview, "txtEmployerCity", sprSalary_Sheet1.Cells(0, 3).Text)
            SetCrText(ReportToPreview, "cboEmployerState", sprSalary_Sheet1.Cells(0, 4).Text)
            SetCrText(ReportToPreview, "mskEmployerPIN1", sprSalary_Sheet1.Cells(0, 5).Text)
            SetCrText(ReportToPreview, "txtSalary", sprSalary_Sheet1.Cells(0, 6).Text)
            SetCrText(ReportToPreview, "Text1810", (sprSalary_Sheet1.Cells(0, 7).Text))
            SetCrText(ReportToPreview, "Text1811", (sprSalary_Sheet1.Cells(0, 8).Text))
            SetCrText(ReportToPreview, "Text1812", (sprSalary_Sheet1.Cells(0, 9).Text))
            SetCrText(ReportToPreview, "Text1854", (sprSalary_Sheet1.Cells(0, 10).Text))
            SetCrText(ReportToPreview, "txtAllowNotExempt", sprSalary_Sheet1.Cells(0, 11).Text)
            SetCrText(ReportToPreview, "txtValOfPerquisites", sprSalary_Sheet1.Cells(0, 12).Text)
            SetCrText(ReportToPreview, "txtProfitsInLieuOfSal", sprSalary_Sheet1.Cells(0, 13).Text)
            SetCrText(ReportToPreview, "txtDeductionUS16", sprSalary_Sheet1.Cells(0, 14).Text)
            SetCrText(ReportToPreview, "txtSalaryIncome", sprSalary_Sheet1.Cells(0, 15).Text)
        Else
            ' With several employers, the "as attached" note is shown in place of the salary
            ' details.
            CType(ReportToPreview, ReportDocument).ReportDefinition.ReportObjects("txtSalaryAsAttched").ObjectFormat.EnableSuppress = False
        End If

        'House Property Details
        ctr7 = 0
        ' Counts the non-empty addresses in row 0, starting at column 1. Each property takes one
        ' column, and its details run down the rows.
        For ctr1 = 1 To sprHouseProperty_Sheet1.ColumnCount - 1
            If sprHouseProperty_Sheet1.Cells(0, ctr1).Text <> "" Then
                ctr7 = ctr7 + 1
            End If
        Next

        ' The report has slots for two properties. For example, addresses in columns 1 and 2 give
        ' ctr7 = 2, and the fields with suffixes 1 and 2 are filled. With three or more
        ' properties, no property is printed.
        If ctr7 <= 2 Then
            For ctr1 = 1 To ctr7
                SetCrText(ReportToPreview, "txtHPAddress" & ctr1.ToString, sprHouseProperty_Sheet1.Cells(0, ctr1).Text)
                SetCrText(ReportToPreview, "txtHPTownCity" & ctr1.ToString, sprHouseProperty_Sheet1.Cells(1, ctr1).Text)
                SetCrText(ReportToPreview, "txtHPState" & ctr1.ToString, sprHouseProperty_Sheet1.Cells(2, ctr1).Text)
                SetCrText(ReportToPreview, "txtHPPIN" & ctr1.ToString, sprHouseProperty_Sheet1.Cells(3, ctr1).Text)

                ' Option Strict Off lets the cell's Value be compared late-bound with True. The
                ' share percentage in row 5 is printed only when this flag is set.
                If sprHouseProperty_Sheet1.Cells(4, ctr1).Value = True Then
                    SetCrText(ReportToPreview, "chkOwnPropertyYes" & ctr1.ToString, "ü")
                    SetCrText(ReportToPreview, "txtPercentageOfShare" & ctr1.ToString, sprHouseProperty_Sheet1.Cells(5, ctr1).Text)

                    ' Counts the co-owner rows whose column 0 text equals this property's number,
                    ' for example "1" for the property in column 1.
                    ctrCTR3 = 0
                    For ctr8 = 0 To sprITR2CoOwnerProp_Sheet1.NonEmptyRowCount - 1
                        If sprITR2CoOwnerProp_Sheet1.Cells(ctr8, 0).Text = ctr1.ToString Then
                            ctrCTR3 = ctrCTR3 + 1
                        End If
                    Next

                    ' pid numbers the matching rows, so the second co-owner of property 1 fills
                    ' txtCoOwnerName12. More than two co-owners leaves these fields empty and
                    ' shows the txtCoOwner note for the property instead.
                    pid = 1
                    'Joint Owner
                    If ctrCTR3 <= 2 Then
                        For ctr9 = 0 To sprITR2CoOwnerProp_Sheet1.NonEmptyRowCount - 1
                            If sprITR2CoOwnerProp_Sheet1.Cells(ctr9, 0).Text = ctr1.ToString Then
                                SetCrText(ReportToPreview, "txtCoOwnerName" & ctr1.ToString & pid.ToString, sprITR2CoOwnerProp_Sheet1.Cells(ctr9, 1).Text)
                                SetCrText(ReportToPreview, "txtCoOwnerPAN" & ctr1.ToString & pid.ToString, sprITR2CoOwnerProp_Sheet1.Cells(ctr9, 2).Text)
                                SetCrText(ReportToPreview, "txtCoOwnerShare" & ctr1.ToString & pid.ToString, sprITR2CoOwnerProp_Sheet1.Cells(ctr9, 3).Text)
                                pid = pid + 1
                            End If
                        Next
                    Else
                        CType(ReportToPreview, ReportDocument).ReportDefinition.ReportObjects("txtCoOwner" & ctr1.ToString).ObjectFormat.EnableSuppress = False
                    End If

                Else
                    SetCrText(ReportToPreview, "chkOwnPropertyNo" & ctr1.ToString, "ü")
                End If

                ' The let-out test ignores case, but the deemed test needs the exact text "Deemed
                ' let out". Any other value ticks neither box.
                If UCase(sprHouseProperty_Sheet1.Cells(6, ctr1).Text) = "LET OUT" Then
                    SetCrText(ReportToPreview, "chkLetout" & ctr1.ToString, "ü")
                ElseIf sprHouseProperty_Sheet1.Cells(6, ctr1).Text = "Deemed let out" Then
                    SetCrText(ReportToPreview, "chkLetoutDeemed" & ctr1.ToString, "ü")
                End If

                ' Tenants follow the same counting and two-slot rule as co-owners. They are
                ' matched on column 0 and written to fields suffixed with the property number and
                ' then the slot number.
                ctrTenants = 0
                For ctr10 = 0 To sprTenantDetails_Sheet1.NonEmptyRowCount - 1
                    If sprTenantDetails_Sheet1.Cells(ctr10, 0).Text = ctr1.ToString Then
                        ctrTenants = ctrTenants + 1
                    End If
                Next

                pid = 1
                If ctrTenants <= 2 Then
                    For ctr10 = 0 To sprTenantDetails_Sheet1.NonEmptyRowCount - 1
                        If sprTenantDetails_Sheet1.Cells(ctr10, 0).Text = ctr1.ToString Then
                            SetCrText(ReportToPreview, "txtTenantName" & ctr1.ToString & pid.ToString, sprTenantDetails_Sheet1.Cells(ctr10, 1).Text)
                            SetCrText(ReportToPreview, "txtHPPAN" & ctr1.ToString & pid.ToString, sprTenantDetails_Sheet1.Cells(ctr10, 2).Text)
                            pid = pid + 1
                        End If
                    Next
                Else
                    CType(ReportToPreview, ReportDocument).ReportDefinition.ReportObjects("txtTenant" & ctr1.ToString).ObjectFormat.EnableSuppress = False
                End If

                ' Rows 9 to 18 of the property's column are copied as displayed text into the
                ' amount fields. Rows 7 and 8 are not read here.
                SetCrText(ReportToPreview, "txtAnnualLetableval" & ctr1.ToString, sprHouseProperty_Sheet1.Cells(9, ctr1).Text)
                SetCrText(ReportToPreview, "txtRent" & ctr1.ToString, sprHouseProperty_Sheet1.Cells(10, ctr1).Text)
                SetCrText(ReportToPreview, "txtTaxPaid" & ctr1.ToString, sprHouseProperty_Sheet1.Cells(11, ctr1).Text)
                SetCrText(ReportToPreview, "txtTotalD" & ctr1.ToString, sprHouseProperty_Sheet1.Cells(12, ctr1).Text)
                SetCrText(ReportToPreview, "txtBalanceE" & ctr1.ToString, sprHouseProperty_Sheet1.Cells(13, ctr1).Text)
                SetCrText(ReportToPreview, "txtProperty" & ctr1.ToString, sprHouseProperty_Sheet1.Cells(14, ctr1).Text)
                SetCrText(ReportToPreview, "txt30F" & ctr1.ToString, sprHouseProperty_Sheet1.Cells(15, ctr1).Text)
                SetCrText(ReportToPreview, "txtInterestG" & ctr1.ToString, sprHouseProperty_Sheet1.Cells(16, ctr1).Text)
                SetCrText(ReportToPreview, "txtTotalH" & ctr1.ToString, sprHouseProperty_Sheet1.Cells(17, ctr1).Text)
                SetCrText(ReportToPreview, "txtHPIncomeI" & ctr1.ToString, sprHouseProperty_Sheet1.Cells(18, ctr1).Text)
            Next
        Else
            ' With more than two properties, the schedule is marked as attached, and none of the
            ' per-property fields are set.
            CType(ReportToPreview, ReportDocument).ReportDefinition.ReportObjects("txtSchHPAsAttach").ObjectFormat.EnableSuppress = False
        End If


        '===========Schedule House Property==========
        SetCrText(ReportToPreview, "txtRentEarlierYear", Val(txtRentEarlierYear.Text))
        ' Like the rent line above it, these fields get Val of the text box. Val takes the leading
        ' number, so blank or non-numeric text prints 0. The resulting Double reaches SetCrText
        ' through an implicit conversion that Option Strict Off allows.
        SetCrText(ReportToPreview, "txtArrearsOfRent", Val(txtArrearsOfRent.Text))
        SetCrText(ReportToPreview, "txtHousePropIncome", Val(txtHousePropIncome.Text))
        '============================================

    End Sub
End Class
