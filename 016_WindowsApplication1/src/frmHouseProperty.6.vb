' Handles the house-property form's navigation, its tenant and borrowed-capital-interest panels,
' and an interest-before-construction calculation. Most handlers read or write the first sheet of
' the main grid sprHP at fixed row numbers. colNo is used both as the column in that sheet and as
' the HPNo key in the database. Both save buttons follow one pattern: delete the rows for this
' assessee, assessment year and property, reload the now empty selection, add one row per grid
' line and send it back through UpdateDataSet.
Imports FarPoint.Win.Spread
Imports FarPoint.Win

Partial Public Class frmHouseProperty
    Inherits System.Windows.Forms.Form

    Private Sub btnTaxDetails_Click(sender As Object, e As EventArgs) Handles btnTaxDetails.Click
        ' The shared blnCntrl flag is set before either TsbNext_Click call runs, and picNext_Click
        ' clears it again; the form is then hidden rather than closed, so its state is kept.
        blnCntrl = True
        TsbNext_Click(sender, e)
        frmDeduction.Show()
        frmDeduction.BringToFront()
        frmDeduction.TsbNext_Click(sender, e)
        Me.Visible = False
    End Sub

    Private Sub picNext_Click(sender As Object, e As EventArgs) Handles picNext.Click
        ' Toggles the control strip; showing it also resizes it to 955 by 42 and brings it above
        ' sibling controls.
        If grbCrtl.Visible = True Then
            grbCrtl.Visible = False
            blnCntrl = False
        Else
            grbCrtl.Visible = True
            grbCrtl.Size = New Point(955, 42)
            grbCrtl.BringToFront()
        End If
    End Sub
    ''' <summary>
    ''' Every button's hover and leave events go to the shared MouseHoverEvent and MouseLeaveEvent
    ''' with the button as sender.
    ''' </summary>
    Private Sub btnBusiness_MouseHover(sender As Object, e As EventArgs) Handles btnBusiness.MouseHover
        MouseHoverEvent(sender)
    End Sub

    Private Sub btnBusiness_MouseLeave(sender As Object, e As EventArgs) Handles btnBusiness.MouseLeave
        MouseLeaveEvent(sender)
    End Sub
    Private Sub btnCG_MouseHover(sender As Object, e As EventArgs) Handles btnCG.MouseHover
        MouseHoverEvent(sender)
    End Sub
    Private Sub btnCG_MouseLeave(sender As Object, e As EventArgs) Handles btnCG.MouseLeave
        MouseLeaveEvent(sender)
    End Sub

    Private Sub btnDeduction_MouseHover(sender As Object, e As EventArgs) Handles btnDeduction.MouseHover
        MouseHoverEvent(sender)
    End Sub

    Private Sub btnDeduction_MouseLeave(sender As Object, e As EventArgs) Handles btnDeduction.MouseLeave
        MouseLeaveEvent(sender)
    End Sub
    Private Sub btnHP_MouseHover(sender As Object, e As EventArgs) Handles btnHP.MouseHover
        MouseHoverEvent(sender)
    End Sub

    Private Sub btnHP_MouseLeave(sender As Object, e As EventArgs) Handles btnHP.MouseLeave
        MouseLeaveEvent(sender)
    End Sub

    Private Sub btnOS_MouseHover(sender As Object, e As EventArgs) Handles btnOS.MouseHover
        MouseHoverEvent(sender)
    End Sub

    Private Sub btnOS_MouseLeave(sender As Object, e As EventArgs) Handles btnOS.MouseLeave
        MouseLeaveEvent(sender)
    End Sub

    Private Sub btnPre_MouseHover(sender As Object, e As EventArgs) Handles btnPre.MouseHover
        MouseHoverEvent(sender)
    End Sub
    Private Sub btnPre_MouseLeave(sender As Object, e As EventArgs) Handles btnPre.MouseLeave
        MouseLeaveEvent(sender)
    End Sub

    Private Sub btnSalary_MouseHover(sender As Object, e As EventArgs) Handles btnSalary.MouseHover
        MouseHoverEvent(sender)
    End Sub

    Private Sub btnSalary_MouseLeave(sender As Object, e As EventArgs) Handles btnSalary.MouseLeave
        MouseLeaveEvent(sender)
    End Sub
    Private Sub btnTaxDetails_MouseHover(sender As Object, e As EventArgs) Handles btnTaxDetails.MouseHover
        MouseHoverEvent(sender)
    End Sub
    Private Sub btnTaxDetails_MouseLeave(sender As Object, e As EventArgs) Handles btnTaxDetails.MouseLeave
        MouseLeaveEvent(sender)
    End Sub

    Private Sub cboNoOfProperty_Leave(sender As Object, e As EventArgs) Handles cboNoOfProperty.Leave
        ' After the property-count combo is left, focus moves to row 0, column 1 of the main
        ' sheet.
        sprHP_Sheet1.SetActiveCell(0, 1)
    End Sub

    Private Sub GroupBox1_VisibleChanged(sender As Object, e As EventArgs) Handles GroupBox1.VisibleChanged
        ' Runs on both show and hide, putting the active cell on row 8 of the current column.
        sprHP_Sheet1.SetActiveCell(8, sprHP_Sheet1.ActiveColumnIndex)
    End Sub
    ''' <summary>
    ''' Works on the active column: row 22 holds an entered interest, row 23 the capital borrowed,
    ''' row 24 the rate (a "%" may be typed), row 25 the acquisition date and row 26 the
    ''' construction date.
    ''' </summary>
    Private Function CalcPreInterest() As Long
        ' An entered interest above zero is returned unchanged when either date is missing;
        ' otherwise the interest is computed from the loan.
        If Val(sprHP_Sheet1.Cells(22, sprHP_Sheet1.ActiveColumnIndex).Text) > 0 And (sprHP_Sheet1.Cells(25, sprHP_Sheet1.ActiveColumnIndex).Text = "" Or sprHP_Sheet1.Cells(26, sprHP_Sheet1.ActiveColumnIndex).Text = "") Then
            CalcPreInterest = Val(sprHP_Sheet1.Cells(22, sprHP_Sheet1.ActiveColumnIndex).Text)
        Else
            Dim txtCapBorrowed As Double
            Dim txtRateOfInt As Double
            Dim AcqDate As Date
            Dim ConstDate As Date
            txtCapBorrowed = Val(sprHP_Sheet1.Cells(23, sprHP_Sheet1.ActiveColumnIndex).Text)
            ' With no capital borrowed the function returns its default of 0.
            If txtCapBorrowed > 0 Then
                txtRateOfInt = Val(Replace(sprHP_Sheet1.Cells(24, sprHP_Sheet1.ActiveColumnIndex).Text, "%", "").Trim)
                If sprHP_Sheet1.Cells(25, sprHP_Sheet1.ActiveColumnIndex).Text <> "" Then AcqDate = Format(CDate(sprHP_Sheet1.Cells(25, sprHP_Sheet1.ActiveColumnIndex).Text), "dd/MM/yyyy")
                If sprHP_Sheet1.Cells(26, sprHP_Sheet1.ActiveColumnIndex).Text <> "" Then ConstDate = Format(CDate(sprHP_Sheet1.Cells(26, sprHP_Sheet1.ActiveColumnIndex).Text), "dd/MM/yyyy")

                Dim dt31 As Date
                dt31 = ConstDate
                ' dt31 becomes the 31 March before the construction date's April-to-March year:
                ' 15/06/2020 gives 31/03/2020, and 10/02/2020 gives 31/03/2019.
                If dt31.Month > 3 Then
                    dt31 = DateValue(Format(CDate("31/03/" & Str(Year(dt31))), "dd/MM/yyyy"))
                Else
                    dt31 = DateValue(Format(CDate("31/03/" & Str(Year(dt31) - 1)), "dd/MM/yyyy"))
                End If
                Dim dtMin As Date
                dtMin = dt31
                Dim DaysCnt As Integer
                ' Days are counted inclusively, up to dt31 when acquisition is earlier and
                ' otherwise up to the construction date. Example: acquired 01/04/2018 and built
                ' 15/06/2020 gives 730 + 1 = 731 days.
                If dtMin > AcqDate Then
                    DaysCnt = DateDiff("d", AcqDate, dtMin)
                    DaysCnt += 1
                Else
                    DaysCnt = DateDiff("d", AcqDate, ConstDate)
                    DaysCnt += 1
                End If
                ' Simple interest per day on a 365-day year: 100000 at 10 for 731 days gives
                ' 100000 × 10/365 × 731 / 100 = 20027.4, rounded to 20027.
                CalcPreInterest = Math.Round(txtCapBorrowed * (txtRateOfInt / 365) * DaysCnt / 100)
            End If
        End If
    End Function

    Private Sub TsbHome_Click(sender As Object, e As EventArgs) Handles TsbHome.Click
        ' The index form is made visible again and this form is only hidden, so reopening it keeps
        ' the entered data.
        frmAssesseeIndex.Visible = True
        frmAssesseeIndex.BringToFront()
        Me.Visible = False
    End Sub

    Private Sub picPreviousData_Click(sender As Object, e As EventArgs) Handles picPreviousData.Click
        frmPreviousYearData.Show()
        frmPreviousYearData.BringToFront()
    End Sub
    Private Sub btnTenatClose_Click(sender As Object, e As EventArgs) Handles btnTenatClose.Click
        grbTenant.Visible = False
    End Sub

    Private Sub btnTenantSave_Click(sender As Object, e As EventArgs) Handles btnTenantSave.Click
        ' Any runtime error jumps to L1, which logs and reports it and then leaves through L0, so
        ' the panel stays open and no success message appears.
        On Error GoTo L1
        Dim dt As New DataTable
        Dim Row As DataRow
        Dim I As Integer

        StrSql = "Delete  FROM HPTenantDetails WHERE  AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' and HPNo=" & colNo.ToString & ""
        RunSql(StrSql)
        ' Run after the delete, this select returns an empty table that has the table's columns,
        ' ready for new rows; the same query is later passed to UpdateDataSet.
        StrSql = "Select * From HPTenantDetails WHERE  AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' and HPNo=" & colNo.ToString & ""
        dt = GetTable(StrSql)

        ' Columns 0 to 3 of each tenant row become name, PAN, Aadhar and TAN, and every row is
        ' stamped with the assessee, year and property keys.
        For I = 0 To sprTenant_Sheet1.NonEmptyRowCount - 1
            Row = dt.NewRow
            Row("AssesseeNo") = intAssesseeNo.ToString
            Row("AY") = strAY
            Row("HPNo") = colNo.ToString
            Row("NameOfTenant") = sprTenant_Sheet1.Cells(I, 0).Text
            Row("PANOfTenant") = sprTenant_Sheet1.Cells(I, 1).Text
            Row("AadharOfTenant") = sprTenant_Sheet1.Cells(I, 2).Text
            Row("TANOfTenant") = sprTenant_Sheet1.Cells(I, 3).Text
            dt.Rows.Add(Row)
        Next I

        UpdateDataSet(StrSql, dt)
        grbTenant.Visible = False
        MsgBox("Data Saved Successfully")
L0:     Exit Sub
L1:     LogError("frmHouseProperty - btnSaveCoOwner_Click")
        ReportErrors()
        Resume L0
    End Sub

    Private Sub sprTenant_Advance(sender As Object, e As AdvanceEventArgs) Handles sprTenant.Advance
        ' Moving forward past the last cell adds a row, so entry can carry on down the grid.
        If e.AdvanceNext Then
            sprTenant_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub btnTenantSave_MouseHover(sender As Object, e As EventArgs) Handles btnTenantSave.MouseHover
        MouseHoverEvent(sender)
    End Sub

    Private Sub btnTenantSave_MouseLeave(sender As Object, e As EventArgs) Handles btnTenantSave.MouseLeave
        MouseLeaveEvent(sender)
    End Sub

    Private Sub btnTenatClose_MouseHover(sender As Object, e As EventArgs) Handles btnTenatClose.MouseHover
        MouseHoverEvent(sender)
    End Sub

    Private Sub btnTenatClose_MouseLeave(sender As Object, e As EventArgs) Handles btnTenatClose.MouseLeave
        MouseLeaveEvent(sender)
    End Sub
    ''' <summary>
    ''' Handles both the arrears-rent and the unrealised-rent boxes, so each edit in either one
    ''' reruns the compute button.
    ''' </summary>
    Private Sub txtArrearsRent_TextChanged(sender As Object, e As EventArgs) Handles txtArrearsRent.TextChanged, txtUnrealisedRent.TextChanged
        btnCompute_Click(sender, e)
    End Sub

    Private Sub TsbReturn_Click(sender As Object, e As EventArgs) Handles TsbReturn.Click
        ' Nothing is passed as sender and args, and these are forwarded on to both TsbNext_Click
        ' handlers.
        btnTaxDetails_Click(Nothing, Nothing)
    End Sub

    Private Sub sprTenant_ComboCloseUp(sender As Object, e As EditorNotifyEventArgs) Handles sprTenant.ComboCloseUp
        ' An item picked in column 0 of the form "name | PAN | Aadhar" is split into columns 0, 1
        ' and 2 with spaces trimmed; an item with only one "|" would make index 2 out of range.
        Dim strItem As String = sprTenant_Sheet1.Cells(e.Row, 0).Text
        If strItem.Contains("|") Then
            sprTenant_Sheet1.Cells(e.Row, 0).Text = Trim(Split(strItem, "|")(0))
            sprTenant_Sheet1.Cells(e.Row, 1).Text = Trim(Split(strItem, "|")(1))
            sprTenant_Sheet1.Cells(e.Row, 2).Text = Trim(Split(strItem, "|")(2))
        End If

    End Sub

    Private Sub sprIntBorrowCap_Advance(sender As Object, e As AdvanceEventArgs) Handles sprIntBorrowCap.Advance
        If e.AdvanceNext Then
            sprIntBorrowCap_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprIntBorrowCap_MouseDown(sender As Object, e As MouseEventArgs) Handles sprIntBorrowCap.MouseDown
        ' Records which grid was last clicked in the shared activeSpread field, for code that
        ' reads it.
        activeSpread = Me.sprIntBorrowCap
    End Sub

    Private Sub sprTenant_MouseDown(sender As Object, e As MouseEventArgs) Handles sprTenant.MouseDown
        activeSpread = Me.sprTenant
    End Sub

    Private Sub btnIntBorrowClose_Click(sender As Object, e As EventArgs) Handles btnIntBorrowClose.Click
        grbBorrowdCapital.Visible = False
    End Sub

    Private Sub btnIntBorrowSave_Click(sender As Object, e As EventArgs) Handles btnIntBorrowSave.Click
        On Error GoTo L1
        Dim dt As New DataTable
        Dim Row As DataRow
        Dim I As Short
        Dim t As Double
        StrSql = "Delete  FROM HPIntBorrowCap WHERE  AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' and HPNo=" & colNo.ToString & ""
        RunSql(StrSql)
        StrSql = "Select * From HPIntBorrowCap WHERE  AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' and HPNo=" & colNo.ToString & ""
        dt = GetTable(StrSql)
        ' t adds up the interest amounts from column 1 while the rows are built; for example,
        ' lines of 12000 and 8000 give 20000.
        t = 0
        For I = 0 To sprIntBorrowCap_Sheet1.NonEmptyRowCount - 1
            Row = dt.NewRow
            Row("AssesseeNo") = intAssesseeNo.ToString
            Row("AY") = strAY
            Row("HPNo") = colNo.ToString
            Row("InterestFrom") = sprIntBorrowCap_Sheet1.Cells(I, 0).Text
            Row("IntAmt") = Val(sprIntBorrowCap_Sheet1.Cells(I, 1).Value)
            t = t + Val(sprIntBorrowCap_Sheet1.Cells(I, 1).Value)
            dt.Rows.Add(Row)
        Next I
        ' A positive total is written to row 20 of this property's column. sprHP_Change is then
        ' called directly with a ChangeEventArgs for that cell, so its follow-on logic runs for
        ' the new value. A total of 0 leaves row 20 as it was.
        If t > 0 Then
            sprHP_Sheet1.Cells(20, colNo).Text = t
            sprHP_Sheet1.SetActiveCell(20, colNo)
            sprHP_Change(New Object, New ChangeEventArgs(New SpreadView(sprHP), 20, colNo))
        End If
        ' The grid total is written before the database update, so it is already shown even if
        ' UpdateDataSet raises an error and control jumps to L1.
        UpdateDataSet(StrSql, dt)
        grbBorrowdCapital.Visible = False
        MsgBox("Data Saved Successfully")
L0:     Exit Sub
L1:     LogError("frmHouseProperty - btnSaveCoOwner_Click")
        ReportErrors()
        Resume L0
    End Sub


End Class
