' Resets the salary entry screen and applies the standard deduction to the salary income box.
' ClearSalaryForm empties the allowance, perk, equity-share and HRA grids, blanks nested text and
' check boxes, restores default radio choices, then totals row 6 of the salary details grid into
' txtSalIncome. StandardDeduction works on that same box, writing the allowed deduction and
' subtracting it.
Partial Public Class frmSalary
    Inherits System.Windows.Forms.Form

    Private Sub ClearSalaryForm()
        On Error GoTo ErrPart
        ' Each grid is cleared over its used block only, from the top-left cell; an empty sheet
        ' gives zero counts and nothing is cleared.
        sprAllow10_Sheet1.ClearRange(0, 0, sprAllow10_Sheet1.NonEmptyRowCount, sprAllow10_Sheet1.NonEmptyColumnCount, True)

        sprAllowance_Sheet1.ClearRange(0, 0, sprAllowance_Sheet1.NonEmptyRowCount, sprAllowance_Sheet1.NonEmptyColumnCount, True)
        sprAssetPerk_Sheet1.ClearRange(0, 0, sprAssetPerk_Sheet1.NonEmptyRowCount, sprAssetPerk_Sheet1.NonEmptyColumnCount, True)
        sprAssetUsePerk_Sheet1.ClearRange(0, 0, sprAssetUsePerk_Sheet1.NonEmptyRowCount, sprAssetUsePerk_Sheet1.NonEmptyColumnCount, True)

        sprEquityShares_Sheet1.ClearRange(0, 0, sprEquityShares_Sheet1.NonEmptyRowCount, sprEquityShares_Sheet1.NonEmptyColumnCount, True)
        sprHRA_Sheet1.ClearRange(0, 0, sprHRA_Sheet1.NonEmptyRowCount, sprHRA_Sheet1.NonEmptyColumnCount, True)

        sprAllowance_Sheet1.Columns(6).CellType = New FarPoint.Win.Spread.CellType.EmptyCellType

        ' *****************In Salary tab from GroupBox1 clear All Textbox Values *****************

        Dim ctl, ctl1, ctl2, ctl3 As Control
        ' Walks three levels below the form, plus a fourth inside GroupBoxes found at the third
        ' level; controls at other depths are not reset here.
        For Each ctl In Me.Controls
            For Each ctl1 In ctl.Controls
                For Each ctl2 In ctl1.Controls
                    If TypeOf ctl2 Is TextBox Then
                        ctl2.Text = ""
                    End If
                    If TypeOf ctl2 Is CheckBox Then
                        CType(ctl2, CheckBox).Checked = False
                    End If
                    If TypeOf ctl2 Is GroupBox Then
                        For Each ctl3 In ctl2.Controls
                            If TypeOf ctl3 Is TextBox Then
                                ctl3.Text = ""
                            End If
                            If TypeOf ctl3 Is CheckBox Then
                                CType(ctl3, CheckBox).Checked = False
                            End If
                            If TypeOf ctl3 Is RadioButton Then
                                CType(ctl3, RadioButton).Checked = True
                            End If
                        Next

                    End If
                Next
            Next
        Next
        ' Every radio button inside those group boxes was checked in turn above, so these lines
        ' set the intended default choice in each group.
        rdoAccoGovtEmp.Checked = True
        rdoAccoOwned.Checked = True
        rdoFurnished.Checked = True
        rdoMotorCar.Checked = True
        rdoOwnEmployer.Checked = True
        rdoMaintEmployer.Checked = True
        rdoBothPourpose.Checked = True
        rdoBelow16Lit.Checked = True
        rdoLeaveSalNonGovt.Checked = True
        rdoGratuityGA1972.Checked = True
        Dim i As Int16

        ' Column 0 is skipped; with 100000 and 20000 in columns 1 and 2, an empty box becomes
        ' 120000 because Val reads blank text as 0.
        For i = 1 To sprSalaryDetails_Sheet1.NonEmptyColumnCount - 1
            txtSalIncome.Text = Val(txtSalIncome.Text) + Val(sprSalaryDetails_Sheet1.Cells(6, i).Value)
        Next
        Me.chkStandardDed.Checked = False
        Me.txtStandardDed.Clear()
ExitPart:
        Exit Sub
ErrPart:
        ClsError.LogError("frmSalary - ClearSalaryForm()")
        ClsError.ReportErrors()
        Resume ExitPart
    End Sub

    Private Function StandardDeduction(dblSalStatdard As Object) As Double
        ' Years are compared as text, which orders correctly for this format, e.g. "2022-23" >=
        ' "2021-22". A salary of 65000 is capped to 50000 from 2020-21, or to 40000 for 2019-20.
        If strAY >= "2021-22" And blnNewTaxRegime Then
            txtStandardDed.Text = 0
        ElseIf strAY >= "2020-21" And chkStandardDed.Checked Then
            txtStandardDed.Text = If(dblSalStatdard > 50000, 50000, dblSalStatdard)
        ElseIf strAY = "2019-20" And chkStandardDed.Checked Then
            txtStandardDed.Text = If(dblSalStatdard > 40000, 40000, dblSalStatdard)
        Else
            txtStandardDed.Text = 0
        End If
        ' Each call subtracts again, so txtSalIncome must hold the undeducted total beforehand.
        txtSalIncome.Text = Val(txtSalIncome.Text) - Val(txtStandardDed.Text)
    End Function

End Class
