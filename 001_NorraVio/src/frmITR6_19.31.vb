' Clears the form's entered data: on every tab, each spreadsheet placed directly on the tab is
' skipped, emptied to two blank rows, or has its cells wiped from a per-sheet start row and column
' onward; then the tab's other controls are cleared, and two sheets are re-seeded.
Option Strict Off
Option Explicit On

Partial Public Class frmITR6_19
    Inherits System.Windows.Forms.Form

#Region "General"
    Private Sub ClearForm()
        Dim ctlAll As Object
        FillITRDetails("") 'STANDARD

        'STANDARD
        For Each tabitem As TabPage In Me.TabControl1.TabPages
            For Each ctlAll In tabitem.Controls
                If TypeOf ctlAll Is FarPoint.Win.Spread.FpSpread Then
                    Dim intColFrom As Short = 0
                    Dim intRowFrom As Short = 0
                    ' The sheet name sets where wiping starts, so earlier rows and columns keep
                    ' their content; sprSchBP, for example, is wiped from column 5, leaving
                    ' columns 0 to 4 untouched.
                    Select Case DirectCast(ctlAll, FarPoint.Win.Spread.FpSpread).Name
                        Case "sprHouseProperty", "sprCurrYearSetoff", "sprSetoffBfLosses", "sprBfCfLosses", "sprSetOffCY", "sprOSAccruDtls", "sprSchAlMobable", "sprNatureOFCompany", "sprDeduction35"
                            intColFrom = 1
                        Case "sprCGSetOffLOsses", "sprDEP", "sprDCG", "sprSch80IA", "sprSch80IB", "sprMATC", "sprOL"
                            intColFrom = 2
                        Case "spr80ICIE", "sprSCHAMT"
                            intColFrom = 3
                        Case "sprSTCG", "sprLTCG", "sprOI", "sprDDT", "sprBBS", "sprMAT"
                            intColFrom = 4
                        Case "sprLTCGLand", "sprSTCGLand"
                            intRowFrom = 2
                            intColFrom = 4
                        Case "sprSchBP"
                            intColFrom = 5
                        Case "sprBalanceSheet", "sprPLAccount", "sprDPM", "sprDOA", "sprManuAc", "sprTrading", "sprBPSetOff", "spr_Trading_Ind", "sprManu_Ac_Ind", "sprIndPL"
                            ' These sheets are skipped entirely, so their cells keep whatever they
                            ' hold.
                            Continue For
                        Case Else
                    End Select
                    ' Only unlisted sheets reach here with both starts at zero. Setting RowCount
                    ' to 0 drops every row, then 2 recreates two blank rows.
                    If intRowFrom = 0 And intColFrom = 0 Then
                        DirectCast(ctlAll, FarPoint.Win.Spread.FpSpread).ActiveSheet.RowCount = 0
                        DirectCast(ctlAll, FarPoint.Win.Spread.FpSpread).ActiveSheet.RowCount = 2
                    Else
                        ' The loop stops at the last used row and column. For sprLTCGLand, rows 0
                        ' to 1 and columns 0 to 3 are kept.
                        For intRowCtr As Integer = intRowFrom To DirectCast(ctlAll, FarPoint.Win.Spread.FpSpread).ActiveSheet.NonEmptyRowCount - 1
                            For intColCtr As Integer = intColFrom To DirectCast(ctlAll, FarPoint.Win.Spread.FpSpread).ActiveSheet.NonEmptyColumnCount - 1
                                If TypeOf DirectCast(ctlAll, FarPoint.Win.Spread.FpSpread).ActiveSheet.Cells(intRowCtr, intColCtr).CellType Is FarPoint.Win.Spread.CellType.CheckBoxCellType Then
                                    DirectCast(ctlAll, FarPoint.Win.Spread.FpSpread).ActiveSheet.Cells(intRowCtr, intColCtr).Value = False
                                End If
                                ' Formula cells are left as they are, so their formulas survive
                                ' and keep calculating.
                                If DirectCast(ctlAll, FarPoint.Win.Spread.FpSpread).ActiveSheet.Cells(intRowCtr, intColCtr).Formula = "" Then
                                    DirectCast(ctlAll, FarPoint.Win.Spread.FpSpread).ActiveSheet.Cells(intRowCtr, intColCtr).Text = ""
                                End If
                            Next intColCtr
                        Next intRowCtr
                    End If

                End If
            Next ctlAll

            Call ClearControlText(tabitem)
        Next tabitem

        sprSchUD_Sheet1.Cells(0, 0).Text = strAY

        ' Shrinking to zero discards every cell, so the 5 by 5 grid set next starts empty.
        sprIASDetails_Sheet1.RowCount = 0
        sprIASDetails_Sheet1.ColumnCount = 0

        sprIASDetails_Sheet1.RowCount = 5
        sprIASDetails_Sheet1.Columns.Count = 5


    End Sub

#End Region

End Class
