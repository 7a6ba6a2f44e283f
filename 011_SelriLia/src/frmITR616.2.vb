' Resets the entry form by emptying its FarPoint grids while keeping their formatting. Most sheets
' have their whole used area cleared, and two sheets are cut back to one blank row. One sheet is
' re-seeded with the value of strAY. A final pass over the tab pages blanks only the non-formula
' cells of certain named grids, starting at a column set per grid, then hands each tab page to
' ClearControlText.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Partial Public Class frmITR616
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The exempt-income sheet is reset by changing its row count rather than by ClearRange.
    ''' </summary>
    Friend WithEvents sprExempt_Sheet1 As FarPoint.Win.Spread.SheetView

    ''' <summary>
    ''' Each ClearRange starts at cell (0,0) and spans NonEmptyRowCount by NonEmptyColumnCount,
    ''' which covers every used cell; the final True limits the clear to data so styles and cell
    ''' types stay.
    ''' </summary>
    Private Sub ClearForm()
        'Audit Section clear
        sprAuditSec_Sheet1.ClearRange(0, 0, sprAuditSec_Sheet1.NonEmptyRowCount, sprAuditSec_Sheet1.NonEmptyColumnCount, True)
        ' A sheet with no entries reports counts of 0, so the call clears nothing and is harmless
        ' on an already empty grid.
        sprHoldingStatus_Sheet1.ClearRange(0, 0, sprHoldingStatus_Sheet1.NonEmptyRowCount, sprHoldingStatus_Sheet1.NonEmptyColumnCount, True)
        sprBusiness_Sheet1.ClearRange(0, 0, sprBusiness_Sheet1.NonEmptyRowCount, sprBusiness_Sheet1.NonEmptyColumnCount, True)
        sprKeyPersons_Sheet1.ClearRange(0, 0, sprKeyPersons_Sheet1.NonEmptyRowCount, sprKeyPersons_Sheet1.NonEmptyColumnCount, True)
        sprShareHolder_Sheet1.ClearRange(0, 0, sprShareHolder_Sheet1.NonEmptyRowCount, sprShareHolder_Sheet1.NonEmptyColumnCount, True)
        sprBusinessActivity_Sheet1.ClearRange(0, 0, sprBusinessActivity_Sheet1.NonEmptyRowCount, sprBusinessActivity_Sheet1.NonEmptyColumnCount, True)

        ' The balance-sheet grid follows the same full-extent data clear as the sections around
        ' it.
        sprBSDetails_Sheet1.ClearRange(0, 0, sprBSDetails_Sheet1.NonEmptyRowCount, sprBSDetails_Sheet1.NonEmptyColumnCount, True)

        'P&L Section
        sprPLDetails1_Sheet1.ClearRange(0, 0, sprPLDetails1_Sheet1.NonEmptyRowCount, sprPLDetails1_Sheet1.NonEmptyColumnCount, True)
        ' The four P&L grids are cleared one by one, so each must be listed here to be reset.
        sprPLDetails2_Sheet1.ClearRange(0, 0, sprPLDetails2_Sheet1.NonEmptyRowCount, sprPLDetails2_Sheet1.NonEmptyColumnCount, True)
        sprPLDetails3_Sheet1.ClearRange(0, 0, sprPLDetails3_Sheet1.NonEmptyRowCount, sprPLDetails3_Sheet1.NonEmptyColumnCount, True)
        sprPLDetails4_Sheet1.ClearRange(0, 0, sprPLDetails4_Sheet1.NonEmptyRowCount, sprPLDetails4_Sheet1.NonEmptyColumnCount, True)
        'Goods Traded
        sprGoodsTraded_Sheet1.ClearRange(0, 0, sprGoodsTraded_Sheet1.NonEmptyRowCount, sprGoodsTraded_Sheet1.NonEmptyColumnCount, True)
        'Raw material
        sprRawmaterial_Sheet1.ClearRange(0, 0, sprRawmaterial_Sheet1.NonEmptyRowCount, sprRawmaterial_Sheet1.NonEmptyColumnCount, True)
        'Finished Product
        sprFinishedProduct_Sheet1.ClearRange(0, 0, sprFinishedProduct_Sheet1.NonEmptyRowCount, sprFinishedProduct_Sheet1.NonEmptyColumnCount, True)

        ' The co-owner property grid is cleared on its own, separately from the house property
        ' grid, which is handled in the tab loop below.
        sprITR2CoOwnerProp_Sheet1.ClearRange(0, 0, sprITR2CoOwnerProp_Sheet1.NonEmptyRowCount, sprITR2CoOwnerProp_Sheet1.NonEmptyColumnCount, True)

        'Business profession 
        sprBP1_Sheet1.ClearRange(0, 0, sprBP1_Sheet1.NonEmptyRowCount, sprBP1_Sheet1.NonEmptyColumnCount, True)

        'Capital Gains
        sprSTCG1_Sheet1.ClearRange(0, 0, sprSTCG1_Sheet1.NonEmptyRowCount, sprSTCG1_Sheet1.NonEmptyColumnCount, True)
        sprSTCG2_Sheet1.ClearRange(0, 0, sprSTCG2_Sheet1.NonEmptyRowCount, sprSTCG2_Sheet1.NonEmptyColumnCount, True)
        sprSTCG4_Sheet1.ClearRange(0, 0, sprSTCG4_Sheet1.NonEmptyRowCount, sprSTCG4_Sheet1.NonEmptyColumnCount, True)
        ' The deduction grids are cleared in full, unlike sprDeduct7 and sprDeduction35, which
        ' only lose data from column 1 onward in the loop below.
        sprDeduct1_Sheet1.ClearRange(0, 0, sprDeduct1_Sheet1.NonEmptyRowCount, sprDeduct1_Sheet1.NonEmptyColumnCount, True)
        sprDeduct2_Sheet1.ClearRange(0, 0, sprDeduct2_Sheet1.NonEmptyRowCount, sprDeduct2_Sheet1.NonEmptyColumnCount, True)

        sprDeduct8_Sheet1.ClearRange(0, 0, sprDeduct8_Sheet1.NonEmptyRowCount, sprDeduct8_Sheet1.NonEmptyColumnCount, True)

        'Chapter VI-A 
        sprCGDeduct_Sheet1.ClearRange(0, 0, sprCGDeduct_Sheet1.NonEmptyRowCount, sprCGDeduct_Sheet1.NonEmptyColumnCount, True)
        sprSchUD_Sheet1.ClearRange(0, 0, sprSchUD_Sheet1.NonEmptyRowCount, sprSchUD_Sheet1.NonEmptyColumnCount, True)
        ' This must come after the ClearRange above, or the clear would wipe the seeded value; the
        ' sheet is left with strAY in its first cell.
        sprSchUD_Sheet1.Cells(0, 0).Text = strAY
        ' Schedules 10A and 10AA and the 80G grids get the same full clear.
        sprSch10A_Sheet1.ClearRange(0, 0, sprSch10A_Sheet1.NonEmptyRowCount, sprSch10A_Sheet1.NonEmptyColumnCount, True)
        sprSch10AA_Sheet1.ClearRange(0, 0, sprSch10AA_Sheet1.NonEmptyRowCount, sprSch10AA_Sheet1.NonEmptyColumnCount, True)
        spr80GA_Sheet1.ClearRange(0, 0, spr80GA_Sheet1.NonEmptyRowCount, spr80GA_Sheet1.NonEmptyColumnCount, True)
        spr80GB_Sheet1.ClearRange(0, 0, spr80GB_Sheet1.NonEmptyRowCount, spr80GB_Sheet1.NonEmptyColumnCount, True)
        spr80GC_Sheet1.ClearRange(0, 0, spr80GC_Sheet1.NonEmptyRowCount, spr80GC_Sheet1.NonEmptyColumnCount, True)
        spr80GD_Sheet1.ClearRange(0, 0, spr80GD_Sheet1.NonEmptyRowCount, spr80GD_Sheet1.NonEmptyColumnCount, True)
        sprDeduction_Sheet1.ClearRange(0, 0, sprDeduction_Sheet1.NonEmptyRowCount, sprDeduction_Sheet1.NonEmptyColumnCount, True)

        'Taxes paid
        sprAdvanceTax_Sheet1.ClearRange(0, 0, sprAdvanceTax_Sheet1.NonEmptyRowCount, sprAdvanceTax_Sheet1.NonEmptyColumnCount, True)
        ' The tax-paid grids are cleared in full.
        sprTDS16A_Sheet1.ClearRange(0, 0, sprTDS16A_Sheet1.NonEmptyRowCount, sprTDS16A_Sheet1.NonEmptyColumnCount, True)
        sprTDS26QB_Sheet1.ClearRange(0, 0, sprTDS26QB_Sheet1.NonEmptyRowCount, sprTDS26QB_Sheet1.NonEmptyColumnCount, True)
        sprTCS_Sheet1.ClearRange(0, 0, sprTCS_Sheet1.NonEmptyRowCount, sprTCS_Sheet1.NonEmptyColumnCount, True)
        'Set off
        sprSetOffCY_Sheet1.ClearRange(0, 1, sprSetOffCY_Sheet1.NonEmptyRowCount, 4, True)


        'OS PART
        sprOSOther_Sheet1.ClearRange(0, 0, sprOSOther_Sheet1.NonEmptyRowCount, sprOSOther_Sheet1.NonEmptyColumnCount, True)
        sprOS2_Sheet1.ClearRange(0, 0, sprOS2_Sheet1.NonEmptyRowCount, sprOS2_Sheet1.NonEmptyColumnCount, True)
        'ITR2 
        sprITR2SchdFSI_Sheet1.ClearRange(0, 0, sprITR2SchdFSI_Sheet1.NonEmptyRowCount, sprITR2SchdFSI_Sheet1.NonEmptyColumnCount, True)
        ' The foreign-income and asset schedules are each cleared across their whole used area.
        sprITR2SchdTR_Sheet1.ClearRange(0, 0, sprITR2SchdTR_Sheet1.NonEmptyRowCount, sprITR2SchdTR_Sheet1.NonEmptyColumnCount, True)
        sprSchITR2FAA_Sheet1.ClearRange(0, 0, sprSchITR2FAA_Sheet1.NonEmptyRowCount, sprSchITR2FAA_Sheet1.NonEmptyColumnCount, True)
        sprITR2SchFAB_Sheet1.ClearRange(0, 0, sprITR2SchFAB_Sheet1.NonEmptyRowCount, sprITR2SchFAB_Sheet1.NonEmptyColumnCount, True)
        sprITR2SchFAC_Sheet1.ClearRange(0, 0, sprITR2SchFAC_Sheet1.NonEmptyRowCount, sprITR2SchFAC_Sheet1.NonEmptyColumnCount, True)

        sprITR2SchFAD_Sheet1.ClearRange(0, 0, sprITR2SchFAD_Sheet1.NonEmptyRowCount, sprITR2SchFAD_Sheet1.NonEmptyColumnCount, True)
        sprITR2SchFAE_Sheet1.ClearRange(0, 0, sprITR2SchFAE_Sheet1.NonEmptyRowCount, sprITR2SchFAE_Sheet1.NonEmptyColumnCount, True)
        sprITR2SchFAF_Sheet1.ClearRange(0, 0, sprITR2SchFAF_Sheet1.NonEmptyRowCount, sprITR2SchFAF_Sheet1.NonEmptyColumnCount, True)
        sprITR2SchFAG_Sheet1.ClearRange(0, 0, sprITR2SchFAG_Sheet1.NonEmptyRowCount, sprITR2SchFAG_Sheet1.NonEmptyColumnCount, True)

        'INTEREST ON HOUSE LOAN
        sprSchBA_Sheet1.ClearRange(0, 0, sprSchBA_Sheet1.NonEmptyRowCount, sprSchBA_Sheet1.NonEmptyColumnCount, True)
        ' The tenant grid is cleared together with the house-loan schedule.
        sprTenantDetails_Sheet1.ClearRange(0, 0, sprTenantDetails_Sheet1.NonEmptyRowCount, sprTenantDetails_Sheet1.NonEmptyColumnCount, True)
        'EXEMPT INCOME
        sprExempt_Sheet1.RowCount = 0
        ' Setting the count to 0 drops every row, and setting it back to 1 leaves one empty row,
        ' so five filled rows become a single blank row.
        sprExempt_Sheet1.RowCount = 1

        'INCOME CHARGEABLE 
        sprIncChargebleIT3_Sheet1.RowCount = 0
        ' Same two-step reset as the exempt sheet: all rows go and one fresh row remains.
        sprIncChargebleIT3_Sheet1.RowCount = 1

        ' Only direct children of each tab page are examined, so a grid placed inside a nested
        ' container is not reached.
        For Each sp As TabPage In TabControl1.TabPages
            For Each ctl In sp.Controls
                If TypeOf (ctl) Is FarPoint.Win.Spread.FpSpread Then
                    Dim spr As FarPoint.Win.Spread.FpSpread = ctl
                    Dim initRow As Integer = 0
                    Dim initCol As Integer
                    ' The case chooses the first column to blank, and columns to its left keep
                    ' their contents. For example, sprMAT gets 4, so columns 0–3 stay. Any grid
                    ' not named falls to Continue For and moves on to the next control.
                    Select Case CType(ctl, FarPoint.Win.Spread.FpSpread).Name
                        Case "sprHouseProperty", "sprCurrYearSetoff", "sprSetoffBfLosses", "sprBfCfLosses", "sprSTCG3", "sprDeduct7", "sprNatureOFCompany", "sprDeduction35"
                            initCol = 1
                        Case "sprCGSetOffLOsses", "sprDEP", "sprDCG", "sprSch80IA", "sprSch80IB", "sprMATC"
                            initCol = 2
                        Case "spr80ICIE", "sprSCHAMT"
                            initCol = 3
                        Case "sprSTCG", "sprLTCG", "sprOI", "sprDDT", "sprBBS", "sprMAT"
                            initCol = 4
                        Case "sprSchBP"
                            initCol = 5
                        Case Else
                            Continue For
                    End Select
                    ' initRow is always 0, so every used row is visited up to NonEmptyRowCount -
                    ' 1.
                    For r = initRow To spr.ActiveSheet.NonEmptyRowCount - 1
                        For C = initCol To spr.ActiveSheet.NonEmptyColumnCount - 1
                            ' Checkbox cells are unticked first. The formula test below then
                            ' decides whether the cell's text is also blanked.
                            If TypeOf (spr.ActiveSheet.Cells(r, C).CellType) Is FarPoint.Win.Spread.CellType.CheckBoxCellType Then spr.ActiveSheet.Cells(r, C).Value = False
                            ' Cells that hold a formula are skipped so their computed values stay;
                            ' only plain entry cells are emptied.
                            If spr.ActiveSheet.Cells(r, C).Formula = "" Then
                                spr.ActiveSheet.Cells(r, C).Text = ""
                            End If
                        Next
                    Next

                End If
            Next
            ' ClearControlText runs once per tab page, after that page's grids have been handled.
            ClearControlText(sp)
        Next


    End Sub

End Class
