' Fills pages 4 and 5 of the report held in ReportToPreview from the form's spread sheets and text
' boxes. Each value goes to a report object by name through SetCrText, and those names are built
' by adding row, column or property numbers to a fixed prefix, so they must match the names in the
' report layout. When a grid holds more entries than the page has room for, no fields are filled;
' instead an "as attached" object in the Verfication section is made visible. Both methods use On
' Error Resume Next, so a missing report object or a failing cell read skips only that statement.
Imports System.Data.OleDb
Imports CrystalDecisions.CrystalReports.Engine
Partial Public Class frmITR3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Page 4 has room for one employer and two house properties, and each property has room for
    ''' two co-owners and two tenants.
    ''' </summary>
    Private Sub PreviewPage4()
        'Page 4 Schedule S,HP Income from House Property
        On Error Resume Next
        On Error Resume Next
        Dim N As Integer
        Dim Co As Integer

        Co = 0
        For N = 0 To sprSalary_Sheet1.RowCount - 1
            If sprSalary_Sheet1.Cells(N, 0).Text <> "" Then
                Co = Co + 1
            End If
        Next

        Dim r As Short
        ' With fewer than two non-empty rows the loop runs at most once and always reads row 0,
        ' columns 0 to 15. With zero rows nothing is written.
        If sprSalary_Sheet1.NonEmptyRowCount < 2 Then

            For r = 0 To sprSalary_Sheet1.NonEmptyRowCount - 1
                SetCrText(ReportToPreview, "txtNameOfEmployer", sprSalary_Sheet1.Cells(0, 0).Text)
                SetCrText(ReportToPreview, "mskEmployerPAN", sprSalary_Sheet1.Cells(0, 1).Text)
                SetCrText(ReportToPreview, "txtEmployerAddress", sprSalary_Sheet1.Cells(0, 2).Text)
                SetCrText(ReportToPreview, "txtEmployerCity", sprSalary_Sheet1.Cells(0, 3).Text)
                SetCrText(ReportToPreview, "cboEmployerState", sprSalary_Sheet1.Cells(0, 4).Text)
                SetCrText(ReportToPreview, "mskEmployerPIN", sprSalary_Sheet1.Cells(0, 5).Text)
                SetCrText(ReportToPreview, "txtSalary", sprSalary_Sheet1.Cells(0, 6).Text)
                SetCrText(ReportToPreview, "txtAllowances2i", sprSalary_Sheet1.Cells(0, 7).Text)
                SetCrText(ReportToPreview, "txtAllowances2ii", sprSalary_Sheet1.Cells(0, 8).Text)
                SetCrText(ReportToPreview, "txtAllowances2iii", sprSalary_Sheet1.Cells(0, 9).Text)
                SetCrText(ReportToPreview, "txtAllowances2iv", sprSalary_Sheet1.Cells(0, 10).Text)
                SetCrText(ReportToPreview, "txtAllowNotExempt", sprSalary_Sheet1.Cells(0, 11).Text)
                SetCrText(ReportToPreview, "txtValOfPerquisites", sprSalary_Sheet1.Cells(0, 12).Text)
                SetCrText(ReportToPreview, "txtProfitsInLieuOfSal", sprSalary_Sheet1.Cells(0, 13).Text)
                SetCrText(ReportToPreview, "txtDeduction", sprSalary_Sheet1.Cells(0, 14).Text)
                SetCrText(ReportToPreview, "txtSalaryIncome", sprSalary_Sheet1.Cells(0, 15).Text)
            Next
        Else
            ' Setting EnableSuppress to False makes the attachment note visible. With two or more
            ' salary rows, no salary fields are filled.
            ReportToPreview.ReportDefinition.Sections("Verfication").ReportObjects("txtSalariesAsAttach").ObjectFormat.EnableSuppress = False
        End If

        Dim HP As Integer
        Dim HPCo As Integer

        HP = 0

        ' Properties are stored one per column, starting at column 1, with the address in row 0.
        ' HP counts the columns whose address is not blank.
        For HPCo = 1 To sprHouseProperty_Sheet1.ColumnCount - 1
            If sprHouseProperty_Sheet1.Cells(0, HPCo).Text <> "" Then
                HP = HP + 1
            End If
        Next

        ' With more than two properties only the attachment note is shown. No property fields are
        ' filled, and neither are the three totals at the end.
        If HP > 2 Then
            ReportToPreview.ReportDefinition.Sections("Verfication").ReportObjects("txtSchHPAsAttach").ObjectFormat.EnableSuppress = False
        Else
            Dim HP1 As Integer
            ' The loop reads columns 1 through HP, so it expects the filled columns to run without
            ' gaps from column 1.
            For HP1 = 1 To HP

                ' The column number becomes the field suffix. For example, the property in column
                ' 2 fills txtHPAddress2, txtHPCity2, txtHPState2 and txtHPPinCode2 from rows 0 to
                ' 3.
                SetCrText(ReportToPreview, "txtHPAddress" & HP1.ToString, sprHouseProperty_Sheet1.Cells(0, HP1).Text)
                SetCrText(ReportToPreview, "txtHPCity" & HP1.ToString, sprHouseProperty_Sheet1.Cells(1, HP1).Text)
                SetCrText(ReportToPreview, "txtHPState" & HP1.ToString, sprHouseProperty_Sheet1.Cells(2, HP1).Text)
                SetCrText(ReportToPreview, "txtHPPinCode" & HP1.ToString, sprHouseProperty_Sheet1.Cells(3, HP1).Text)
                'For co Owner
                If sprHouseProperty_Sheet1.Cells(4, HP1).Value = True Then
                    ' Row 4 is the co-owned flag. "ü" is written into the Yes or the No object for
                    ' this property, and row 5 supplies the share percentage.
                    SetCrText(ReportToPreview, "chkHP1OwnPropertyYes" & HP1.ToString, "ü")
                    SetCrText(ReportToPreview, "txtPercentageOfShare" & HP1.ToString, sprHouseProperty_Sheet1.Cells(5, HP1).Text)

                    Dim CoOwner As Integer
                    CoOwner = 0
                    ' A co-owner row belongs to this property when its column 0 text equals the
                    ' property number as text, for example "2".
                    For r = 0 To sprITR2CoOwnerProp_Sheet1.NonEmptyRowCount - 1
                        If sprITR2CoOwnerProp_Sheet1.Cells(r, 0).Text = HP1.ToString Then
                            CoOwner = CoOwner + 1
                        End If
                    Next

                    Dim Own As Integer = 1
                    ' More than two co-owners shows txtCoOwner plus the property number. Otherwise
                    ' each match gets the next ordinal, so the second co-owner of property 1 fills
                    ' txtCoOwnerName12, txtCoOwnerPAN12 and txtCoOwnerShare12.
                    If CoOwner > 2 Then
                        ReportToPreview.ReportDefinition.Sections("Verfication").ReportObjects("txtCoOwner" & HP1.ToString).ObjectFormat.EnableSuppress = False
                    Else
                        For r = 0 To sprITR2CoOwnerProp_Sheet1.NonEmptyRowCount - 1
                            If sprITR2CoOwnerProp_Sheet1.Cells(r, 0).Text = HP1.ToString Then
                                SetCrText(ReportToPreview, "txtCoOwnerName" & HP1.ToString & Own.ToString, sprITR2CoOwnerProp_Sheet1.Cells(r, 1).Text)
                                SetCrText(ReportToPreview, "txtCoOwnerPAN" & HP1.ToString & Own.ToString, sprITR2CoOwnerProp_Sheet1.Cells(r, 2).Text)
                                SetCrText(ReportToPreview, "txtCoOwnerShare" & HP1.ToString & Own.ToString, sprITR2CoOwnerProp_Sheet1.Cells(r, 3).Text)
                                Own = Own + 1
                            End If
                        Next
                    End If
                Else
                    SetCrText(ReportToPreview, "chkHP1OwnPropertyNo" & HP1.ToString, "ü")
                End If
                'For Let out
                If sprHouseProperty_Sheet1.Cells(6, HP1).Value = "Let Out" Then
                    ' Row 6 must equal "Let Out" or "Deemed let out" exactly. Any other value
                    ' ticks neither box.
                    SetCrText(ReportToPreview, "chkLetout" & HP1.ToString, "ü")
                ElseIf sprHouseProperty_Sheet1.Cells(6, HP1).Value = "Deemed let out" Then
                    SetCrText(ReportToPreview, "chkDeemedLetout" & HP1.ToString, "ü")
                End If

                Dim Tenant As Integer
                Tenant = 0
                ' Tenants follow the same scheme as co-owners: they are matched on column 0, more
                ' than two shows txtTenant plus the property number, and otherwise the suffix is
                ' property then ordinal.
                For r = 0 To sprTenantDetails_Sheet1.NonEmptyRowCount - 1
                    If sprTenantDetails_Sheet1.Cells(r, 0).Text = HP1.ToString Then
                        Tenant = Tenant + 1
                    End If
                Next

                Dim Ten As Integer = 1
                If Tenant > 2 Then
                    ReportToPreview.ReportDefinition.Sections("Verfication").ReportObjects("txtTenant" & HP1.ToString).ObjectFormat.EnableSuppress = False
                Else
                    For r = 0 To sprTenantDetails_Sheet1.NonEmptyRowCount - 1
                        If sprTenantDetails_Sheet1.Cells(r, 0).Text = HP1.ToString Then
                            SetCrText(ReportToPreview, "txtTenantName" & HP1.ToString & Ten.ToString, sprTenantDetails_Sheet1.Cells(r, 1).Text)
                            SetCrText(ReportToPreview, "txtHPPAN" & HP1.ToString & Ten.ToString, sprTenantDetails_Sheet1.Cells(r, 2).Text)
                            Ten = Ten + 1
                        End If
                    Next
                End If

                ' These objects carry only the property suffix, so they are separate from the
                ' per-tenant objects above. Their values come from rows 7 and 8 of the property
                ' column.
                SetCrText(ReportToPreview, "txtTenantName" & HP1.ToString, sprHouseProperty_Sheet1.Cells(7, HP1).Text)
                SetCrText(ReportToPreview, "txtHPPAN" & HP1.ToString, sprHouseProperty_Sheet1.Cells(8, HP1).Text)
                'Income from HP

                SetCrText(ReportToPreview, "txtAnnualLetableval" & HP1.ToString, sprHouseProperty_Sheet1.Cells(9, HP1).Text)
                ' Rows 9 to 18 are copied as displayed text; no figures are computed here.
                SetCrText(ReportToPreview, "txtRent" & HP1.ToString, sprHouseProperty_Sheet1.Cells(10, HP1).Text)
                SetCrText(ReportToPreview, "txtTaxPaid" & HP1.ToString, sprHouseProperty_Sheet1.Cells(11, HP1).Text)
                SetCrText(ReportToPreview, "txtTotalD" & HP1.ToString, sprHouseProperty_Sheet1.Cells(12, HP1).Text)
                SetCrText(ReportToPreview, "txtBalanceE" & HP1.ToString, sprHouseProperty_Sheet1.Cells(13, HP1).Text)
                SetCrText(ReportToPreview, "txtAnnualF" & HP1.ToString, sprHouseProperty_Sheet1.Cells(14, HP1).Text)
                SetCrText(ReportToPreview, "txt30F" & HP1.ToString, sprHouseProperty_Sheet1.Cells(15, HP1).Text)
                SetCrText(ReportToPreview, "txtInterestG" & HP1.ToString, sprHouseProperty_Sheet1.Cells(16, HP1).Text)
                SetCrText(ReportToPreview, "txtTotalH" & HP1.ToString, sprHouseProperty_Sheet1.Cells(17, HP1).Text)
                SetCrText(ReportToPreview, "txtHPIncomeI" & HP1.ToString, sprHouseProperty_Sheet1.Cells(18, HP1).Text)
            Next
            ' These totals are written once after the loop, even when HP is 0.
            SetCrText(ReportToPreview, "txtRentEarlierYear", Me.txtRentEarlierYear.Text)
            SetCrText(ReportToPreview, "txtArrearsOfRent", Me.txtArrearsOfRent.Text)
            SetCrText(ReportToPreview, "txtHousePropIncome", Me.txtHousePropIncome.Text)

        End If

    End Sub

    ''' <summary>
    ''' Page 5 holds five rows of firm partner details and five rows of partner income, plus their
    ''' totals.
    ''' </summary>
    Private Sub PreviewPage5()
        'Page 5 Schedule IF BP,Capital Account
        On Error Resume Next

        Dim IFRow As Integer
        Dim IFCol As Integer
        Dim Rowct As Integer
        Dim RowCnt As Integer

        ' Each non-blank cell goes to txtSchIF plus the 1-based row and column, so row 0 column 2
        ' fills txtSchIF13. With six or more rows nothing is written and no attachment object is
        ' shown.
        If sprSchIFPartenerDetail_Sheet1.NonEmptyRowCount < 6 Then
            For IFRow = 0 To sprSchIFPartenerDetail_Sheet1.NonEmptyRowCount - 1
                For IFCol = 0 To sprSchIFPartenerDetail_Sheet1.NonEmptyColumnCount - 1
                    If sprSchIFPartenerDetail_Sheet1.Cells(IFRow, IFCol).Text <> "" Then
                        SetCrText(ReportToPreview, "txtSchIF" & (IFRow + 1).ToString & (IFCol + 1).ToString, sprSchIFPartenerDetail_Sheet1.Cells(IFRow, IFCol).Text)
                    End If
                Next
            Next
        End If

        SetCrText(ReportToPreview, "txtTotalAmtOfShare", txtTotalAmtOfShare.Text)
        SetCrText(ReportToPreview, "txtCapitalBalance", txtCapitalBalance.Text)

        ' RowCnt starts at the default 0 and counts rows whose first cell is not blank.
        For Rowct = 0 To sprDetailsofInvfrmPartener_Sheet1.NonEmptyRowCount - 1
            If sprDetailsofInvfrmPartener_Sheet1.Cells(Rowct, 0).Text <> "" Then
                RowCnt = RowCnt + 1
            End If
        Next

        If RowCnt < 6 Then
            ' Rows 0 through RowCnt are read, and blank cells are skipped by the check. The cell
            ' Value is converted with CStr rather than taking Text, so the value passes without
            ' the grid's display formatting. For example, row 4 column 2 fills txtSchBP53.
            For Rowct = 0 To RowCnt
                For IFCol = 0 To sprDetailsofInvfrmPartener_Sheet1.NonEmptyColumnCount - 1
                    If sprDetailsofInvfrmPartener_Sheet1.Cells(Rowct, IFCol).Text <> "" Then
                        SetCrText(ReportToPreview, "txtSchBP" & (Rowct + 1).ToString & (IFCol + 1).ToString, CStr(sprDetailsofInvfrmPartener_Sheet1.Cells(Rowct, IFCol).Value))
                    End If
                Next
            Next
        End If

        ' Row suffix 6 with columns 2 to 6 places the totals in the row after the five detail
        ' rows.
        SetCrText(ReportToPreview, "txtSchBPTot62", txtTotalRemuneration.Text)
        SetCrText(ReportToPreview, "txtSchBPTot63", txtTotalInterestReceived.Text)
        SetCrText(ReportToPreview, "txtSchBPTot64", txtTotalFirmIncome.Text)
        SetCrText(ReportToPreview, "txtSchBPTot65", txtTotalExpenses.Text)
        SetCrText(ReportToPreview, "txtSchBPTot66", txtNetFirmIncome.Text)

        ' These two values are copied straight from the form's text boxes, whatever the row
        ' counts.
        SetCrText(ReportToPreview, "txtDeduction35AC", txtDeduction35AC.Text)
        SetCrText(ReportToPreview, "txtNetTotalFromBP", txtNetTotalFromBP.Text)

    End Sub

End Class
