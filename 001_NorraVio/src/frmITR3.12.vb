' Event handlers and calculation routines for a form whose schedules are FarPoint Spread sheets
' and text boxes. DPMCalculation and DOACalculation fill each column's result rows with rounded
' percentages of that column's input rows. Cal_DEP_DCG then copies total rows from the DPM and DOA
' sheets into the DEP and DCG sheets, so it only shows current figures when those totals are
' already up to date. Combo close-up handlers split a chosen "code - description" entry into two
' cells, Advance handlers grow grids as the user moves past the end, and text-changed handlers
' keep the derived tax boxes in step with their inputs.
Imports System
Imports OpenQA.Selenium
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports System.ComponentModel
Imports OpenQA.Selenium.Support.UI
Imports NorraVio.CommonFun.Utilities
Imports System.Data.OleDb

Partial Public Class frmITR3
    Inherits System.Windows.Forms.Form

#Region "Variable Declaration"
    Dim mcbBusinessCode As New MultiColumnComboBoxCellType
    Dim dtAssesseeInfo As New DataTable
    Dim dtTaxDetails As New DataTable
    Dim bwAck As New BackgroundWorker
    ''' <summary>
    ''' Read only by cboReturnCode_SelectedIndexChanged, which copies it into txtReceiptNo; together
    ''' with strAckDate it supplies the receipt fields.
    ''' </summary>
    Dim strAckNo As String
    Dim strAckDate As String
    Dim dtBusCode As New DataTable
    ''' <summary>
    ''' Assigning Nothing to an Integer gives 0, so this starts at zero.
    ''' </summary>
    Dim intM As Integer = Nothing
#End Region

#Region "DPM"

    ''' <summary>
    ''' Only columns 1 to 3 are computed; any other column index leaves the sheet unchanged. Row 8
    ''' is row 4 times the column's rate (15%, 30%, 40%), and row 9 is row 7 times half that rate.
    ''' For example, in column 2, row 4 = 100000 gives row 8 = 30000, and row 7 = 50000 gives row 9
    ''' = 7500. Math.Round with no mode rounds halves to the nearest even whole number.
    ''' </summary>
    Private Sub DPMCalculation(ByVal intCol As Integer)
        'DPM
        If intCol = 1 Then
            sprDPM_Sheet1.Cells(8, intCol).Value = Math.Round(sprDPM_Sheet1.Cells(4, intCol).Value * 0.15)
            sprDPM_Sheet1.Cells(9, intCol).Value = Math.Round(sprDPM_Sheet1.Cells(7, intCol).Value * 0.075)
        End If
        If intCol = 2 Then
            sprDPM_Sheet1.Cells(8, intCol).Value = Math.Round(sprDPM_Sheet1.Cells(4, intCol).Value * 0.3)
            sprDPM_Sheet1.Cells(9, intCol).Value = Math.Round(sprDPM_Sheet1.Cells(7, intCol).Value * 0.15)
        End If
        If intCol = 3 Then
            sprDPM_Sheet1.Cells(8, intCol).Value = Math.Round(sprDPM_Sheet1.Cells(4, intCol).Value * 0.4)
            sprDPM_Sheet1.Cells(9, intCol).Value = Math.Round(sprDPM_Sheet1.Cells(7, intCol).Value * 0.2)
        End If

    End Sub
#End Region
#Region "DOA"

    ''' <summary>
    ''' Columns 2 to 7 each have a rate (5%, 10%, 40%, 10%, 25%, 20%). Row 7 is row 3 times that
    ''' rate, and row 8 is row 6 times half of it. Column 1 and any other index are left alone. For
    ''' example, in column 6, row 3 = 80000 gives row 7 = 20000, and row 6 = 40000 gives row 8 =
    ''' 5000.
    ''' </summary>
    Private Sub DOACalculation(ByVal intCol As Integer)

        If intCol = 2 Then
            sprDOA_Sheet1.Cells(7, intCol).Value = Math.Round(sprDOA_Sheet1.Cells(3, intCol).Value * 0.05)
            sprDOA_Sheet1.Cells(8, intCol).Value = Math.Round(sprDOA_Sheet1.Cells(6, intCol).Value * 0.025)
        End If
        If intCol = 3 Then
            sprDOA_Sheet1.Cells(7, intCol).Value = Math.Round(sprDOA_Sheet1.Cells(3, intCol).Value * 0.1)
            sprDOA_Sheet1.Cells(8, intCol).Value = Math.Round(sprDOA_Sheet1.Cells(6, intCol).Value * 0.05)

        End If
        If intCol = 4 Then
            sprDOA_Sheet1.Cells(7, intCol).Value = Math.Round(sprDOA_Sheet1.Cells(3, intCol).Value * 0.4)
            sprDOA_Sheet1.Cells(8, intCol).Value = Math.Round(sprDOA_Sheet1.Cells(6, intCol).Value * 0.2)
        End If

        If intCol = 5 Then
            sprDOA_Sheet1.Cells(7, intCol).Value = Math.Round(sprDOA_Sheet1.Cells(3, intCol).Value * 0.1)
            sprDOA_Sheet1.Cells(8, intCol).Value = Math.Round(sprDOA_Sheet1.Cells(6, intCol).Value * 0.05)
        End If
        If intCol = 6 Then
            sprDOA_Sheet1.Cells(7, intCol).Value = Math.Round(sprDOA_Sheet1.Cells(3, intCol).Value * 0.25)
            sprDOA_Sheet1.Cells(8, intCol).Value = Math.Round(sprDOA_Sheet1.Cells(6, intCol).Value * 0.125)
        End If
        If intCol = 7 Then
            sprDOA_Sheet1.Cells(7, intCol).Value = Math.Round(sprDOA_Sheet1.Cells(3, intCol).Value * 0.2)
            sprDOA_Sheet1.Cells(8, intCol).Value = Math.Round(sprDOA_Sheet1.Cells(6, intCol).Value * 0.1)
        End If

    End Sub
#End Region
#Region "DEP"
    ''' <summary>
    ''' DEP and DCG use the same layout. Rows 1 to 3 come from DPM columns 1 to 3, rows 6 to 8 from
    ''' DOA columns 2 to 4, and rows 10 to 12 from DOA columns 5 to 7. DEP reads the DPM row 15 and
    ''' DOA row 11 totals, and DCG reads the DPM row 18 and DOA row 14 totals. Rows 4, 5 and 9 of
    ''' the targets are not written here. Val turns text without a leading number into 0.
    ''' </summary>
    Private Sub Cal_DEP_DCG()
        'DEP
        sprDEP_Sheet1.Cells(1, 2).Value = Val(sprDPM_Sheet1.Cells(15, 1).Value)
        sprDEP_Sheet1.Cells(2, 2).Value = Val(sprDPM_Sheet1.Cells(15, 2).Value)
        sprDEP_Sheet1.Cells(3, 2).Value = Val(sprDPM_Sheet1.Cells(15, 3).Value)
        sprDEP_Sheet1.Cells(6, 2).Value = Val(sprDOA_Sheet1.Cells(11, 2).Value)
        sprDEP_Sheet1.Cells(7, 2).Value = Val(sprDOA_Sheet1.Cells(11, 3).Value)
        sprDEP_Sheet1.Cells(8, 2).Value = Val(sprDOA_Sheet1.Cells(11, 4).Value)

        sprDEP_Sheet1.Cells(10, 2).Value = Val(sprDOA_Sheet1.Cells(11, 5).Value)
        sprDEP_Sheet1.Cells(11, 2).Value = Val(sprDOA_Sheet1.Cells(11, 6).Value)
        sprDEP_Sheet1.Cells(12, 2).Value = Val(sprDOA_Sheet1.Cells(11, 7).Value)
        'DCG

        sprDCG_Sheet1.Cells(1, 2).Value = Val(sprDPM_Sheet1.Cells(18, 1).Value)
        sprDCG_Sheet1.Cells(2, 2).Value = Val(sprDPM_Sheet1.Cells(18, 2).Value)
        sprDCG_Sheet1.Cells(3, 2).Value = Val(sprDPM_Sheet1.Cells(18, 3).Value)
        sprDCG_Sheet1.Cells(6, 2).Value = Val(sprDOA_Sheet1.Cells(14, 2).Value)
        sprDCG_Sheet1.Cells(7, 2).Value = Val(sprDOA_Sheet1.Cells(14, 3).Value)
        sprDCG_Sheet1.Cells(8, 2).Value = Val(sprDOA_Sheet1.Cells(14, 4).Value)

        sprDCG_Sheet1.Cells(10, 2).Value = Val(sprDOA_Sheet1.Cells(14, 5).Value)
        sprDCG_Sheet1.Cells(11, 2).Value = Val(sprDOA_Sheet1.Cells(14, 6).Value)
        sprDCG_Sheet1.Cells(12, 2).Value = Val(sprDOA_Sheet1.Cells(14, 7).Value)
    End Sub
#End Region
#Region "Exception case for Business Code"
    ''' <summary>
    ''' When the cell text contains a dash, column 0 keeps the trimmed part before the first dash
    ''' and column 1 gets the trimmed part between the first and second dash. So "01001 - Trading"
    ''' becomes "01001" and "Trading", and a description that holds another dash is cut at that
    ''' dash. Text without a dash is left as it is.
    ''' </summary>
    Private Sub sprITR2SchdTR_ComboCloseUp(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprITR2SchdTR.ComboCloseUp
        Dim strBusinessCode As String = ""
        If sprITR2SchdTR_Sheet1.Cells(e.Row, 0).Text.Contains("-") Then
            strBusinessCode = sprITR2SchdTR_Sheet1.Cells(e.Row, 0).Text
            sprITR2SchdTR_Sheet1.Cells(e.Row, 0).Text = Trim(Split(strBusinessCode, "-")(0))
            sprITR2SchdTR_Sheet1.Cells(e.Row, 1).Text = Trim(Split(strBusinessCode, "-")(1))
        End If
    End Sub
    ''' <summary>
    ''' Same split as the other close-up handlers. Afterwards the active cell always moves to column
    ''' 2 of the row, whether or not a split happened, so entry can continue past the code and
    ''' description.
    ''' </summary>
    Private Sub sprSchITR2FAA_ComboCloseUp(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprSchITR2FAA.ComboCloseUp
        Dim strBusinessCode As String = ""
        If sprSchITR2FAA_Sheet1.Cells(e.Row, 0).Text.Contains("-") Then
            strBusinessCode = sprSchITR2FAA_Sheet1.Cells(e.Row, 0).Text
            sprSchITR2FAA_Sheet1.Cells(e.Row, 0).Text = Trim(Split(strBusinessCode, "-")(0))
            sprSchITR2FAA_Sheet1.Cells(e.Row, 1).Text = Trim(Split(strBusinessCode, "-")(1))
        End If
        sprSchITR2FAA_Sheet1.SetActiveCell(e.Row, 2)
    End Sub
    Private Sub sprSchITR2FAB_ComboCloseUp(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprITR2SchFAB.ComboCloseUp
        Dim strBusinessCode As String = ""
        If sprITR2SchFAB_Sheet1.Cells(e.Row, 0).Text.Contains("-") Then
            strBusinessCode = sprITR2SchFAB_Sheet1.Cells(e.Row, 0).Text
            sprITR2SchFAB_Sheet1.Cells(e.Row, 0).Text = Trim(Split(strBusinessCode, "-")(0))
            sprITR2SchFAB_Sheet1.Cells(e.Row, 1).Text = Trim(Split(strBusinessCode, "-")(1))
        End If
        sprITR2SchFAB_Sheet1.SetActiveCell(e.Row, 2)
    End Sub
    Private Sub sprSchITR2FAC_ComboCloseUp(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprITR2SchFAC.ComboCloseUp
        Dim strBusinessCode As String = ""
        If sprITR2SchFAC_Sheet1.Cells(e.Row, 0).Text.Contains("-") Then
            strBusinessCode = sprITR2SchFAC_Sheet1.Cells(e.Row, 0).Text
            sprITR2SchFAC_Sheet1.Cells(e.Row, 0).Text = Trim(Split(strBusinessCode, "-")(0))
            sprITR2SchFAC_Sheet1.Cells(e.Row, 1).Text = Trim(Split(strBusinessCode, "-")(1))
        End If
        sprITR2SchFAC_Sheet1.SetActiveCell(e.Row, 2)
    End Sub
    Private Sub sprSchITR2FAD_ComboCloseUp(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprITR2SchFAD.ComboCloseUp
        Dim strBusinessCode As String = ""
        If sprITR2SchFAD_Sheet1.Cells(e.Row, 0).Text.Contains("-") Then
            strBusinessCode = sprITR2SchFAD_Sheet1.Cells(e.Row, 0).Text
            sprITR2SchFAD_Sheet1.Cells(e.Row, 0).Text = Trim(Split(strBusinessCode, "-")(0))
            sprITR2SchFAD_Sheet1.Cells(e.Row, 1).Text = Trim(Split(strBusinessCode, "-")(1))
        End If
        sprITR2SchFAD_Sheet1.SetActiveCell(e.Row, 2)
    End Sub
    Private Sub sprSchITR2FAF_ComboCloseUp(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprITR2SchFAF.ComboCloseUp
        Dim strBusinessCode As String = ""
        If sprITR2SchFAF_Sheet1.Cells(e.Row, 0).Text.Contains("-") Then
            strBusinessCode = sprITR2SchFAF_Sheet1.Cells(e.Row, 0).Text
            sprITR2SchFAF_Sheet1.Cells(e.Row, 0).Text = Trim(Split(strBusinessCode, "-")(0))
            sprITR2SchFAF_Sheet1.Cells(e.Row, 1).Text = Trim(Split(strBusinessCode, "-")(1))
        End If
        sprITR2SchFAF_Sheet1.SetActiveCell(e.Row, 2)
    End Sub
#End Region

    ''' <summary>
    ''' The wait cursor is set before WordPrint so it shows while the printout is being produced.
    ''' </summary>
    Private Sub PicPrint_Click(sender As Object, e As EventArgs) Handles PicPrint.Click
        Me.Cursor = Cursors.WaitCursor
        WordPrint()
    End Sub

#Region "ScheduleAMTC16"
    ''' <summary>
    ''' Gross tax payable is the larger of deemed tax and gross liability, and a tie gives the
    ''' liability figure. For example, 5000 against 4000 gives 5000. The paired handler below
    ''' repeats the same formula, so editing either box refreshes the result. Each box is also
    ''' mirrored into its own row of column 5 on the AMTC16 sheet.
    ''' </summary>
    Private Sub txtdeemedTax_TextChanged(sender As Object, e As EventArgs) Handles txtdeemedTax.TextChanged
        txtGrossTaxPayable.Text = IIf(Val(txtdeemedTax.Text) > Val(txtGrossTaxLiability.Text), Val(txtdeemedTax.Text), Val(txtGrossTaxLiability.Text))
        sprSchAMTC16_Sheet1.Cells(0, 5).Value = Val(txtdeemedTax.Text)
    End Sub

    Private Sub txtGrossTaxLiability_TextChanged(sender As Object, e As EventArgs) Handles txtGrossTaxLiability.TextChanged
        txtGrossTaxPayable.Text = IIf(Val(txtdeemedTax.Text) > Val(txtGrossTaxLiability.Text), Val(txtdeemedTax.Text), Val(txtGrossTaxLiability.Text))
        sprSchAMTC16_Sheet1.Cells(1, 5).Value = Val(txtGrossTaxLiability.Text)
    End Sub
#End Region


    ''' <summary>
    ''' Exactly one of payable and refund is non-zero, and both are 0 when the figures are equal.
    ''' For example, a liability of 10000 with 12500 paid gives payable 0 and refund 2500. The
    ''' handler for txtTotalTaxesPaid repeats this, so a change to either input recomputes both
    ''' boxes.
    ''' </summary>
    Private Sub txtAggregateLiability_TextChanged(sender As Object, e As EventArgs) Handles txtAggregateLiability.TextChanged
        txtTaxPayable.Text = IIf(Val(txtAggregateLiability.Text) > Val(txtTotalTaxesPaid.Text), Val(txtAggregateLiability.Text) - Val(txtTotalTaxesPaid.Text), 0)
        txtRefund.Text = IIf(Val(txtAggregateLiability.Text) < Val(txtTotalTaxesPaid.Text), Val(txtTotalTaxesPaid.Text) - Val(txtAggregateLiability.Text), 0)
    End Sub

    Private Sub txtTotalTaxesPaid_TextChanged(sender As Object, e As EventArgs) Handles txtTotalTaxesPaid.TextChanged
        txtTaxPayable.Text = IIf(Val(txtAggregateLiability.Text) > Val(txtTotalTaxesPaid.Text), Val(txtAggregateLiability.Text) - Val(txtTotalTaxesPaid.Text), 0)
        txtRefund.Text = IIf(Val(txtAggregateLiability.Text) < Val(txtTotalTaxesPaid.Text), Val(txtTotalTaxesPaid.Text) - Val(txtAggregateLiability.Text), 0)
    End Sub

    ''' <summary>
    ''' InitializeComponent has to run first, because every handler in this class reads or writes
    ''' controls that it creates.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

#Region "Minor Income"
    ''' <summary>
    ''' Moving forward past the end of the grid adds a blank row for the next entry; moving backward
    ''' adds nothing. The other row-adding Advance handlers work the same way.
    ''' </summary>
    Private Sub sprMinorIncome_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprMinorIncome.Advance
        'MinorIncome 
        If e.AdvanceNext = True Then
            sprMinorIncome_Sheet1.RowCount += 1
        End If
    End Sub
#End Region
#Region "sprIncChargeble_IT3"

    Private Sub sprIncChargebleIT3_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprIncChargebleIT3.Advance
        If e.AdvanceNext = True Then
            sprIncChargebleIT3_Sheet1.RowCount += 1
        End If
    End Sub
#End Region

#Region "sprSchIFPartenerDetail_Advance"
    Private Sub sprSchIFPartenerDetail_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprSchIFPartenerDetail.Advance
        If e.AdvanceNext = True Then
            sprSchIFPartenerDetail_Sheet1.RowCount += 1
        End If
    End Sub
#End Region

#Region "Change Event Of AMT Schedule"
    ''' <summary>
    ''' Row 7 is row 6 times 0.185, rounded, but only when row 5 is positive and row 6 is strictly
    ''' above 2000000; otherwise it is 0. For example, row 6 = 3000000 gives 555000, and row 6 =
    ''' 2000000 gives 0. The result goes to txtdeemedIncome, with any negative value shown as 0.
    ''' </summary>
    Private Sub sprSCHAMT_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprSCHAMT.Change

        If Val(sprSCHAMT_Sheet1.Cells(5, 3).Value) > 0 And Val(sprSCHAMT_Sheet1.Cells(6, 3).Value) > 2000000 Then
            sprSCHAMT_Sheet1.Cells(7, 3).Value = Math.Round(Val(sprSCHAMT_Sheet1.Cells(6, 3).Value) * 0.185)
        Else
            sprSCHAMT_Sheet1.Cells(7, 3).Value = 0
        End If
        txtdeemedIncome.Text = IIf(Val(sprSCHAMT_Sheet1.Cells(7, 3).Value) < 0, 0, Val(sprSCHAMT_Sheet1.Cells(7, 3).Value))

    End Sub
#End Region
#Region "Schedule Audit Advance Event"
    Private Sub sprAuditSec_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprAuditSec.Advance
        If e.AdvanceNext = True Then
            sprAuditSec_Sheet1.RowCount += 1
        End If
    End Sub
#End Region

#Region "House Property"
    Private Sub sprHouseProperty_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprHouseProperty.Advance
        If e.AdvanceNext = True Then
            HPAdvanceNext()
        End If
    End Sub

    ''' <summary>
    ''' Adds a column modelled on the previous one, copying its header width and font and, for each
    ''' row up to the last non-empty row, its cell font, cell type and formula. The label expression
    ''' converts "1" back to a number, so the new header shows its own column index. For example,
    ''' going from 3 columns to 4 labels the new column "3". Rows after the last non-empty row are
    ''' not copied.
    ''' </summary>
    Private Sub HPAdvanceNext()
        sprHouseProperty_Sheet1.ColumnCount += 1
        sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(sprHouseProperty_Sheet1.ColumnCount - 1).Width = sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(sprHouseProperty_Sheet1.ColumnCount - 2).Width
        sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(sprHouseProperty_Sheet1.ColumnCount - 1).Label = sprHouseProperty_Sheet1.ColumnCount - (1).ToString()
        sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(sprHouseProperty_Sheet1.ColumnCount - 1).Font = sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(sprHouseProperty_Sheet1.ColumnCount - 2).Font
        For intRow As Integer = 0 To sprHouseProperty_Sheet1.NonEmptyRowCount - 1
            sprHouseProperty_Sheet1.Cells(intRow, sprHouseProperty_Sheet1.ColumnCount - 1).Font = sprHouseProperty_Sheet1.Cells(intRow, sprHouseProperty_Sheet1.ColumnCount - 2).Font
            sprHouseProperty_Sheet1.Cells(intRow, sprHouseProperty_Sheet1.ColumnCount - 1).CellType = sprHouseProperty_Sheet1.Cells(intRow, sprHouseProperty_Sheet1.ColumnCount - 2).CellType
            sprHouseProperty_Sheet1.Cells(intRow, sprHouseProperty_Sheet1.ColumnCount - 1).Formula = sprHouseProperty_Sheet1.Cells(intRow, sprHouseProperty_Sheet1.ColumnCount - 2).Formula
        Next
    End Sub
#End Region

#Region "26QB"
    Private Sub sprTDS26QB_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprTDS26QB.Advance
        If e.AdvanceNext = True Then
            sprTDS26QB_Sheet1.RowCount += 1
        End If
    End Sub
    ''' <summary>
    ''' The total is reset to 0 before summing, so repeated edits recompute it rather than add to
    ''' it. Column 10 of every row up to the last non-empty row is added in.
    ''' </summary>
    Private Sub sprTDS26QB_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprTDS26QB.Change
        txtSellerTDS.Text = 0
        For j As Integer = 0 To sprTDS26QB_Sheet1.NonEmptyRowCount - 1
            txtSellerTDS.Text = Val(txtSellerTDS.Text) + sprTDS26QB_Sheet1.Cells(j, 10).Value
        Next
    End Sub
#End Region
    ''' <summary>
    ''' Runs the XML validation with the selection "3" and an empty second argument.
    ''' </summary>
    Private Sub picValidateXML_Click(sender As Object, e As EventArgs) Handles picValidateXML.Click
        Dim objXMLValidation As New XMLValidation
        objXMLValidation.ITRSelection("3", "")
    End Sub
    Private Sub PicNonEReturnAckno_MouseHover(sender As Object, e As EventArgs) Handles PicNonEReturnAckno.MouseHover
        ToolTip1.SetToolTip(PicNonEReturnAckno, "Non Return Acknowledgement Number")
    End Sub
    ''' <summary>
    ''' Any change of selection copies the stored acknowledgement number and date into the receipt
    ''' fields, overwriting whatever the user typed there.
    ''' </summary>
    Private Sub cboReturnCode_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboReturnCode.SelectedIndexChanged
        txtReceiptNo.Text = strAckNo
        mskRetDate.Text = strAckDate
    End Sub
End Class
