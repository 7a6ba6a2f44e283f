' Resets the form's spread sheets and input controls to blank defaults. ClearForm first wipes the
' data, but not the formatting, from a fixed list of sheets. It then walks every tab page, blanks
' the editable area of certain named spreads while keeping formula cells, and passes each page to
' ClearControlText. Finally it puts back the Details button cells on the gain sheets, hides the
' LTCG panels after emptying their deduction sheets, and restores the year and combo-box defaults.
' It reads the shared field strAY, so that must already hold the year text, and it derives
' strAssessmentYear from it.
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread.Model

Imports System.Data.OleDb

Imports Microsoft.Office.Interop

Partial Public Class frmITR317
    Inherits System.Windows.Forms.Form

    'clears form and resets some default values, mainly used when change the IT assessment year
    Private Sub ClearForm()
        'ITR 2015 added below code
        sprAuditSec_Sheet1.ClearRange(0, 0, sprAuditSec_Sheet1.NonEmptyRowCount, sprAuditSec_Sheet1.NonEmptyColumnCount, True)
        ' ClearRange takes a start row, start column, row count and column count; the final True
        ' clears only data and keeps cell types and styles. The NonEmpty counts cover the used
        ' area. For example, a sheet whose last data sits at row 9, column 3 gives counts 10 and
        ' 4, so rows 0–9 and columns 0–3 are cleared. An empty sheet gives zero counts, so nothing
        ' is cleared.
        sprSchBA_Sheet1.ClearRange(0, 0, sprSchBA_Sheet1.NonEmptyRowCount, sprSchBA_Sheet1.NonEmptyColumnCount, True)

        sprBusinessActivity_Sheet1.ClearRange(0, 0, sprBusinessActivity_Sheet1.NonEmptyRowCount, sprBusinessActivity_Sheet1.NonEmptyColumnCount, True)
        sprGoodsTraded_Sheet1.ClearRange(0, 0, sprGoodsTraded_Sheet1.NonEmptyRowCount, sprGoodsTraded_Sheet1.NonEmptyColumnCount, True)
        sprRawmaterial_Sheet1.ClearRange(0, 0, sprRawmaterial_Sheet1.NonEmptyRowCount, sprRawmaterial_Sheet1.NonEmptyColumnCount, True)
        sprFinishedProduct_Sheet1.ClearRange(0, 0, sprFinishedProduct_Sheet1.NonEmptyRowCount, sprFinishedProduct_Sheet1.NonEmptyColumnCount, True)
        sprSalary_Sheet1.ClearRange(0, 0, sprSalary_Sheet1.NonEmptyRowCount, sprSalary_Sheet1.NonEmptyColumnCount, True)
        sprITR2CoOwnerProp_Sheet1.ClearRange(0, 0, sprITR2CoOwnerProp_Sheet1.NonEmptyRowCount, sprITR2CoOwnerProp_Sheet1.NonEmptyColumnCount, True)
        sprBP1_Sheet1.ClearRange(0, 0, sprBP1_Sheet1.NonEmptyRowCount, sprBP1_Sheet1.NonEmptyColumnCount, True)
        sprSTCG1_Sheet1.ClearRange(0, 0, sprSTCG1_Sheet1.NonEmptyRowCount, sprSTCG1_Sheet1.NonEmptyColumnCount, True)
        sprSTCG2_Sheet1.ClearRange(0, 0, sprSTCG2_Sheet1.NonEmptyRowCount, sprSTCG2_Sheet1.NonEmptyColumnCount, True)
        sprSTCG3_Sheet1.ClearRange(0, 0, sprSTCG3_Sheet1.NonEmptyRowCount, sprSTCG3_Sheet1.NonEmptyColumnCount, True)
        sprDeduct1_Sheet1.ClearRange(0, 0, sprDeduct1_Sheet1.NonEmptyRowCount, sprDeduct1_Sheet1.NonEmptyColumnCount, True)
        sprDeduct2_Sheet1.ClearRange(0, 0, sprDeduct2_Sheet1.NonEmptyRowCount, sprDeduct2_Sheet1.NonEmptyColumnCount, True)
        sprDeduct31_Sheet1.ClearRange(0, 0, sprDeduct31_Sheet1.NonEmptyRowCount, sprDeduct31_Sheet1.NonEmptyColumnCount, True)
        sprDeduct32_Sheet1.ClearRange(0, 0, sprDeduct32_Sheet1.NonEmptyRowCount, sprDeduct32_Sheet1.NonEmptyColumnCount, True)
        sprDeduct4_Sheet1.ClearRange(0, 0, sprDeduct4_Sheet1.NonEmptyRowCount, sprDeduct4_Sheet1.NonEmptyColumnCount, True)
        sprDeduct51_Sheet1.ClearRange(0, 0, sprDeduct51_Sheet1.NonEmptyRowCount, sprDeduct51_Sheet1.NonEmptyColumnCount, True)
        sprDeduct52_Sheet1.ClearRange(0, 0, sprDeduct52_Sheet1.NonEmptyRowCount, sprDeduct52_Sheet1.NonEmptyColumnCount, True)
        sprDeduct6_Sheet1.ClearRange(0, 0, sprDeduct6_Sheet1.NonEmptyRowCount, sprDeduct6_Sheet1.NonEmptyColumnCount, True)
        sprDeduct7_Sheet1.ClearRange(0, 0, sprDeduct7_Sheet1.NonEmptyRowCount, sprDeduct7_Sheet1.NonEmptyColumnCount, True)
        sprCGDeduct_Sheet1.ClearRange(0, 0, sprCGDeduct_Sheet1.NonEmptyRowCount, sprCGDeduct_Sheet1.NonEmptyColumnCount, True)
        'ITR 2015 added above code

        sprSchUD_Sheet1.ClearRange(0, 0, sprSchUD_Sheet1.NonEmptyRowCount, sprSchUD_Sheet1.NonEmptyColumnCount, True)
        ' The year is written back into the first cell right after the clear, so this sheet always
        ' starts with the current strAY value.
        sprSchUD_Sheet1.Cells(0, 0).Text = strAY
        sprSch10A_Sheet1.ClearRange(0, 0, sprSch10A_Sheet1.NonEmptyRowCount, sprSch10A_Sheet1.NonEmptyColumnCount, True)
        sprSch10AA_Sheet1.ClearRange(0, 0, sprSch10AA_Sheet1.NonEmptyRowCount, sprSch10AA_Sheet1.NonEmptyColumnCount, True)
        spr80GA_Sheet1.ClearRange(0, 0, spr80GA_Sheet1.NonEmptyRowCount, spr80GA_Sheet1.NonEmptyColumnCount, True)
        spr80GB_Sheet1.ClearRange(0, 0, spr80GB_Sheet1.NonEmptyRowCount, spr80GB_Sheet1.NonEmptyColumnCount, True)
        spr80GC_Sheet1.ClearRange(0, 0, spr80GC_Sheet1.NonEmptyRowCount, spr80GC_Sheet1.NonEmptyColumnCount, True)
        spr80GD_Sheet1.ClearRange(0, 0, spr80GD_Sheet1.NonEmptyRowCount, spr80GD_Sheet1.NonEmptyColumnCount, True)
        sprDeduction_Sheet1.ClearRange(0, 0, sprDeduction_Sheet1.NonEmptyRowCount, sprDeduction_Sheet1.NonEmptyColumnCount, True)
        sprMinorIncome_Sheet1.ClearRange(0, 0, sprMinorIncome_Sheet1.NonEmptyRowCount, sprMinorIncome_Sheet1.NonEmptyColumnCount, True)
        sprIncChargebleIT3_Sheet1.ClearRange(0, 0, sprIncChargebleIT3_Sheet1.NonEmptyRowCount, sprIncChargebleIT3_Sheet1.NonEmptyColumnCount, True)
        sprSchIFPartenerDetail_Sheet1.ClearRange(0, 0, sprSchIFPartenerDetail_Sheet1.NonEmptyRowCount, sprSchIFPartenerDetail_Sheet1.NonEmptyColumnCount, True)
        sprAdvanceTax_Sheet1.ClearRange(0, 0, sprAdvanceTax_Sheet1.NonEmptyRowCount, sprAdvanceTax_Sheet1.NonEmptyColumnCount, True)
        sprTDS16_Sheet1.ClearRange(0, 0, sprTDS16_Sheet1.NonEmptyRowCount, sprTDS16_Sheet1.NonEmptyColumnCount, True)
        sprTDS16A_Sheet1.ClearRange(0, 0, sprTDS16A_Sheet1.NonEmptyRowCount, sprTDS16A_Sheet1.NonEmptyColumnCount, True)
        sprTDS26QB_Sheet1.ClearRange(0, 0, sprTDS26QB_Sheet1.NonEmptyRowCount, sprTDS26QB_Sheet1.NonEmptyColumnCount, True)
        sprTCS_Sheet1.ClearRange(0, 0, sprTCS_Sheet1.NonEmptyRowCount, sprTCS_Sheet1.NonEmptyColumnCount, True)
        ' Starts at column 1 with a count of 4, so only columns 1 to 4 are emptied; column 0 and
        ' any column after 4 keep their contents.
        sprSetOffCY_Sheet1.ClearRange(0, 1, sprSetOffCY_Sheet1.NonEmptyRowCount, 4, True)
        sprOSOther_Sheet1.ClearRange(0, 0, sprOSOther_Sheet1.NonEmptyRowCount, sprOSOther_Sheet1.NonEmptyColumnCount, True)

        sprITR2SchdFSI_Sheet1.ClearRange(0, 0, sprITR2SchdFSI_Sheet1.NonEmptyRowCount, sprITR2SchdFSI_Sheet1.NonEmptyColumnCount, True)
        sprITR2SchdTR_Sheet1.ClearRange(0, 0, sprITR2SchdTR_Sheet1.NonEmptyRowCount, sprITR2SchdTR_Sheet1.NonEmptyColumnCount, True)

        sprSchITR2FAA_Sheet1.ClearRange(0, 0, sprSchITR2FAA_Sheet1.NonEmptyRowCount, sprSchITR2FAA_Sheet1.NonEmptyColumnCount, True)
        sprITR2SchFAB_Sheet1.ClearRange(0, 0, sprITR2SchFAB_Sheet1.NonEmptyRowCount, sprITR2SchFAB_Sheet1.NonEmptyColumnCount, True)
        sprITR2SchFAC_Sheet1.ClearRange(0, 0, sprITR2SchFAC_Sheet1.NonEmptyRowCount, sprITR2SchFAC_Sheet1.NonEmptyColumnCount, True)
        sprITR2SchFAD_Sheet1.ClearRange(0, 0, sprITR2SchFAD_Sheet1.NonEmptyRowCount, sprITR2SchFAD_Sheet1.NonEmptyColumnCount, True)
        sprITR2SchFAE_Sheet1.ClearRange(0, 0, sprITR2SchFAE_Sheet1.NonEmptyRowCount, sprITR2SchFAE_Sheet1.NonEmptyColumnCount, True)
        sprITR2SchFAF_Sheet1.ClearRange(0, 0, sprITR2SchFAF_Sheet1.NonEmptyRowCount, sprITR2SchFAF_Sheet1.NonEmptyColumnCount, True)


        ' Uses RowCount and ColumnCount rather than the NonEmpty counts, so the whole declared
        ' sheet is covered, including trailing rows that are already blank.
        sprPTI_Sheet1.ClearRange(0, 0, sprPTI_Sheet1.RowCount, sprPTI_Sheet1.ColumnCount, True)

        ' Same full-size range, but it begins at column 1, so column 0 of this sheet is left as it
        ' is.
        sprBPSec_Sheet1.ClearRange(0, 1, sprBPSec_Sheet1.RowCount, sprBPSec_Sheet1.ColumnCount, True)
        ' Only the direct children of each tab page are checked. A spread that sits inside a panel
        ' or group box on the page is not reached by this loop.
        For Each tp As TabPage In TabControl1.TabPages
            For Each control As Object In tp.Controls
                If TypeOf control Is FpSpread Then
                    Dim spr As FpSpread = DirectCast(control, FpSpread)
                    Dim startrow As Integer = 0
                    Dim startcol As Integer
                    ' The spread's Name picks the first row and column to blank; anything above or
                    ' to the left of that point is kept. Continue For moves on to the next
                    ' control, so spreads not listed here are not touched by this pass.
                    Select Case DirectCast(control, FpSpread).Name
                        Case "sprHouseProperty", "sprCurrYearSetoff", "sprSetoffBfLosses", "sprBfCfLosses"
                            startcol = 1
                        Case "sprCGSetOffLOsses", "sprSch80IA", "sprSch80IB"
                            startcol = 2
                        Case "spr80ICIE", "sprSCHAMT"
                            startcol = 3
                        Case "sprSTCG", "sprLTCG", "sprOI"
                            startcol = 4
                        Case "sprSchAL", "sprSchBP"
                            startcol = 5
                        Case "sprITR2Sch5A"
                            ' The blanking loop below starts at row 3, so the two upper cells in
                            ' column 2 are emptied here by hand.
                            spr.ActiveSheet.Cells(0, 2).Text = ""
                            spr.ActiveSheet.Cells(1, 2).Text = ""
                            startrow = 3
                            startcol = 2
                        Case "sprSchAMTC16"
                            ' Here the loop starts at row 7, so the two upper cells in column 5
                            ' are blanked directly.
                            spr.ActiveSheet.Cells(0, 5).Text = ""
                            spr.ActiveSheet.Cells(1, 5).Text = ""
                            startrow = 7
                            startcol = 1
                        Case Else
                            Continue For
                    End Select
                    ' The loop bounds are evaluated once, from the used area at that moment. When
                    ' startrow or startcol is at or beyond the used area, the loop body never
                    ' runs.
                    For row = startrow To spr.ActiveSheet.NonEmptyRowCount - 1
                        For col = startcol To spr.ActiveSheet.NonEmptyColumnCount - 1
                            ' Checkbox cells are set to unchecked rather than emptied.
                            If TypeOf (spr.ActiveSheet.Cells(row, col).CellType) Is CheckBoxCellType Then
                                spr.ActiveSheet.Cells(row, col).Value = False
                            End If
                            ' Cells that hold a formula keep it, so computed totals stay in place
                            ' and recalculate from the cleared inputs; every other cell has its
                            ' text emptied.
                            If (spr.ActiveSheet.Cells(row, col).Formula) = "" Then
                                spr.ActiveSheet.Cells(row, col).Text = ""
                            End If

                        Next
                    Next
                End If
            Next
            ' Called once for each page, after that page's spreads have been handled.
            ClearControlText(tp)

            'ITR 2015 added below code
            sprSTCG1_Sheet1.ClearRange(0, 0, sprSTCG1_Sheet1.NonEmptyRowCount, sprSTCG1_Sheet1.NonEmptyColumnCount, True)
            ' These statements sit inside the tab-page loop, so they run once per page. Clearing a
            ' sheet that is already empty leaves it empty, so the repeats do not change the
            ' result. sprSTCG4 and sprDeduct8 are cleared only in this block.
            sprSTCG2_Sheet1.ClearRange(0, 0, sprSTCG2_Sheet1.NonEmptyRowCount, sprSTCG2_Sheet1.NonEmptyColumnCount, True)
            sprSTCG3_Sheet1.ClearRange(0, 0, sprSTCG3_Sheet1.NonEmptyRowCount, sprSTCG3_Sheet1.NonEmptyColumnCount, True)
            sprSTCG4_Sheet1.ClearRange(0, 0, sprSTCG4_Sheet1.NonEmptyRowCount, sprSTCG4_Sheet1.NonEmptyColumnCount, True)
            sprDeduct1_Sheet1.ClearRange(0, 0, sprDeduct1_Sheet1.NonEmptyRowCount, sprDeduct1_Sheet1.NonEmptyColumnCount, True)
            sprDeduct2_Sheet1.ClearRange(0, 0, sprDeduct2_Sheet1.NonEmptyRowCount, sprDeduct2_Sheet1.NonEmptyColumnCount, True)
            sprDeduct31_Sheet1.ClearRange(0, 0, sprDeduct31_Sheet1.NonEmptyRowCount, sprDeduct31_Sheet1.NonEmptyColumnCount, True)
            sprDeduct32_Sheet1.ClearRange(0, 0, sprDeduct32_Sheet1.NonEmptyRowCount, sprDeduct32_Sheet1.NonEmptyColumnCount, True)
            sprDeduct4_Sheet1.ClearRange(0, 0, sprDeduct4_Sheet1.NonEmptyRowCount, sprDeduct4_Sheet1.NonEmptyColumnCount, True)
            sprDeduct51_Sheet1.ClearRange(0, 0, sprDeduct51_Sheet1.NonEmptyRowCount, sprDeduct51_Sheet1.NonEmptyColumnCount, True)
            sprDeduct52_Sheet1.ClearRange(0, 0, sprDeduct52_Sheet1.NonEmptyRowCount, sprDeduct52_Sheet1.NonEmptyColumnCount, True)
            sprDeduct6_Sheet1.ClearRange(0, 0, sprDeduct6_Sheet1.NonEmptyRowCount, sprDeduct6_Sheet1.NonEmptyColumnCount, True)
            sprDeduct7_Sheet1.ClearRange(0, 0, sprDeduct7_Sheet1.NonEmptyRowCount, sprDeduct7_Sheet1.NonEmptyColumnCount, True)
            sprDeduct8_Sheet1.ClearRange(0, 0, sprDeduct8_Sheet1.NonEmptyRowCount, sprDeduct8_Sheet1.NonEmptyColumnCount, True)
            'ITR 2015 added above code

            'Added to reset 111 b button cell
            Dim btnDetails As New ButtonCellType
            ' A single ButtonCellType labelled Details is assigned to every button cell that is
            ' reset below.
            btnDetails.Text = "Details"

            sprSTCG_Sheet1.Cells(11, 4).CellType = btnDetails
            ' On sprSTCG the button cells get the string "0", while the sprLTCG cells further down
            ' get the integer 0.
            sprSTCG_Sheet1.Cells(11, 4).Value = "0"
            'ITR 2015 added below code
            sprSTCG_Sheet1.Cells(51, 4).CellType = btnDetails
            sprSTCG_Sheet1.Cells(51, 4).Value = "0"
            sprSTCG_Sheet1.Cells(54, 4).CellType = btnDetails
            sprSTCG_Sheet1.Cells(54, 4).Value = "0"
            sprSTCG_Sheet1.Cells(57, 4).CellType = btnDetails
            sprSTCG_Sheet1.Cells(57, 4).Value = "0"
            ' Each hidden pnlLTCG panel is paired with clearing the Deduct sheet that has the same
            ' suffix, so a panel that is shown again holds no rows left over from the previous
            ' data.
            pnlLTCG1.Visible = False
            sprDeduct1_Sheet1.ClearRange(0, 0, sprDeduct1_Sheet1.NonEmptyRowCount, sprDeduct1_Sheet1.NonEmptyColumnCount, True)
            pnlLTCG2.Visible = False
            sprDeduct2_Sheet1.ClearRange(0, 0, sprDeduct2_Sheet1.NonEmptyRowCount, sprDeduct2_Sheet1.NonEmptyColumnCount, True)
            pnlLTCG31.Visible = False
            sprDeduct31_Sheet1.ClearRange(0, 0, sprDeduct31_Sheet1.NonEmptyRowCount, sprDeduct31_Sheet1.NonEmptyColumnCount, True)
            pnlLTCG32.Visible = False
            sprDeduct32_Sheet1.ClearRange(0, 0, sprDeduct32_Sheet1.NonEmptyRowCount, sprDeduct32_Sheet1.NonEmptyColumnCount, True)
            pnlLTCG4.Visible = False
            sprDeduct4_Sheet1.ClearRange(0, 0, sprDeduct4_Sheet1.NonEmptyRowCount, sprDeduct4_Sheet1.NonEmptyColumnCount, True)
            pnlLTCG51.Visible = False
            sprDeduct51_Sheet1.ClearRange(0, 0, sprDeduct51_Sheet1.NonEmptyRowCount, sprDeduct51_Sheet1.NonEmptyColumnCount, True)
            pnlLTCG52.Visible = False
            sprDeduct52_Sheet1.ClearRange(0, 0, sprDeduct52_Sheet1.NonEmptyRowCount, sprDeduct52_Sheet1.NonEmptyColumnCount, True)
            pnlLTCG6.Visible = False
            sprDeduct6_Sheet1.ClearRange(0, 0, sprDeduct6_Sheet1.NonEmptyRowCount, sprDeduct6_Sheet1.NonEmptyColumnCount, True)
            pnlLTCG7.Visible = False
            sprDeduct7_Sheet1.ClearRange(0, 0, sprDeduct7_Sheet1.NonEmptyRowCount, sprDeduct7_Sheet1.NonEmptyColumnCount, True)
            pnlLTCG8.Visible = False
            sprDeduct8_Sheet1.ClearRange(0, 0, sprDeduct8_Sheet1.NonEmptyRowCount, sprDeduct8_Sheet1.NonEmptyColumnCount, True)
            pnlLTCG9.Visible = False
            sprDeduct9_Sheet1.ClearRange(0, 0, sprDeduct9_Sheet1.NonEmptyRowCount, sprDeduct9_Sheet1.NonEmptyColumnCount, True)

            ' The button cells on sprLTCG are all in column 4, at rows 11, 17, 27, 37, 42, 52, 70,
            ' 73 and 76; each gets the Details type and a value of 0.
            sprLTCG_Sheet1.Cells(11, 4).CellType = btnDetails
            sprLTCG_Sheet1.Cells(11, 4).Value = 0
            sprLTCG_Sheet1.Cells(17, 4).CellType = btnDetails
            sprLTCG_Sheet1.Cells(17, 4).Value = 0
            sprLTCG_Sheet1.Cells(27, 4).CellType = btnDetails
            sprLTCG_Sheet1.Cells(27, 4).Value = 0
            sprLTCG_Sheet1.Cells(37, 4).CellType = btnDetails
            sprLTCG_Sheet1.Cells(37, 4).Value = 0
            sprLTCG_Sheet1.Cells(42, 4).CellType = btnDetails
            sprLTCG_Sheet1.Cells(42, 4).Value = 0
            sprLTCG_Sheet1.Cells(52, 4).CellType = btnDetails
            sprLTCG_Sheet1.Cells(52, 4).Value = 0
            'ITR 2015 added above code

            sprLTCG_Sheet1.Cells(70, 4).CellType = btnDetails
            sprLTCG_Sheet1.Cells(70, 4).Value = 0
            sprLTCG_Sheet1.Cells(73, 4).CellType = btnDetails
            sprLTCG_Sheet1.Cells(73, 4).Value = 0
            sprLTCG_Sheet1.Cells(76, 4).CellType = btnDetails
            sprLTCG_Sheet1.Cells(76, 4).Value = 0

            ' The year box is refilled from strAY with any leading and trailing spaces removed.
            txtAY.Text = strAY.Trim
            ' Selects the second entry. The combo box must hold at least two items, or setting
            ' SelectedIndex raises ArgumentOutOfRangeException.
            cboCivilCode.SelectedIndex = 1
            ' Mid is 1-based, so this takes the first four characters. For example, "2015-16"
            ' gives "2015". A shorter text is returned whole, and an empty text gives an empty
            ' string.
            strAssessmentYear = Mid(txtAY.Text, 1, 4)
            ' The form type falls back to the first entry only when nothing is shown, so a type
            ' that was already chosen is kept.
            If cboFormType.Text = "" Then cboFormType.SelectedIndex = 0
        Next
    End Sub

End Class
