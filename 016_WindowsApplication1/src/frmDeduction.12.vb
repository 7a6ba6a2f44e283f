' Runs the deduction step of an assessee's tax workflow and moves between its panels and the
' neighbouring forms. It relies on shared globals such as strAY, strAYLeft, intAssesseeNo,
' blnAdvTaxCalc and blnNewTaxRegime. PopulateAYInBFLosses derives year labels for the
' brought-forward-loss grid header and the depreciation year combo from strAYLeft. The Next
' handler saves deductions, then either updates the in-memory tax row (advance-tax mode) or writes
' the TaxDetails table and reloads it. From 2021-22 on, it also passes deduction and loss totals
' to clsNewRegimeInc before opening frmTaxDetail. The Back handler returns to the previous
' income-head form.
Partial Public Class frmDeduction
    Inherits System.Windows.Forms.Form

    Private Sub btnSetoff_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSetoff.Click
        ' The set-off panel fills the form and the deduction and loss panels are hidden, so only
        ' one panel shows at a time.
        pnlSetoff.Dock = DockStyle.Fill
        pnlSetoff.Visible = True
        pnlSetoff.BringToFront()

        pnlDeduction.Visible = False
        pnlBfLosses.Visible = False
        sprBfLosses.Width = 1320
    End Sub

    Private Sub PopulateAYInBFLosses()
        On Error GoTo L1

        '----------------------- BF Losses------------------------------
        Dim intLoop As Integer
        Dim intAY As Integer
        Dim intAYN As Integer

        ' Example: strAYLeft "2020" gives intAY 2019 and intAYN 2020. Column 8 gets " 2019-20"
        ' (Str adds a leading space) and column 1 ends at " 2012-13".
        intAY = Val(strAYLeft) - 1
        intAYN = intAY + 1
        For intLoop = 8 To 1 Step -1
            sprBfLosses_Sheet1.Cells(0, intLoop).Text = Str(intAY) & "-" & Strings.Right(Str(intAYN), 2)
            intAY -= 1
            intAYN -= 1
        Next
        sprBfLosses_Sheet1.Cells(0, 12).Text = strAY
        '----------------------- Depreciation------------------------------
        Dim T As New ArrayList
        Dim strArr() As String
        Dim cmb As New FarPoint.Win.Spread.CellType.ComboBoxCellType
        ' The Double result is narrowed into the Integer counter. For "2020" the combo lists
        ' "2019-20" down to "1981-82", newest first; a value of 1981 or less leaves the list
        ' empty.
        intLoop = Convert.ToDouble(strAYLeft)
        intLoop -= 1
        For i As Integer = intLoop To 1981 Step -1
            Dim objVal As Object = i.ToString & "-" + Strings.Right((i + 1).ToString, 2)
            T.Add(objVal)
        Next
        strArr = CType(T.ToArray(GetType(String)), String())
        cmb.Items = strArr
        sprDepreciation_Sheet1.Columns(0).CellType = cmb
L0:
        Exit Sub
