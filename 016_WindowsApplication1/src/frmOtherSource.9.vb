' Event handlers for a form whose spreadsheet grids hold income figures for one assessee and
' assessment year (intAssesseeNo, strAY). Each MouseDown handler stores the clicked grid in
' activeSpread, and the Delete-key, Ctrl+X and print handlers then act on that stored grid rather
' than on the sender. The immovable-property grid recomputes its difference column and running
' total as it is edited. btnSaveImmovable_Click folds those totals into the other-income grid and
' rewrites the OthIncomeImmovable rows for the assessee and year. The navigation buttons set
' blnCntrl, run TsbNext_Click on this form, and then show another income form and hide this one.
Option Explicit On
Imports System.Data
Imports System.Data.OleDb
Imports System.Windows.Forms

Imports FarPoint

Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread.Model
Partial Public Class frmOtherSource
    Inherits System.Windows.Forms.Form

    Private Sub UpdateRemarkColumn()

    End Sub

    ''' <summary>
    ''' Records the last-clicked grid; the key and print handlers read activeSpread, so a grid's
    ''' shortcuts work on it only after it has been clicked.
    ''' </summary>
    Private Sub sprOthIncome_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles sprOthIncome.MouseDown
        activeSpread = sprOthIncome
    End Sub

    Private Sub sprAINSC_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles sprAINSC.MouseDown
        activeSpread = sprAINSC
    End Sub

    Private Sub sprMinorIncome_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles sprMinorIncome.MouseDown
        activeSpread = sprMinorIncome
    End Sub

    ''' <summary>
    ''' Delete passes activeSpread, not sender, to DeleteRows, so the rows removed belong to
    ''' whichever grid was clicked last.
    ''' </summary>
    Private Sub sprAINSC_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles sprAINSC.KeyDown
        If e.KeyValue = Keys.Delete Then
            DeleteRows(activeSpread)
        End If
    End Sub

    Private Sub sprMinorIncome_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles sprMinorIncome.KeyDown
        If e.KeyValue = Keys.Delete Then
            DeleteRows(activeSpread)
        ElseIf e.KeyValue = Keys.Enter And sprMinorIncome_Sheet1.ActiveColumnIndex = 5 Then
            sprMinorIncome_ButtonClicked(sender, New FarPoint.Win.Spread.EditorNotifyEventArgs(New SpreadView(sprMinorIncome), sprMinorIncome.EditingControl, sprMinorIncome_Sheet1.ActiveRowIndex, sprMinorIncome_Sheet1.ActiveColumnIndex))

        End If
    End Sub

    Private Sub ToolStripMenuItem3_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem3.Click
        Dim strExtraText As String
        ' The header is built only when the AINSC grid is active; for any other grid strExtraText
        ' stays Nothing, and PrintSpr gets no extra text. The header uses Spread print codes: /n
        ' starts a new line, /fz sets the font size to 10 and /fb1 turns bold on, giving the
        ' assessment year, the assessee name and a title on separate lines.
        If activeSpread.Name = "sprAINSC" Then
            strExtraText = "/n/fz" & Chr(34) & "10" & Chr(34) & "/fb1" & "A.Y. " & strAY & "/n/fz" & Chr(34) & "10" & Chr(34) & "/fb1" & "Name: " & strAssesseeName & "/n/n/n/fz" & Chr(34) & "10" & Chr(34) & "/fb1" & "Accrued Interest on NSC /n"
        End If
        PrintSpr(activeSpread, strExtraText, "TaxPro IT")
    End Sub

    Private Sub ToolStripMenuItem4_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem4.Click
        Dim strExtraText As String
        ' Same header logic as the other print menu item, so both menu entries print the active
        ' grid identically.
        If activeSpread.Name = "sprAINSC" Then
            strExtraText = "/n/fz" & Chr(34) & "10" & Chr(34) & "/fb1" & "A.Y. " & strAY & "/n/fz" & Chr(34) & "10" & Chr(34) & "/fb1" & "Name: " & strAssesseeName & "/n/n/n/fz" & Chr(34) & "10" & Chr(34) & "/fb1" & "Accrued Interest on NSC /n"
        End If
        PrintSpr(activeSpread, strExtraText, "TaxPro IT")
    End Sub

    Private Sub sprOthIncome_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles sprOthIncome.KeyPress
        ' Character code 24 is what Ctrl+X produces in KeyPress. It deletes the selected rows of
        ' the active grid, and then CalcTaxableIncome runs so that totals stop counting the
        ' removed rows.
        If e.KeyChar = Convert.ToChar(24) Then
            DeleteRows(activeSpread)
            CalcTaxableIncome()
        End If
    End Sub

    Private Sub btnSaveImmovable_Click(sender As System.Object, e As System.EventArgs) Handles btnSaveImmovable.Click
        grbImmovable.Visible = False
        ' Sums the five amount boxes; Val reads blank or non-numeric text as 0. A total of 50000
        ' or less is stored as 0. For example, 30000 + 25000 = 55000 is kept, while 40000 alone
        ' becomes 0.
        Dim Total As Double = CDbl(Val(txtAmtMoney.Text)) + CDbl(Val(txtAmtImmWoutCon.Text)) + CDbl(Val(txtAmtOthWoutCon.Text)) + CDbl(Val(txtTotalImovable.Text)) + CDbl(Val(txtAmtOthWCon.Text))
        If Val(Total) <= 50000 Then
            Total = 0
        End If
        ' The same total goes into column 5 as text and into column 2 as a value. Column 2 is
        ' arithmetic, so only the Value assignment feeds its calculations.
        sprOthIncome_Sheet1.Cells(intRowNo, 5).Text = CStr(Total)
        'Sequence income is in arithmatic Column so cell value is updated
        sprOthIncome_Sheet1.Cells(intRowNo, 2).Value = Total

        grbImmovable.Visible = False

        Dim dtTable As New DataTable
        Dim dRow As DataRow
        Dim ctr As Int16 = 0
        ' Existing rows for this assessee and year are deleted first, so saving replaces rather
        ' than appends. The Select that follows then returns an empty table carrying the column
        ' schema, ready for new rows.
        StrSql = "delete from OthIncomeImmovable where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        RunSql(StrSql)
        StrSql = "Select * from OthIncomeImmovable where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dtTable = GetTable(StrSql)
        ' Each fixed asset type gets a row only when its amount is positive, so blank or zero
        ' entries leave nothing in the table.
        If Val(txtAmtMoney.Text) > 0 Then
            dRow = dtTable.NewRow
            dRow("AssesseeNo") = intAssesseeNo.ToString
            dRow("AY") = strAY.ToString
            dRow("AssetType") = "Money"
            dRow("Description") = txtDesMoney.Text
            dRow("Difference") = txtAmtMoney.Text
            dtTable.Rows.Add(dRow)
        End If
        If Val(txtAmtImmWoutCon.Text) > 0 Then
            dRow = dtTable.NewRow
            dRow("AssesseeNo") = intAssesseeNo.ToString
            dRow("AY") = strAY.ToString
            dRow("AssetType") = "ImmovableWithoutConsideration"
            dRow("Description") = txtDesImmWoutCon.Text
            dRow("Difference") = txtAmtImmWoutCon.Text
            dtTable.Rows.Add(dRow)
        End If
        If Val(txtAmtOthWoutCon.Text) > 0 Then
            dRow = dtTable.NewRow
            dRow("AssesseeNo") = intAssesseeNo.ToString
            dRow("AY") = strAY.ToString
            dRow("AssetType") = "OthWithoutConsideration"
            dRow("Description") = txtDesOthWoutCon.Text
            dRow("Difference") = txtAmtOthWoutCon.Text
            dtTable.Rows.Add(dRow)
        End If
        ' This row is gated on the fair-value box rather than the amount box. It also stores fair
        ' value and consideration in StampDutyPaid and PurchaseConsideration.
        If Val(txtFairOthWCon.Text) > 0 Then
            dRow = dtTable.NewRow
            dRow("AssesseeNo") = intAssesseeNo.ToString
            dRow("AY") = strAY.ToString
            dRow("AssetType") = "OthInadequateConsideration"
            dRow("Description") = txtDesOthWCon.Text
            dRow("StampDutyPaid") = txtFairOthWCon.Text
            dRow("PurchaseConsideration") = txtConOthWCon.Text
            dRow("Difference") = txtAmtOthWCon.Text
            dtTable.Rows.Add(dRow)
        End If
        ' Every sheet row from 0 to NonEmptyRowCount - 1 becomes a row, and Val turns empty cells
        ' into 0. The AssetType text is written exactly as shown, so any query filtering on it
        ' must match this spelling.
        For ctr = 0 To sprImovableProperty_Sheet1.NonEmptyRowCount - 1
            dRow = dtTable.NewRow
            dRow("AssesseeNo") = intAssesseeNo.ToString
            dRow("AY") = strAY.ToString
            dRow("AssetType") = "ImmovalbleInadequate"
            dRow("Description") = sprImovableProperty_Sheet1.Cells(ctr, 0).Text
            dRow("StampDutyPaid") = Val(sprImovableProperty_Sheet1.Cells(ctr, 1).Value)
            dRow("PurchaseConsideration") = Val(sprImovableProperty_Sheet1.Cells(ctr, 2).Value)
            dRow("Difference") = Val(sprImovableProperty_Sheet1.Cells(ctr, 3).Value)
            dtTable.Rows.Add(dRow)
        Next
        ' StrSql still holds the Select statement at this point, and UpdateDataSet receives it
        ' together with the filled table. CalcTaxableIncome then runs against the updated grid
        ' total.
        UpdateDataSet(StrSql, dtTable)
        CalcTaxableIncome()
    End Sub

    ''' <summary>
    ''' Sets the shared dblNSCIntRate from the issue date in column 0 of the given row, read with
    ''' CDate, so a non-date cell raises an error. Select Case takes the first matching branch, so
    ''' the ascending boundaries act as date ranges. For example, with rdoIXIssue checked,
    ''' 15/06/2013 fails the first two tests and matches &lt; 31/03/2014, giving 8.99. Date literals
    ''' are parsed by DateValue.
    ''' </summary>
    Private Sub CalcAINSCIntRate(ByVal Row As Long)
        Dim dtDate As Date
        If rdoIXIssue.Checked = True Then
            dtDate = CDate(sprAINSC_Sheet1.Cells(Row, 0).Text)
            ' In this series every date from 31/03/2013 onward gets 8.99, because the last three
            ' branches all assign the same rate.
            Select Case dtDate
                Case Is < DateValue("01/04/2012") 'before 01/04/2012 on or before 31/03/2012
                    dblNSCIntRate = "8.89"
                Case Is < DateValue("31/03/2013")  'before 01/04/2012 to 31/03/2013
                    dblNSCIntRate = "9.10"
                Case Is < DateValue("31/03/2014")  'before 01/04/2013 to 31/03/2014
                    dblNSCIntRate = "8.99"
                Case Is < DateValue("31/03/2015")  'before 01/04/2014 to 31/03/2015
                    dblNSCIntRate = "8.99"
                Case Else
                    dblNSCIntRate = "8.99"
            End Select
        Else
            dtDate = CDate(sprAINSC_Sheet1.Cells(Row, 0).Text)
            ' Mixes < and <= boundaries, so a date equal to a <= limit stays in the earlier band.
            ' For example, 14/01/2000 gets 11.831, and 15/05/2016 falls past < 01/04/2016 into <
            ' 30/09/2016, giving 8.1.
            Select Case dtDate
                Case Is < DateValue("01/01/1999")
                    dblNSCIntRate = 12.365
                Case Is <= DateValue("14/01/2000")
                    dblNSCIntRate = 11.831
                Case Is <= DateValue("28/02/2001")
                    dblNSCIntRate = 11.302
                Case Is <= DateValue("28/02/2002")
                    dblNSCIntRate = 9.7252294
                Case Is <= DateValue("28/02/2003")
                    dblNSCIntRate = 9.2015
                Case Is < DateValue("01/12/2011") 'after 01/03/2003 to 01/12/2011 (2802 days) @8.16215%
                    dblNSCIntRate = 8.16215
                Case Is < DateValue("01/04/2012") 'after 01/12/2011 to 01/04/2013 (488 days) @8.58%
                    dblNSCIntRate = 8.58
                Case Is < DateValue("01/04/2013") 'after 01/04/2012 to 01/04/2013 (488 days) @8.78%
                    dblNSCIntRate = 8.78
                Case Is < DateValue("01/04/2016") 'after 01/04/2013 to 01/04/2016 (365 days) @8.68%
                    dblNSCIntRate = 8.68
                Case Is < DateValue("30/09/2016") 'after 01/04/2016 to 30/09/2016 (183 days) @8.1%
                    dblNSCIntRate = 8.1
                Case Is < DateValue("31/03/2017")
                    dblNSCIntRate = 8.0
                Case Is < DateValue("30/06/2017")
                    dblNSCIntRate = 7.9
                Case Is < DateValue("31/12/2017")
                    dblNSCIntRate = 7.8
                Case Is < DateValue("30/09/2018")
                    dblNSCIntRate = 7.6
                Case Is < DateValue("30/06/2019")
                    dblNSCIntRate = 8.0
                Case Is < DateValue("01/04/2020")
                    dblNSCIntRate = 7.9
                Case Else 'after on or after 01/04/2020 (365 days) @6.8%
                    dblNSCIntRate = 6.8
            End Select
        End If
    End Sub

    ''' <summary>
    ''' When the user moves forward past the last cell, a row is appended so entry can continue
    ''' without adding rows by hand.
    ''' </summary>
    Private Sub sprMinorIncome_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprMinorIncome.Advance
        If e.AdvanceNext Then
            sprMinorIncome_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprOthIncomeCommonExpences_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprOthIncomeCommonExpences.Advance
        If e.AdvanceNext Then
            sprOthIncomeCommonExpences_Sheet1.RowCount += 1
        End If
    End Sub

    ''' <summary>
    ''' After a combo selection closes, a Tab keystroke moves focus to the next cell.
    ''' </summary>
    Private Sub sprOthIncomeCommonExpences_ComboCloseUp(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprOthIncomeCommonExpences.ComboCloseUp
        SendKeys.Send("{Tab}")
    End Sub

    Private Sub sprOthIncomeCommonExpences_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles sprOthIncomeCommonExpences.MouseDown
        activeSpread = sprOthIncomeCommonExpences
    End Sub

    ''' <summary>
    ''' Each section button sets blnCntrl and runs this form's TsbNext_Click before opening the
    ''' target form. This form is hidden, not closed, so its state stays available.
    ''' </summary>
    Private Sub btnSalary_Click(sender As System.Object, e As System.EventArgs) Handles btnSalary.Click
        blnCntrl = True
        TsbNext_Click(sender, e)
        frmSalary.Show()
        frmSalary.BringToFront()
        Me.Visible = False
    End Sub

    Private Sub btnBusiness_Click(sender As System.Object, e As System.EventArgs) Handles btnBusiness.Click
        blnCntrl = True
        TsbNext_Click(sender, e)
        frmBusiness.Show()
        frmBusiness.BringToFront()
        Me.Visible = False
    End Sub

    Private Sub btnHP_Click(sender As System.Object, e As System.EventArgs) Handles btnHP.Click
        blnCntrl = True
        TsbNext_Click(sender, e)
        frmHouseProperty.Show()
        frmHouseProperty.BringToFront()
        Me.Visible = False
    End Sub

    Private Sub btnCG_Click(sender As System.Object, e As System.EventArgs) Handles btnCG.Click
        blnCntrl = True
        TsbNext_Click(sender, e)
        ' A plain string comparison works here because years are written in the fixed-width
        ' "YYYY-YY" form. For example, "2020-21" < "2021-22" opens frmCapitalGain19, and "2021-22"
        ' itself opens frmCapitalGain.
        If strAY < "2021-22" Then
            frmCapitalGain19.Show()
            frmCapitalGain19.BringToFront()
        Else
            frmCapitalGain.Show()
            frmCapitalGain.BringToFront()
        End If
        Me.Visible = False
    End Sub

    Private Sub btnDeduction_Click(sender As System.Object, e As System.EventArgs) Handles btnDeduction.Click
        blnCntrl = True
        TsbNext_Click(sender, e)
        frmDeduction.Show()
        frmDeduction.BringToFront()
        Me.Visible = False
    End Sub

    Private Sub btnTaxDetails_Click(sender As System.Object, e As System.EventArgs) Handles btnTaxDetails.Click
        blnCntrl = True
        TsbNext_Click(sender, e)
        frmDeduction.Show()
        frmDeduction.BringToFront()
        ' Beyond showing frmDeduction, this also runs that form's own TsbNext_Click, advancing
        ' past it toward the tax details.
        frmDeduction.TsbNext_Click(sender, e)
        Me.Visible = False
    End Sub

    Private Sub picNext_Click(sender As System.Object, e As System.EventArgs) Handles picNext.Click
        ' Toggles the navigation panel; hiding it also clears blnCntrl, and showing it fixes its
        ' size at 955 by 42 and brings it to the front.
        If grbCrtl.Visible Then
            grbCrtl.Visible = False
            blnCntrl = False
        Else
            grbCrtl.Visible = True
            grbCrtl.Size = New Point(955, 42)
            grbCrtl.BringToFront()
        End If
    End Sub

    ''' <summary>
    ''' All hover and leave handlers pass the button to the shared MouseHoverEvent and
    ''' MouseLeaveEvent routines, so they look the same on every button.
    ''' </summary>
    Private Sub btnBusiness_MouseHover(sender As System.Object, e As System.EventArgs) Handles btnBusiness.MouseHover
        MouseHoverEvent(sender)
    End Sub

    Private Sub btnBusiness_MouseLeave(sender As System.Object, e As System.EventArgs) Handles btnBusiness.MouseLeave
        MouseLeaveEvent(sender)
    End Sub

    Private Sub btnCG_MouseHover(sender As System.Object, e As System.EventArgs) Handles btnCG.MouseHover
        MouseHoverEvent(sender)
    End Sub

    Private Sub btnCG_MouseLeave(sender As System.Object, e As System.EventArgs) Handles btnCG.MouseLeave
        MouseLeaveEvent(sender)
    End Sub

    Private Sub btnDeduction_MouseHover(sender As System.Object, e As System.EventArgs) Handles btnDeduction.MouseHover
        MouseHoverEvent(sender)
    End Sub

    Private Sub btnDeduction_MouseLeave(sender As System.Object, e As System.EventArgs) Handles btnDeduction.MouseLeave
        MouseLeaveEvent(sender)
    End Sub

    Private Sub btnHP_MouseHover(sender As System.Object, e As System.EventArgs) Handles btnHP.MouseHover
        MouseHoverEvent(sender)
    End Sub

    Private Sub btnHP_MouseLeave(sender As System.Object, e As System.EventArgs) Handles btnHP.MouseLeave
        MouseLeaveEvent(sender)
    End Sub

    Private Sub btnOS_MouseHover(sender As System.Object, e As System.EventArgs) Handles btnOS.MouseHover
        MouseHoverEvent(sender)
    End Sub

    Private Sub btnOS_MouseLeave(sender As System.Object, e As System.EventArgs) Handles btnOS.MouseLeave
        MouseLeaveEvent(sender)
    End Sub

    Private Sub btnSalary_MouseHover(sender As System.Object, e As System.EventArgs) Handles btnSalary.MouseHover
        MouseHoverEvent(sender)
    End Sub

    Private Sub btnSalary_MouseLeave(sender As System.Object, e As System.EventArgs) Handles btnSalary.MouseLeave
        MouseLeaveEvent(sender)
    End Sub

    Private Sub btnSaveImmovable_MouseHover(sender As System.Object, e As System.EventArgs) Handles btnSaveImmovable.MouseHover
        MouseHoverEvent(sender)
    End Sub

    Private Sub btnSaveImmovable_MouseLeave(sender As System.Object, e As System.EventArgs) Handles btnSaveImmovable.MouseLeave
        MouseLeaveEvent(sender)
    End Sub

    Private Sub btnTaxDetails_MouseHover(sender As System.Object, e As System.EventArgs) Handles btnTaxDetails.MouseHover
        MouseHoverEvent(sender)
    End Sub

    Private Sub btnTaxDetails_MouseLeave(sender As System.Object, e As System.EventArgs) Handles btnTaxDetails.MouseLeave
        MouseLeaveEvent(sender)
    End Sub

    Private Sub sprImovableProperty_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprImovableProperty.Advance
        If e.AdvanceNext Then
            sprImovableProperty_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprImovableProperty_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprImovableProperty.Change
        Dim row As Int16
        ' The total is reset before the loop and rebuilt from every row, so repeated change events
        ' do not add up twice.
        txtTotalImovable.Text = CStr(0)
        For row = 0 To sprImovableProperty_Sheet1.NonEmptyRowCount - 1
            ' Years compare as strings, as in btnCG_Click. From 2021-22 the tolerance is 10% of
            ' column 2 (rounded); from 2019-20 it is 5%; earlier years have no tolerance. Within
            ' tolerance the first branch sets column 3. Beyond it, column 3 is column 1 minus
            ' column 2. For example, column 2 = 100000 gives a 10% limit of 110000, and column 1 =
            ' 120000 then yields 20000.
            If strAY >= "2021-22" Then
                If Val(sprImovableProperty_Sheet1.Cells(row, 1).Value) <= Math.Round(Val(sprImovableProperty_Sheet1.Cells(row, 2).Value) * 1.1) Then
                    sprImovableProperty_Sheet1.Cells(row, 3).Value = Val(sprImovableProperty_Sheet1.Cells(row, 2).Value) - Val(sprImovableProperty_Sheet1.Cells(row, 2).Value)
                Else
                    sprImovableProperty_Sheet1.Cells(row, 3).Value = Val(sprImovableProperty_Sheet1.Cells(row, 1).Value) - Val(sprImovableProperty_Sheet1.Cells(row, 2).Value)
                End If
            ElseIf strAY >= "2019-20" Then
                If Val(sprImovableProperty_Sheet1.Cells(row, 1).Value) <= Math.Round(Val(sprImovableProperty_Sheet1.Cells(row, 2).Value) * 1.05) Then
                    sprImovableProperty_Sheet1.Cells(row, 3).Value = Val(sprImovableProperty_Sheet1.Cells(row, 2).Value) - Val(sprImovableProperty_Sheet1.Cells(row, 2).Value)
                Else
                    sprImovableProperty_Sheet1.Cells(row, 3).Value = Val(sprImovableProperty_Sheet1.Cells(row, 1).Value) - Val(sprImovableProperty_Sheet1.Cells(row, 2).Value)
                End If
            Else
                sprImovableProperty_Sheet1.Cells(row, 3).Value = Val(sprImovableProperty_Sheet1.Cells(row, 1).Value) - Val(sprImovableProperty_Sheet1.Cells(row, 2).Value)
            End If
            ' A negative difference is shown as 0 through Text. The sum on the next line reads
            ' Value, so it relies on the Text assignment also changing Value.
            If Val(sprImovableProperty_Sheet1.Cells(row, 3).Value) < 0 Then sprImovableProperty_Sheet1.Cells(row, 3).Text = CStr(0)
            txtTotalImovable.Text = CStr(CDbl(Val(txtTotalImovable.Text)) + Val(sprImovableProperty_Sheet1.Cells(row, 3).Value))
        Next
    End Sub

    Private Sub picPreviousData_Click(sender As System.Object, e As System.EventArgs) Handles picPreviousData.Click
        frmPreviousYearData.Show()
        frmPreviousYearData.BringToFront()
    End Sub

    Private Sub btnRecalculate_Click(sender As System.Object, e As System.EventArgs) Handles btnRecalculate.Click
        Dim row As Int32
        ' The total is reset before recalculating, so pressing the button again does not double
        ' it.
        txtNSCAccruedInt.Text = CStr(0)
        For row = 0 To sprAINSC_Sheet1.NonEmptyRowCount - 1
            ' Column 2 is refreshed only when column 0 holds a valid date; column 3 comes from
            ' CalcAINSC for every row regardless.
            If IsDate(sprAINSC_Sheet1.Cells(row, 0).Text) = True Then
                sprAINSC_Sheet1.Cells(row, 2).Value = CalcYrOfAccrualOfNSC(CDate(sprAINSC_Sheet1.Cells(row, 0).Text))
            End If
            sprAINSC_Sheet1.Cells(row, 3).Value = CalcAINSC(row)
        Next
        'This is to calculate Total
        For row = 0 To sprAINSC_Sheet1.NonEmptyRowCount - 1
            txtNSCAccruedInt.Text = CStr(Val(txtNSCAccruedInt.Text) + Val(sprAINSC_Sheet1.Cells(row, 3).Value))
        Next
    End Sub

    Private Sub sprMinorIncome_ComboCloseUp(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprMinorIncome.ComboCloseUp
        SendKeys.Send("{Tab}")
    End Sub

    Private Sub sprImovableProperty_ComboCloseUp(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprImovableProperty.ComboCloseUp
        SendKeys.Send("{Tab}")
    End Sub

    Private Sub sprImovableProperty_EditChange(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprImovableProperty.EditChange
        ' Recomputes differences and the total while a cell is still being typed in, not only
        ' after the edit is committed. Passing Nothing works because the Change handler never
        ' reads its arguments.
        sprImovableProperty_Change(Nothing, Nothing)
    End Sub

    Private Sub sprImovableProperty_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles sprImovableProperty.MouseDown
        activeSpread = sprImovableProperty
    End Sub

    Private Sub txtOSSubStantial_Click(sender As System.Object, e As System.EventArgs) Handles txtOSSubStantial.Click
        ' strDed is set before Show, so frmDeductionOth already has the category when it appears.
        ' The three text-box handlers differ only in this value.
        frmDeductionOth.strDed = "SubStantial"
        frmDeductionOth.Show()
        frmDeductionOth.BringToFront()
    End Sub

    Private Sub txtOSSpouseAdequate_Click(sender As System.Object, e As System.EventArgs) Handles txtOSSpouseAdequate.Click
        frmDeductionOth.strDed = "SpouseAdequate"
        frmDeductionOth.Show()
        frmDeductionOth.BringToFront()
    End Sub

    Private Sub txtOSSON_Wife_Click(sender As System.Object, e As System.EventArgs) Handles txtOSSON_Wife.Click
        frmDeductionOth.strDed = "SONs_Wife"
        frmDeductionOth.Show()
        frmDeductionOth.BringToFront()
    End Sub
End Class
