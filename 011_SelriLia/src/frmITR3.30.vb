' Keeps the totals on this tax-return entry form up to date as the user edits text boxes and
' spreadsheet grids, mostly by reacting to TextChanged, Change and ComboCloseUp events. Values
' flow through chains of handlers: editing a salary or house-property grid fills a total box, and
' that box's own TextChanged handler passes the figure on to the current-year setoff grid. The
' setoff grid then feeds the brought-forward losses grid, which feeds the chargeable-income grid.
' The assessment year in strAY selects which surcharge box enters the cess and gross-liability
' sums. Other handlers split "code - description" combo picks into two cells and grow a grid when
' the user tabs past its end.
Imports System.IO.File
Imports System.IO.StreamReader
Imports Microsoft.Office.Interop
Imports Microsoft.VisualBasic.FileIO.FileSystem
Imports Microsoft.VisualBasic
Imports SelriLia.TPITRMod1

Partial Public Class frmITR3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Gross liability is written by all three cess handlers below. It is always recomputed from
    ''' the tax, surcharge and cess boxes, never added to incrementally.
    ''' </summary>
    Friend WithEvents txtGrossTaxLiability As System.Windows.Forms.TextBox
    Friend WithEvents txtEduCess As System.Windows.Forms.TextBox
    Friend WithEvents txtTotalHousePropIncome As System.Windows.Forms.TextBox

#Region " TAB 5 Control Events "

    ''' <summary>
    ''' strAY is compared as a string, so the order is lexical: "2016-17" &lt; "2017-18" picks
    ''' txtSurcharge, and later years pick txtTotSurcharge. Cess is 3% of tax plus surcharge, and
    ''' CInt turns the two-decimal result into a whole number. For example, 10000 tax with no
    ''' surcharge gives 300 cess and 10300 gross liability. Writing txtEduCess also fires
    ''' txtEduCess_TextChanged, which recomputes the same total.
    ''' </summary>
    Private Sub txtTaxPybleOnRebate_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTaxPybleOnRebate.TextChanged
        If strAY < "2017-18" Then
            txtEduCess.Text = CInt(Math.Round(Val(Val(Val(txtTaxPybleOnRebate.Text) + Val(txtSurcharge.Text)) * 0.03), 2))
            txtGrossTaxLiability.Text = Val(txtTaxPybleOnRebate.Text) + Val(txtSurcharge.Text) + Val(txtEduCess.Text)
        Else
            txtEduCess.Text = CInt(Math.Round(Val(Val(Val(txtTaxPybleOnRebate.Text) + Val(txtTotSurcharge.Text)) * 0.03), 2))
            txtGrossTaxLiability.Text = Val(txtTaxPybleOnRebate.Text) + Val(txtTotSurcharge.Text) + Val(txtEduCess.Text)
        End If
    End Sub

    ''' <summary>
    ''' Both surcharge boxes share this handler, but only the box chosen by the assessment year
    ''' enters the sum. Editing the unused one still reruns the same calculation with no change.
    ''' </summary>
    Private Sub txtSurcharge_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSurcharge.TextChanged, txtTotSurcharge.TextChanged
        If strAY < "2017-18" Then
            txtEduCess.Text = CInt(Math.Round(Val(Val(Val(txtTaxPybleOnRebate.Text) + Val(txtSurcharge.Text)) * 0.03), 2))
            txtGrossTaxLiability.Text = Val(txtTaxPybleOnRebate.Text) + Val(txtSurcharge.Text) + Val(txtEduCess.Text)
        Else
            txtEduCess.Text = CInt(Math.Round(Val(Val(Val(txtTaxPybleOnRebate.Text) + Val(txtTotSurcharge.Text)) * 0.03), 2))
            txtGrossTaxLiability.Text = Val(txtTaxPybleOnRebate.Text) + Val(txtTotSurcharge.Text) + Val(txtEduCess.Text)
        End If
    End Sub

    ''' <summary>
    ''' Fires both after the two handlers above write the cess and when the user types a cess by
    ''' hand. In either case gross liability is the sum of tax, the year's surcharge box and the
    ''' cess as it now stands, with no 3% recalculation.
    ''' </summary>
    Private Sub txtEduCess_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtEduCess.TextChanged
        If strAY >= "2017-18" Then
            txtGrossTaxLiability.Text = Val(txtTaxPybleOnRebate.Text) + Val(txtTotSurcharge.Text) + Val(txtEduCess.Text)
        Else
            txtGrossTaxLiability.Text = Val(txtTaxPybleOnRebate.Text) + Val(txtSurcharge.Text) + Val(txtEduCess.Text)
        End If
    End Sub

    ''' <summary>
    ''' Any of the six special-rate boxes changing re-adds all six. Val turns an empty or
    ''' non-numeric box into 0, so partly filled rows still total.
    ''' </summary>
    Private Sub txtWinningFromLotteries_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtWinningFromLotteries.TextChanged, txtOthIncomeUndXIIA.TextChanged, txtDTAA.TextChanged, txtOS115BBF.TextChanged, txtOS115BBE.TextChanged, txtOS115BBDA.TextChanged
        txtIncChrgAtSpecialRate.Text = (Val(txtWinningFromLotteries.Text) + Val(txtOS115BBDA.Text) + Val(txtOS115BBE.Text) + Val(txtOS115BBF.Text) + Val(txtOthIncomeUndXIIA.Text) + Val(txtDTAA.Text))
    End Sub

