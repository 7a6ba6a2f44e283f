' Runs the deduction step of a per-assessee, per-assessment-year tax workflow. The set-off button
' switches the visible panel, and PopulateAYInBFLosses fills year labels into the
' brought-forward-loss grid and a year picker. TsbNext_Click saves the deductions and writes the
' totals into TaxDetails, or into the in-memory dtTaxDetails row during an advance-tax
' calculation; for years from 2021-22 on it also records a deduction figure through
' clsNewRegimeInc. TsbHome_Click and TsbBack_Click move to other forms, and all handlers rely on
' shared values such as strAY, strAYLeft, intAssesseeNo and blnAdvTaxCalc.
Imports FarPoint.Win.Spread.CellType

Partial Public Class frmDeduction
    Inherits System.Windows.Forms.Form

#Region "Event Handelers"
    Private Sub btnSetoff_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSetoff.Click
        ' Fills the form with the set-off panel and hides the deduction and brought-forward-loss
        ' panels, so only one of the three shows at a time.
        pnlSetoff.Dock = DockStyle.Fill
        pnlSetoff.Visible = True
        pnlSetoff.BringToFront()
        pnlDeduction.Visible = False
        pnlBfLosses.Visible = False
        sprBfLosses.Width = 1320

    End Sub


#End Region

    Private Sub PopulateAYInBFLosses()
        On Error GoTo Herr
        Dim i As Integer
        Dim cb As TextCellType
        Dim j As Integer
        Dim dataList As ArrayList
        Dim BFLosses() As String
        Dim strAsmtYear As Object
        ' i starts at the year before strAYLeft and j one year later. With strAYLeft "2021",
        ' column 7 gets 2020-21 and each column to its left goes back one year, down to 2014-15 in
        ' column 1. Str puts a leading space before a positive number, so the label starts with a
        ' space.
        i = Val(strAYLeft) - 1
        j = i + 1
        cb = New TextCellType()
        For k As Integer = 7 To 1 Step -1
            sprBfLosses_Sheet1.Cells(0, k).CellType = cb
            sprBfLosses_Sheet1.Cells(0, k).Text = Str(i) & "-" & Microsoft.VisualBasic.Right(Str(j), 2)
            i = i - 1
            j = j - 1
        Next k
        ' Column 12 holds the current assessment year as it is, not a derived one.
        sprBfLosses_Sheet1.Cells(0, 12).Text = strAY
        dataList = New ArrayList()

        ' Picker entries go from the year before strAYLeft down to 1981-82, with the newest first.
        ' ToString adds no leading space here, unlike the header labels above.
        For i = Convert.ToDouble(strAYLeft) - 1 To 1981 Step -1
            strAsmtYear = i.ToString() & "-" & Microsoft.VisualBasic.Right((i + 1).ToString(), 2)
            dataList.Add(strAsmtYear)
        Next
        BFLosses = CType(dataList.ToArray(GetType(String)), String())
        Dim cmb As New ComboBoxCellType()
        cmb.Items = BFLosses
        ' The year list goes to the first column of the depreciation sheet.
        sprDepreciation_Sheet1.Columns(0).CellType = cmb
Ex:
        Exit Sub
