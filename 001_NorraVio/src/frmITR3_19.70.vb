' Keeps derived totals on an income tax return entry form up to date as the user types into
' FarPoint Spread grids and text boxes. TextChanged and Change handlers add up source boxes or
' cells and write each result back as text. The manufacturing account handler computes its own
' subtotals, pushes cost of goods sold into the trading sheet, and then runs that sheet's handler
' directly. Advance handlers grow a grid by one row at a time. The save buttons send the assessee
' data either to a MySQL saver or to the default saver, then write profit and loss and balance
' sheet details.
Imports System.Xml.XPath
Imports System.Runtime.InteropServices
Imports System.Security.Cryptography
Imports System.Drawing.Printing
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType

Partial Public Class frmITR3_19
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fits the grids on one tab page to that page, leaving a 50 pixel margin on width. Sheet 11 is
    ''' the exception: it adjusts the height of sprSchBP with a 30 pixel margin instead. Sheet
    ''' numbers with no Case leave every grid unchanged.
    ''' </summary>
    Private Sub SetSpreadWidth(ByVal intSheetNo As Short)
        Select Case intSheetNo
            Case 0
                sprUnlisted.Width = TabPage1.Width - 50
            Case 9
                sprSalary.Width = TabPage4.Width - 50
            Case 11
                sprSchBP.Height = TabPage8.Height - 30
            Case 24
                sprTDS26QB.Width = TabPage12.Width - 50
                sprTDS16A.Width = TabPage12.Width - 50
            Case 26
                sprSchITR2FAA.Width = TabPage18.Width - 50
                sprSchITR2FA2.Width = TabPage18.Width - 50
                sprSchITR2FA3.Width = TabPage18.Width - 50
                sprSchITR2FA4.Width = TabPage18.Width - 50
                sprITR2SchFAB.Width = TabPage18.Width - 50
                sprITR2SchFAC.Width = TabPage18.Width - 50
                sprITR2SchFAD.Width = TabPage18.Width - 50
                sprITR2SchFAE.Width = TabPage18.Width - 50
                sprITR2SchFAF.Width = TabPage18.Width - 50
                sprITR2SchFAG.Width = TabPage18.Width - 50
            Case 27
                sprImmovableAsset.Width = TabPage19.Width - 50
                sprAOPDetails.Width = TabPage19.Width - 50
            Case 28
                sprCG112A.Width = TabPage30.Width - 50
            Case 29
                sprCG115AD.Width = TabPage31.Width - 50

        End Select

    End Sub
    ''' <summary>
    ''' When the Advance event reports a forward move past the grid, one row is appended so entry
    ''' can go on without a separate add-row action.
    ''' </summary>
    Private Sub sprOtherAllowanceDetails_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprOtherAllowanceDetails.Advance
        If e.AdvanceNext Then
            With sprOtherAllowanceDetails_Sheet1
                .RowCount += 1
            End With
        End If

    End Sub
    ''' <summary>
    ''' Any of the five interest boxes changing recomputes the total from all five. Val reads only a
    ''' leading number, so blank or non-numeric text counts as 0. For example, "1200", "", "abc",
    ''' "300" and "50" give 1550.
    ''' </summary>
    Private Sub txtOSbnksaving_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtOSbnksaving.TextChanged, txtOSPassInc.TextChanged, txtOSotherinterest.TextChanged, txtOSTaxRefund.TextChanged, txtOSTermDeposit.TextChanged
        txtInterestIncome.Text = Val(txtOSbnksaving.Text) + Val(txtOSTermDeposit.Text) + Val(txtOSTaxRefund.Text) + Val(txtOSotherinterest.Text) + Val(txtOSPassInc.Text)
    End Sub
    ''' <summary>
    ''' Rebuilds the total from the five value boxes on every edit, using the same Val rule: text
    ''' that isn't a number adds 0.
    ''' </summary>
    Private Sub txtOSaggrtvaluewithoutcons562x_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtOSaggrtvaluewithoutcons562x.TextChanged, txtimmovpropwithoutcons562x.TextChanged, txtimmovpropinadeqcons562x.TextChanged, txtanyotherpropwithoutcons562x.TextChanged, txtanyotherpropinadeqcons562x.TextChanged
        txtTot562x.Text = Val(txtOSaggrtvaluewithoutcons562x.Text) + Val(txtimmovpropwithoutcons562x.Text) + Val(txtimmovpropinadeqcons562x.Text) + Val(txtanyotherpropwithoutcons562x.Text) + Val(txtanyotherpropinadeqcons562x.Text)
    End Sub
    ''' <summary>
    ''' Nothing is written unless the user answers Yes. blnIsMySql picks the saver class. Both paths
    ''' run the same order: balance sheet, then profit and loss, then the financial details for
    ''' intAssesseeNo.
    ''' </summary>
    Private Sub btnSavePL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSavePL.Click

        If MessageBox.Show("Are you sure want to Save data in Financial Desktop", "GalreRen ITeR", MessageBoxButtons.YesNo) = System.Windows.Forms.DialogResult.Yes Then
            If blnIsMySql = False Then
                Dim objSaveData As New clsSaveData
                objSaveData.SaveBSIndOrHUF19(intAssesseeNo)
                objSaveData.SavePLIndOrHUF19(intAssesseeNo)
                SavePL_BS_DetailsinFin(intAssesseeNo)

            Else
                Dim objSaveDataSql As New clsSaveMysqlData
                objSaveDataSql.SaveBSIndOrHUF19(intAssesseeNo)
                objSaveDataSql.SavePLIndOrHUF19(intAssesseeNo)
                SavePL_BS_DetailsinFin(intAssesseeNo)
            End If

        End If
    End Sub
    ''' <summary>
    ''' Stores the checkbox state as the string "True" or "False" under the AutoCalculatrDEP
    ''' setting, so the choice persists outside the form.
    ''' </summary>
    Private Sub chkAutoCalculatrDEM_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAutoCalculatrDEM.CheckedChanged
        If chkAutoCalculatrDEM.Checked = True Then
            AddUpdateApplicationSetting("AutoCalculatrDEP", "True")
        Else
            AddUpdateApplicationSetting("AutoCalculatrDEP", "False")
        End If
    End Sub
    ''' <summary>
    ''' Row 13, column 1 gets the amount by which cell (0,5) exceeds cell (1,5), floored at zero.
    ''' For example, 500 against 300 gives 200, while 300 against 500 gives 0.
    ''' </summary>
    Private Sub sprSchAMTC16_Change(sender As Object, e As ChangeEventArgs) Handles sprSchAMTC16.Change
        If Val(sprSchAMTC16_Sheet1.Cells(0, 5).Value) > Val(sprSchAMTC16_Sheet1.Cells(1, 5).Value) Then
            sprSchAMTC16_Sheet1.Cells(13, 1).Text = Val(sprSchAMTC16_Sheet1.Cells(0, 5).Value) - Val(sprSchAMTC16_Sheet1.Cells(1, 5).Value)
        Else
            sprSchAMTC16_Sheet1.Cells(13, 1).Text = 0

        End If

    End Sub
    ''' <summary>
    ''' Rebuilds the four totals from scratch on every change, so a deleted or edited row is never
    ''' counted twice. Columns 6, 7, 8 and 9 feed the cash, other, amount and eligible totals. When
    ''' no row is filled, the loop is skipped and all four stay 0. For example, two rows with 1000
    ''' and 500 in column 6 give a cash total of 1500.
    ''' </summary>
    Private Sub spr80GA_Change(sender As Object, e As ChangeEventArgs) Handles spr80GA.Change
        Dim introw As Int16
        txtAmtDonationA.Text = 0
        txtELgAmtDonationA.Text = 0
        txtCashDonationA.Text = 0
        txtOthDonationA.Text = 0
        For introw = 0 To spr80GA_Sheet1.NonEmptyRowCount - 1
            txtCashDonationA.Text = Val(txtCashDonationA.Text) + spr80GA_Sheet1.Cells(introw, 6).Value
            txtOthDonationA.Text = Val(txtOthDonationA.Text) + spr80GA_Sheet1.Cells(introw, 7).Value
            txtAmtDonationA.Text = Val(txtAmtDonationA.Text) + spr80GA_Sheet1.Cells(introw, 8).Value
            txtELgAmtDonationA.Text = Val(txtELgAmtDonationA.Text) + spr80GA_Sheet1.Cells(introw, 9).Value
        Next
    End Sub
    ''' <summary>
    ''' While a row is being edited, column 8 is kept as cash (column 6) plus other (column 7), so
    ''' the grand total in the Change handler reads an up-to-date row amount. For example, 2000 and
    ''' 500 give 2500.
    ''' </summary>
    Private Sub spr80GA_EditChange(sender As Object, e As EditorNotifyEventArgs) Handles spr80GA.EditChange
        spr80GA_Sheet1.Cells(e.Row, 8).Value = Val(spr80GA_Sheet1.Cells(e.Row, 6).Value) + Val(spr80GA_Sheet1.Cells(e.Row, 7).Value)
    End Sub
    ''' <summary>
    ''' Works the same way as the 80GA totals, but uses this grid and the B text boxes.
    ''' </summary>
    Private Sub spr80GB_Change(sender As Object, e As ChangeEventArgs) Handles spr80GB.Change
        Dim introw As Integer
        txtAmtDonationB.Text = 0
        txtELgAmtDonationB.Text = 0
        txtCashDonationB.Text = 0
        txtOthDonationB.Text = 0
        For introw = 0 To spr80GB_Sheet1.NonEmptyRowCount - 1
            txtCashDonationB.Text = Val(txtCashDonationB.Text) + spr80GB_Sheet1.Cells(introw, 6).Value
            txtOthDonationB.Text = Val(txtOthDonationB.Text) + spr80GB_Sheet1.Cells(introw, 7).Value
            txtAmtDonationB.Text = Val(txtAmtDonationB.Text) + spr80GB_Sheet1.Cells(introw, 8).Value
            txtELgAmtDonationB.Text = Val(txtELgAmtDonationB.Text) + spr80GB_Sheet1.Cells(introw, 9).Value
        Next
    End Sub
    ''' <summary>
    ''' Keeps column 8 equal to column 6 plus column 7 for the edited row, as in the other donation
    ''' grids.
    ''' </summary>
    Private Sub spr80GB_EditChange(sender As Object, e As EditorNotifyEventArgs) Handles spr80GB.EditChange
        spr80GB_Sheet1.Cells(e.Row, 8).Value = Val(spr80GB_Sheet1.Cells(e.Row, 6).Value) + Val(spr80GB_Sheet1.Cells(e.Row, 7).Value)
    End Sub
    ''' <summary>
    ''' Works the same way as the 80GA totals, but uses this grid and the C text boxes.
    ''' </summary>
    Private Sub spr80GC_Change(sender As Object, e As ChangeEventArgs) Handles spr80GC.Change
        Dim introw As Integer
        txtAmtDonationC.Text = 0
        txtELgAmtDonationC.Text = 0
        txtCashDonationC.Text = 0
        txtOthDonationC.Text = 0
        For introw = 0 To spr80GC_Sheet1.NonEmptyRowCount - 1
            txtCashDonationC.Text = Val(txtCashDonationC.Text) + spr80GC_Sheet1.Cells(introw, 6).Value
            txtOthDonationC.Text = Val(txtOthDonationC.Text) + spr80GC_Sheet1.Cells(introw, 7).Value
            txtAmtDonationC.Text = Val(txtAmtDonationC.Text) + spr80GC_Sheet1.Cells(introw, 8).Value
            txtELgAmtDonationC.Text = Val(txtELgAmtDonationC.Text) + spr80GC_Sheet1.Cells(introw, 9).Value
        Next
    End Sub
    Private Sub spr80GC_EditChange(sender As Object, e As EditorNotifyEventArgs) Handles spr80GC.EditChange
        spr80GC_Sheet1.Cells(e.Row, 8).Value = Val(spr80GC_Sheet1.Cells(e.Row, 6).Value) + Val(spr80GC_Sheet1.Cells(e.Row, 7).Value)
    End Sub
    ''' <summary>
    ''' Works the same way as the 80GA totals, but uses this grid and the D text boxes, including
    ''' txtCashDonationd.
    ''' </summary>
    Private Sub spr80GD_Change(sender As Object, e As ChangeEventArgs) Handles spr80GD.Change
        Dim introw As Integer
        txtAmtDonationD.Text = 0
        txtELgAmtDonationD.Text = 0
        txtCashDonationd.Text = 0
        txtOthDonationD.Text = 0
        For introw = 0 To spr80GD_Sheet1.NonEmptyRowCount - 1
            txtCashDonationd.Text = Val(txtCashDonationd.Text) + spr80GD_Sheet1.Cells(introw, 6).Value
            txtOthDonationD.Text = Val(txtOthDonationD.Text) + spr80GD_Sheet1.Cells(introw, 7).Value
            txtAmtDonationD.Text = Val(txtAmtDonationD.Text) + spr80GD_Sheet1.Cells(introw, 8).Value
            txtELgAmtDonationD.Text = Val(txtELgAmtDonationD.Text) + spr80GD_Sheet1.Cells(introw, 9).Value
        Next
    End Sub
    Private Sub spr80GD_EditChange(sender As Object, e As EditorNotifyEventArgs) Handles spr80GD.EditChange
        spr80GD_Sheet1.Cells(e.Row, 8).Value = Val(spr80GD_Sheet1.Cells(e.Row, 6).Value) + Val(spr80GD_Sheet1.Cells(e.Row, 7).Value)
    End Sub
    ''' <summary>
    ''' When blnImportITR is set, the save runs at once, with no confirmation and no success
    ''' message. Otherwise the user must confirm the replacement first. Both paths call
    ''' SaveToDataBase with "3". They then pass the assessee number, read back from the same saver
    ''' object, to the financial details save.
    ''' </summary>
    Private Sub btnSaveToComputation_Click(sender As Object, e As EventArgs) Handles btnSaveToComputation.Click
        If blnImportITR = True Then
            Dim objSave As New clsSaveData
            objSave.SaveToDataBase("3")
            SavePL_BS_DetailsinFin(objSave.lnAssNo.ToString)
            objSave = Nothing
        Else
            If MessageBox.Show("Are you sure want to Delete existing Incomes and Tax Details in Computation and Add New as per ITR Data Showing.' ", "GalreRen IT", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                Dim objSave As New clsSaveData
                objSave.SaveToDataBase("3")
                SavePL_BS_DetailsinFin(objSave.lnAssNo.ToString)
                objSave = Nothing
                MsgBox("Data Saved Successfully..")
            End If
        End If
    End Sub
    ''' <summary>
    ''' Appends a row when the user advances past the end, the same way as the other grids.
    ''' </summary>
    Private Sub sprUnlisted_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprUnlisted.Advance
        If e.AdvanceNext Then
            With sprUnlisted_Sheet1
                .RowCount += 1
            End With
        End If
    End Sub

    ''' <summary>
    ''' Records this grid as activeSpread whenever it is clicked.
    ''' </summary>
    Private Sub sprUnlisted_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles sprUnlisted.MouseDown
        activeSpread = sprUnlisted
    End Sub

    ''' <summary>
    ''' Appends a row when the user advances past the end of the director grid.
    ''' </summary>
    Private Sub sprDirector_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprDirector.Advance
        If e.AdvanceNext Then
            With sprDirector_Sheet1
                .RowCount += 1
            End With
        End If
    End Sub
    ''' <summary>
    ''' Appends a row when the user advances past the end of the ITR details grid.
    ''' </summary>
    Private Sub sprITRDetails_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprITRDetails.Advance
        If e.AdvanceNext Then
            With sprITRDetails_Sheet1
                .RowCount += 1
            End With
        End If
    End Sub

    ''' <summary>
    ''' Column 6 subtotals are computed in order because later ones read earlier results. Rows 3, 10
    ''' and 18 feed row 19, and rows 19 and 23 feed row 24, so reordering would use stale values.
    ''' For example, opening items of 1000 and 200 make row 3 equal 1200. A row 19 of 50000 less a
    ''' row 23 of 8000 leaves 42000 as cost of goods sold.
    ''' </summary>
    Private Sub sprManu_Ac_Ind_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprManuAc.Change

        'Manufacturing Ind
        'Opening Balance
        sprManuAc_Sheet1.Cells(3, 6).Text = Val(sprManuAc_Sheet1.Cells(1, 6).Value) + Val(sprManuAc_Sheet1.Cells(2, 6).Value)
        'Purchases
        sprManuAc_Sheet1.Cells(10, 6).Text = Val(sprManuAc_Sheet1.Cells(7, 6).Value) + Val(sprManuAc_Sheet1.Cells(8, 6).Value) + Val(sprManuAc_Sheet1.Cells(9, 6).Value)
        'Direct Expenses
        sprManuAc_Sheet1.Cells(18, 6).Text = Val(sprManuAc_Sheet1.Cells(12, 6).Value) + Val(sprManuAc_Sheet1.Cells(13, 6).Value) + Val(sprManuAc_Sheet1.Cells(14, 6).Value) + Val(sprManuAc_Sheet1.Cells(15, 6).Value) + Val(sprManuAc_Sheet1.Cells(16, 6).Value) + Val(sprManuAc_Sheet1.Cells(17, 6).Value)
        'Cost of goods available for Sale
        sprManuAc_Sheet1.Cells(19, 6).Text = Val(sprManuAc_Sheet1.Cells(3, 6).Value) + Val(sprManuAc_Sheet1.Cells(4, 6).Value) + Val(sprManuAc_Sheet1.Cells(5, 6).Value) + Val(sprManuAc_Sheet1.Cells(10, 6).Value) + Val(sprManuAc_Sheet1.Cells(18, 6).Value)
        'Balance C/f
        sprManuAc_Sheet1.Cells(23, 6).Text = Val(sprManuAc_Sheet1.Cells(21, 6).Value) + Val(sprManuAc_Sheet1.Cells(22, 6).Value)
        'Cost of Goods Sold
        sprManuAc_Sheet1.Cells(24, 6).Text = Val(sprManuAc_Sheet1.Cells(19, 6).Value) - Val(sprManuAc_Sheet1.Cells(23, 6).Value)

        ' Copies cost of goods sold into the trading sheet, at row 40, column 6.
        sprTrading_Sheet1.Cells(40, 6).Value = Val(sprManuAc_Sheet1.Cells(24, 6).Value)

        ' Runs the trading handler directly with Nothing for both arguments, so its totals take in
        ' the new figure. That handler must therefore not depend on sender or e.
        sprTrading_Change(Nothing, Nothing)
    End Sub

End Class