#End Region

#Region "Setoff of Curr Year Losses with other Heads"
    Private Sub txtHousePropIncome_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtHousePropIncome.TextChanged
        ' Negative house-property income is shown as 0 here and moved to the setoff grid as a
        ' positive loss in row 0, column 2. For example, -20000 gives 0 here and 20000 in the
        ' grid. A non-negative value blanks that grid cell so a stale loss does not remain.
        txtHPIncome.Text = IIf(Val(txtHousePropIncome.Text) < 0, 0, Val(txtHousePropIncome.Text))
        If Val(txtHousePropIncome.Text) < 0 Then
            sprCurrYearSetoff_Sheet1.Cells(0, 2).Text = Val(-(Val(txtHousePropIncome.Text)))
        Else : sprCurrYearSetoff_Sheet1.Cells(0, 2).Text = ""
        End If

    End Sub

    ''' <summary>
    ''' Salary is clamped at zero for both the text box and setoff-grid row 1, column 1. Unlike
    ''' house property, a negative salary produces no loss entry.
    ''' </summary>
    Private Sub txtSalaryIncome_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSalaryIncome.TextChanged
        txtSalIncome.Text = IIf(Val(txtSalaryIncome.Text) < 0, 0, Val(txtSalaryIncome.Text))

        sprCurrYearSetoff_Sheet1.Cells(1, 1).Value = IIf(Val(txtSalaryIncome.Text) < 0, 0, Val(txtSalaryIncome.Text))
    End Sub
    ''' <summary>
    ''' Copies column 5 of setoff rows 1 to 10 into column 1 of brought-forward rows 0 to 9, a
    ''' one-row shift between the two grids. It then adds row 11, columns 2 to 4, as the
    ''' current-year loss total.
    ''' </summary>
    Private Sub sprCurrYearSetoff_Change(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprCurrYearSetoff.Change
        For x As Integer = 1 To 10 Step 1
            sprSetoffBfLosses_Sheet1.Cells(x - 1, 1).Text = Val(sprCurrYearSetoff_Sheet1.Cells(x, 5).Value)
        Next

        txtLossesOfCurrentYear.Text = Val(sprCurrYearSetoff_Sheet1.Cells(11, 2).Value) + Val(sprCurrYearSetoff_Sheet1.Cells(11, 3).Value) + Val(sprCurrYearSetoff_Sheet1.Cells(11, 4).Value)
    End Sub
#End Region

#Region "FSI"
    ''' <summary>
    ''' Column 7 takes the smaller of columns 5 and 6. For example, 5000 and 3000 give 3000. When
    ''' they are equal, column 5's value is used.
    ''' </summary>
    Private Sub sprITR2SchdFSI_Change(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprITR2SchdFSI.Change
        If Val(sprITR2SchdFSI_Sheet1.Cells(e.Row, 5).Value) > Val(sprITR2SchdFSI_Sheet1.Cells(e.Row, 6).Value) Then
            sprITR2SchdFSI_Sheet1.Cells(e.Row, 7).Value = Val(sprITR2SchdFSI_Sheet1.Cells(e.Row, 6).Value)
        Else : sprITR2SchdFSI_Sheet1.Cells(e.Row, 7).Value = Val(sprITR2SchdFSI_Sheet1.Cells(e.Row, 5).Value)
        End If
    End Sub

    ''' <summary>
    ''' A picked item such as "A - B" is split at the hyphen into "A" in column 0 and "B" in column
    ''' 1. Only the first two pieces are kept, so text after a second hyphen is dropped. Text with
    ''' no hyphen is left unchanged.
    ''' </summary>
    Private Sub sprITR2SchdFSI_ComboCloseUp(sender As System.Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprITR2SchdFSI.ComboCloseUp
        Dim strFSIText As String = ""

        If sprITR2SchdFSI_Sheet1.Cells(e.Row, 0).Text.Contains("-") = True Then

            strFSIText = sprITR2SchdFSI_Sheet1.Cells(e.Row, 0).Text

            sprITR2SchdFSI_Sheet1.Cells(e.Row, 0).Text = Trim(Microsoft.VisualBasic.Split(strFSIText, "-")(0))
            sprITR2SchdFSI_Sheet1.Cells(e.Row, 1).Text = Trim(Microsoft.VisualBasic.Split(strFSIText, "-")(1))
        End If
    End Sub
#End Region

#Region "Total Tax on Income by DTAA"
    '//Total of Tax computation Sheet
    Private Sub sprITR2SchdTR_Change(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprITR2SchdTR.Change

        ' Totals are reset before the loop so each change rebuilds them from every row rather than
        ' adding to old sums. The not-applicable total starts blank, and Val treats blank as 0
        ' while accumulating.
        txtTotTaxOnFSI.Text = 0
        txtTxReliefUS90A.Text = 0
        txtTotIncDTAAppl.Text = 0
        txtTotIncDTANotAppl.Text = ""

        ' Only rows up to NonEmptyRowCount are visited. Column 3 adds to tax on foreign income and
        ' column 4 adds to relief.
        For x As Integer = 0 To sprITR2SchdTR_Sheet1.NonEmptyRowCount - 1 Step 1
            txtTotTaxOnFSI.Text = Val(txtTotTaxOnFSI.Text) + (sprITR2SchdTR_Sheet1.Cells(x, 3).Value)
            txtTxReliefUS90A.Text = Val(txtTxReliefUS90A.Text) + (sprITR2SchdTR_Sheet1.Cells(x, 4).Value)

            ' Column 5 holds the section code: "90" and "90A" add the row's column-4 amount to the
            ' DTAA-applicable total, and "91" adds it to the not-applicable total. Any other code
            ' adds to neither.
            If ((sprITR2SchdTR_Sheet1.Cells(x, 5).Text) = "90" Or (sprITR2SchdTR_Sheet1.Cells(x, 5).Text) = "90A") Then
                txtTotIncDTAAppl.Text = Val(txtTotIncDTAAppl.Text) + Val(sprITR2SchdTR_Sheet1.Cells(x, 4).Value)
            ElseIf (sprITR2SchdTR_Sheet1.Cells(x, 5).Text = "91") Then
                txtTotIncDTANotAppl.Text = Val(txtTotIncDTANotAppl.Text) + Val(sprITR2SchdTR_Sheet1.Cells(x, 4).Value)
            End If
        Next
    End Sub
#End Region

#Region " House Property "
    Private Sub txtTotalHousePropIncome_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtArrearsOfRent.TextChanged, txtRentEarlierYear.TextChanged, txtTotalHousePropIncome.TextChanged
        ' Any of the three boxes changing rewrites txtHousePropIncome. That in turn fires its own
        ' handler, which clamps the value and posts any loss to the setoff grid.
        txtHousePropIncome.Text = Val(txtTotalHousePropIncome.Text) + Val(txtRentEarlierYear.Text) + Val(txtArrearsOfRent.Text)
    End Sub
#End Region

#Region "IT-ITR-2 Sheet-2 Salary"
    ''' <summary>
    ''' Each row's column 15 is rebuilt as column 6 plus columns 11, 12 and 13, minus column 14, and
    ''' then added to the salary total. For example, 500000 + 20000 + 0 + 0 - 50000 gives 470000.
    ''' Updating txtSalaryIncome fires its handler, which passes the total to the setoff grid.
    ''' </summary>
    Private Sub sprSalary_Change(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprSalary.Change
        txtSalaryIncome.Text = 0

        For x As Integer = 0 To sprSalary_Sheet1.NonEmptyRowCount() - 1 Step 1

            sprSalary_Sheet1.Cells(x, 15).Value = Val(sprSalary_Sheet1.Cells(x, 6).Value) + Val(sprSalary_Sheet1.Cells(x, 11).Value) + Val(sprSalary_Sheet1.Cells(x, 12).Value) + Val(sprSalary_Sheet1.Cells(x, 13).Value) - Val(sprSalary_Sheet1.Cells(x, 14).Value)
            txtSalaryIncome.Text = Val(txtSalaryIncome.Text) + sprSalary_Sheet1.Cells(x, 15).Value

        Next

    End Sub
#End Region

#Region " IT-ITR-2 Sheet-3 Capital Gains "
    Private Sub sprSTCG_Change(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprSTCG.Change
        ' Short-term capital gain edits are totalled by CalculateTotalCG rather than here.
        Call CalculateTotalCG()
    End Sub
#End Region

    ''' <summary>
    ''' Row 10, column 2 of the brought-forward grid is the total set off. Row 3, column 3 is copied
    ''' into the chargeable-income row whose label matches the text exactly. If no label matches,
    ''' nothing is written.
    ''' </summary>
    Private Sub sprSetoffBfLosses_Change(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprSetoffBfLosses.Change
        Dim x As Short

        txtBfLossesSetOff.Text = Val(sprSetoffBfLosses_Sheet1.Cells(10, 2).Value)

        For x = 0 To sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1 Step 1
            If sprIncChargebleIT3_Sheet1.Cells(x, 0).Text = "111A (STCG on shares where STT paid)" Then
                sprIncChargebleIT3_Sheet1.Cells(x, 4).Text = Val(sprSetoffBfLosses_Sheet1.Cells(3, 3).Value)
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' A cleared selection is ignored. "Yes" enables the schedule grid and puts the cursor in row
    ''' 0, column 2. Any other choice clears rows 0 to 1 and the rows from 3 on, starting at column
    ''' 2, so row 2 is left alone. It then disables the grid. The user is only asked first when row
    ''' 0, column 2 already holds text. Answering No leaves both data and grid untouched.
    ''' </summary>
    Private Sub cboYesNo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboSch5A.SelectedIndexChanged
        If cboSch5A.SelectedIndex = -1 Then : Exit Sub : End If
        If cboSch5A.Text = "Yes" Then
            sprITR2Sch5A.Enabled = True
            sprITR2Sch5A_Sheet1.SetActiveCell(0, 2)
        Else
            If sprITR2Sch5A_Sheet1.Cells(0, 2).Text <> "" Then
                Select Case MsgBox("Do you want to clear the details of Schedule 5A", MsgBoxStyle.YesNo)
                    Case MsgBoxResult.Yes
                        sprITR2Sch5A_Sheet1.ClearRange(0, 2, 2, sprITR2Sch5A_Sheet1.ColumnCount, True)
                        sprITR2Sch5A_Sheet1.ClearRange(3, 2, sprITR2Sch5A_Sheet1.RowCount - 2, sprITR2Sch5A_Sheet1.ColumnCount, True)
                        sprITR2Sch5A.Enabled = False
                    Case Else
                End Select
            Else
                sprITR2Sch5A_Sheet1.ClearRange(0, 2, 2, sprITR2Sch5A_Sheet1.ColumnCount, True)
                sprITR2Sch5A_Sheet1.ClearRange(3, 2, sprITR2Sch5A_Sheet1.RowCount - 2, sprITR2Sch5A_Sheet1.ColumnCount, True)
                sprITR2Sch5A.Enabled = False
            End If
        End If
    End Sub
#Region "BF Losses of Current year"
    ''' <summary>
    ''' Same "code - description" split as the FSI combo: the part before the hyphen stays in column
    ''' 0 and the part after goes to column 1.
    ''' </summary>
    Private Sub sprSchITR2FAA_ComboCloseUp(sender As System.Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprSchITR2FAA.ComboCloseUp
        Dim strTextVal As String = ""

        If sprSchITR2FAA_Sheet1.Cells(e.Row, 0).Text.Contains("-") = True Then

            strTextVal = sprSchITR2FAA_Sheet1.Cells(e.Row, 0).Text

            sprSchITR2FAA_Sheet1.Cells(e.Row, 0).Text = Trim(Microsoft.VisualBasic.Split(strTextVal, "-")(0))
            sprSchITR2FAA_Sheet1.Cells(e.Row, 1).Text = Trim(Microsoft.VisualBasic.Split(strTextVal, "-")(1))
        End If
    End Sub
#End Region

#Region "Euro FAB "
    ''' <summary>
    ''' Same hyphen split into columns 0 and 1 for this schedule's combo.
    ''' </summary>
    Private Sub sprITR2SchFAB_ComboCloseUp(sender As System.Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprITR2SchFAB.ComboCloseUp
        Dim strTextVal As String = ""

        If sprITR2SchFAB_Sheet1.Cells(e.Row, 0).Text.Contains("-") = True Then

            strTextVal = sprITR2SchFAB_Sheet1.Cells(e.Row, 0).Text

            sprITR2SchFAB_Sheet1.Cells(e.Row, 0).Text = Trim(Microsoft.VisualBasic.Split(strTextVal, "-")(0))
            sprITR2SchFAB_Sheet1.Cells(e.Row, 1).Text = Trim(Microsoft.VisualBasic.Split(strTextVal, "-")(1))
        End If
    End Sub
#End Region

#Region "Euro FAC "
    ''' <summary>
    ''' Same hyphen split into columns 0 and 1 for this schedule's combo.
    ''' </summary>
    Private Sub sprITR2SchFAC_ComboCloseUp(sender As System.Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprITR2SchFAC.ComboCloseUp
        Dim strTextVal As String = ""

        If sprITR2SchFAC_Sheet1.Cells(e.Row, 0).Text.Contains("-") = True Then

            strTextVal = sprITR2SchFAC_Sheet1.Cells(e.Row, 0).Text

            sprITR2SchFAC_Sheet1.Cells(e.Row, 0).Text = Trim(Microsoft.VisualBasic.Split(strTextVal, "-")(0))
            sprITR2SchFAC_Sheet1.Cells(e.Row, 1).Text = Trim(Microsoft.VisualBasic.Split(strTextVal, "-")(1))
        End If
    End Sub
#End Region

#Region "Euro FAD "
    ''' <summary>
    ''' Same hyphen split into columns 0 and 1 for this schedule's combo.
    ''' </summary>
    Private Sub sprITR2SchFAD_ComboCloseUp(sender As System.Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprITR2SchFAD.ComboCloseUp
        Dim strTextVal As String = ""

        If sprITR2SchFAD_Sheet1.Cells(e.Row, 0).Text.Contains("-") = True Then

            strTextVal = sprITR2SchFAD_Sheet1.Cells(e.Row, 0).Text

            sprITR2SchFAD_Sheet1.Cells(e.Row, 0).Text = Trim(Microsoft.VisualBasic.Split(strTextVal, "-")(0))
            sprITR2SchFAD_Sheet1.Cells(e.Row, 1).Text = Trim(Microsoft.VisualBasic.Split(strTextVal, "-")(1))
        End If
    End Sub
#End Region

#Region "Euro FAF "
    Private Sub sprITR2SchFAF_ComboCloseUp(sender As System.Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprITR2SchFAF.ComboCloseUp
        Dim strTextVal As String = ""

        If sprITR2SchFAF_Sheet1.Cells(e.Row, 0).Text.Contains("-") = True Then

            strTextVal = sprITR2SchFAF_Sheet1.Cells(e.Row, 0).Text

            sprITR2SchFAF_Sheet1.Cells(e.Row, 0).Text = Trim(Microsoft.VisualBasic.Split(strTextVal, "-")(0))
            sprITR2SchFAF_Sheet1.Cells(e.Row, 1).Text = Trim(Microsoft.VisualBasic.Split(strTextVal, "-")(1))
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Same hyphen split for the tax-relief grid. Setting these cells in code is separate from the
    ''' user edits that trigger that grid's Change totals.
    ''' </summary>
    Private Sub sprITR2SchdTR_ComboCloseUp(sender As System.Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprITR2SchdTR.ComboCloseUp
        Dim strTextVal As String = ""

        If sprITR2SchdTR_Sheet1.Cells(e.Row, 0).Text.Contains("-") = True Then

            strTextVal = sprITR2SchdTR_Sheet1.Cells(e.Row, 0).Text

            sprITR2SchdTR_Sheet1.Cells(e.Row, 0).Text = Trim(Microsoft.VisualBasic.Split(strTextVal, "-")(0))
            sprITR2SchdTR_Sheet1.Cells(e.Row, 1).Text = Trim(Microsoft.VisualBasic.Split(strTextVal, "-")(1))
        End If

    End Sub
#Region "FSI"
    Private Sub sprITR2SchdFSI_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles sprITR2SchdFSI.KeyDown
        If sprITR2SchdFSI_Sheet1.ActiveColumnIndex = 0 Then
            Exit Sub
        End If
    End Sub


    Private Sub sprITR2SchdFSI_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles sprITR2SchdFSI.KeyUp
        If sprITR2SchdFSI_Sheet1.ActiveColumnIndex = 0 Then
            Exit Sub
        End If
    End Sub
#End Region

#Region "80G"

    ''' <summary>
    ''' Rebuilds the deduction total from column 1 of every non-empty row. If there are no rows, the
    ''' box stays blank rather than showing 0.
    ''' </summary>
    Private Sub sprCGDeduct_Change(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprCGDeduct.Change
        txtTotalDeductClaim.Text = ""

        For x As Integer = 0 To sprCGDeduct_Sheet1.NonEmptyRowCount - 1
            txtTotalDeductClaim.Text = Val(txtTotalDeductClaim.Text) + Val(sprCGDeduct_Sheet1.Cells(x, 1).Value)
        Next

    End Sub

#End Region

#Region "House Prop"
    ''' <summary>
    ''' When the user moves forward past the last cell, a new blank row is added so entry can
    ''' continue.
    ''' </summary>
    Private Sub sprITR2CoOwnerProp_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprITR2CoOwnerProp.Advance
        If e.AdvanceNext = True Then
            sprITR2CoOwnerProp_Sheet1.RowCount += 1
        End If
    End Sub

#Region " Advance Next Click "

    ''' <summary>
    ''' This grid holds one property per column, so moving forward past its end adds a column rather
    ''' than a row.
    ''' </summary>
    Private Sub sprHouseProperty_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprHouseProperty.Advance
        If e.AdvanceNext = True Then
            HPAdvanceNext()
        End If
    End Sub

    ''' <summary>
    ''' The new column copies header width, header font and, for each non-empty row, the font, cell
    ''' type and formula of the column before it. Rows below NonEmptyRowCount get none of these. The
    ''' header label works out to the new column's zero-based index: a column count of 4 after
    ''' adding gives the label 3.
    ''' </summary>
    Private Sub HPAdvanceNext()
        sprHouseProperty_Sheet1.ColumnCount += 1

        sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(sprHouseProperty_Sheet1.ColumnCount - 1).Width = sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(sprHouseProperty_Sheet1.ColumnCount - 2).Width

        sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(sprHouseProperty_Sheet1.ColumnCount - 1).Label = sprHouseProperty_Sheet1.ColumnCount - 1.ToString

        sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(sprHouseProperty_Sheet1.ColumnCount - 1).Font = sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(sprHouseProperty_Sheet1.ColumnCount - 2).Font

        For x As Integer = 0 To sprHouseProperty_Sheet1.NonEmptyRowCount - 1
            sprHouseProperty_Sheet1.Cells(x, sprHouseProperty_Sheet1.ColumnCount - 1).Font = sprHouseProperty_Sheet1.Cells(x, sprHouseProperty_Sheet1.ColumnCount - 2).Font

            sprHouseProperty_Sheet1.Cells(x, sprHouseProperty_Sheet1.ColumnCount - 1).CellType = sprHouseProperty_Sheet1.Cells(x, sprHouseProperty_Sheet1.ColumnCount - 2).CellType

            sprHouseProperty_Sheet1.Cells(x, sprHouseProperty_Sheet1.ColumnCount - 1).Formula = sprHouseProperty_Sheet1.Cells(x, sprHouseProperty_Sheet1.ColumnCount - 2).Formula
        Next
    End Sub

#End Region

#End Region

End Class
