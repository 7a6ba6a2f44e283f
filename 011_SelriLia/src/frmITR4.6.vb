' ClearForm returns the return-entry form to a blank state. It first empties a fixed list of
' spreadsheet sheets. It then walks every tab page and blanks the non-formula cells of spreads
' chosen by name, starting from a per-sheet row and column. For each page it also calls
' TPITRMod1.ClearControlText, re-clears the detail sheets, restores the "Details" button cells on
' the STCG and LTCG sheets, hides the LTCG detail panels, and resets the assessment year and combo
' defaults. It reads strAY, so that value must be set before the call.
Imports System.Data.OleDb
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType

Imports Microsoft.Office.Interop

Imports WContentAlignment = System.Drawing.ContentAlignment
Imports WSystemColors = System.Drawing.SystemColors

Partial Public Class frmITR4
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Control flows straight through with no return value. The leading ClearRange calls empty
    ''' whole sheets, while the tab loop later blanks cells selectively so that formulas and leading
    ''' columns on the named spreads survive.
    ''' </summary>
    Private Sub ClearForm()
        ''-----------------------------------------------------schedule Audit----------------------------------------------------------------
        sprAuditSec_Sheet1.ClearRange(0, 0, sprAuditSec_Sheet1.NonEmptyRowCount, sprAuditSec_Sheet1.NonEmptyColumnCount, True)

        '-----------------------------------------Balance Sheet of Business and profession-------------------------------------------------
        sprSchBA_Sheet1.ClearRange(0, 0, sprSchBA_Sheet1.NonEmptyRowCount, sprSchBA_Sheet1.NonEmptyColumnCount, True)
        ' Each ClearRange call starts at row 0, column 0 and spans NonEmptyRowCount by
        ' NonEmptyColumnCount, which covers all used data on the sheet; an already empty sheet
        ' gives counts of 0 and nothing is cleared. The final True asks FarPoint to clear data
        ' only, so cell types and formatting stay in place.
        sprBusinessActivity_Sheet1.ClearRange(0, 0, sprBusinessActivity_Sheet1.NonEmptyRowCount, sprBusinessActivity_Sheet1.NonEmptyColumnCount, True)
        sprGoodsTraded_Sheet1.ClearRange(0, 0, sprGoodsTraded_Sheet1.NonEmptyRowCount, sprGoodsTraded_Sheet1.NonEmptyColumnCount, True)
        sprRawmaterial_Sheet1.ClearRange(0, 0, sprRawmaterial_Sheet1.NonEmptyRowCount, sprRawmaterial_Sheet1.NonEmptyColumnCount, True)
        sprFinishedProduct_Sheet1.ClearRange(0, 0, sprFinishedProduct_Sheet1.NonEmptyRowCount, sprFinishedProduct_Sheet1.NonEmptyColumnCount, True)

        sprSalary_Sheet1.ClearRange(0, 0, sprSalary_Sheet1.NonEmptyRowCount, sprSalary_Sheet1.NonEmptyColumnCount, True)
        sprITR2CoOwnerProp_Sheet1.ClearRange(0, 0, sprITR2CoOwnerProp_Sheet1.NonEmptyRowCount, sprITR2CoOwnerProp_Sheet1.NonEmptyColumnCount, True)


        sprBP1_Sheet1.ClearRange(0, 0, sprBP1_Sheet1.NonEmptyRowCount, sprBP1_Sheet1.NonEmptyColumnCount, True)

        'STCG
        sprSTCG1_Sheet1.ClearRange(0, 0, sprSTCG1_Sheet1.NonEmptyRowCount, sprSTCG1_Sheet1.NonEmptyColumnCount, True)
        sprSTCG2_Sheet1.ClearRange(0, 0, sprSTCG2_Sheet1.NonEmptyRowCount, sprSTCG2_Sheet1.NonEmptyColumnCount, True)
        sprSTCG3_Sheet1.ClearRange(0, 0, sprSTCG3_Sheet1.NonEmptyRowCount, sprSTCG3_Sheet1.NonEmptyColumnCount, True)
        ' STCG Detailed View Form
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
        sprSchUD_Sheet1.ClearRange(0, 0, sprSchUD_Sheet1.NonEmptyRowCount, sprSchUD_Sheet1.NonEmptyColumnCount, True)
        ' This write must follow the ClearRange on the line above, or it would be wiped; the
        ' cleared sheet therefore starts with the assessment year in its top-left cell.
        sprSchUD_Sheet1.Cells(0, 0).Text = strAY
        sprSch10A_Sheet1.ClearRange(0, 0, sprSch10A_Sheet1.NonEmptyRowCount, sprSch10A_Sheet1.NonEmptyColumnCount, True)
        sprSch10AA_Sheet1.ClearRange(0, 0, sprSch10AA_Sheet1.NonEmptyRowCount, sprSch10AA_Sheet1.NonEmptyColumnCount, True)

        ' The four 80G sheets are cleared completely, header cells included, because each range
        ' starts at row 0, column 0.
        spr80GA_Sheet1.ClearRange(0, 0, spr80GA_Sheet1.NonEmptyRowCount, spr80GA_Sheet1.NonEmptyColumnCount, True)
        spr80GB_Sheet1.ClearRange(0, 0, spr80GB_Sheet1.NonEmptyRowCount, spr80GB_Sheet1.NonEmptyColumnCount, True)
        spr80GC_Sheet1.ClearRange(0, 0, spr80GC_Sheet1.NonEmptyRowCount, spr80GC_Sheet1.NonEmptyColumnCount, True)
        spr80GD_Sheet1.ClearRange(0, 0, spr80GD_Sheet1.NonEmptyRowCount, spr80GD_Sheet1.NonEmptyColumnCount, True)

        sprDeduction_Sheet1.ClearRange(0, 0, sprDeduction_Sheet1.NonEmptyRowCount, sprDeduction_Sheet1.NonEmptyColumnCount, True)

        sprMinorIncome_Sheet1.ClearRange(0, 0, sprMinorIncome_Sheet1.NonEmptyRowCount, sprMinorIncome_Sheet1.NonEmptyColumnCount, True)

        sprIncChargebleIT3_Sheet1.ClearRange(0, 0, sprIncChargebleIT3_Sheet1.NonEmptyRowCount, sprIncChargebleIT3_Sheet1.NonEmptyColumnCount, True)

        sprSchIFPartenerDetail_Sheet1.ClearRange(0, 0, sprSchIFPartenerDetail_Sheet1.NonEmptyRowCount, sprSchIFPartenerDetail_Sheet1.NonEmptyColumnCount, True)

        ''----------------------------------------------------------------Other Forms------------------------------------------------------------------
        sprAdvanceTax_Sheet1.ClearRange(0, 0, sprAdvanceTax_Sheet1.NonEmptyRowCount, sprAdvanceTax_Sheet1.NonEmptyColumnCount, True)
        sprTDS16_Sheet1.ClearRange(0, 0, sprTDS16_Sheet1.NonEmptyRowCount, sprTDS16_Sheet1.NonEmptyColumnCount, True)
        sprTDS16A_Sheet1.ClearRange(0, 0, sprTDS16A_Sheet1.NonEmptyRowCount, sprTDS16A_Sheet1.NonEmptyColumnCount, True)
        sprTDS26QB_Sheet1.ClearRange(0, 0, sprTDS26QB_Sheet1.NonEmptyRowCount, sprTDS26QB_Sheet1.NonEmptyColumnCount, True)
        sprTCS_Sheet1.ClearRange(0, 0, sprTCS_Sheet1.NonEmptyRowCount, sprTCS_Sheet1.NonEmptyColumnCount, True)

        ''-------------------------------------------------------------Set Off-----------------------------------------------------------
        sprSetOffCY_Sheet1.ClearRange(0, 1, sprSetOffCY_Sheet1.NonEmptyRowCount, 4, True)

        ''-------------------------------------------------------------Other Sources-----------------------------------------------------------
        sprOSOther_Sheet1.ClearRange(0, 0, sprOSOther_Sheet1.NonEmptyRowCount, sprOSOther_Sheet1.NonEmptyColumnCount, True)

        ' The schedule sheets from here down are cleared the same way; sprSetOffCY above is the
        ' one exception, clearing only columns 1 to 4 and keeping column 0.
        sprITR2SchdFSI_Sheet1.ClearRange(0, 0, sprITR2SchdFSI_Sheet1.NonEmptyRowCount, sprITR2SchdFSI_Sheet1.NonEmptyColumnCount, True)
        sprITR2SchdTR_Sheet1.ClearRange(0, 0, sprITR2SchdTR_Sheet1.NonEmptyRowCount, sprITR2SchdTR_Sheet1.NonEmptyColumnCount, True)

        sprSchITR2FAA_Sheet1.ClearRange(0, 0, sprSchITR2FAA_Sheet1.NonEmptyRowCount, sprSchITR2FAA_Sheet1.NonEmptyColumnCount, True)
        sprITR2SchFAB_Sheet1.ClearRange(0, 0, sprITR2SchFAB_Sheet1.NonEmptyRowCount, sprITR2SchFAB_Sheet1.NonEmptyColumnCount, True)
        sprITR2SchFAC_Sheet1.ClearRange(0, 0, sprITR2SchFAC_Sheet1.NonEmptyRowCount, sprITR2SchFAC_Sheet1.NonEmptyColumnCount, True)
        sprITR2SchFAD_Sheet1.ClearRange(0, 0, sprITR2SchFAD_Sheet1.NonEmptyRowCount, sprITR2SchFAD_Sheet1.NonEmptyColumnCount, True)
        sprITR2SchFAE_Sheet1.ClearRange(0, 0, sprITR2SchFAE_Sheet1.NonEmptyRowCount, sprITR2SchFAE_Sheet1.NonEmptyColumnCount, True)
        sprITR2SchFAF_Sheet1.ClearRange(0, 0, sprITR2SchFAF_Sheet1.NonEmptyRowCount, sprITR2SchFAF_Sheet1.NonEmptyColumnCount, True)
        ' Only controls placed directly on each tab page are visited, so a spread nested inside a
        ' panel on a page is not reached by the name-based pass below.
        Dim TabCon As TabPage
        For Each TabCon In TabControl1.TabPages
            For Each TabSub In TabCon.Controls
                If TypeOf TabSub Is FarPoint.Win.Spread.FpSpread Then

                    Dim k As Integer
                    Dim i, j As Integer

                    Dim spr As FarPoint.Win.Spread.FpSpread

                    spr = TabSub
                    i = 0
                    ' The Select Case picks the first row i and first column k to blank for each
                    ' named spread; rows before i and columns before k are left as they are. For
                    ' example, sprSchAL gets i = 0 and k = 5, so columns 0 to 4 of every row are
                    ' kept and clearing starts at column 5.
                    Select Case CType(TabSub, FarPoint.Win.Spread.FpSpread).Name
                        Case "sprHouseProperty", "sprCurrYearSetoff", "sprSetoffBfLosses", "sprBfCfLosses"
                            k = 1
                        Case "sprCGSetOffLOsses", "sprSch80IA", "sprSch80IB"
                            k = 2
                        Case "spr80ICIE", "sprSCHAMT"
                            k = 3
                        Case "sprSTCG", "sprLTCG", "sprOI"
                            k = 4
                        Case "sprSchAL", "sprSchBP"
                            k = 5
                        ' sprITR2Sch5A blanks column 2 of rows 0 and 1 explicitly, then the
                        ' general pass starts at row 3, column 2, so row 2 is never touched.
                        Case "sprITR2Sch5A"
                            spr.ActiveSheet.Cells(0, 2).Text = ""
                            spr.ActiveSheet.Cells(1, 2).Text = ""
                            i = 3
                            k = 2
                        ' sprSchAMTC blanks column 5 of rows 0 and 1, then the general pass runs
                        ' from row 7, column 1, so rows 2 to 6 keep their contents.
                        Case "sprSchAMTC"
                            spr.ActiveSheet.Cells(0, 5).Text = ""
                            spr.ActiveSheet.Cells(1, 5).Text = ""
                            i = 7
                            k = 1
                        Case Else

                            ' Continue For moves to the next control on the same page, so spreads
                            ' whose names are not listed are skipped entirely.
                            Continue For
                    End Select

                    ' The bounds come from NonEmptyRowCount and NonEmptyColumnCount, and a VB For
                    ' evaluates its limit only once. If the starting row or column is at or past
                    ' the used area, the loop body does not run.
                    For a = i To spr.ActiveSheet.NonEmptyRowCount - 1
                        Dim m As Integer
                        For m = k To spr.ActiveSheet.NonEmptyColumnCount - 1
                            ' Checkbox cells are unchecked through Value, because blanking the
                            ' text alone would not reset the box.
                            If TypeOf spr.ActiveSheet.Cells(a, m).CellType Is CheckBoxCellType Then

                                spr.ActiveSheet.Cells(a, m).Value = False
                            End If
                            ' Cells holding a formula keep it, so totals recompute from the
                            ' blanked inputs. Every cell without a formula, checkbox cells
                            ' included, has its text emptied.
                            If spr.ActiveSheet.Cells(a, m).Formula = "" Then
                                spr.ActiveSheet.Cells(a, m).Text = ""

                            End If
                        Next
                    Next


                End If
            Next
            ' The whole tab page is handed to TPITRMod1.ClearControlText after its spreads have
            ' been blanked, so that routine runs once for every page.
            TPITRMod1.ClearControlText(TabCon)

            ' Nothing from here to the end of the loop body depends on the current page, so it
            ' repeats once per tab page with the same outcome. Unlike the list at the top, this
            ' block also clears sprSTCG4 and sprDeduct8.
            sprSTCG1_Sheet1.ClearRange(0, 0, sprSTCG1_Sheet1.NonEmptyRowCount, sprSTCG1_Sheet1.NonEmptyColumnCount, True)
            sprSTCG2_Sheet1.ClearRange(0, 0, sprSTCG2_Sheet1.NonEmptyRowCount, sprSTCG2_Sheet1.NonEmptyColumnCount, True)
            sprSTCG3_Sheet1.ClearRange(0, 0, sprSTCG3_Sheet1.NonEmptyRowCount, sprSTCG3_Sheet1.NonEmptyColumnCount, True)
            sprSTCG4_Sheet1.ClearRange(0, 0, sprSTCG4_Sheet1.NonEmptyRowCount, sprSTCG4_Sheet1.NonEmptyColumnCount, True)
            ' STCG Detailed View Form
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
            ' One ButtonCellType instance with the caption "Details" is assigned to every button
            ' cell below, on both the STCG and LTCG sheets.
            Dim butcell As New ButtonCellType

            butcell.Text = "Details"
            ' Column 4 is the first column the general pass blanked on sprSTCG (k = 4), so these
            ' button cells in rows 11, 50, 53 and 57 are given their cell type and a value of "0"
            ' again here. The value is a string here, while the LTCG cells below get the integer
            ' 0.
            sprSTCG_Sheet1.Cells(11, 4).CellType = butcell
            sprSTCG_Sheet1.Cells(11, 4).Value = "0"
            sprSTCG_Sheet1.Cells(50, 4).CellType = butcell
            sprSTCG_Sheet1.Cells(50, 4).Value = "0"
            sprSTCG_Sheet1.Cells(53, 4).CellType = butcell
            sprSTCG_Sheet1.Cells(53, 4).Value = "0"
            sprSTCG_Sheet1.Cells(57, 4).CellType = butcell
            sprSTCG_Sheet1.Cells(57, 4).Value = "0"

            ' Each LTCG detail panel is hidden and its deduct sheet cleared in pairs. Sheets 1 to
            ' 7 were already cleared earlier, whereas sheet 9 is cleared only in this sequence.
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

            ' As with STCG, column 4 is where blanking began on sprLTCG (k = 4), so the button
            ' cells in rows 11, 17, 27, 37, 42, 52, 70, 73 and 76 are restored with the shared
            ' "Details" button and a value of 0.
            sprLTCG_Sheet1.Cells(11, 4).CellType = butcell
            sprLTCG_Sheet1.Cells(11, 4).Value = 0
            sprLTCG_Sheet1.Cells(17, 4).CellType = butcell
            sprLTCG_Sheet1.Cells(17, 4).Value = 0
            sprLTCG_Sheet1.Cells(27, 4).CellType = butcell
            sprLTCG_Sheet1.Cells(27, 4).Value = 0
            sprLTCG_Sheet1.Cells(37, 4).CellType = butcell
            sprLTCG_Sheet1.Cells(37, 4).Value = 0
            sprLTCG_Sheet1.Cells(42, 4).CellType = butcell
            sprLTCG_Sheet1.Cells(42, 4).Value = 0
            sprLTCG_Sheet1.Cells(52, 4).CellType = butcell
            sprLTCG_Sheet1.Cells(52, 4).Value = 0

            sprLTCG_Sheet1.Cells(70, 4).CellType = butcell
            sprLTCG_Sheet1.Cells(70, 4).Value = 0
            sprLTCG_Sheet1.Cells(73, 4).CellType = butcell
            sprLTCG_Sheet1.Cells(73, 4).Value = 0
            sprLTCG_Sheet1.Cells(76, 4).CellType = butcell
            sprLTCG_Sheet1.Cells(76, 4).Value = 0
            ' The year text box is refilled from strAY with surrounding spaces removed, and the
            ' line after it derives strAssessmentYear from this text.
            txtAY.Text = strAY.Trim()
            ' Index 1 is the second item, so the combo must hold at least two items or the
            ' assignment throws ArgumentOutOfRangeException.
            cboCivilCode.SelectedIndex = 1
            ' Mid takes the first four characters of the trimmed year text; if the text is shorter
            ' than four characters, Mid returns only what is there.
            strAssessmentYear = Mid(txtAY.Text, 1, 4)
            ' A form type is chosen only when none is shown, so an existing selection survives the
            ' reset and an empty one falls back to the first item.
            If cboFormType.Text = "" Then cboFormType.SelectedIndex = 0
        Next
    End Sub


End Class
