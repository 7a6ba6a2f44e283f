' Wires up the form's grids and text boxes so that entries keep derived figures current as the
' user types. Combo close-up handlers split a picked "code - name" entry into two cells. Advance
' handlers grow a grid as the user tabs past its end: most add a row, while the house-property
' grid adds a column that copies the formatting and formulas of the one before it. Text-change
' handlers recompute the payable, refund and gross figures from paired boxes and mirror some
' values into another grid. Printing and XML validation are handed to routines of the same class.
Imports System.Data.OleDb
Imports System.Math
Imports System.ComponentModel

Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.CalcEngine
Partial Public Class frmITR416
    Inherits System.Windows.Forms.Form

    Dim mcbBusinessCode As New MultiColumnComboBoxCellType
    Dim dtAssesseeInfo As New DataTable
    Dim dtTaxDetails As New DataTable
    Dim blnBPSetOff As Boolean = False
    Dim blnAutoCalculate As Boolean = False
    Dim blnNonAck As Boolean = False
    Dim dtOption As New DataTable
    Dim intM As Int16 = 0
    Dim bw As New System.ComponentModel.BackgroundWorker

    ''' <summary>
    ''' InitializeComponent must run before anything touches the controls. The form becomes an MDI
    ''' child of frmMain only when the software setting is anything other than "IT".
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        If TPITRMod1.software <> "IT" Then MdiParent = My.Forms.frmMain
    End Sub

    ''' <summary>
    ''' When the picked text holds a dash, for example "AB - Name", column 0 gets "AB" and column 1
    ''' gets "Name". Only the first two pieces of the split are used, so any text after a second
    ''' dash is dropped. Text without a dash is left as it is. Focus moves to column 2 in both
    ''' cases.
    ''' </summary>
    Private Sub sprSchITR2FAC_ComboCloseUp(sender As Object, e As EditorNotifyEventArgs) Handles sprITR2SchFAC.ComboCloseUp
        Dim CountryTemp As String = ""
        If sprITR2SchFAC_Sheet1.Cells(e.Row, 0).Text.Contains("-") Then
            CountryTemp = sprITR2SchFAC_Sheet1.Cells(e.Row, 0).Text
            sprITR2SchFAC_Sheet1.Cells(e.Row, 0).Text = Trim(Split(CountryTemp, "-")(0))
            sprITR2SchFAC_Sheet1.Cells(e.Row, 1).Text = Trim(Split(CountryTemp, "-")(1))
        End If
        sprITR2SchFAC_Sheet1.SetActiveCell(e.Row, 2)
    End Sub

    ''' <summary>
    ''' Same split-and-advance as the handler above, applied to the FAD grid.
    ''' </summary>
    Private Sub sprSchITR2FAD_ComboCloseUp(sender As Object, e As EditorNotifyEventArgs) Handles sprITR2SchFAD.ComboCloseUp
        Dim CountryTemp As String = ""
        If sprITR2SchFAD_Sheet1.Cells(e.Row, 0).Text.Contains("-") Then
            CountryTemp = sprITR2SchFAD_Sheet1.Cells(e.Row, 0).Text
            sprITR2SchFAD_Sheet1.Cells(e.Row, 0).Text = Trim(Split(CountryTemp, "-")(0))
            sprITR2SchFAD_Sheet1.Cells(e.Row, 1).Text = Trim(Split(CountryTemp, "-")(1))
        End If
        sprITR2SchFAD_Sheet1.SetActiveCell(e.Row, 2)
    End Sub

    ''' <summary>
    ''' Same split-and-advance again, for the FAF grid.
    ''' </summary>
    Private Sub sprSchITR2FAF_ComboCloseUp(sender As Object, e As EditorNotifyEventArgs) Handles sprITR2SchFAF.ComboCloseUp
        Dim CountryTemp As String = ""
        If sprITR2SchFAF_Sheet1.Cells(e.Row, 0).Text.Contains("-") Then
            CountryTemp = sprITR2SchFAF_Sheet1.Cells(e.Row, 0).Text
            sprITR2SchFAF_Sheet1.Cells(e.Row, 0).Text = Trim(Split(CountryTemp, "-")(0))
            sprITR2SchFAF_Sheet1.Cells(e.Row, 1).Text = Trim(Split(CountryTemp, "-")(1))
        End If
        sprITR2SchFAF_Sheet1.SetActiveCell(e.Row, 2)
    End Sub

    Private Sub PicPrint_Click(sender As Object, e As EventArgs) Handles PicPrint.Click
        ' Any failure jumps to L1, where it is logged and reported, and Resume L0 then leaves the
        ' sub.
        On Error GoTo L1
        Me.Cursor = Cursors.WaitCursor
        WordPrint()
L0:
        Exit Sub
L1:
        Call ClsError.LogError("frmITR416 - PicPreview_Click")
        Call ClsError.ReportErrors()
        Resume L0
    End Sub

    Private Sub txtdeemedTax_TextChanged(sender As Object, e As EventArgs) Handles txtdeemedTax.TextChanged
        ' Gross payable is the larger of the two boxes; Val reads non-numeric text as 0. For
        ' example, deemed 500 and liability 300 give 500. The twin handler below repeats this so
        ' that a change to either box refreshes it. Each handler mirrors its own box into column 5
        ' of the AMTC grid, row 0 here and row 1 below.
        txtGrossTaxPayable.Text = IIf(Val(txtdeemedTax.Text) > Val(txtGrossTaxLiability.Text), Val(txtdeemedTax.Text), Val(txtGrossTaxLiability.Text))
        sprSchAMTC16_Sheet1.Cells(0, 5).Value = Val(txtdeemedTax.Text)
    End Sub

    Private Sub txtGrossTaxLiability_TextChanged(sender As Object, e As EventArgs) Handles txtGrossTaxLiability.TextChanged
        txtGrossTaxPayable.Text = IIf(Val(txtdeemedTax.Text) > Val(txtGrossTaxLiability.Text), Val(txtdeemedTax.Text), Val(txtGrossTaxLiability.Text))
        sprSchAMTC16_Sheet1.Cells(1, 5).Value = Val(txtGrossTaxLiability.Text)
    End Sub

    Private Sub txtAggregateLiability_TextChanged(sender As Object, e As EventArgs) Handles txtAggregateLiability.TextChanged
        ' At most one of payable and refund is non-zero, and both are 0 when the two amounts are
        ' equal. For example, liability 1000 with 1200 paid gives payable 0 and refund 200.
        txtTaxPayable.Text = IIf(Val(txtAggregateLiability.Text) > Val(txtTotalTaxesPaid.Text), Val(txtAggregateLiability.Text) - Val(txtTotalTaxesPaid.Text), 0)
        txtRefund.Text = IIf(Val(txtAggregateLiability.Text) < Val(txtTotalTaxesPaid.Text), Val(txtTotalTaxesPaid.Text) - Val(txtAggregateLiability.Text), 0)
    End Sub

    Private Sub txtTotalTaxesPaid_TextChanged(sender As Object, e As EventArgs) Handles txtTotalTaxesPaid.TextChanged
        txtTaxPayable.Text = IIf(Val(txtAggregateLiability.Text) > Val(txtTotalTaxesPaid.Text), Val(txtAggregateLiability.Text) - Val(txtTotalTaxesPaid.Text), 0)
        txtRefund.Text = IIf(Val(txtAggregateLiability.Text) < Val(txtTotalTaxesPaid.Text), Val(txtTotalTaxesPaid.Text) - Val(txtAggregateLiability.Text), 0)
    End Sub
#Region "handler"
    Private Sub sprMinorIncome_Advance(sender As Object, e As AdvanceEventArgs) Handles sprMinorIncome.Advance
        ' AdvanceNext is set when the user moves forward past the last cell, so adding a row lets
        ' entry continue without a manual insert.
        If e.AdvanceNext Then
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

        ' Row 7 is filled only when row 5 is positive and row 6 exceeds 2000000. For example, row
        ' 6 at 3000000 gives Round(3000000 * 0.185) = 555000. Any other combination stores 0.
        If Val(sprSCHAMT_Sheet1.Cells(5, 3).Value) > 0 And Val(sprSCHAMT_Sheet1.Cells(6, 3).Value) > 2000000 Then
            sprSCHAMT_Sheet1.Cells(7, 3).Value = Math.Round(Val(sprSCHAMT_Sheet1.Cells(6, 3).Value) * 0.185)
        Else
            sprSCHAMT_Sheet1.Cells(7, 3).Value = 0
        End If

        ' Copies row 7 into the deemed-income box, clamped so that it is never below 0.
        txtdeemedIncome.Text = IIf(Val(sprSCHAMT_Sheet1.Cells(7, 3).Value) < 0, 0, Val(sprSCHAMT_Sheet1.Cells(7, 3).Value))

    End Sub

    Private Sub sprAuditSec_Advance(sender As Object, e As AdvanceEventArgs) Handles sprAuditSec.Advance
        If e.AdvanceNext Then
            sprAuditSec_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprHouseProperty_Advance(sender As Object, e As AdvanceEventArgs) Handles sprHouseProperty.Advance
        If e.AdvanceNext Then
            HPAdvanceNext()
        End If
    End Sub

    ''' <summary>
    ''' Grows the grid by one column, copying width and font from the previous header column. For
    ''' each row up to the last non-empty one, it copies the font, cell type and formula of the
    ''' previous column, so the new column works like the one before it.
    ''' </summary>
    Private Sub HPAdvanceNext()
        sprHouseProperty_Sheet1.ColumnCount += 1
        sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(sprHouseProperty_Sheet1.ColumnCount - 1).Width = sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(sprHouseProperty_Sheet1.ColumnCount - 2).Width
        sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(sprHouseProperty_Sheet1.ColumnCount - 1).Label = sprHouseProperty_Sheet1.ColumnCount - 1.ToString
        sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(sprHouseProperty_Sheet1.ColumnCount - 1).Font = sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(sprHouseProperty_Sheet1.ColumnCount - 2).Font

        For i As Integer = 0 To sprHouseProperty_Sheet1.NonEmptyRowCount - 1
            sprHouseProperty_Sheet1.Cells(i, sprHouseProperty_Sheet1.ColumnCount - 1).Font = sprHouseProperty_Sheet1.Cells(i, sprHouseProperty_Sheet1.ColumnCount - 2).Font
            sprHouseProperty_Sheet1.Cells(i, sprHouseProperty_Sheet1.ColumnCount - 1).CellType = sprHouseProperty_Sheet1.Cells(i, sprHouseProperty_Sheet1.ColumnCount - 2).CellType
            sprHouseProperty_Sheet1.Cells(i, sprHouseProperty_Sheet1.ColumnCount - 1).Formula = sprHouseProperty_Sheet1.Cells(i, sprHouseProperty_Sheet1.ColumnCount - 2).Formula
        Next

    End Sub
