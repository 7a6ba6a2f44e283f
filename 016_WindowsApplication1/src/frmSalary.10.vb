' Event handlers and helpers for the salary form's FarPoint Spread grids. AddEmployerList loads
' employers into a shared combo cell type. The allowance grid's close-up, button and change events
' set up each row's option cell, move HRA figures into the HRA grid, and recompute totals.
' CalculateAllowanceTotal writes those totals into the current employer's column of the
' salary-details grid. Each procedure that uses On Error logs and reports the failure under its
' own name, then leaves through PROC_EXIT.
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win
Partial Public Class frmSalary
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds one combo list from the non-empty employer names, sorted by name, and attaches it to
    ''' the Form 16 grid and the salary-details header row.
    ''' </summary>
    Private Sub AddEmployerList()
        On Error GoTo PROC_ERR
        Dim dtEmployer As New DataTable
        Dim lngRows As Integer
        Dim combExName As New ComboBoxCellType
        StrSql = "select * from EmployerDetails where EmpName<>'' order by EmpName"
        dtEmployer = Connect.GetTable(StrSql)
        ' lngRows ends up equal to the row count, so the array declared below has one extra slot.
        ' With 3 employers, lngRows = 3 and lstEmp has indexes 0..3.
        If dtEmployer.Rows.Count - 1 >= 0 Then
            lngRows = dtEmployer.Rows.Count - 1 + 1
        Else
            lngRows = 0
        End If

        Dim lstEmp(lngRows) As String
        ' Slot 0 is always the free-entry choice, so each employer row n is stored at n + 1.
        lstEmp(0) = "Others (Specify)".ToString & ""
        For lngRows = 0 To dtEmployer.Rows.Count - 1
            ' Each entry joins name, PAN, TAN, address, city and EmpId with " | ", so the id can
            ' be read back from the chosen text.
            lstEmp(lngRows + 1) = dtEmployer.Rows(lngRows).Item("EmpName").ToString & " | " & dtEmployer.Rows(lngRows).Item("PAN").ToString & " | " _
                            & dtEmployer.Rows(lngRows).Item("TAN").ToString & " | " & dtEmployer.Rows(lngRows).Item("EmpAddress").ToString & " | " _
                            & dtEmployer.Rows(lngRows).Item("EmpCity").ToString & " | " _
                            & dtEmployer.Rows(lngRows).Item("EmpId").ToString & ""

        Next
        combExName.Items = lstEmp
        combExName.ListOffset = 0
        combExName.ListWidth = sprSalaryDetails.Width - 200
        combExName.MaxDrop = 20
        ' Editable lets the user type a value that is not in the list.
        combExName.Editable = True
        ' The same cell type instance is shared by this column and by every header cell set in the
        ' loop below.
        sprSalaryForm16_Sheet1.Columns(0).CellType = combExName

        ' Starts at column 1, so column 0 of row 0 in the details grid keeps its own cell type.
        For lngRows = 1 To sprSalaryDetails_Sheet1.ColumnCount - 1
            sprSalaryDetails_Sheet1.Cells(0, lngRows).CellType = combExName
        Next
PROC_EXIT:
        Exit Sub
