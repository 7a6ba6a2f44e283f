' Handles events on a salary form built from FarPoint spreadsheets and text boxes. It totals
' exempt allowances into the current Form 16 cell, derives house-rent exemption figures row by row
' and sums them into the allowance grid, and keeps pension totals up to date as each amount
' changes. It also shows or adds employer columns and spreads a lump-sum compensation over earlier
' assessment years, working out tax for each year. State is shared through form fields: intEmpId
' and intSal16Col locate the Form 16 cell, intEmployerId picks the employer column, and blnSave
' marks pending edits. A MouseDown on a grid must come before Delete in that grid, because the
' KeyDown handlers act on activeSpread, which only MouseDown sets.
Imports WindowsApplication1.Connect
Imports FarPoint.Win.Spread
Imports WindowsApplication1.ClsError
Imports System.Drawing.Printing
Imports Microsoft.Office.Interop
Partial Public Class frmSalary
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds the Form 16 cell from every listed allowance and keeps two sums: the full total
    ''' goes in the cell's Value, and a total leaving out the house-rent and leave-travel rows goes
    ''' in its Tag. For example, rows of 12000 (house rent), 8000 (leave travel) and 3000 (other)
    ''' give Value 23000 and Tag 3000.
    ''' </summary>
    Private Sub btnAllow10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAllow10.Click
        ' The cell is set to zero first so that clicking again recomputes the total and does not
        ' add to the old one. intEmpId and intSal16Col are 1-based, which is why 1 is subtracted.
        sprSalaryForm16_Sheet1.Cells(intEmpId - 1, intSal16Col - 1).Value = 0
        Dim i As Int16
        Dim add As Double

        For i = 0 To sprAllow10_Sheet1.NonEmptyRowCount - 1
            sprSalaryForm16_Sheet1.Cells(intEmpId - 1, intSal16Col - 1).Value = Val(sprSalaryForm16_Sheet1.Cells(intEmpId - 1, intSal16Col - 1).Value) + Val(sprAllow10_Sheet1.Cells(i, 1).Value)
            ' The empty Then branch keeps these two rows out of add only; they still count toward
            ' the cell's Value above.
            If sprAllow10_Sheet1.Cells(i, 0).Value = "Sec 10(13A)-Allowance to meet expenditure incurred on house rent" Or sprAllow10_Sheet1.Cells(i, 0).Value = "Sec 10(5)-Leave Travel allowance" Then
            Else
                add = add + Val(sprAllow10_Sheet1.Cells(i, 1).Value)
            End If
        Next
        sprSalaryForm16_Sheet1.Cells(intEmpId - 1, intSal16Col - 1).Tag = add
        ' The change handler is called directly with Nothing for both arguments, so it cannot rely
        ' on sender or e.
        sprSalaryForm16_Change(Nothing, Nothing)
        SaveSalaryAllow10()
        grbAllow10.Visible = False

        CalTotalAsForm16()
    End Sub

    ''' <summary>
    ''' Picking "Others (Specify)" in column 0 opens the employer box at a fixed size and position.
    ''' Any other pick that contains "|" is cut to its first field for display, and its sixth field
    ''' is stored in the Tag. For example, "A | b | c | d | e | 123" becomes text "A" with Tag
    ''' "123", so such entries need at least six fields.
    ''' </summary>
    Private Sub sprSalaryForm16_ComboCloseUp(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprSalaryForm16.ComboCloseUp
        If (e.Column = 0 And sprSalaryForm16_Sheet1.Cells(e.Row, 0).Text = "Others (Specify)") Then
            grbEmployer.Visible = True
            grbEmployer.BringToFront()
            grbEmployer.Size = New Point(540, 214)
            grbEmployer.Location = New Point(50, 150)
        Else
            Dim strOptions As String
            strOptions = sprSalaryForm16_Sheet1.Cells(e.Row, 0).Text
            If strOptions.Contains("|") Then
                sprSalaryForm16_Sheet1.Cells(e.Row, 0).Text = Trim(Split(strOptions, "|")(0))
                sprSalaryForm16_Sheet1.Cells(e.Row, 0).Tag = Trim(Split(strOptions, "|")(5))
            End If
            ' Sends Tab to move focus on once the choice is made.
            SendKeys.Send("{Tab}")
        End If
    End Sub

    ''' <summary>
    ''' All five pension text boxes rebuild the same total. Val reads only the leading number, so ""
    ''' counts as 0 and "12abc" counts as 12.
    ''' </summary>
    Private Sub txtPenUncommuted_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPenUncommuted.TextChanged
        txtPenTotal.Text = Val(txtPenUncommuted.Text) + Val(txtPenGratuity.Text) + Val(txtPenExempt.Text) + Val(txtPenCommutedGovt.Text) + Val(txtPenCommutedNGovt.Text)
    End Sub

    Private Sub txtPenGratuity_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPenGratuity.TextChanged
        ' The exempt figure is a third of the gratuity. Math.Round rounds half to even by default,
        ' so 1000 gives 333.
        txtPenGratuityExempt.Text = Math.Round(Val(txtPenGratuity.Text) / 3)
        txtPenTotal.Text = Val(txtPenUncommuted.Text) + Val(txtPenGratuity.Text) + Val(txtPenExempt.Text) + Val(txtPenCommutedGovt.Text) + Val(txtPenCommutedNGovt.Text)
    End Sub


    Private Sub txtPenExempt_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPenExempt.TextChanged
        txtPenTotal.Text = Val(txtPenUncommuted.Text) + Val(txtPenGratuity.Text) + Val(txtPenExempt.Text) + Val(txtPenCommutedGovt.Text) + Val(txtPenCommutedNGovt.Text)
    End Sub


    Private Sub txtPenCommutedGovt_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPenCommutedGovt.TextChanged
        txtPenTotal.Text = Val(txtPenUncommuted.Text) + Val(txtPenGratuity.Text) + Val(txtPenExempt.Text) + Val(txtPenCommutedGovt.Text) + Val(txtPenCommutedNGovt.Text)
    End Sub


    Private Sub txtPenCommutedNGovt_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPenCommutedNGovt.TextChanged
        ' The exempt figure is half the amount. With half-to-even rounding, 1001 gives 500.5,
        ' which rounds to 500.
        txtPenCommutedNGovtExempt.Text = Math.Round(Val(txtPenCommutedNGovt.Text) / 2)
        txtPenTotal.Text = Val(txtPenUncommuted.Text) + Val(txtPenGratuity.Text) + Val(txtPenExempt.Text) + Val(txtPenCommutedGovt.Text) + Val(txtPenCommutedNGovt.Text)
    End Sub

    ''' <summary>
    ''' Works out the exemption parts for the edited row. Column 4 is column 1 divided by column 0.
    ''' Column 5 is 50% of column 2 when blnBCDM is set, otherwise 40%. Column 6 is column 3 minus
    ''' 10% of column 2, floored at 0. Column 7 is a formula: the smallest of the three times column
    ''' 0. For example, with 12, 120000, 300000 and 150000 in columns 0 to 3 and no blnBCDM, the
    ''' parts are 10000, 120000 and 120000, so the result is 10000 × 12 = 120000.
    ''' </summary>
    Private Sub sprHRA_EditChange(sender As Object, e As EditorNotifyEventArgs) Handles sprHRA.EditChange
        blnSave = True
        ' Val returns a Double, so a zero in column 0 gives an infinite or NaN value here rather
        ' than an exception.
        sprHRA_Sheet1.Cells(e.Row, 4).Value = Math.Round(Val(sprHRA_Sheet1.Cells(e.Row, 1).Value) / Val(sprHRA_Sheet1.Cells(e.Row, 0).Value))
        If blnBCDM Then
            sprHRA_Sheet1.Cells(e.Row, 5).Value = Math.Round(Val(sprHRA_Sheet1.Cells(e.Row, 2).Value) * 0.5, 0)
        Else
            sprHRA_Sheet1.Cells(e.Row, 5).Value = Math.Round(Val(sprHRA_Sheet1.Cells(e.Row, 2).Value) * 0.4, 0)
        End If
        sprHRA_Sheet1.Cells(e.Row, 6).Value = sprHRA_Sheet1.Cells(e.Row, 3).Value - (Math.Round(Val(sprHRA_Sheet1.Cells(e.Row, 2).Value) * 0.1, 0))
        If Val(sprHRA_Sheet1.Cells(e.Row, 6).Value) < 0 Then sprHRA_Sheet1.Cells(e.Row, 6).Value = 0
        sprHRA_Sheet1.Cells(e.Row, 7).Formula = "MIN(" & sprHRA_Sheet1.Cells(e.Row, 4).ToString & "," & sprHRA_Sheet1.Cells(e.Row, 5).ToString & "," & sprHRA_Sheet1.Cells(e.Row, 6).ToString & ")*" & (sprHRA_Sheet1.Cells(e.Row, 0).ToString & "")
        If sprHRA_Sheet1.Cells(e.Row, 7).Value < 0 Then sprHRA_Sheet1.Cells(e.Row, 7).Value = 0
    End Sub

    Private Sub sprHRA_CellClick(sender As Object, e As CellClickEventArgs) Handles sprHRA.CellClick

    End Sub

    Private Sub txtProfTax_Leave(sender As Object, e As EventArgs) Handles txtProfTax.Leave
        ' Copies the professional tax into row 4 of the current employer's column when the box
        ' loses focus.
        sprSalaryDetails_Sheet1.Cells(4, intEmployerId).Text = txtProfTax.Text
    End Sub

    ''' <summary>
    ''' Leaving any cell past column 0 marks data as unsaved. If the column being left is the
    ''' current employer's, that employer's data is saved. The Basic label then shows the name from
    ''' row 0 of the current employer column.
    ''' </summary>
    Private Sub sprSalaryDetails_LeaveCell(sender As Object, e As LeaveCellEventArgs) Handles sprSalaryDetails.LeaveCell
        blnSave = True
        If e.Column > 0 Then
            If intEmployerId = e.Column And blnSave = True Then
                SaveSalaryData(intEmployerId)
            End If
            lblBasic.Text = "Basic && Allowances From - " & sprSalaryDetails_Sheet1.Cells(0, intEmployerId).Text
        End If
    End Sub

    Private Sub rdoAccoGovtEmp_CheckedChanged(sender As Object, e As EventArgs) Handles rdoAccoGovtEmp.CheckedChanged
        ' Only enables the rent box and its label; nothing here disables them again.
        txtRentGovt.Enabled = True
        Label20.Enabled = True
    End Sub

    ''' <summary>
    ''' Column 0 holds the row captions, and columns 1 to N are employers. If N is less than
    ''' ColumnCount, all employer columns are hidden and 1 to N are shown again. Otherwise the
    ''' missing columns are inserted at index ColumnCount - 1. For example, with 4 columns, choosing
    ''' 2 shows columns 1 and 2, and choosing 5 inserts 5 - 3 = 2 columns. AddEmployerList runs even
    ''' when the choice is empty or not a number.
    ''' </summary>
    Private Sub cboNoOfEmployer_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboNoOfEmployer.SelectedIndexChanged
        If Val(cboNoOfEmployer.Text) >= 1 Then
            Dim i As Integer
            If Val(cboNoOfEmployer.Text) < sprSalaryDetails_Sheet1.ColumnCount Then
                For i = 1 To sprSalaryDetails_Sheet1.ColumnCount - 1
                    sprSalaryDetails_Sheet1.Columns(i).Visible = False
                Next
                For i = 1 To Val(cboNoOfEmployer.Text)
                    sprSalaryDetails_Sheet1.Columns(i).Visible = True
                Next
            Else
                i = Val(cboNoOfEmployer.Text) - Val(sprSalaryDetails_Sheet1.ColumnCount - 1)
                If i > 0 Then
                    sprSalaryDetails_Sheet1.Columns.Add((sprSalaryDetails_Sheet1.ColumnCount - 1), i)
                End If
            End If
        End If
        AddEmployerList()
    End Sub

    ''' <summary>
    ''' Spreads the taxable part of gratuity, voluntary retirement or commuted pension over earlier
    ''' years. Row 0 of each year column gets that year's returned income and row 1 gets the share.
    ''' Tax on row 2 then goes into row 3, a capped amount into row 4 and a percentage charge into
    ''' row 7.
    ''' </summary>
    Private Sub btnLoadPYTaxableIncome_Click(sender As Object, e As EventArgs) Handles btnLoadPYTaxableIncome.Click
        ' Any runtime error below is logged and reported and the method exits, so cells already
        ' filled stay as they are.
        On Error GoTo PROC_ERR
        Dim dtPYReturn As DataTable
        Dim PYTaxIncome As Double
        If chkGratuity.Checked = True Or chkVRS.Checked = True Or Val(txtPenCommutedNGovt.Text) > 0 Then
            btnCompute_Click(sender, e)
            ' btnCompute_Click runs first, then the three receipts are netted against the three
            ' exemption fields. Fifteen or more years of service splits the result over three
            ' years, otherwise over two. For example, 900000 over 16 years gives 300000 a year.
            dblTaxableCompensation = Val(txtGratuityRec.Text) + Val(txtVRSAmt.Text) + Val(txtPenTotal.Text) - (dblGratuityExempt + dblVRSAmtExempt + dblPensionExempt)
            If Val(txtPeriodServiceY.Text) >= 15 Or Val(txtVRSCompletedYrsOfSrv.Text) >= 15 Then
                PYTaxIncome = dblTaxableCompensation / 3
            Else
                PYTaxIncome = dblTaxableCompensation / 2
            End If
        End If
        Dim RemainTaxable As Double = 0
        strSql = "Select ReturnedIncome,AY From TaxDetails Where AssesseeNo = " & intAssesseeNo.ToString & ";"
        dtPYReturn = GetTable(strSql)
        If Val(txtPeriodServiceY.Text) >= 15 Or Val(txtVRSCompletedYrsOfSrv.Text) >= 15 Then
            ' The headers come from strAYLeft, but rows are matched against strAY. Val stops at
            ' the first non-digit, so with "2020-21" Val gives 2020, and the built key is "2017" &
            ' "-" & "18" = "2017-18".
            sprCompensation_Sheet1.ColumnHeader.Columns(1).Label = Val(strAYLeft) - 3 & "-" & Microsoft.VisualBasic.Right(Val((Val(strAYLeft) - 2)), 2)
            For i As Int16 = 0 To dtPYReturn.Rows.Count - 1
                If dtPYReturn.Rows(i).Item("AY").ToString() = (Val(strAY) - 3).ToString() & "-" & Microsoft.VisualBasic.Right((Val(strAY) - 2).ToString, 2).ToString() Then
                    sprCompensation_Sheet1.Cells(0, 1).Text = Val(dtPYReturn.Rows(i).Item("ReturnedIncome").ToString())
                    Exit For
                End If
            Next
            sprCompensation_Sheet1.Cells(1, 1).Text = PYTaxIncome
        Else
            ' With fewer than fifteen years, the oldest year column is hidden only when gratuity
            ' is checked.
            If chkGratuity.Checked = True Then
                sprCompensation_Sheet1.Columns(1).Visible = False
            End If
        End If
        RemainTaxable = 0
        sprCompensation_Sheet1.ColumnHeader.Columns(2).Label = Val(strAYLeft) - 2 & "-" & Microsoft.VisualBasic.Right((Val((Val(strAYLeft) - 1))), 2)
        For i As Int16 = 0 To dtPYReturn.Rows.Count - 1
            If dtPYReturn.Rows(i).Item("AY").ToString() = (Val(strAY) - 2).ToString() & "-" & Microsoft.VisualBasic.Right((Val(strAY) - 1).ToString, 2) Then
                sprCompensation_Sheet1.Cells(0, 2).Text = Val(dtPYReturn.Rows(i).Item("ReturnedIncome").ToString())
                Exit For
            End If
        Next
        sprCompensation_Sheet1.Cells(1, 2).Text = PYTaxIncome
        sprCompensation_Sheet1.ColumnHeader.Columns(3).Label = Val(strAYLeft) - 1 & "-" & Microsoft.VisualBasic.Right(Val((Val(strAYLeft))), 2)
        For i As Int16 = 0 To dtPYReturn.Rows.Count - 1
            ' The most recent year is matched directly against strPrevAY rather than being built
            ' from strAY.
            If dtPYReturn.Rows(i).Item("AY").ToString() = strPrevAY Then
                sprCompensation_Sheet1.Cells(0, 3).Text = Val(dtPYReturn.Rows(i).Item("ReturnedIncome").ToString())
                Exit For
            End If
        Next
        sprCompensation_Sheet1.Cells(1, 3).Value = PYTaxIncome
        Dim tmpAY As String
        Dim taxSlabAndRate() As DataRow
        Dim indiTax As Double
        Dim catCode As String
        tmpAY = ""
        ' Covers every year column. A header of a single space skips the tax work for that column,
        ' but CategoryCode still runs.
        For i As Int16 = 1 To sprCompensation_Sheet1.ColumnCount - 1
            tmpAY = sprCompensation_Sheet1.ColumnHeader.Columns(i).Label
            If tmpAY <> " " Then
                Call CheckSeniorCitizen(tmpAY, frmAssesseeIndex.txtDOB.Text)
            End If
            catCode = CategoryCode()
            If tmpAY <> " " Then
                If dtTaxRate.Rows.Count < 0 Then
                    strSql = "Select * From TaxRate"
                    dtTaxRate = GetTable(strSql)
                End If
                taxSlabAndRate = dtTaxSlabAndRate.Select("AY='" & tmpAY & "'")
                ' The slab lookup needs at least one TaxRate row for this year. If none exists,
                ' indexing element 0 fails and the error handler ends the method.
                indiTax = CalcIndividualTax(tmpAY, strResStatus, Val(sprCompensation_Sheet1.Cells(2, i).Value), taxSlabAndRate(0), catCode, frmAssesseeIndex.txtGender.Text)
                sprCompensation_Sheet1.Cells(3, i).Value = indiTax
                If indiTax > 0 Then
                    ' Row 4 takes the tax up to a per-year cap when income is at or below that
                    ' year's limit, and 0 above it. For example, in 2018-19 an income of 300000
                    ' with tax 4000 gives 2500, while an income of 400000 gives 0. For years not
                    ' listed, row 4 is left unchanged.
                    Select Case tmpAY
                        Case "2018-19"
                            If Val(sprCompensation_Sheet1.Cells(2, i).Value) <= 350000 Then
                                sprCompensation_Sheet1.Cells(4, i).Value = If(indiTax > 2500, 2500, indiTax)
                            Else
                                sprCompensation_Sheet1.Cells(4, i).Value = 0
                            End If
                        Case "2017-18", "2016-17"
                            If Val(sprCompensation_Sheet1.Cells(2, i).Value) <= 500000 Then
                                sprCompensation_Sheet1.Cells(4, i).Value = If(indiTax > 5000, 5000, indiTax)
                            Else
                                sprCompensation_Sheet1.Cells(4, i).Value = 0
                            End If
                        Case "2014-15", "2015-16"
                            If Val(sprCompensation_Sheet1.Cells(2, i).Value) <= 500000 Then
                                sprCompensation_Sheet1.Cells(4, i).Value = If(indiTax > 2000, 2000, indiTax)
                            Else
                                sprCompensation_Sheet1.Cells(4, i).Value = 0
                            End If
                    End Select
                    ' This is a text comparison, which orders the years correctly because they
                    ' share the "YYYY-YY" form. For example, tax 12000 minus a row-4 value of
                    ' 2000, at 4%, gives 400.
                    If strAY >= "2019-20" Then
                        sprCompensation_Sheet1.Cells(7, i).Value = Math.Round((indiTax - Val(sprCompensation_Sheet1.Cells(4, i).Value)) * 0.04)
                    Else
                        sprCompensation_Sheet1.Cells(7, i).Value = Math.Round((indiTax - Val(sprCompensation_Sheet1.Cells(4, i).Value)) * 0.03)
                    End If
                Else
                    ' With no tax, only row 7 is zeroed; row 4 keeps whatever it held.
                    sprCompensation_Sheet1.Cells(7, i).Value = 0
                End If
            End If
        Next
PROC_EXIT:
        Exit Sub
PROC_ERR:
        LogError("frmSalary - btnLoadPYTaxableIncome_Click")
        ReportErrors()
        Resume PROC_EXIT
    End Sub

    Private Sub chkCompensation_CheckedChanged(sender As Object, e As EventArgs) Handles chkCompensation.CheckedChanged
        If chkCompensation.Checked = True Then
            sprCompensation.Enabled = True
            ' Labels the three columns with the same year strings that
            ' btnLoadPYTaxableIncome_Click writes.
            sprCompensation_Sheet1.ColumnHeader.Columns(1).Label = Val(strAYLeft) - 3 & "-" & Microsoft.VisualBasic.Right(Val((Val(strAYLeft) - 2)), 2)
            sprCompensation_Sheet1.ColumnHeader.Columns(2).Label = Val(strAYLeft) - 2 & "-" & Microsoft.VisualBasic.Right(Val((Val(strAYLeft) - 1)), 2)
            sprCompensation_Sheet1.ColumnHeader.Columns(3).Label = Val(strAYLeft) - 1 & "-" & Microsoft.VisualBasic.Right(Val((Val(strAYLeft))), 2)
        Else
            sprCompensation.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Adds up column 7 of every house-rent row, floors the total at 0, and writes it into the
    ''' matching allowance row as the exempt amount. The taxable amount is then column 3 minus that
    ''' total. Matching ignores case, and every matching row gets the same figure.
    ''' </summary>
    Private Sub sprHRA_Change(sender As Object, e As ChangeEventArgs) Handles sprHRA.Change
        Dim totHRAexempt As Double
        For i As Integer = 0 To sprHRA_Sheet1.NonEmptyRowCount - 1
            totHRAexempt = totHRAexempt + Val(sprHRA_Sheet1.Cells(i, 7).Value)
        Next
        For i As Integer = 0 To sprAllowance_Sheet1.NonEmptyRowCount - 1
            If UCase(sprAllowance_Sheet1.Cells(i, 0).Text) = "HOUSE RENT ALLOWANCE" Then
                If totHRAexempt < 0 Then totHRAexempt = 0
                sprAllowance_Sheet1.Cells(i, 4).Value = totHRAexempt
                sprAllowance_Sheet1.Cells(i, 5).Value = Val(sprAllowance_Sheet1.Cells(i, 3).Value) - totHRAexempt
            End If
        Next
    End Sub

    Private Sub txtOtherPerkAmt_GotFocus(sender As Object, e As EventArgs) Handles txtOtherPerkAmt.GotFocus
        ' Clears the "Amount" placeholder so the user types into an empty box.
        If txtOtherPerkAmt.Text = "Amount" Then txtOtherPerkAmt.Text = ""
    End Sub

    Private Sub txtOtherPerkAmt_LostFocus(sender As Object, e As EventArgs) Handles txtOtherPerkAmt.LostFocus
        ' Only "0" brings the placeholder back; an emptied box stays empty.
        If txtOtherPerkAmt.Text = "0" Then txtOtherPerkAmt.Text = "Amount"
    End Sub

    Private Sub sprAllowance_LeaveCell(sender As Object, e As LeaveCellEventArgs) Handles sprAllowance.LeaveCell
        flagForOther = False
    End Sub

    Private Sub chkGiftCheck()
        ' The gift amount is enabled exactly while the box is checked, on both check and uncheck.
        ' The toggle helpers below work the same way.
        If chkGiftPerk.Checked Then
            Label45.Enabled = True
            txtGiftPerkAmt.Enabled = True
        Else
            Label45.Enabled = False
            txtGiftPerkAmt.Enabled = False
        End If
    End Sub

    Private Sub chkGiftPerk_CheckedChanged(sender As Object, e As EventArgs) Handles chkGiftPerk.CheckedChanged
        Call chkGiftCheck()
    End Sub

    Private Sub chkLeaveSalCheck()
        If chkLeaveSalEncash.Checked Then
            rdoLeaveSalNonGovt.Enabled = True
            rdoLeaveSalGovt.Enabled = True
            txtRetireLeaveSal.Enabled = True
            txtSalFor10MBefRet1.Enabled = True
            txtLeaveDaysPerYear.Enabled = True
            txtServiceRend.Enabled = True
            txtLeaveAvailed.Enabled = True
        Else
            rdoLeaveSalNonGovt.Enabled = False
            rdoLeaveSalGovt.Enabled = False
            txtRetireLeaveSal.Enabled = False
            txtSalFor10MBefRet1.Enabled = False
            txtLeaveDaysPerYear.Enabled = False
            txtServiceRend.Enabled = False
            txtLeaveAvailed.Enabled = False
        End If
    End Sub

    Private Sub chkLeaveSalEncash_CheckedChanged(sender As Object, e As EventArgs) Handles chkLeaveSalEncash.CheckedChanged
        Call chkLeaveSalCheck()
    End Sub

    Private Sub chkProfitLieuCheck()
        If chkProfitInLieuOfSalary.Checked Then
            txtProfitInLieuOfSalary.Enabled = True
            txtProfitInLieuOfSalaryAmt.Enabled = True
        Else
            txtProfitInLieuOfSalary.Enabled = False
            txtProfitInLieuOfSalaryAmt.Enabled = False
        End If
    End Sub

    Private Sub chkProfitInLieuOfSalary_CheckedChanged(sender As Object, e As EventArgs) Handles chkProfitInLieuOfSalary.CheckedChanged
        Call chkProfitLieuCheck()
    End Sub

    Private Sub chkGratuityCheck()
        ' Disabling leaves the text in place, so btnLoadPYTaxableIncome_Click still reads
        ' txtPeriodServiceY when gratuity is unchecked.
        If chkGratuity.Checked Then
            rdoGratuityGA1972.Enabled = True
            rdoGratuityGovt.Enabled = True
            rdoGratuityOtherEmp.Enabled = True
            txtGratuityRec.Enabled = True
            txtSalDrawnBefore.Enabled = True
            txtPeriodServiceY.Enabled = True
            txtPeriodServiceM.Enabled = True
        Else
            rdoGratuityGA1972.Enabled = False
            rdoGratuityGovt.Enabled = False
            rdoGratuityOtherEmp.Enabled = False
            txtGratuityRec.Enabled = False
            txtSalDrawnBefore.Enabled = False
            txtPeriodServiceY.Enabled = False
            txtPeriodServiceM.Enabled = False
        End If
    End Sub

    Private Sub chkGratuity_CheckedChanged(sender As Object, e As EventArgs) Handles chkGratuity.CheckedChanged
        Call chkGratuityCheck()
    End Sub

    Private Sub chkVRSCheck()
        ' txtVRSCompletedYrsOfSrv likewise keeps its value when disabled and still counts toward
        ' the fifteen-year test.
        If chkVRS.Checked Then
            txtVRSAmt.Enabled = True
            txtVRSCompletedYrsOfSrv.Enabled = True
            txtVRSBalMonOfSrv.Enabled = True
            txtVRSLastSalary.Enabled = True
            txtVRSAge.Enabled = True
        Else
            txtVRSAmt.Enabled = False
            txtVRSCompletedYrsOfSrv.Enabled = False
            txtVRSBalMonOfSrv.Enabled = False
            txtVRSLastSalary.Enabled = False
            txtVRSAge.Enabled = False
        End If
    End Sub

    Private Sub chkVRS_CheckedChanged(sender As Object, e As EventArgs) Handles chkVRS.CheckedChanged
        Call chkVRSCheck()
    End Sub

    Private Sub sprAllowance_MouseDown(sender As Object, e As MouseEventArgs) Handles sprAllowance.MouseDown
        ' Records the last clicked grid; the Delete handlers remove rows from this grid, not from
        ' the sender.
        activeSpread = sprAllowance
    End Sub

    Private Sub sprHRA_MouseDown(sender As Object, e As MouseEventArgs) Handles sprHRA.MouseDown
        activeSpread = sprHRA
    End Sub

    Private Sub sprAssetUsePerk_MouseDown(sender As Object, e As MouseEventArgs) Handles sprAssetUsePerk.MouseDown
        activeSpread = sprAssetUsePerk
    End Sub

    Private Sub sprAssetPerk_MouseDown(sender As Object, e As MouseEventArgs) Handles sprAssetPerk.MouseDown
        activeSpread = sprAssetPerk
    End Sub

    Private Sub sprAllowance_KeyDown(sender As Object, e As KeyEventArgs) Handles sprAllowance.KeyDown
        ' Key value 46 is Keys.Delete.
        If e.KeyValue = 46 Then DeleteRows(activeSpread)
    End Sub

    Private Sub sprHRA_KeyDown(sender As Object, e As KeyEventArgs) Handles sprHRA.KeyDown
        ' After deleting, the house-rent totals are recomputed so the allowance grid no longer
        ' counts the removed rows.
        If e.KeyValue = 46 Then
            DeleteRows(activeSpread)
            sprHRA_Change(Nothing, Nothing)
        End If
    End Sub

    Private Sub sprAssetPerk_KeyDown(sender As Object, e As KeyEventArgs) Handles sprAssetPerk.KeyDown
        If e.KeyValue = 46 Then DeleteRows(activeSpread)
    End Sub
End Class
