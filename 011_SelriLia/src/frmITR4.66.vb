' Handles grid and control events for the ITR-4 form. When the user moves forward past the end of
' a grid, the grid grows by one row, or by one column for house property. When cells change,
' derived totals are recomputed into text boxes. Choosing "Revised" as the return type fills the
' receipt number and date fields from the stored acknowledgement values.
Partial Public Class frmITR4
    Inherits System.Windows.Forms.Form

    Private mcbBusinessCode As New FarPoint.Win.Spread.CellType.MultiColumnComboBoxCellType
    Private dtAssesseeInfo As New DataTable, dtTaxDetails As New DataTable
    Private strAckNo As String, strAckDate As String
    Dim intM As Int16 = 0

    Public Sub New()
        InitializeComponent()
        ' When the global software value is anything but "IT", the form opens as a child of
        ' frmMain; otherwise it stays a standalone window.
        If software <> "IT" Then MdiParent = frmMain
    End Sub

    Private Sub sprMinorIncome_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprMinorIncome.Advance
        ' Advance is raised when the user tabs past the last cell. AdvanceNext is true only when
        ' moving forward, so going backward never appends a row.
        If e.AdvanceNext Then
            sprMinorIncome_Sheet1.RowCount += 1
        End If

    End Sub

    Private Sub sprIncChargebleIT3_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprIncChargebleIT3.Advance
        If e.AdvanceNext Then
            sprIncChargebleIT3_Sheet1.RowCount = sprIncChargebleIT3_Sheet1.RowCount + 1
        End If

    End Sub

    Private Sub sprSchIFPartenerDetail_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprSchIFPartenerDetail.Advance
        If e.AdvanceNext Then
            sprSchIFPartenerDetail_Sheet1.RowCount = sprSchIFPartenerDetail_Sheet1.RowCount + 1
        End If
    End Sub

    Private Sub sprSCHAMT_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprSCHAMT.Change
        ' Both conditions are always evaluated, since And does not short-circuit, and Val turns
        ' blank or non-numeric cells into 0. For example, 3000000 in row 7 with a positive row 6
        ' gives Math.Round(555000.0) = 555000 in row 8. Math.Round rounds halves to even.
        If Val(sprSCHAMT_Sheet1.Cells(5, 3).Value) > 0 And Val(sprSCHAMT_Sheet1.Cells(6, 3).Value) > 2000000 Then
            sprSCHAMT_Sheet1.Cells(7, 3).Value = Math.Round(Val(sprSCHAMT_Sheet1.Cells(6, 3).Value) * 0.185)
        Else
            sprSCHAMT_Sheet1.Cells(7, 3).Value = 0
        End If

        ' Negative values are shown as 0 in the deemed income box.
        txtdeemedIncome.Text = IIf(Val(sprSCHAMT_Sheet1.Cells(7, 3).Value) < 0, 0, Val(sprSCHAMT_Sheet1.Cells(7, 3).Value))
    End Sub

    Private Sub sprAuditSec_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprAuditSec.Advance
        If e.AdvanceNext Then
            sprAuditSec_Sheet1.RowCount = sprAuditSec_Sheet1.RowCount + 1
        End If

    End Sub

    Private Sub sprHouseProperty_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprHouseProperty.Advance
        If e.AdvanceNext Then
            HPAdvanceNext()
        End If
    End Sub

    ''' <summary>
    ''' Appends a house property column that copies the previous column's width, header font, and
    ''' each filled row's font, cell type and formula text.
    ''' </summary>
    Private Sub HPAdvanceNext()
        sprHouseProperty_Sheet1.ColumnCount += 1
        sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(sprHouseProperty_Sheet1.ColumnCount - 1).Width = sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(sprHouseProperty_Sheet1.ColumnCount - 2).Width
        ' 1.ToString is applied first, so this reads ColumnCount - "1", which is then converted
        ' back to a number. With 4 columns, the new header label is 3.
        sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(sprHouseProperty_Sheet1.ColumnCount - 1).Label = sprHouseProperty_Sheet1.ColumnCount - 1.ToString
        sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(sprHouseProperty_Sheet1.ColumnCount - 1).Font = sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(sprHouseProperty_Sheet1.ColumnCount - 2).Font

        ' Only rows below NonEmptyRowCount are copied, so later rows in the new column keep
        ' default settings.
        For i As Integer = 0 To sprHouseProperty_Sheet1.NonEmptyRowCount - 1
            sprHouseProperty_Sheet1.Cells(i, sprHouseProperty_Sheet1.ColumnCount - 1).Font = sprHouseProperty_Sheet1.Cells(i, sprHouseProperty_Sheet1.ColumnCount - 2).Font
            sprHouseProperty_Sheet1.Cells(i, sprHouseProperty_Sheet1.ColumnCount - 1).CellType = sprHouseProperty_Sheet1.Cells(i, sprHouseProperty_Sheet1.ColumnCount - 2).CellType
            sprHouseProperty_Sheet1.Cells(i, sprHouseProperty_Sheet1.ColumnCount - 1).Formula = sprHouseProperty_Sheet1.Cells(i, sprHouseProperty_Sheet1.ColumnCount - 2).Formula
        Next
    End Sub

    Private Sub sprTDS26QB_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprTDS26QB.Advance
        If e.AdvanceNext Then
            sprTDS26QB_Sheet1.RowCount = sprTDS26QB_Sheet1.RowCount + 1
        End If
    End Sub

    Private Sub sprTDS26QB_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprTDS26QB.Change
        ' The total is reset before summing so that repeated changes do not accumulate. The text
        ' box itself serves as the running total while the loop adds column index 6 of each filled
        ' row.
        txtSellerTDS.Text = 0
        For i As Integer = 0 To sprTDS26QB_Sheet1.NonEmptyRowCount - 1
            txtSellerTDS.Text = Val(txtSellerTDS.Text) + Val((sprTDS26QB_Sheet1.Cells(i, 6).Value))
        Next
    End Sub

    Private Sub picValidateXML_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picValidateXML.Click
        SchemaValidation("4", "")
    End Sub

    Private Sub PicNonEReturnAckno_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles PicNonEReturnAckno.MouseHover
        ToolTip1.SetToolTip(PicNonEReturnAckno, "Non Return Acknowledgement Number")
    End Sub

    Private Sub cboReturnType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboReturnType.SelectedIndexChanged
        ' An index of -1 means the selection was cleared, so there is nothing to apply.
        If cboReturnType.SelectedIndex = -1 Then Exit Sub

        ' Only "Revised" changes anything. Other return types leave the return code, receipt
        ' number and date as they are.
        Select Case cboReturnType.Text
            Case "Revised"
                cboReturnCode.Text = "17-Revised Return-139(5)"
                txtReceiptNo.Text = strAckNo
                mskRetDate.Text = strAckDate
        End Select
    End Sub

    Private Sub sprCGDeduct_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprCGDeduct.Advance
        If e.AdvanceNext Then
            sprCGDeduct_Sheet1.RowCount = sprCGDeduct_Sheet1.RowCount + 1
        End If
    End Sub

    Private Sub sprBPSetOff_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprBPSetOff.Change

    End Sub
End Class