PROC_ERR:
        ClsError.LogError("frmSalary - AddEmployerList()")
        ClsError.ReportErrors()
        Resume PROC_EXIT
    End Sub

    Private Sub sprAllowance_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprAllowance.Advance
        ' Appends a row only when the user moves forward past the last cell, so tabbing grows the
        ' grid one row at a time.
        If e.AdvanceNext Then
            sprAllowance_Sheet1.Rows.Add(sprAllowance_Sheet1.RowCount, 1)
        End If
    End Sub

    Private Sub sprAllowance_ButtonClicked(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprAllowance.ButtonClicked
        Dim intRowCntr As Integer
        Dim dblBDA As Double
        On Error GoTo PROC_ERR
        ' The HRA grid's column 5 header follows blnBCDM, and the same flag picks 0.5 or 0.4 as
        ' the rate further down.
        If blnBCDM = True Then
            sprHRA_Sheet1.ColumnHeader.Columns(5).Label = "50 % of Salary"
        Else
            sprHRA_Sheet1.ColumnHeader.Columns(5).Label = "40 % of Salary"
        End If
        'For New Regime 
        Dim objNewRegimeInc As clsNewRegimeInc
        ' Compares AY strings as text, so "2022-23" passes and "2020-21" does not. A row that
        ' SalaryInc flags has its exempt amount zeroed and a message shown, and the handler exits
        ' before any HRA or exemption work.
        If strAY >= "2021-22" And blnNewTaxRegime Then
            objNewRegimeInc = New clsNewRegimeInc
            If objNewRegimeInc.SalaryInc(sprAllowance_Sheet1.Cells(e.Row, 0).Text) = True Then
                sprAllowance_Sheet1.Cells(e.Row, 4).Text = 0
                objNewRegimeInc.NewRegimeMSG(sprAllowance_Sheet1.Cells(e.Row, 0).Text)
                Exit Sub
            End If
        End If
        ' Column 6 holds the per-row option cell that sprAllowance_ComboCloseUp sets up.
        If e.Column = 6 Then
            If UCase(sprAllowance_Sheet1.Cells(e.Row, 0).Text) = UCase("House Rent Allowance") And sprAllowance_Sheet1.Cells(e.Row, 6).Value = True Then
                grbHRA.Enabled = True
                ' Sums column 5 of every "Basic*" and "Dearness Allowance" row, giving the salary
                ' base used for the HRA rate.
                For intRowCntr = 0 To sprAllowance_Sheet1.NonEmptyRowCount - 1
                    If sprAllowance_Sheet1.Cells(intRowCntr, 0).Text = "Basic*" Or sprAllowance_Sheet1.Cells(intRowCntr, 0).Text = "Dearness Allowance" Then
                        dblBDA = dblBDA + Val(sprAllowance_Sheet1.Cells(intRowCntr, 5).Value)
                    End If
                Next

                If dblBDA > 0.0 Then
                    ' Adds the single HRA row on first use. Later clicks overwrite row 0.
                    If sprHRA_Sheet1.RowCount = 0 Then
                        sprHRA_Sheet1.RowCount += 1
                    End If
                    ' HRA row layout: months from column 1, HRA amount from column 5, monthly
                    ' base, monthly HRA, and the rate share of the base.
                    sprHRA_Sheet1.Cells(0, 0).Value = Val(sprAllowance_Sheet1.Cells(e.Row, 1).Value)
                    sprHRA_Sheet1.Cells(0, 1).Value = Val(sprAllowance_Sheet1.Cells(e.Row, 5).Value)
                    If Val(sprHRA_Sheet1.Cells(0, 0).Value) <> 0 Then
                        ' Gives the monthly base. With base 240000 over 12 months it is 20000, and
                        ' column 5 is then 10000 at 50% or 8000 at 40%. When months is zero, 12 is
                        ' used instead.
                        sprHRA_Sheet1.Cells(0, 2).Value = Math.Round(dblBDA / Val(sprHRA_Sheet1.Cells(0, 0).Value))
                    Else
                        sprHRA_Sheet1.Cells(0, 2).Value = Math.Round(dblBDA / 12)
                    End If

                    sprHRA_Sheet1.Cells(0, 4).Value = Math.Round(Val(sprHRA_Sheet1.Cells(0, 1).Value) / Val(sprHRA_Sheet1.Cells(0, 0).Value))
                    If blnBCDM = True Then
                        sprHRA_Sheet1.Cells(0, 5).Value = Val(sprHRA_Sheet1.Cells(0, 2).Value) * 0.5
                    Else
                        sprHRA_Sheet1.Cells(0, 5).Value = Val(sprHRA_Sheet1.Cells(0, 2).Value) * 0.4
                    End If
                End If
                ' Moves the cursor and focus to the HRA grid so rent details can be entered next.
                sprHRA_Sheet1.SetActiveCell(0, sprHRA_Sheet1.NonEmptyRowCount)
                sprHRA.Focus()
            ElseIf UCase(sprAllowance_Sheet1.Cells(e.Row, 0).Text) = UCase("House Rent Allowance") And sprAllowance_Sheet1.Cells(e.Row, 6).Value = False Then
                If sprHRA_Sheet1.NonEmptyRowCount > 0 Then
                    If MsgBox("Do you want to Delete HRA Details?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                        sprHRA_Sheet1.ClearRange(0, 0, sprHRA_Sheet1.NonEmptyRowCount, sprHRA_Sheet1.NonEmptyColumnCount, True)
                        StrSql = "Delete from SalHRA where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.Replace("'", "''") & "' and EmployerId=" & intEmpId.ToString & "" & ""
                        Connect.RunSql(StrSql)
                        ' Re-runs the HRA change handler and the compute button so the totals no
                        ' longer include the deleted figures.
                        sprHRA_Change(Nothing, Nothing)
                        btnCompute_Click(Nothing, Nothing)
                    End If
                End If
                ' The HRA group is disabled whether or not the user confirmed the deletion.
                grbHRA.Enabled = False
            Else
                ' Any other option cell or column recalculates the exemption for the clicked row
                ' only.
                CalculateExemptIncome(e.Row)
            End If
        Else
            CalculateExemptIncome(e.Row)
        End If
PROC_EXIT:
        Exit Sub
PROC_ERR:
        ClsError.LogError("frmSalary - sprAllowance_ButtonClicked")
        ClsError.ReportErrors()
        Resume PROC_EXIT
    End Sub

    Private Sub sprAllowance_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprAllowance.Change
        CalculateAllowanceTotal()
    End Sub

    ''' <summary>
    ''' Rebuilds every total from scratch on each change. The text boxes are reset to 0 and then
    ''' added to row by row with Val.
    ''' </summary>
    Private Sub CalculateAllowanceTotal()
        'Calculate allowance value
        On Error GoTo PROC_ERR
        Dim totalExempt As Double = 0.0
        Dim vrow As Int16
        txtTotalSalary.Text = 0
        txtTotalExempt.Text = 0
        txtBasic.Text = 0
        txtMonthlyTotal.Text = 0
        Dim objNewRegimeInc As New clsNewRegimeInc
        dblNewTaxRegimeInc = 0
        For vrow = 0 To sprAllowance_Sheet1.NonEmptyRowCount - 1
            ' Under the new regime from AY 2021-22, a flagged row's exempt amount is forced to 0
            ' before it is added to dblNewTaxRegimeInc, so that sum then adds zero for those rows.
            If objNewRegimeInc.SalaryInc(sprAllowance_Sheet1.Cells(vrow, 0).Text) = True Then
                If blnNewTaxRegime And strAY >= "2021-22" Then
                    sprAllowance_Sheet1.Cells(vrow, 4).Value = 0
                End If
                dblNewTaxRegimeInc = dblNewTaxRegimeInc + Val(sprAllowance_Sheet1.Cells(vrow, 4).Value)
            End If
            ' Column 5 feeds the salary total, column 3 the basic total and column 2 the monthly
            ' total.
            txtTotalSalary.Text = Val(txtTotalSalary.Text) + Val(sprAllowance_Sheet1.Cells(vrow, 5).Value)
            txtBasic.Text = Val(txtBasic.Text) + Val(sprAllowance_Sheet1.Cells(vrow, 3).Value)
            txtMonthlyTotal.Text = Val(txtMonthlyTotal.Text) + Val(sprAllowance_Sheet1.Cells(vrow, 2).Value)
            'If the allowance is enter arrears then increase h16 object
            If UCase(sprAllowance_Sheet1.Cells(vrow, 0).Text) = UCase("Entertainment Allowance") Then
                totalExempt = totalExempt + Val(sprAllowance_Sheet1.Cells(vrow, 4).Value)
            Else
                txtTotalExempt.Text = Val(txtTotalExempt.Text) + Val(sprAllowance_Sheet1.Cells(vrow, 4).Value)
            End If
        Next
        'H16 object - Total value of Total Salary, Exempt Total and form16-grid
        sprSalaryDetails_Sheet1.Cells(1, intEmployerId).Text = Val(txtBasic.Text) + Val(txtPenTotal.Text) + Val(txtRetireLeaveSal.Text) + Val(txtGratuityRec.Text) _
                                                                + Val(txtVRSAmt.Text) + Val(txtSuperEmployerContribution.Text) + dblProfitInLieuOfSalary
        'Less Exempts (Total of Allowances + Pension + Leave Sal + Gratuity Amount + VRS Amount)
        sprSalaryDetails_Sheet1.Cells(3, intEmployerId).Text = Val(txtTotalExempt.Text) + Val(txtPenCommutedGovt.Text) + Val(txtPenExempt.Text) _
                                                                + Val(txtPenCommutedNGovtExempt.Text) + Val(txtPenGratuityExempt.Text) + dblLeaveSalExempt + dblGratuityExempt + dblVRSAmtExempt + dblSuperAnnuExempt
        'Tot Profession Tax
        sprSalaryDetails_Sheet1.Cells(4, intEmployerId).Text = Val(txtProfTax.Text)
        'Less: Income chargeable under the head 'Other sources
        sprSalaryDetails_Sheet1.Cells(5, intEmployerId).Text = totalExempt
PROC_EXIT:
        Exit Sub
PROC_ERR:
        ClsError.LogError("frmSalary - CalculateAllowanceTotal()")
        ClsError.ReportErrors()
        Resume PROC_EXIT
    End Sub

    ''' <summary>
    ''' Runs when an allowance is picked from the list. It fills the months default and turns column
    ''' 6 into the option control that suits that allowance.
    ''' </summary>
    Private Sub sprAllowance_ComboCloseUp(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprAllowance.ComboCloseUp
        Dim chkBx As New CheckBoxCellType
        Dim T1 As New TextCellType
        ' The warning does not stop the handler, and the row is still set up.
        If sprSalaryDetails_Sheet1.Cells(0, 1).Text = "" Then
            ShowMessage("Please select Employer name from above sheet after that enter details here.")
        End If
        ' Months defaults to the row above, or "12" on the first row. With 6 in row 2, a new row 3
        ' also gets 6.
        If sprAllowance_Sheet1.Cells(e.Row, 1).Text = "" Then
            If e.Row > 0 Then
                sprAllowance_Sheet1.Cells(e.Row, 1).Text = sprAllowance_Sheet1.Cells(e.Row - 1, 1).Text
            Else
                sprAllowance_Sheet1.Cells(e.Row, 1).Text = "12"
            End If
        End If
        ' Matches on upper case, so the list text's capitalisation does not matter. Checkbox rows
        ' start ticked or unticked as set per case.
        Select Case UCase(sprAllowance_Sheet1.Cells(e.Row, 0).Text)
            Case "DEARNESS ALLOWANCE"
                chkBx.Caption = "Forms Part of Salary"
                sprAllowance_Sheet1.Cells(e.Row, 6).CellType = chkBx
                sprAllowance_Sheet1.Cells(e.Row, 6).Value = True
            Case "CONVEYANCE ALLOWANCE"
                chkBx.Caption = "Blind or Disable with lower extremities"
                sprAllowance_Sheet1.Cells(e.Row, 6).CellType = chkBx
                sprAllowance_Sheet1.Cells(e.Row, 6).Value = False
                sprAllowance_Sheet1.Cells(e.Row, 6).Note = "Transport allowance granted to an employee who is blind or orthopaedically handicapped with disablity of lower extremities, is exempt utp Rs. 1,600/- per month"
            Case "COMMISSION"
                chkBx.Caption = "Based on Fixed % of Turnover"
                sprAllowance_Sheet1.Cells(e.Row, 6).CellType = chkBx
                sprAllowance_Sheet1.Cells(e.Row, 6).Value = True
            Case "CHILDREN EDUCATION ALLOWANCE"
                ' For the children allowances the option cell is text holding a prompt, which the
                ' user replaces with the number of children.
                sprAllowance_Sheet1.Cells(e.Row, 6).CellType = T1
                sprAllowance_Sheet1.Cells(e.Row, 6).Value = "Enter No. of Children for which allowance received, Default = 0"
            Case "CHILDREN HOSTEL EXPENDITURE ALLOWANCE"
                sprAllowance_Sheet1.Cells(e.Row, 6).CellType = T1
                sprAllowance_Sheet1.Cells(e.Row, 6).Value = "Enter No. of Children for which allowance received, Default = 0"

            Case "EMPLOYER'S CONTRIBUTION TO PENSION SCHEME"
                chkBx.Caption = "Central Government Employee"
                sprAllowance_Sheet1.Cells(e.Row, 6).CellType = chkBx
                sprAllowance_Sheet1.Cells(e.Row, 6).Value = True
            Case "ENTERTAINMENT ALLOWANCE"
                chkBx.Caption = "Government Employee"
                sprAllowance_Sheet1.Cells(e.Row, 6).CellType = chkBx
                sprAllowance_Sheet1.Cells(e.Row, 6).Value = False
            Case "HIGHLY ACTIVE FIELD AREA ALLOWANCE"
                chkBx.Caption = "Altitude above 15,000 feet"
                sprAllowance_Sheet1.Cells(e.Row, 6).CellType = chkBx
                sprAllowance_Sheet1.Cells(e.Row, 6).Value = False
            Case "OTHER (SPECIFY)"
                sprAllowance_Sheet1.Cells(e.Row, 0).CellType = chkBx
                chkBx.Caption = "Wholly Taxable"
                sprAllowance_Sheet1.Cells(e.Row, 6).CellType = chkBx
                sprAllowance_Sheet1.Cells(e.Row, 6).Value = True
            Case "ACCUMULATED BALANCE PARTICIPATING IN RECOGNIZED PROVIDENT FUND U/S 10(11)"
                sprAllowance_Sheet1.Cells(e.Row, 6).CellType = T1
            Case "DEARNESS PAY"
                chkBx.Caption = "Forms Part of Salary"
                sprAllowance_Sheet1.Cells(e.Row, 6).CellType = chkBx
                sprAllowance_Sheet1.Cells(e.Row, 6).Value = True
            Case "HOUSE RENT ALLOWANCE"
                chkBx.Caption = "Rented House"
                sprAllowance_Sheet1.Cells(e.Row, 6).CellType = chkBx
                sprAllowance_Sheet1.Cells(e.Row, 6).Value = False
                sprAllowance_Sheet1.Cells(e.Row, 3).Note = "Enter Total HRA Received from this Employer."
            Case Else
                ' Any casing of "arrears" is rewritten as "Arrears".
                If UCase(sprAllowance_Sheet1.Cells(e.Row, 0).Text) = UCase("arrears") Then
                    sprAllowance_Sheet1.Cells(e.Row, 0).Text = "Arrears"
                End If
                ' Other allowances get a wrapping multi-line text cell that starts empty.
                T1.MaxLength = 0
                T1.Multiline = True
                T1.WordWrap = True
                sprAllowance_Sheet1.Cells(e.Row, 6).CellType = T1
                sprAllowance_Sheet1.Cells(e.Row, 6).Value = ""
        End Select
        ' Only this exact text makes the name combo editable and sets flagForOther. Every other
        ' choice sends two Tab keystrokes so the cursor moves on from the name cell.
        If sprAllowance_Sheet1.Cells(e.Row, 0).Text = "Others (Specify)" Then
            CType(sprAllowance_Sheet1.Cells(e.Row, 0).CellType, ComboBoxCellType).Editable = True
            flagForOther = True
        Else
            SendKeys.Send("{Tab}")
            SendKeys.Send("{Tab}")
        End If
        If strAY >= "2021-22" And blnNewTaxRegime Then
            Dim objNewRegimeInc As New clsNewRegimeInc
            If objNewRegimeInc.SalaryInc(sprAllowance_Sheet1.Cells(e.Row, 0).Text) = True Then
            End If
        End If
    End Sub
End Class