Herr:
        ' On any error the method logs, reports and leaves at Ex, so some header cells may already
        ' be filled.
        ClsError.LogError("frmDeduction - PopulateAYInBFLosses()")
        ClsError.ReportErrors()
        Resume Ex
    End Sub

    Private Sub TsbHome_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TsbHome.Click
        frmAssesseeIndex.Visible = True
        frmAssesseeIndex.BringToFront()
        Me.Close()
    End Sub
    Public Sub TsbNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TsbNext.Click
        ' Saves the grid before any totals are read, so the figures below come from the saved
        ' entries.
        SaveDeduction()

        If blnAdvTaxCalc = True Then
            ' During an advance-tax calculation only the in-memory row changes, and nothing is
            ' written to the database.
            dtTaxDetails.Rows(0).Item("IncomeAfterSetOff") = (Val(txtGrossTotalIncome.Text)).ToString
        Else
            dtTaxDetails.Clear()
            ' Deduction adds the 10A amount to the deductible total, and Deduction10A keeps the
            ' 10A amount on its own. Single quotes in the year are doubled so the SQL literal
            ' stays valid.
            StrSql = "Update TaxDetails Set IncomeAfterSetOff=" & Val(txtGrossTotalIncome.Text).ToString & ",Deduction=" & (Val(txtDeductibleAmtTotal.Text) + Val(txtDed10A.Text)).ToString & ",Deduction10A=" & Val(txtDed10A.Text).ToString & " Where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.ToString.Replace("'", "''") & "'"
            Connect.RunSql(StrSql)
            ' Reloads the table so dtTaxDetails matches the row just updated.
            dtTaxDetails = Connect.GetTable(strQsql)
            ' This is a string comparison, which orders correctly because years always take the
            ' fixed YYYY-YY form.
            If strAY >= "2021-22" Then
                Dim clsNewRegimeInc As New clsNewRegimeInc
                If blnNewTaxRegime = False Then
                    clsNewRegimeInc.UpdateTable(Val(txtNewTaxRegime.Text), "Deduction",
                Val(sprCurrLossesNewRegime_Sheet1.Cells(0, 5).Value),
                Val(sprCurrLossesNewRegime_Sheet1.Cells(1, 5).Value),
                Val(sprCurrLossesNewRegime_Sheet1.Cells(2, 5).Value),
                Val(sprCurrLossesNewRegime_Sheet1.Cells(3, 5).Value),
                Val(sprCurrLossesNewRegime_Sheet1.Cells(11, 5).Value),
                Val(sprCurrLossesNewRegime_Sheet1.Cells(6, 5).Value),
                Val(sprCurrLossesNewRegime_Sheet1.Cells(9, 5).Value))
                Else
                    Dim ded As Double = 0
                    ' Adds each filled deduction row. Rows whose section prefix has a cap use the
                    ' cap when the entered value is larger, and all other rows are added as
                    ' entered.
                    For i As Int16 = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1 Step 1
                        If sprDeduction_Sheet1.Cells(i, 0).Text.StartsWith("80CCE - ") Then
                            ' For example, an 80CCE amount of 200000 adds 150000, while 90000 adds
                            ' 90000.
                            If Val(sprDeduction_Sheet1.Cells(i, 2).Value) > 150001 Then
                                ded = ded + 150000
                            Else
                                ded = ded + Val(sprDeduction_Sheet1.Cells(i, 2).Value)
                            End If
                        ElseIf sprDeduction_Sheet1.Cells(i, 0).Text.StartsWith("80TTA - ") Then
                            If Val(sprDeduction_Sheet1.Cells(i, 2).Value) > 10001 Then
                                ded = ded + 10000
                            Else
                                ded = ded + Val(sprDeduction_Sheet1.Cells(i, 2).Value)
                            End If

                        ElseIf sprDeduction_Sheet1.Cells(i, 0).Text.StartsWith("80TTB - ") Then
                            If Val(sprDeduction_Sheet1.Cells(i, 2).Value) > 50001 Then
                                ded = ded + 50000
                            Else
                                ded = ded + Val(sprDeduction_Sheet1.Cells(i, 2).Value)
                            End If

                        ElseIf sprDeduction_Sheet1.Cells(i, 0).Text.StartsWith("80G - ") Then
                            ' The 80G figure comes from the summed DonationDeductibleAmt rows in
                            ' Donation for this assessee and year, not from the grid cell.
                            StrSql = "select sum(DonationDeductibleAmt) from Donation where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.Replace("'", "''") & "'"
                            ded = ded + Val(Connect.GetSqlvalue(StrSql, Nothing).ToString())
                        Else
                            ded = ded + Val(sprDeduction_Sheet1.Cells(i, 2).Value)
                        End If
                    Next
                    clsNewRegimeInc.UpdateTable(ded, "Deduction",
                Val(sprCurrLossesNewRegime_Sheet1.Cells(0, 5).Value),
                Val(sprCurrLossesNewRegime_Sheet1.Cells(1, 5).Value),
                Val(sprCurrLossesNewRegime_Sheet1.Cells(2, 5).Value),
                Val(sprCurrLossesNewRegime_Sheet1.Cells(3, 5).Value),
                Val(sprCurrLossesNewRegime_Sheet1.Cells(6, 5).Value),
                Val(sprCurrLossesNewRegime_Sheet1.Cells(11, 5).Value),
                Val(sprCurrLossesNewRegime_Sheet1.Cells(9, 5).Value))
                End If
            End If
        End If
        ' With blnCrtl set, the save and the updates still happen, but the form stays open and no
        ' navigation follows.
        If blnCrtl = True Then Exit Sub
        blnNext = True
        frmTaxDetail.Show()
        frmTaxDetail.BringToFront()
        If blnAdvTaxCalc = True Then
            ' In advance-tax mode the tax detail form is shown and closed straight away.
            frmTaxDetail.Close()
        End If
        Me.Close()
    End Sub

    Private Sub TsbBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TsbBack.Click
        ' Checks the income heads in a fixed order: other sources, capital gain, business, house
        ' property, salary. It goes back to the first one that is checked, and to the income head
        ' form if none is.
        If frmIncomeHead.chkOS.Checked = True Then
            frmOtherSource.Show()
            frmOtherSource.BringToFront()
        ElseIf frmIncomeHead.chkCG.Checked = True Then
            ' The year decides which capital gain form opens, checking the newest threshold first
            ' so each year reaches only one branch.
            If strAY >= "2026-27" Then
                frmCapitalGain26.Show()
                frmCapitalGain26.BringToFront()

            ElseIf strAY >= "2025-26" Then
                frmCapitalGain25.Show()
                frmCapitalGain25.BringToFront()
            ElseIf strAY >= "2021-22" Then
                frmCapitalGain.Show()
                frmCapitalGain.BringToFront()
            Else
                frmCapitalGain19.Show()
                frmCapitalGain19.BringToFront()
            End If
        ElseIf frmIncomeHead.chkBP.Checked = True Then
            frmBusiness.Show()
            frmBusiness.BringToFront()
        ElseIf frmIncomeHead.chkHP.Checked = True Then
            frmHouseProperty.Show()
            frmHouseProperty.BringToFront()
        ElseIf frmIncomeHead.chkSalary.Checked = True Then
            frmSalary.Show()
            frmSalary.BringToFront()

        Else

            frmIncomeHead.Show()
            frmIncomeHead.BringToFront()
        End If
        frmAssesseeIndex.Visible = False
        ' Sets blnBack before closing so the form being returned to can tell it was reached by
        ' going back.
        blnBack = True
        Me.Close()
    End Sub

End Class
