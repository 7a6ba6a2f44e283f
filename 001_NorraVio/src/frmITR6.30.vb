' Resets the return-entry form to blank so a fresh return can be keyed in. ClearForm first clears
' a fixed set of spread sheets over their filled extent. It then shrinks some grids to zero rows
' and regrows them to a starting count. Next it walks every tab page, where named spreads are
' blanked only from a per-grid starting column, cells holding a formula keep their contents, and
' each page is passed to ClearControlText. It ends by resetting the capital-gains deduction grids
' to a single row.
Imports FarPoint.Win.Spread
Imports System.Windows.Forms

Partial Public Class frmITR6
    Inherits System.Windows.Forms.Form

    Private Sub ClearForm()
        ' Each clear runs from cell (0,0) across NonEmptyRowCount by NonEmptyColumnCount, so it
        ' reaches the last filled row and column wherever blanks sit in between. A sheet with
        ' nothing in it gives counts of 0 and is left alone. The final True limits the clear to
        ' cell data, so cell types and formatting stay in place.
        sprAuditSec_Sheet1.ClearRange(0, 0, sprAuditSec_Sheet1.NonEmptyRowCount, sprAuditSec_Sheet1.NonEmptyColumnCount, True)
        sprHoldingStatus_Sheet1.ClearRange(0, 0, sprHoldingStatus_Sheet1.NonEmptyRowCount, sprHoldingStatus_Sheet1.NonEmptyColumnCount, True)
        sprBusiness_Sheet1.ClearRange(0, 0, sprBusiness_Sheet1.NonEmptyRowCount, sprBusiness_Sheet1.NonEmptyColumnCount, True)
        sprKeyPersons_Sheet1.ClearRange(0, 0, sprKeyPersons_Sheet1.NonEmptyRowCount, sprKeyPersons_Sheet1.NonEmptyColumnCount, True)
        sprShareHolder_Sheet1.ClearRange(0, 0, sprShareHolder_Sheet1.NonEmptyRowCount, sprShareHolder_Sheet1.NonEmptyColumnCount, True)

        sprBusinessActivity_Sheet1.ClearRange(0, 0, sprBusinessActivity_Sheet1.NonEmptyRowCount, sprBusinessActivity_Sheet1.NonEmptyColumnCount, True)
        sprBSDetails_Sheet1.ClearRange(0, 0, sprBSDetails_Sheet1.NonEmptyRowCount, sprBSDetails_Sheet1.NonEmptyColumnCount, True)
        sprPLDetails1_Sheet1.ClearRange(0, 0, sprPLDetails1_Sheet1.NonEmptyRowCount, sprPLDetails1_Sheet1.NonEmptyColumnCount, True)
        sprPLDetails2_Sheet1.ClearRange(0, 0, sprPLDetails2_Sheet1.NonEmptyRowCount, sprPLDetails2_Sheet1.NonEmptyColumnCount, True)
        sprPLDetails3_Sheet1.ClearRange(0, 0, sprPLDetails3_Sheet1.NonEmptyRowCount, sprPLDetails3_Sheet1.NonEmptyColumnCount, True)
        sprPLDetails4_Sheet1.ClearRange(0, 0, sprPLDetails4_Sheet1.NonEmptyRowCount, sprPLDetails4_Sheet1.NonEmptyColumnCount, True)
        sprGoodsTraded_Sheet1.ClearRange(0, 0, sprGoodsTraded_Sheet1.NonEmptyRowCount, sprGoodsTraded_Sheet1.NonEmptyColumnCount, True)
        sprRawmaterial_Sheet1.ClearRange(0, 0, sprRawmaterial_Sheet1.NonEmptyRowCount, sprRawmaterial_Sheet1.NonEmptyColumnCount, True)
        sprFinishedProduct_Sheet1.ClearRange(0, 0, sprFinishedProduct_Sheet1.NonEmptyRowCount, sprFinishedProduct_Sheet1.NonEmptyColumnCount, True)
        sprITR2CoOwnerProp_Sheet1.ClearRange(0, 0, sprITR2CoOwnerProp_Sheet1.NonEmptyRowCount, sprITR2CoOwnerProp_Sheet1.NonEmptyColumnCount, True)

        sprBP1_Sheet1.ClearRange(0, 0, sprBP1_Sheet1.NonEmptyRowCount, sprBP1_Sheet1.NonEmptyColumnCount, True)

        sprSTCG1_Sheet1.ClearRange(0, 0, sprSTCG1_Sheet1.NonEmptyRowCount, sprSTCG1_Sheet1.NonEmptyColumnCount, True)
        sprSTCG2_Sheet1.ClearRange(0, 0, sprSTCG2_Sheet1.NonEmptyRowCount, sprSTCG2_Sheet1.NonEmptyColumnCount, True)
        sprSTCG4_Sheet1.ClearRange(0, 0, sprSTCG4_Sheet1.NonEmptyRowCount, sprSTCG4_Sheet1.NonEmptyColumnCount, True)

        sprDeduct1_Sheet1.ClearRange(0, 0, sprDeduct1_Sheet1.NonEmptyRowCount, sprDeduct1_Sheet1.NonEmptyColumnCount, True)
        sprDeduct2_Sheet1.ClearRange(0, 0, sprDeduct2_Sheet1.NonEmptyRowCount, sprDeduct2_Sheet1.NonEmptyColumnCount, True)
        sprDeduct8_Sheet1.ClearRange(0, 0, sprDeduct8_Sheet1.NonEmptyRowCount, sprDeduct8_Sheet1.NonEmptyColumnCount, True)
        sprSchUD_Sheet1.ClearRange(0, 0, sprSchUD_Sheet1.NonEmptyRowCount, sprSchUD_Sheet1.NonEmptyColumnCount, True)
        ' This must come after the ClearRange on the line above, because that clear starts at
        ' (0,0) and would wipe strAY if it ran first.
        sprSchUD_Sheet1.Cells(0, 0).Text = strAY
        sprSch10AA_Sheet1.ClearRange(0, 0, sprSch10AA_Sheet1.NonEmptyRowCount, sprSch10AA_Sheet1.NonEmptyColumnCount, True)

        spr80GA_Sheet1.ClearRange(0, 0, spr80GA_Sheet1.NonEmptyRowCount, spr80GA_Sheet1.NonEmptyColumnCount, True)
        spr80GB_Sheet1.ClearRange(0, 0, spr80GB_Sheet1.NonEmptyRowCount, spr80GB_Sheet1.NonEmptyColumnCount, True)
        spr80GC_Sheet1.ClearRange(0, 0, spr80GC_Sheet1.NonEmptyRowCount, spr80GC_Sheet1.NonEmptyColumnCount, True)
        spr80GD_Sheet1.ClearRange(0, 0, spr80GD_Sheet1.NonEmptyRowCount, spr80GD_Sheet1.NonEmptyColumnCount, True)

        sprDeduction_Sheet1.ClearRange(0, 0, sprDeduction_Sheet1.NonEmptyRowCount, sprDeduction_Sheet1.NonEmptyColumnCount, True)

        sprAdvanceTax_Sheet1.ClearRange(0, 0, sprAdvanceTax_Sheet1.NonEmptyRowCount, sprAdvanceTax_Sheet1.NonEmptyColumnCount, True)
        sprTDS16A_Sheet1.ClearRange(0, 0, sprTDS16A_Sheet1.NonEmptyRowCount, sprTDS16A_Sheet1.NonEmptyColumnCount, True)
        sprTDS26QB_Sheet1.ClearRange(0, 0, sprTDS26QB_Sheet1.NonEmptyRowCount, sprTDS26QB_Sheet1.NonEmptyColumnCount, True)
        sprTCS_Sheet1.ClearRange(0, 0, sprTCS_Sheet1.NonEmptyRowCount, sprTCS_Sheet1.NonEmptyColumnCount, True)

        ' Unlike the other sheets, only columns 1 through 4 (a fixed width of 4 from column 1) are
        ' cleared. Column 0 is kept whatever the sheet's filled width.
        sprSetOffCY_Sheet1.ClearRange(0, 1, sprSetOffCY_Sheet1.NonEmptyRowCount, 4, True)
        sprOSOther_Sheet1.ClearRange(0, 0, sprOSOther_Sheet1.NonEmptyRowCount, sprOSOther_Sheet1.NonEmptyColumnCount, True)
        sprOS2_Sheet1.ClearRange(0, 0, sprOS2_Sheet1.NonEmptyRowCount, sprOS2_Sheet1.NonEmptyColumnCount, True)

        sprITR2SchdFSI_Sheet1.ClearRange(0, 0, sprITR2SchdFSI_Sheet1.NonEmptyRowCount, sprITR2SchdFSI_Sheet1.NonEmptyColumnCount, True)

        sprITR2SchdTR_Sheet1.ClearRange(0, 0, sprITR2SchdTR_Sheet1.NonEmptyRowCount, sprITR2SchdTR_Sheet1.NonEmptyColumnCount, True)
        sprSchITR2FAA_Sheet1.ClearRange(0, 0, sprSchITR2FAA_Sheet1.NonEmptyRowCount, sprSchITR2FAA_Sheet1.NonEmptyColumnCount, True)
        sprITR2SchFAB_Sheet1.ClearRange(0, 0, sprITR2SchFAB_Sheet1.NonEmptyRowCount, sprITR2SchFAB_Sheet1.NonEmptyColumnCount, True)
        sprITR2SchFAC_Sheet1.ClearRange(0, 0, sprITR2SchFAC_Sheet1.NonEmptyRowCount, sprITR2SchFAC_Sheet1.NonEmptyColumnCount, True)
        sprITR2SchFAD_Sheet1.ClearRange(0, 0, sprITR2SchFAD_Sheet1.NonEmptyRowCount, sprITR2SchFAD_Sheet1.NonEmptyColumnCount, True)
        sprITR2SchFAE_Sheet1.ClearRange(0, 0, sprITR2SchFAE_Sheet1.NonEmptyRowCount, sprITR2SchFAE_Sheet1.NonEmptyColumnCount, True)
        sprITR2SchFAF_Sheet1.ClearRange(0, 0, sprITR2SchFAF_Sheet1.NonEmptyRowCount, sprITR2SchFAF_Sheet1.NonEmptyColumnCount, True)
        sprITR2SchFAG_Sheet1.ClearRange(0, 0, sprITR2SchFAG_Sheet1.NonEmptyRowCount, sprITR2SchFAG_Sheet1.NonEmptyColumnCount, True)

        sprSchBA_Sheet1.ClearRange(0, 0, sprSchBA_Sheet1.NonEmptyRowCount, sprSchBA_Sheet1.NonEmptyColumnCount, True)

        sprTenantDetails_Sheet1.ClearRange(0, 0, sprTenantDetails_Sheet1.NonEmptyRowCount, sprTenantDetails_Sheet1.NonEmptyColumnCount, True)

        ' Dropping RowCount to 0 discards every row, including any added during entry, and setting
        ' it back gives one fresh empty row. ClearRange would instead leave the extra rows in
        ' place, only blank.
        sprExempt_Sheet1.RowCount = 0
        sprExempt_Sheet1.RowCount = 1

        sprIncChargebleIT3_Sheet1.RowCount = 0
        sprIncChargebleIT3_Sheet1.RowCount = 1

        sprSchICDS_Sheet1.RowCount = 0
        sprSchICDS_Sheet1.RowCount = 1

        sprIASDetails_Sheet1.RowCount = 0
        ' This grid is regrown to two empty rows rather than one.
        sprIASDetails_Sheet1.RowCount = 2

        ' Only controls placed directly on a tab page are checked, so a spread inside a nested
        ' container on the page is not reached by this loop.
        For Each tpPage As TabPage In TabControl1.TabPages
            For Each Ctrl In tpPage.Controls
                If TypeOf Ctrl Is FpSpread Then
                    Dim sptr As FpSpread = Ctrl
                    Dim intLoopCol As Integer
                    Dim intLoopRow As Integer = 0
                    ' The grid's name picks the first column to blank, and columns to its left are
                    ' left untouched. For example, sprSchBP gets intLoopCol = 5, so columns 0–4
                    ' keep their contents and only column 5 onward is processed. A spread whose
                    ' name is not listed skips to the next control.
                    Select Case DirectCast(Ctrl, FarPoint.Win.Spread.FpSpread).Name
                        Case "sprHouseProperty",
                             "sprCurrYearSetoff",
                             "sprSetoffBfLosses",
                             "sprBfCfLosses",
                             "sprSTCG3",
                             "sprDeduct7",
                             "sprNatureOFCompany",
                             "sprDeduction35"
                            intLoopCol = 1
                        Case "sprCGSetOffLOsses",
                             "sprDEP",
                             "sprDCG",
                             "sprSch80IA",
                             "sprSch80IB",
                             "sprMATC"
                            intLoopCol = 2
                        Case "spr80ICIE",
                            "sprSCHAMT"
                            intLoopCol = 3
                        Case "sprSTCG",
                             "sprLTCG",
                             "sprOI",
                             "sprDDT",
                             "sprBBS",
                             "sprMAT"
                            intLoopCol = 4
                        Case "sprSchBP"
                            intLoopCol = 5
                        Case Else
                            Continue For
                    End Select

                    ' intLoopRow stays 0, so every filled row is visited. If intLoopCol is not
                    ' below NonEmptyColumnCount, the inner loop does not run and the grid is
                    ' unchanged. For example, a grid with 4 filled columns and intLoopCol = 5 is
                    ' left as it is.
                    For intRow As Integer = intLoopRow To sptr.ActiveSheet.NonEmptyRowCount - 1
                        For intCol As Integer = intLoopCol To sptr.ActiveSheet.NonEmptyColumnCount - 1

                            ' Checkbox cells are set back to unchecked through Value.
                            If TypeOf sptr.ActiveSheet.Cells(intRow, intCol).CellType Is FarPoint.Win.Spread.CellType.CheckBoxCellType Then
                                sptr.ActiveSheet.Cells(intRow, intCol).Value = False
                            End If
                            ' Only cells without a formula are blanked, so computed cells keep
                            ' their formulas.
                            If sptr.ActiveSheet.Cells(intRow, intCol).Formula = "" Then
                                sptr.ActiveSheet.Cells(intRow, intCol).Text = ""
                            End If
                        Next
                    Next
                End If
            Next
            ' ClearControlText receives the page only after all of that page's spreads have been
            ' processed.
            ClearControlText(tpPage)
        Next

        ' All six deduction grids are emptied first and then regrown below. Rows added during
        ' entry are discarded, and each grid is left with a single blank row.
        sprCGDeduction54B_Sheet1.RowCount = 0
        sprCGDeduction54D_Sheet1.RowCount = 0
        sprCGDeduction54EC_Sheet1.RowCount = 0
        sprCGDeduction54EE_Sheet1.RowCount = 0
        sprCGDeduction54G_Sheet1.RowCount = 0
        sprCGDeduction54GA_Sheet1.RowCount = 0

        sprCGDeduction54B_Sheet1.RowCount = 1
        sprCGDeduction54D_Sheet1.RowCount = 1
        sprCGDeduction54EC_Sheet1.RowCount = 1
        sprCGDeduction54EE_Sheet1.RowCount = 1
        sprCGDeduction54G_Sheet1.RowCount = 1
        sprCGDeduction54GA_Sheet1.RowCount = 1
    End Sub

End Class
