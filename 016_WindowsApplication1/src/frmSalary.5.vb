' Saves and reloads salary data for the assessee and assessment year held in the shared fields
' intAssesseeNo and strAY, and handles this form's toolbar navigation and button hover colours.
' Every save routine follows the same order: delete the existing rows with RunSql, run a select
' with the same filter through GetTable to get an empty table with the right columns, add one
' DataRow per filled grid column or row, then pass the select and table to UpdateDataSet. The load
' routines run the opposite way: they read rows through GetTable and copy them into the grid
' cells, adding grid rows when the data needs more. Errors in the data routines jump to a label
' that logs through ClsError, reports, and leaves the routine.
Partial Public Class frmSalary
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds the SalMain, SalCompensation and NonTaxableSalary records for the current assessee
    ''' and year from the salary and compensation grids. The order matters: each table is deleted
    ''' before its rows are re-added, so a save never appends duplicates.
    ''' </summary>
    Private Sub SaveDataForAllEmployer()

        On Error GoTo L1

        Dim CRD As DataRow
        Dim dtTable As DataTable
        Dim intCnt As Integer
        Dim strPercent As String

        StrSql = "Delete from SalMain where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        RunSql(StrSql)


        ' Runs after the delete with the same filter, so the table comes back with no rows and
        ' serves only as a template for NewRow and for UpdateDataSet.
        StrSql = "select * from SalMain where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dtTable = GetTable(StrSql)

        ' Each grid column from 1 onward is one employer, and column 0 is never saved. The upper
        ' bound is NonEmptyColumnCount - 1, so with four filled columns, columns 1 to 3 are read.
        For intCnt = 1 To sprSalaryDetails_Sheet1.NonEmptyColumnCount - 1

            ' A column is saved only when row 0 holds an employer name, so blank columns between
            ' employers are skipped.
            If sprSalaryDetails_Sheet1.Cells(0, intCnt).Text <> "" Then
                CRD = dtTable.NewRow()
                CRD("AssesseeNo") = intAssesseeNo.ToString
                CRD("AY") = strAY
                ' The employer number is the grid column index, so the employer in column 2 is
                ' stored as "2". The column name is spelled as the table defines it.
                CRD("EmoloyerNo") = intCnt.ToString
                CRD("EmployerName") = sprSalaryDetails_Sheet1.Cells(0, intCnt).Text
                ' The employer id is kept in the name cell's Tag, and 0 is stored when no Tag was
                ' set.
                CRD("EmployerId") = IIf(sprSalaryDetails_Sheet1.Cells(0, intCnt).Tag = Nothing, 0, sprSalaryDetails_Sheet1.Cells(0, intCnt).Tag)
                ' Val turns blank or non-numeric cells into 0, so empty amounts save as zero
                ' instead of failing. Rows 1 to 6 and row 8 are stored, and row 7 is not.
                CRD("BasicAndAllo") = Val(sprSalaryDetails_Sheet1.Cells(1, intCnt).Value)
                CRD("Perquisite") = Val(sprSalaryDetails_Sheet1.Cells(2, intCnt).Value)
                CRD("AllowanceExempt") = Val(sprSalaryDetails_Sheet1.Cells(3, intCnt).Value)
                CRD("ProfTax") = Val(sprSalaryDetails_Sheet1.Cells(4, intCnt).Value)
                CRD("EntAllowances") = Val(sprSalaryDetails_Sheet1.Cells(5, intCnt).Value)
                CRD("TotalTaxableSal") = Val(sprSalaryDetails_Sheet1.Cells(6, intCnt).Value)
                CRD("EmpType") = sprSalaryDetails_Sheet1.Cells(8, intCnt).Text

                ' The standard deduction and the checkbox state are form-wide values, copied
                ' unchanged into every employer's row.
                CRD("StandardDed") = Val(txtStandardDed.Text)
                CRD("RebateRelief") = If(chkStandardDed.Checked, 1, 0)

                dtTable.Rows.Add(CRD)
            End If
        Next

        ' Writes the added rows to SalMain, using the select in StrSql to build the update.
        UpdateDataSet(StrSql, dtTable)


        StrSql = "Delete from SalCompensation where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        RunSql(StrSql)

        ' The rows are ordered by TaxableAY so that a later read sees the years in the grid's
        ' column order.
        StrSql = "Select * from SalCompensation where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' order by TaxableAY"
        dtTable.Clear()
        dtTable = New DataTable
        ' Replaces the SalMain table with a fresh, empty SalCompensation table for the new query.
        dtTable = GetTable(StrSql)

        For intCnt = 1 To 3
            ' The test reads row 0 of all three columns whatever intCnt is, so either all three
            ' columns are saved or none. For example, if only column 2 has 500 in row 0, columns
            ' 1, 2 and 3 are all written.
            If Val(sprCompensation_Sheet1.Cells(0, 1).Value) > 0 Or Val(sprCompensation_Sheet1.Cells(0, 2).Value) > 0 Or Val(sprCompensation_Sheet1.Cells(0, 3).Value) > 0 Then

                CRD = dtTable.NewRow()
                CRD("AssesseeNo") = intAssesseeNo.ToString
                CRD("AY") = strAY.ToString
                ' The same rounded total compensation goes into each of the three rows.
                CRD("TotTaxableCompensation") = Math.Round(dblTaxableCompensation)

                ' The year for each row comes from the column header label, not from a cell.
                CRD("TaxableAY") = sprCompensation_Sheet1.ColumnHeader.Columns(intCnt).Label
                CRD("TaxableIncome") = Val(sprCompensation_Sheet1.Cells(0, intCnt).Value)
                CRD("TaxableCompensation") = Val(sprCompensation_Sheet1.Cells(1, intCnt).Value)
                CRD("NetIncome") = Val(sprCompensation_Sheet1.Cells(2, intCnt).Value)
                CRD("IncomeTaxPayable") = Val(sprCompensation_Sheet1.Cells(3, intCnt).Value)
                CRD("Rebate") = Val(sprCompensation_Sheet1.Cells(4, intCnt).Value)
                CRD("TaxAfterRebate") = Val(sprCompensation_Sheet1.Cells(5, intCnt).Value)
                CRD("Surcharge") = Val(sprCompensation_Sheet1.Cells(6, intCnt).Value)
                CRD("EduCess") = Val(sprCompensation_Sheet1.Cells(7, intCnt).Value)
                CRD("TaxPayable") = Val(sprCompensation_Sheet1.Cells(8, intCnt).Value)

                ' Rates are shown with a percent sign, so "12.5%" becomes "12.5" and is stored as
                ' 12.5.
                strPercent = sprCompensation_Sheet1.Cells(9, intCnt).Text.Replace("%", "")
                CRD("AverageTaxRate") = Val(strPercent)

                strPercent = sprCompensation_Sheet1.Cells(10, intCnt).Text.Replace("%", "")
                CRD("AverageOfAverageTaxRate") = Val(strPercent)


                CRD("TotTaxableComp") = Val(sprCompensation_Sheet1.Cells(11, intCnt).Value)

                dtTable.Rows.Add(CRD)

            End If
        Next
        UpdateDataSet(StrSql, dtTable)
        dtTable.Dispose()

        ' Only Non-Resident and R-NOR assessees keep a non-taxable salary row, and exactly one row
        ' is written from the two text boxes.
        If strResStatus = "Non-Resident" Or strResStatus = "R-NOR" Then
            StrSql = "Delete From NonTaxableSalary where AssesseeNo = " & intAssesseeNo.ToString & " And AY ='" & strAY.ToString & "'"
            RunSql(StrSql)

            StrSql = "Select * From NonTaxableSalary where AssesseeNo = " & intAssesseeNo.ToString & " And AY ='" & strAY.ToString & "'"
            dtTable = GetTable(StrSql)

            CRD = dtTable.NewRow()
            CRD("AssesseeNo") = intAssesseeNo.ToString
            CRD("AY") = strAY.ToString
            CRD("NonTaxableDesc") = txtNonTaxableSalaryDesc.Text
            CRD("NonTaxableAmt") = Val(txtNonTaxableSalary.Text)
            dtTable.Rows.Add(CRD)

            UpdateDataSet(StrSql, dtTable)
            dtTable.Dispose()
        Else
            ' For any other status the old row is still deleted, so a record saved under an
            ' earlier residential status does not survive a status change.
            StrSql = "Delete From NonTaxableSalary where AssesseeNo = " & intAssesseeNo.ToString & " And AY ='" & strAY.ToString & "'"
            RunSql(StrSql)

        End If

L0:
        Exit Sub

' On any error the rest of the save is skipped: tables already deleted but not yet rewritten stay
' empty until the next save.
L1:
        ClsError.LogError("frmSalary - SaveDataForAllEmployer()")
        ClsError.ReportErrors()
        Resume L0
    End Sub

    Private Sub TsbBack_Click(sender As Object, e As EventArgs) Handles TsbBack.Click


        ' The flag is set before the income head form is shown. This form is only hidden, not
        ' closed, so its grid contents stay in place.
        blnBack = True
        frmIncomeHead.Show()
        frmIncomeHead.BringToFront()
        Me.Visible = False
    End Sub

    Private Sub TsbTDS_Click(sender As Object, e As EventArgs) Handles TsbTDS.Click

        frmTDSDetails.Show()
        frmTDSDetails.BringToFront()

        ' Restores the TDS form to normal size in case it was minimised, since Show and
        ' BringToFront alone leave the window state as it was.
        frmTDSDetails.WindowState = FormWindowState.Normal
    End Sub

    ''' <summary>
    ''' One handler serves the hover of ten buttons, and MouseHoverEvent receives the button that
    ''' raised it.
    ''' </summary>
    Private Sub btnArrears_MouseHover(sender As Object, e As EventArgs) Handles btnSave.MouseHover, btnEquityShares.MouseHover, btnSaveEquityShares.MouseHover, btnCompute.MouseHover, btnLoadPYTaxableIncome.MouseHover, btnBasic.MouseHover, btnCompensation.MouseHover, btnDeferred.MouseHover, btnPerquisite.MouseHover, btnPerk.MouseHover
        MouseHoverEvent(sender)
    End Sub

    Private Sub btnDeferred_MouseLeave(sender As Object, e As EventArgs) Handles btnDeferred.MouseLeave

        ' While this button's panel is open the button keeps its highlight, and only the other
        ' section buttons are reset to violet.
        If pnlArrears.Visible = False Then
            MouseLeaveEvent(sender)
        Else
            AllVoiledColor(sender)
        End If

    End Sub

    Private Sub btnCompensation_MouseLeave(sender As Object, e As EventArgs) Handles btnCompensation.MouseLeave
        If pnlCompensation.Visible = False Then
            MouseLeaveEvent(sender)
        Else
            AllVoiledColor(sender)
        End If

    End Sub

    Private Sub btnPerquisite_MouseLeave(sender As Object, e As EventArgs) Handles btnPerquisite.MouseLeave
        If pnlOtherPerk.Visible = False Then
            MouseLeaveEvent(sender)
        Else
            AllVoiledColor(sender)
        End If
    End Sub

    Private Sub btnBasic_MouseLeave(sender As Object, e As EventArgs) Handles btnBasic.MouseLeave

        If pnlAllowance.Visible = False Then
            MouseLeaveEvent(sender)
        Else
            AllVoiledColor(sender)
        End If
    End Sub

    Private Sub btnperk_MouseLeave(sender As Object, e As EventArgs) Handles btnPerk.MouseLeave

        If pnlPerk.Visible = False Then
            MouseLeaveEvent(sender)
        Else
            AllVoiledColor(sender)
        End If
    End Sub

    ''' <summary>
    ''' These five buttons have no panel of their own, so they all follow the compensation panel's
    ''' visibility.
    ''' </summary>
    Private Sub btnLoadPYTaxableIncome_MouseLeave(sender As Object, e As EventArgs) Handles btnSaveEquityShares.MouseLeave, btnLoadPYTaxableIncome.MouseLeave, btnEquityShares.MouseLeave, btnSave.MouseLeave, btnCompute.MouseLeave
        If pnlCompensation.Visible = False Then
            MouseLeaveEvent(sender)
        Else
            AllVoiledColor(sender)
        End If

    End Sub

    ''' <summary>
    ''' Sets the violet image, taken from btnViolet on frmAssesseeIndex, on four of the five section
    ''' buttons, leaving the passed button's own image alone. A button outside those five, such as
    ''' btnSave, matches no branch and nothing changes.
    ''' </summary>
    Private Sub AllVoiledColor(ByRef btn As Button)

        If btn.Name = "btnPerk" Then
            btnPerquisite.BackgroundImage = frmAssesseeIndex.btnViolet.BackgroundImage
            btnDeferred.BackgroundImage = frmAssesseeIndex.btnViolet.BackgroundImage
            btnCompensation.BackgroundImage = frmAssesseeIndex.btnViolet.BackgroundImage
            btnBasic.BackgroundImage = frmAssesseeIndex.btnViolet.BackgroundImage

        ElseIf btn.Name = "btnPerquisite" Then
            btnPerk.BackgroundImage = frmAssesseeIndex.btnViolet.BackgroundImage
            btnDeferred.BackgroundImage = frmAssesseeIndex.btnViolet.BackgroundImage
            btnCompensation.BackgroundImage = frmAssesseeIndex.btnViolet.BackgroundImage
            btnBasic.BackgroundImage = frmAssesseeIndex.btnViolet.BackgroundImage

        ElseIf btn.Name = "btnDeferred" Then
            btnPerk.BackgroundImage = frmAssesseeIndex.btnViolet.BackgroundImage
            btnPerquisite.BackgroundImage = frmAssesseeIndex.btnViolet.BackgroundImage
            btnCompensation.BackgroundImage = frmAssesseeIndex.btnViolet.BackgroundImage
            btnBasic.BackgroundImage = frmAssesseeIndex.btnViolet.BackgroundImage

        ElseIf btn.Name = "btnCompensation" Then
            btnPerk.BackgroundImage = frmAssesseeIndex.btnViolet.BackgroundImage
            btnPerquisite.BackgroundImage = frmAssesseeIndex.btnViolet.BackgroundImage
            btnDeferred.BackgroundImage = frmAssesseeIndex.btnViolet.BackgroundImage
            btnBasic.BackgroundImage = frmAssesseeIndex.btnViolet.BackgroundImage

        ElseIf btn.Name = "btnBasic" Then
            btnPerk.BackgroundImage = frmAssesseeIndex.btnViolet.BackgroundImage
            btnPerquisite.BackgroundImage = frmAssesseeIndex.btnViolet.BackgroundImage
            btnDeferred.BackgroundImage = frmAssesseeIndex.btnViolet.BackgroundImage
            btnCompensation.BackgroundImage = frmAssesseeIndex.btnViolet.BackgroundImage
        End If

    End Sub

    Private Sub TsbHome_Click(sender As Object, e As EventArgs) Handles TsbHome.Click
        ' Brings the index form back and hides this one, so the salary form keeps its state for a
        ' return.
        frmAssesseeIndex.Visible = True
        frmAssesseeIndex.BringToFront()
        Me.Visible = False

    End Sub


    ''' <summary>
    ''' Saves the detail grid for one employer (intEmpId). strSal_17Type picks the target: "Allow10"
    ''' writes to SalAllow10, and any other value writes to Sal_17desc, also filtered and tagged by
    ''' SalType. Both branches delete first and then rebuild from the grid.
    ''' </summary>
    Private Sub SaveSalaryAllow10()

        Dim blnHRA As Boolean

        On Error GoTo L2

        Dim CRD As DataRow
        Dim dtTable As DataTable
        Dim ctr As Short


        dtTable = New DataTable

        Select Case strSal_17Type
            Case Is = "Allow10"

                StrSql = "Delete from SalAllow10 where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' and EmployerId=" & intEmpId.ToString & ""
                RunSql(StrSql)

                StrSql = "Select * from SalAllow10 where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' and EmployerId=" & intEmpId.ToString & ""
                dtTable = GetTable(StrSql)

                ' NonEmptyRowCount - 1 is -1 for an empty grid, so no rows are added and the
                ' delete leaves the employer with no records.
                For ctr = 0 To CShort(sprAllow10_Sheet1.NonEmptyRowCount - 1)
                    CRD = dtTable.NewRow()
                    CRD("AssesseeNo") = intAssesseeNo.ToString
                    CRD("AY") = strAY
                    CRD("EmployerId") = intEmpId
                    CRD("AllowDesc") = sprAllow10_Sheet1.Cells(ctr, 0).Text
                    ' HRA is recognised only by this exact description text, and any change to the
                    ' wording will stop the check.
                    If sprAllow10_Sheet1.Cells(ctr, 0).Text = "Sec 10(13A)-Allowance to meet expenditure incurred on house rent" Then
                        blnHRA = True
                    End If
                    CRD("AllowAmount") = Val(sprAllow10_Sheet1.Cells(ctr, 1).Value)
                    dtTable.Rows.Add(CRD)

                Next

                If blnHRA = True Then
                    Dim strSqlHRA As String
                    strSqlHRA = "Select * from Sal_17desc where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' and SalType='17(1)' and EmployerId=" & intEmpId.ToString() & " and AllowDesc='House Rent Allowance'"

                    ' If no House Rent Allowance row exists under 17(1) for the same employer, a
                    ' warning is shown. The allowances are saved either way.
                    If Val(GetSqlvalue(strSqlHRA, Nothing).ToString) = 0 Then
                        ShowMessage("Enter House Rent Allowance in  Column A other wise it will be disallowed by Income Tax Department.")
                    End If
                End If
                ' Skips the Case Else block and goes straight to the shared UpdateDataSet. The
                ' other branch reaches L0 by falling through.
                GoTo L0

            Case Else

                StrSql = "Delete from Sal_17desc where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' and SalType='" & strSal_17Type & "' and EmployerId=" & intEmpId.ToString & ""
                RunSql(StrSql)

                StrSql = "Select * from Sal_17desc where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' and SalType='" & strSal_17Type & "' and EmployerId=" & intEmpId.ToString & ""
                dtTable = GetTable(StrSql)


                For ctr = 0 To CShort(sprAllow10_Sheet1.NonEmptyRowCount - 1)
                    CRD = dtTable.NewRow()
                    CRD("AssesseeNo") = intAssesseeNo.ToString
                    CRD("AY") = strAY
                    CRD("SalType") = strSal_17Type
                    CRD("EmployerId") = intEmpId
                    CRD("AllowDesc") = sprAllow10_Sheet1.Cells(ctr, 0).Text
                    CRD("AllowAmount") = Val(sprAllow10_Sheet1.Cells(ctr, 1).Value)
                    dtTable.Rows.Add(CRD)

                Next

        End Select

L0:
        ' Both branches leave StrSql set to their select, which UpdateDataSet uses to write the
        ' new rows to the right table.
        UpdateDataSet(StrSql, dtTable)

L1:
        Exit Sub

' An error skips UpdateDataSet, so a failure after the delete leaves no rows for this employer and
' type.
L2:
        ClsError.LogError("frmSalary - SaveSalaryAllow10()")
        ClsError.ReportErrors()
        Resume L1
    End Sub

    ''' <summary>
    ''' Fills the detail grid from the same table and filter that SaveSalaryAllow10 uses for the
    ''' current strSal_17Type and employer.
    ''' </summary>
    Private Sub LoadSalaryAllow10()
        On Error GoTo L1

        Dim ctr As Short
        Dim dtTable As DataTable

        ' Clears every cell first, so rows from a previously loaded employer or salary type do not
        ' remain below the new data.
        sprAllow10_Sheet1.ClearRange(0, 0, sprAllow10_Sheet1.RowCount, sprAllow10_Sheet1.ColumnCount, True)

        If strSal_17Type = "Allow10" Then
            StrSql = "Select * from SalAllow10 where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' and EmployerId=" & intEmpId.ToString & ""
        Else
            StrSql = "Select * from Sal_17desc where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' and SalType='" & strSal_17Type & "' and EmployerId=" & intEmpId.ToString & ""
        End If

        dtTable = GetTable(StrSql)

        For ctr = 0 To CShort(dtTable.Rows.Count - 1)

            ' The test does not depend on ctr, so it either adds a row on every pass or never.
            ' With 5 grid rows and 5 data rows, 4 < 4 fails and five rows are inserted before the
            ' last row. With 4 data rows, 3 < 4 holds and none are added.
            If dtTable.Rows.Count - 1 < sprAllow10_Sheet1.RowCount - 1 Then
            Else
                sprAllow10_Sheet1.AddRows(sprAllow10_Sheet1.RowCount - 1, 1)
            End If
            sprAllow10_Sheet1.Cells(ctr, 0).Text = dtTable.Rows(ctr).Item("AllowDesc").ToString
            sprAllow10_Sheet1.Cells(ctr, 1).Text = dtTable.Rows(ctr).Item("AllowAmount").ToString
        Next

L0:
        Exit Sub

L1:
        ClsError.LogError("frmSalary - LoadSalaryAllow10()")
        ClsError.ReportErrors()
        Resume L0

    End Sub


    ''' <summary>
    ''' Loads one grid row per SalaryForm16 record, in SrNo order, with the employer id kept in
    ''' column 0's Tag as the save routine expects. It then totals the salary income and recomputes
    ''' the standard deduction.
    ''' </summary>
    Private Sub LoadSalaryForm16Data()

        On Error GoTo L1

        Dim ctr As Short
        Dim dblTotalForm16 As Double
        Dim dtTable As DataTable


        dblTotalForm16 = 0

        StrSql = "Select * from SalaryForm16 where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' order by SrNo"
        dtTable = GetTable(StrSql)

        For ctr = 0 To CShort(dtTable.Rows.Count - 1)

            If dtTable.Rows.Count - 1 < sprSalaryForm16_Sheet1.RowCount - 1 Then
            Else
                sprSalaryForm16_Sheet1.AddRows(sprSalaryForm16_Sheet1.RowCount - 1, 1)
            End If
            sprSalaryForm16_Sheet1.Cells(ctr, 0).Text = dtTable.Rows(ctr).Item("EmployerName").ToString
            sprSalaryForm16_Sheet1.Cells(ctr, 0).Tag = dtTable.Rows(ctr).Item("EmployerId").ToString
            sprSalaryForm16_Sheet1.Cells(ctr, 1).Text = dtTable.Rows(ctr).Item("SalaryProvision").ToString
            sprSalaryForm16_Sheet1.Cells(ctr, 3).Text = dtTable.Rows(ctr).Item("ValuePerk").ToString
            sprSalaryForm16_Sheet1.Cells(ctr, 5).Text = dtTable.Rows(ctr).Item("ProfitLieo").ToString
            sprSalaryForm16_Sheet1.Cells(ctr, 7).Text = dtTable.Rows(ctr).Item("TotalSalary").ToString
            sprSalaryForm16_Sheet1.Cells(ctr, 8).Text = dtTable.Rows(ctr).Item("AllowanceExempt").ToString
            sprSalaryForm16_Sheet1.Cells(ctr, 10).Text = dtTable.Rows(ctr).Item("EntertainmentAllow").ToString
            sprSalaryForm16_Sheet1.Cells(ctr, 11).Text = dtTable.Rows(ctr).Item("ProfTax").ToString
            sprSalaryForm16_Sheet1.Cells(ctr, 12).Text = dtTable.Rows(ctr).Item("SalaryIncome").ToString
            sprSalaryForm16_Sheet1.Cells(ctr, 13).Text = dtTable.Rows(ctr).Item("EmplomentType").ToString
            sprSalaryForm16_Sheet1.Cells(ctr, 14).Text = dtTable.Rows(ctr).Item("IncomeNotified89A").ToString
            sprSalaryForm16_Sheet1.Cells(ctr, 16).Text = dtTable.Rows(ctr).Item("IncomeNotifiedOther89A").ToString
            sprSalaryForm16_Sheet1.Cells(ctr, 17).Text = dtTable.Rows(ctr).Item("Relief89AClaimed").ToString

            ' Years are compared as "YYYY-YY" strings, which sort the same as the years, so
            ' "2020-21" >= "2019-20" holds. The checkbox follows the Relief89 value of each row,
            ' so the last row decides.
            If strAY >= "2019-20" Then
                If Val(dtTable.Rows(ctr).Item("Relief89").ToString) = 0 Then
                    chkStandardDed.Checked = False
                Else
                    chkStandardDed.Checked = True
                End If
            End If

            If strAY >= "2021-22" Then
                ' Under the old regime, Individual and HUF assessees get the new-regime figures as
                ' a fallback when the stored deduction is 0. Everyone else has both cells zeroed,
                ' with the stored new-regime amounts kept in the cell Tags.
                If blnNewTaxRegime = False And (strAssesseeStatus = "Individual" Or strAssesseeStatus = "HUF") Then
                    If Val(dtTable.Rows(ctr).Item("EntertainmentAllow").ToString) = 0 Then
                        sprSalaryForm16_Sheet1.Cells(ctr, 10).Value = Val(dtTable.Rows(ctr).Item("EntAllowNewRegime").ToString)
                    End If

                    If Val(dtTable.Rows(ctr).Item("ProfTax").ToString) = 0 Then
                        sprSalaryForm16_Sheet1.Cells(ctr, 11).Value = Val(dtTable.Rows(ctr).Item("ProfTaxNewRegime").ToString)
                    End If

                Else
                    sprSalaryForm16_Sheet1.Cells(ctr, 10).Value = 0
                    sprSalaryForm16_Sheet1.Cells(ctr, 11).Value = 0

                    sprSalaryForm16_Sheet1.Cells(ctr, 10).Tag = Val(dtTable.Rows(ctr).Item("EntAllowNewRegime").ToString)
                    sprSalaryForm16_Sheet1.Cells(ctr, 11).Tag = Val(dtTable.Rows(ctr).Item("ProfTaxNewRegime").ToString)
                End If
                ' Recomputes the row totals after the deduction cells change, before column 12 is
                ' read for the total.
                CalTotalAsForm16()
            End If

            ' Adds the recomputed salary income in column 12, and Val treats a blank cell as 0.
            dblTotalForm16 += Val(sprSalaryForm16_Sheet1.Cells(ctr, 12).Value)

            ' From 2021-22 under the old regime this overrides the Relief89-based setting above
            ' and always ticks the checkbox.
            If strAY >= "2021-22" And blnNewTaxRegime = False Then
                chkStandardDed.Checked = True
            End If
        Next

        txtTotalForm16.Text = dblTotalForm16
        txtSalIncome.Text = Val(txtTotalForm16.Text)

        ' The standard deduction is worked out from the summed salary income, so it must run after
        ' the loop has filled the total.
        StandardDeduction(txtSalIncome.Text)

L0:
        Exit Sub

L1:
        ClsError.LogError("frmSalary - LoadSalaryForm16Data()")
        ClsError.ReportErrors()
        Resume L0
    End Sub

End Class
