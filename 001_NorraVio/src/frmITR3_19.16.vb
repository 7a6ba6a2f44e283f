' Drives an income tax return entry form whose text boxes and spreadsheet grids recalculate each
' other as the user types. Text-change handlers derive gross tax payable, tax payable and refund,
' and the minimum-tax grid derives the deemed-income figure that feeds back into text boxes.
' Advance handlers grow grids by a row, or by a column for house property, when the user moves
' past the last cell. Choosing a return type builds per-assessee file paths and either imports a
' saved XML file or keeps or clears the data already on the form. Mouse-down handlers record the
' last grid clicked in the shared activeSpread.
Imports System.ComponentModel
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports ElvaTec
Imports System.IO.Path

Partial Public Class frmITR3_19
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Path for a saved revised return, built in cboReturnType_SelectedIndexChanged as the base
    ''' return path plus "R"; the next two fields use "I" and "D" the same way.
    ''' </summary>
    Public streReturnFileRevised As String
    Public streReturnFileIntimation As String
    Public streReturnFileDefective As String
    Dim mcbBusinessCode As New MultiColumnComboBoxCellType
    Dim dtAssesseeInfo As New DataTable
    Dim dtTaxDetails As New DataTable
    Dim dtLTCG_2dDed As New DataTable
    Dim dtLTCG_3dDed As New DataTable
    Dim dtLTCG_4dDed As New DataTable
    Dim dtLTCG_5eDed As New DataTable
    Dim dtLTCG_6bDed As New DataTable
    Dim dtLTCG_7dDed As New DataTable
    Dim dtLTCG_8eDed As New DataTable
    Dim dtLTCG_10dDed As New DataTable
    Dim dtLTCG_DeemedInc As New DataTable
    Dim dtLTCG_Land As New DataTable
    Dim dtLTCG_LandDed As New DataTable
    Dim dtSTCG_DeemedCG As New DataTable
    Dim dtSTCG_6FDed As New DataTable
    Dim dtSTCG_LandDed As New DataTable
    Dim dtSTCG_Land As New DataTable
    Dim dtPL_TR_OOR As New DataTable
    Dim dtPL_TR_ODE As New DataTable
    Dim dtPL_AOI As New DataTable
    Dim dtPL_OthEx As New DataTable
    Dim dtPL_BadD As New DataTable
    Dim dtPL_OthBadD As New DataTable
    Dim dtPL_44AE As New DataTable
    Dim dtBP_Exempt As New DataTable

    Dim bwAck As New BackgroundWorker

    Dim dtBusCode As New DataTable
    Dim intM As Short = 0

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub txtdeemedTax_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtdeemedTax.TextChanged
        ' Gross tax payable is the larger of deemed tax and gross tax liability, e.g. deemed 120
        ' and liability 100 give 120. Both text-change handlers run this same expression, so
        ' editing either box keeps the result current.
        txtGrossTaxPayable.Text = IIf(Val(txtdeemedTax.Text) > Val(txtGrossTaxLiability.Text), Val(txtdeemedTax.Text), Val(txtGrossTaxLiability.Text))
        ' Mirrors deemed tax into row 0, column 5 of the AMT credit grid; the liability handler
        ' writes row 1 of the same column.
        sprSchAMTC16_Sheet1.Cells(0, 5).Value = Val(txtdeemedTax.Text)
    End Sub

    Private Sub txtGrossTaxLiability_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtGrossTaxLiability.TextChanged
        txtGrossTaxPayable.Text = IIf(Val(txtdeemedTax.Text) > Val(txtGrossTaxLiability.Text), Val(txtdeemedTax.Text), Val(txtGrossTaxLiability.Text))
        sprSchAMTC16_Sheet1.Cells(1, 5).Value = Val(txtGrossTaxLiability.Text)
    End Sub

    Private Sub txtAggregateLiability_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAggregateLiability.TextChanged
        ' Only one of payable and refund is non-zero: liability 500 and paid 300 give payable 200
        ' and refund 0, paid 700 gives payable 0 and refund 200, and equal values give 0 for both.
        txtTaxPayable.Text = IIf(Val(txtAggregateLiability.Text) > Val(txtTotalTaxesPaid.Text), Val(txtAggregateLiability.Text) - Val(txtTotalTaxesPaid.Text), 0)
        txtRefund.Text = IIf(Val(txtAggregateLiability.Text) < Val(txtTotalTaxesPaid.Text), Val(txtTotalTaxesPaid.Text) - Val(txtAggregateLiability.Text), 0)
    End Sub

    Private Sub txtTotalTaxesPaid_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTotalTaxesPaid.TextChanged
        txtTaxPayable.Text = IIf(Val(txtAggregateLiability.Text) > Val(txtTotalTaxesPaid.Text), Val(txtAggregateLiability.Text) - Val(txtTotalTaxesPaid.Text), 0)
        txtRefund.Text = IIf(Val(txtAggregateLiability.Text) < Val(txtTotalTaxesPaid.Text), Val(txtTotalTaxesPaid.Text) - Val(txtAggregateLiability.Text), 0)
    End Sub

    Private Sub sprMinorIncome_Advance(sender As Object, e As AdvanceEventArgs) Handles sprMinorIncome.Advance
        If e.AdvanceNext Then
            ' Moving forward past the end of the grid adds an empty row so entry can go on; the
            ' other row-growing Advance handlers do the same for their grids.
            sprMinorIncome_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprIncChargebleIT3_Advance(sender As Object, e As AdvanceEventArgs) Handles sprIncChargebleIT3.Advance
        If e.AdvanceNext Then
            sprIncChargebleIT3_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprSchIFPartenerDetail_Advance(sender As Object, e As AdvanceEventArgs) Handles sprSchIFPartenerDetail.Advance
        If e.AdvanceNext Then
            sprSchIFPartenerDetail_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprSCHAMT_Change(sender As Object, e As ChangeEventArgs) Handles sprSCHAMT.Change
        ' The deemed amount is worked out only when row 5 is positive and row 6 exceeds 2,000,000;
        ' in every other case it is 0.
        If _
            Val(sprSCHAMT_Sheet1.Cells(5, 3).Value) > 0 And
            Val(sprSCHAMT_Sheet1.Cells(6, 3).Value) > 2000000 Then
            ' 18.5 percent of row 6, rounded, e.g. 3,000,000 gives 555,000.
            sprSCHAMT_Sheet1.Cells(7, 3).Value = Math.Round(Val(sprSCHAMT_Sheet1.Cells(6, 3).Value) * 0.185)
        Else
            sprSCHAMT_Sheet1.Cells(7, 3).Value = 0
        End If
        ' Negative values are shown as 0 in the deemed-income box; row 6 itself goes unchanged
        ' into the 115JC total box.
        txtdeemedIncome.Text = IIf(Val(sprSCHAMT_Sheet1.Cells(7, 3).Value) < 0, 0, Val(sprSCHAMT_Sheet1.Cells(7, 3).Value))
        txtDeemedTot115JC.Text = Val(sprSCHAMT_Sheet1.Cells(6, 3).Value)
    End Sub

    Private Sub sprAuditSec_Advance(sender As Object, e As AdvanceEventArgs) Handles sprAuditSec.Advance
        If e.AdvanceNext Then
            sprAuditSec_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprHouseProperty_Advance(sender As Object, e As AdvanceEventArgs) Handles sprHouseProperty.Advance
        ' House property is laid out one property per column, so advancing adds a column instead
        ' of a row.
        If e.AdvanceNext Then HPAdvanceNext()
    End Sub

    Private Sub HPAdvanceNext()
        ' The new column copies its header width and font from the column before it, and its label
        ' evaluates to its own zero-based index.
        sprHouseProperty_Sheet1.ColumnCount += 1
        sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(sprHouseProperty_Sheet1.ColumnCount - 1).Width = sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(sprHouseProperty_Sheet1.ColumnCount - 2).Width
        sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(sprHouseProperty_Sheet1.ColumnCount - 1).Label = sprHouseProperty_Sheet1.ColumnCount - 1.ToString()
        sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(sprHouseProperty_Sheet1.ColumnCount - 1).Font = sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(sprHouseProperty_Sheet1.ColumnCount - 2).Font
        'Rows
        Dim i As Integer
        ' Font, cell type and formula are copied only for rows up to NonEmptyRowCount, so rows
        ' further down in the new column keep the sheet defaults.
        For i = 0 To sprHouseProperty_Sheet1.NonEmptyRowCount - 1
            sprHouseProperty_Sheet1.Cells(i, sprHouseProperty_Sheet1.ColumnCount - 1).Font = sprHouseProperty_Sheet1.Cells(i, sprHouseProperty_Sheet1.ColumnCount - 2).Font
            sprHouseProperty_Sheet1.Cells(i, sprHouseProperty_Sheet1.ColumnCount - 1).CellType = sprHouseProperty_Sheet1.Cells(i, sprHouseProperty_Sheet1.ColumnCount - 2).CellType
            sprHouseProperty_Sheet1.Cells(i, sprHouseProperty_Sheet1.ColumnCount - 1).Formula = sprHouseProperty_Sheet1.Cells(i, sprHouseProperty_Sheet1.ColumnCount - 2).Formula
        Next

    End Sub

    Private Sub sprTDS26QB_Advance(sender As Object, e As AdvanceEventArgs) Handles sprTDS26QB.Advance
        If e.AdvanceNext Then
            sprTDS26QB_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprTDS26QB_Change(sender As Object, e As ChangeEventArgs) Handles sprTDS26QB.Change
        Dim i As Integer
        ' The total is reset before summing, so each change recomputes column 8 over all non-empty
        ' rows instead of adding to an older total.
        txtSellerTDS.Text = 0
        For i = 0 To sprTDS26QB_Sheet1.NonEmptyRowCount - 1
            ' The running sum is kept in the text box itself, so each step re-reads it with Val
            ' before adding the next cell value.
            txtSellerTDS.Text = Val(txtSellerTDS.Text) + sprTDS26QB_Sheet1.Cells(i, 8).Value
        Next i

    End Sub

    Private Sub picValidateXML_Click(sender As Object, e As EventArgs) Handles picValidateXML.Click
        Dim objFormITRValidate As New XMLValidation
        ' Passes "3" with an empty second argument to the XML validation helper.
        objFormITRValidate.ITRSelection("3", "")
    End Sub

    Private Sub PicNonEReturnAckno_MouseHover(sender As Object, e As EventArgs) Handles PicNonEReturnAckno.MouseHover
        ToolTip1.SetToolTip(PicNonEReturnAckno, "Non Return Acknowledgement Number")
    End Sub
    Private Sub cboReturnCode_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboReturnCode.SelectedIndexChanged
        ' Picking a return code restores the receipt number and date from the shared
        ' acknowledgement values strAckNo and strAckDate.
        txtReceiptNo.Text = strAckNo
        mskRetDate.Text = strAckDate
    End Sub
    Private Sub cboReturnType_SelectedIndexChanged(sender As Object, e As EventArgs)
        ''--------------------Condition for Revised
        streReturnFile = DBPath & "\ITR\ITR-3 " & intAssesseeNo & " " & strAY
        streReturnFileRevised = DBPath & "\ITR\ITR-3 " & intAssesseeNo & " " & strAY & "R"
        streReturnFileIntimation = DBPath & "\ITR\ITR-3 " & intAssesseeNo & " " & strAY & "I"
        streReturnFileDefective = DBPath & "\ITR\ITR-3 " & intAssesseeNo & " " & strAY & "D"
        ' While blnLoadFormITR is set, only the paths are built and the form data is left alone.
        If blnLoadFormITR Then
        Else
            If cboReturnType.Text = "Revised" Then
                ' Dir returns an empty string when no normal file matches, so a non-empty result
                ' means a saved revised return exists.
                If Dir(streReturnFileRevised, FileAttribute.Normal) <> "" Then
                    ' With a saved file, details are filled and the form cleared before the XML is
                    ' imported, so imported values are not mixed with earlier entries.
                    FillITRDetails("")
                    ClearForm()
                    ImportFromXML(streReturnFileRevised)
                    lblFillFrom.Text = "Fill from Saved Data"
                    lblFillFrom.ForeColor = Color.Red
                Else
                    ' Without a saved file the user chooses: No clears the form, Yes keeps the
                    ' original return's data and marks it as such.
                    If MsgBox("Do You want to retain the Original Data", vbYesNo, "GalreRen IT") = MsgBoxResult.No Then
                        ClearForm()
                    Else
                        lblFillFrom.Text = "Fill from Original Data"
                        lblFillFrom.ForeColor = Color.Blue
                    End If
                End If
                ''------- Copy Ack No and Ack Date from original Return
                cboReturnCode.Text = "17-Revised Return-139(5)"
                txtReceiptNo.Text = strAckNo
                mskRetDate.Text = strAckDate

            ElseIf cboReturnType.Text = "Rectification" Then
                ' Rectification follows the revised flow but reads the intimation file and does
                ' not set a return code.
                txtLastName.Focus()
                If Dir(streReturnFileIntimation, FileAttribute.Normal) <> "" Then
                    FillITRDetails("")
                    ClearForm()
                    ImportFromXML(streReturnFileIntimation)
                    lblFillFrom.Text = "Fill from Saved Data"
                    lblFillFrom.ForeColor = Color.Blue
                Else
                    If MsgBox("Do You want to retain the Original Data", vbYesNo, "GalreRen IT") = MsgBoxResult.No Then
                        ClearForm()
                    Else
                        lblFillFrom.Text = "Fill from Original Data"
                        lblFillFrom.ForeColor = Color.Blue
                    End If
                End If
                ''------- Copy Ack No and Ack Date from original Return
                txtReceiptNo.Text = strAckNo
                mskRetDate.Text = strAckDate

            ElseIf cboReturnType.Text = "Defective Return u/s139(9)" Then
                ' The defective flow imports without calling ClearForm first, then sets the 139(9)
                ' response code.
                If Dir(streReturnFileDefective, FileAttribute.Normal) <> "" Then
                    FillITRDetails("")
                    ImportFromXML(streReturnFileDefective)
                    lblFillFrom.Text = "Fill from Saved Data"
                    lblFillFrom.ForeColor = Color.Red
                Else
                    If MsgBox("Do You want to retain the Original Data", vbYesNo, "GalreRen IT") = MsgBoxResult.No Then
                        ClearForm()
                    Else
                        lblFillFrom.Text = "Fill from Original Data"
                        lblFillFrom.ForeColor = Color.Blue
                    End If
                End If
                ''------- Copy Ack No and Ack Date from original Return
                cboReturnCode.Text = "18-Response to Notice-u/s 139(9)"
                txtReceiptNo.Text = strAckNo
                mskRetDate.Text = strAckDate
            Else
                ' Any other return type reads the base path; without a saved file the label notes
                ' that values come from the computation.
                If Dir(streReturnFile, FileAttribute.Normal) <> "" Then
                    ImportFromXML(streReturnFile)
                    lblFillFrom.Text = "Fill from Saved Data"
                    lblFillFrom.ForeColor = Color.Red
                Else
                    lblFillFrom.Text = "Fill from Computation"
                    lblFillFrom.ForeColor = Color.Blue
                End If
            End If
        End If
    End Sub

    Private Sub sprITRDetails_MouseDown(sender As Object, e As MouseEventArgs) Handles sprITRDetails.MouseDown
        ' Each MouseDown handler stores its grid in activeSpread so code reading that shared value
        ' works on the grid last clicked.
        activeSpread = sprITRDetails
    End Sub

    Private Sub sprGST_MouseDown(sender As Object, e As MouseEventArgs) Handles sprGST.MouseDown
        activeSpread = sprGST
    End Sub

    Private Sub sprAuditReport_MouseDown(sender As Object, e As MouseEventArgs) Handles sprAuditReport.MouseDown
        activeSpread = sprAuditReport
    End Sub

    Private Sub sprsal171_MouseDown(sender As Object, e As MouseEventArgs) Handles sprsal171.MouseDown
        activeSpread = sprsal171
    End Sub

    Private Sub sprsal172_MouseDown(sender As Object, e As MouseEventArgs) Handles sprSal172.MouseDown
        activeSpread = sprSal172
    End Sub

    Private Sub sprsal173_MouseDown(sender As Object, e As MouseEventArgs) Handles sprSal173.MouseDown
        activeSpread = sprSal173
    End Sub

    Private Sub sprsal171_Advance(sender As Object, e As AdvanceEventArgs) Handles sprsal171.Advance
        If e.AdvanceNext Then
            sprsal171_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprsal172_Advance(sender As Object, e As AdvanceEventArgs) Handles sprSal172.Advance
        If e.AdvanceNext Then
            sprSal172_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprsal173_Advance(sender As Object, e As AdvanceEventArgs) Handles sprSal173.Advance
        If e.AdvanceNext Then
            sprSal173_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprValidation_CellClick(sender As Object, e As CellClickEventArgs) Handles sprValidation.CellClick
        ' Navigation happens only when the clicked row has a tab tag in column 1 and text in
        ' column 0.
        If (sprValidation_Sheet1.Cells(e.Row, 1).Tag <> "") And (sprValidation_Sheet1.Cells(e.Row, 0).Text <> "") Then
            ' The tag on column 0 of the clicked row gives the tab page to select.
            TabControl1.SelectTab(sprValidation_Sheet1.Cells(e.Row, 0).Tag)
            Dim c As New Control
            c.Name = sprValidation_Sheet1.Cells(e.Row, 1).Tag
            c.Focus()
        End If
    End Sub

End Class
