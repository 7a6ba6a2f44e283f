' Event handlers that let grids on the tax return form grow during entry and keep derived fields
' in step with them. The advance handlers add a row, or for house property a column, when the user
' moves forward off the end of a sheet. The change handlers recompute a derived amount and a
' running TDS total from cell values whenever a cell is edited. The other handlers fill the
' acknowledgement fields from the shared strAckNo and strAckDate values, set the return code for
' revised returns, show a tooltip and start schema validation.
Option Strict Off
Option Explicit On

Imports System.Security.Cryptography
Imports System.Xml.XPath

Partial Public Class frmITR317
    Inherits System.Windows.Forms.Form

    Private Sub sprSchIFPartenerDetail_Advance(ByVal eventSender As System.Object, ByVal eventArgs As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprSchIFPartenerDetail.Advance

        ' AdvanceNext is True only for forward movement, so moving backward never adds rows.
        If eventArgs.AdvanceNext = True Then
            sprSchIFPartenerDetail_Sheet1.RowCount += 1
        End If

    End Sub

    Private Sub sprSCHAMT_Change(ByVal eventSender As System.Object, ByVal eventArgs As FarPoint.Win.Spread.ChangeEventArgs) Handles sprSCHAMT.Change
        ' Val turns blank or non-numeric cells into 0, so an empty sheet falls to the Else branch.
        ' For example, 3,000,000 in row 6 with a positive row 5 gives Math.Round(555,000.0) =
        ' 555,000. Math.Round uses banker's rounding, so a half goes to the nearest even whole
        ' number.
        If Val(sprSCHAMT_Sheet1.Cells(5, 3).Value) > 0 And Val(sprSCHAMT_Sheet1.Cells(6, 3).Value) > 2000000 Then
            sprSCHAMT_Sheet1.Cells(7, 3).Value = Math.Round(Val(sprSCHAMT_Sheet1.Cells(6, 3).Value) * 0.185)
        Else : sprSCHAMT_Sheet1.Cells(7, 3).Value = 0
        End If
        ' Negative values are shown as 0 in the text box.
        txtdeemedIncome.Text = IIf(Val(sprSCHAMT_Sheet1.Cells(7, 3).Value) < 0, 0, Val(sprSCHAMT_Sheet1.Cells(7, 3).Value))
    End Sub

    Private Sub sprAuditSec_Advance(ByVal eventSender As System.Object, ByVal eventArgs As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprAuditSec.Advance
        If eventArgs.AdvanceNext = True Then
            sprAuditSec_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprHouseProperty_Advance(ByVal eventSender As System.Object, ByVal eventArgs As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprHouseProperty.Advance
        If eventArgs.AdvanceNext = True Then
            HPAdvanceNext()
        End If
    End Sub

    ''' <summary>
    ''' Adds one column that copies the previous column's width, header font and, for each row up to
    ''' the last non-empty one, its font, cell type and formula. This keeps a new property column
    ''' laid out and calculated like the one before it.
    ''' </summary>
    Private Sub HPAdvanceNext()
        sprHouseProperty_Sheet1.ColumnCount += 1
        sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(sprHouseProperty_Sheet1.ColumnCount - 1).Width = sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(sprHouseProperty_Sheet1.ColumnCount - 2).Width
        ' With Option Strict Off the string "1" is converted back to a number, so the label is the
        ' new column's zero-based index. Going from 4 to 5 columns gives the label "4".
        sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(sprHouseProperty_Sheet1.ColumnCount - 1).Label = sprHouseProperty_Sheet1.ColumnCount - (1.ToString())
        sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(sprHouseProperty_Sheet1.ColumnCount - 1).Font = sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(sprHouseProperty_Sheet1.ColumnCount - 2).Font
        For I As Integer = 0 To sprHouseProperty_Sheet1.NonEmptyRowCount - 1
            sprHouseProperty_Sheet1.Cells(I, sprHouseProperty_Sheet1.ColumnCount - 1).Font = sprHouseProperty_Sheet1.Cells(I, sprHouseProperty_Sheet1.ColumnCount - 2).Font
            sprHouseProperty_Sheet1.Cells(I, sprHouseProperty_Sheet1.ColumnCount - 1).CellType = sprHouseProperty_Sheet1.Cells(I, sprHouseProperty_Sheet1.ColumnCount - 2).CellType
            sprHouseProperty_Sheet1.Cells(I, sprHouseProperty_Sheet1.ColumnCount - 1).Formula = sprHouseProperty_Sheet1.Cells(I, sprHouseProperty_Sheet1.ColumnCount - 2).Formula
        Next

    End Sub

    Private Sub sprTDS26QB_Advance(ByVal eventSender As System.Object, ByVal eventArgs As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprTDS26QB.Advance
        If eventArgs.AdvanceNext = True Then
            sprTDS26QB_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprTDS26QB_Change(ByVal eventSender As System.Object, ByVal eventArgs As FarPoint.Win.Spread.ChangeEventArgs) Handles sprTDS26QB.Change
        ' The total is rebuilt from zero on every edit, so changed or cleared rows are never
        ' counted twice.
        txtSellerTDS.Text = 0
        For k As Integer = 0 To sprTDS26QB_Sheet1.NonEmptyRowCount - 1
            txtSellerTDS.Text = Val(txtSellerTDS.Text) + Val(sprTDS26QB_Sheet1.Cells(k, 6).Value)
        Next
    End Sub

    Private Sub picValidateXML_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picValidateXML.Click
        TPITRMod1.SchemaValidation("4", "")
    End Sub

    Private Sub PicNonEReturnAckno_MouseHover(sender As Object, e As EventArgs) Handles PicNonEReturnAckno.MouseHover
        ToolTip1.SetToolTip(PicNonEReturnAckno, "Non Return Acknowledgement Number")
    End Sub

    Private Sub cboReturnCode_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboReturnCode.SelectedIndexChanged
        ' The acknowledgement number and date come from shared fields, whichever return code is
        ' chosen.
        txtReceiptNo.Text = strAckNo
        mskRetDate.Text = strAckDate
    End Sub

    Private Sub cboReturnType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboReturnType.SelectedIndexChanged
        If cboReturnType.SelectedIndex <> -1 Then
            ' Only "Revised" is handled; any other return type leaves cboReturnCode as it was.
            Select Case cboReturnType.Text
                Case "Revised"
                    cboReturnCode.Text = "17-Revised Return-139(5)"
            End Select
        End If
    End Sub

    Private Sub sprCGDeduct_Advance(ByVal eventSender As System.Object, ByVal eventArgs As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprCGDeduct.Advance
        If eventArgs.AdvanceNext = True Then
            sprCGDeduct_Sheet1.RowCount += 1
        End If

    End Sub

End Class