#End Region

    Private Sub sprTDS26QB_Advance(sender As Object, e As AdvanceEventArgs) Handles sprTDS26QB.Advance
        If e.AdvanceNext Then
            sprTDS26QB_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprTDS26QB_Change(sender As Object, e As ChangeEventArgs) Handles sprTDS26QB.Change
        ' Rebuilds the total from scratch on every change: it resets to 0, then sums column 6 of
        ' each row up to the last non-empty one. For example, rows holding 100 and 250 give 350.
        txtSellerTDS.Text = 0
        For I As Integer = 0 To sprTDS26QB_Sheet1.NonEmptyRowCount - 1
            txtSellerTDS.Text = Val(txtSellerTDS.Text) + Val(sprTDS26QB_Sheet1.Cells(I, 6).Value)
        Next
    End Sub

    Private Sub picValidateXML_Click(sender As Object, e As EventArgs) Handles picValidateXML.Click
        ' Validation is handed to SchemaValidation with the fixed arguments shown.
        Call SchemaValidation("4", "")
    End Sub

    Private Sub PicNonEReturnAckno_MouseHover(sender As Object, e As EventArgs) Handles PicNonEReturnAckno.MouseHover
        ToolTip1.SetToolTip(PicNonEReturnAckno, "Non Return Acknowledgement Number")
    End Sub


    Private Sub cboReturnCode_SelectedIndexChanged_1(sender As Object, e As EventArgs) Handles cboReturnCode.SelectedIndexChanged

    End Sub

    Private Sub cboReturnType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboReturnType.SelectedIndexChanged
        ' An index of -1 means the selection was cleared. Only "Revised" changes the return code;
        ' other types leave the code as it is.
        If cboReturnType.SelectedIndex = -1 Then Exit Sub

        Select Case cboReturnType.Text

            Case "Revised"
                cboReturnCode.Text = "17-Revised Return-139(5)"

        End Select
    End Sub

    Private Sub sprCGDeduct_Advance(sender As Object, e As AdvanceEventArgs) Handles sprCGDeduct.Advance
        ' Adds a row when the user advances past the end, as the other row grids do.
        If e.AdvanceNext Then
            sprCGDeduct_Sheet1.RowCount += 1
        End If
    End Sub

End Class