' Any error is logged and reported, then control resumes at L0 and exits, keeping whatever cells
' were already filled.
L1:
        Call LogError("frmDeduction - PopulateAYInBFLosses()")
        Call ReportErrors()
        Resume L0
    End Sub

    Private Sub TsbHome_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TsbHome.Click
        frmAssesseeIndex.Visible = True
        frmAssesseeIndex.BringToFront()
        Me.Close()
    End Sub

    Public Sub TsbNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TsbNext.Click
        ' Deductions are saved before any totals are read, whichever branch runs.
        SaveDeduction()
        If blnAdvTaxCalc = True Then
            dtTaxDetails.Rows(0).Item("IncomeAfterSetOff") = Val(txtGrossTotalIncome.Text).ToString
        Else
            ' The cached table is cleared, the database row is updated, and the table is reloaded
            ' through strQsql so later forms see the stored values. Deduction stores the
            ' deductible total plus the 10A amount.
            dtTaxDetails.Clear()
            StrSql = "Update TaxDetails Set IncomeAfterSetOff=" & ("" & Val(txtGrossTotalIncome.Text) & "") & ",Deduction=" & ("" & Val(txtDeductibleAmtTotal.Text) + Val(txtDed10A.Text) & "") & ",Deduction10A=" & ("" & Val(txtDed10A.Text) & "") & " Where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.ToString & "'"
            Call RunSql(StrSql)
            dtTaxDetails = GetTable(strQsql)
            ' This is a string comparison; it orders years correctly because every label has the
            ' fixed "YYYY-YY" shape.
            If strAY >= "2021-22" Then
                Dim objClsnew As New clsNewRegimeInc
                If Not blnNewTaxRegime Then
                    objClsnew.UpdateTable(Val(txtNewTaxRegime.Text), "Deduction", Val(sprCurrLossesNewRegime_Sheet1.Cells(0, 5).Value), Val(sprCurrLossesNewRegime_Sheet1.Cells(1, 5).Value), Val(sprCurrLossesNewRegime_Sheet1.Cells(2, 5).Value), Val(sprCurrLossesNewRegime_Sheet1.Cells(3, 5).Value), Val(sprCurrLossesNewRegime_Sheet1.Cells(11, 5).Value), Val(sprCurrLossesNewRegime_Sheet1.Cells(6, 5).Value), Val(sprCurrLossesNewRegime_Sheet1.Cells(9, 5).Value))
                Else
                    ' The total is rebuilt from the grid with per-section limits. For example,
                    ' 80CCE 200000 adds 150000 and 120000 adds 120000. 80G is read as the summed
                    ' DonationDeductibleAmt from the Donation table, not from the grid. Other rows
                    ' add as entered.
                    Dim totDeduction As Double = 0
                    Dim h As Short
                    For h = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
                        If sprDeduction_Sheet1.Cells(h, 0).Text.StartsWith("80CCE - ") Then
                            If Val(sprDeduction_Sheet1.Cells(h, 2).Value) > 150001 Then
                                totDeduction = totDeduction + 150000
                            Else
                                totDeduction = totDeduction + Val(sprDeduction_Sheet1.Cells(h, 2).Value)
                            End If
                        ElseIf sprDeduction_Sheet1.Cells(h, 0).Text.StartsWith("80TTA - ") Then
                            If Val(sprDeduction_Sheet1.Cells(h, 2).Value) > 10001 Then
                                totDeduction = totDeduction + 10000
                            Else
                                totDeduction = totDeduction + Val(sprDeduction_Sheet1.Cells(h, 2).Value)
                            End If
                        ElseIf sprDeduction_Sheet1.Cells(h, 0).Text.StartsWith("80TTB - ") Then
                            If Val(sprDeduction_Sheet1.Cells(h, 2).Value) > 50001 Then
                                totDeduction = totDeduction + 50000
                            Else
                                totDeduction = totDeduction + Val(sprDeduction_Sheet1.Cells(h, 2).Value)
                            End If
                        ElseIf sprDeduction_Sheet1.Cells(h, 0).Text.StartsWith("80G - ") Then
                            StrSql = "select sum(DonationDeductibleAmt) from Donation where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
                            totDeduction = totDeduction + Val(GetSqlvalue(StrSql, Nothing).ToString)
                        Else
                            totDeduction = totDeduction + Val(sprDeduction_Sheet1.Cells(h, 2).Value)
                        End If
                    Next
                    objClsnew.UpdateTable(totDeduction, "Deduction", Val(sprCurrLossesNewRegime_Sheet1.Cells(0, 5).Value), Val(sprCurrLossesNewRegime_Sheet1.Cells(1, 5).Value), Val(sprCurrLossesNewRegime_Sheet1.Cells(2, 5).Value), Val(sprCurrLossesNewRegime_Sheet1.Cells(3, 5).Value), Val(sprCurrLossesNewRegime_Sheet1.Cells(6, 5).Value), Val(sprCurrLossesNewRegime_Sheet1.Cells(11, 5).Value), Val(sprCurrLossesNewRegime_Sheet1.Cells(9, 5).Value))
                End If
            End If
        End If
        ' When blnCrtl is set, the data is saved but the form stays open with no navigation.
        If blnCrtl Then
            Exit Sub
        End If
        ' blnNext is set before frmTaxDetail opens. In advance-tax mode that form is closed
        ' straight after being shown.
        blnNext = True
        frmTaxDetail.Show()
        frmTaxDetail.BringToFront()
        If blnAdvTaxCalc = True Then
            frmTaxDetail.Close()
        End If
        Me.Close()
    End Sub

    Private Sub TsbBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TsbBack.Click
        ' The first checked income head in the order other sources, capital gains, business, house
        ' property, salary decides the return form; with none checked, the income-head form opens.
        If frmIncomeHead.chkOS.Checked Then
            frmOtherSource.Show()
            frmOtherSource.BringToFront()
        ElseIf frmIncomeHead.chkCG.Checked Then
            ' Capital gains uses a separate form for years from 2021-22 onward.
            If strAY >= "2021-22" Then
                frmCapitalGain.Show()
                frmCapitalGain.BringToFront()
            Else
                frmCapitalGain19.Show()
                frmCapitalGain19.BringToFront()
            End If
        ElseIf frmIncomeHead.chkBP.Checked Then
            frmBusiness.Show()
            frmBusiness.BringToFront()
        ElseIf frmIncomeHead.chkHP.Checked Then
            frmHouseProperty.Show()
            frmHouseProperty.BringToFront()
        ElseIf frmIncomeHead.chkSalary.Checked Then
            frmSalary.Show()
            frmSalary.BringToFront()
        Else
            frmIncomeHead.Show()
            frmIncomeHead.BringToFront()
        End If
        ' blnBack is set before this form closes so the target form can tell it was reached by
        ' going back.
        frmAssesseeIndex.Visible = False
        blnBack = True
        Me.Close()
    End Sub
End Class
