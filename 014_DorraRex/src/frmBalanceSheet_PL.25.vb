' Handles events and calculations for the balance sheet, profit and loss, and depreciation grids
' on this form. Change events on the company and firm balance-sheet grids copy one fixed cell into
' txtProfitAfterTaxBS. Key presses record the last-typed grid in the shared activeSpread. The
' import buttons pick an .xls file and pass its path to the importer chosen by intPANStatusType.
' Edits to the depreciation grid recalculate the edited row and then rebuild the summary text
' boxes, while CalculateTotalinSheet toggles running SUM formulas and DepreciationCompanyAct fills
' the derived columns of one sprDepChart2 row.
Option Strict Off
Option Explicit On

Imports FarPoint.Win
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread
Imports CrystalDecisions.CrystalReports.Engine
Imports FarPoint.Win.Spread.Model
Imports System.Data.SqlClient

Partial Public Class frmBalanceSheet_PL
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Any change anywhere in the grid rereads row 185, column 6; Val turns a blank or non-numeric
    ''' cell into 0, so the text box shows 0 instead of raising an error.
    ''' </summary>
    Private Sub sprBSComp_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprBSComp.Change
        txtProfitAfterTaxBS.Text = Val(sprBSComp_Sheet1.Cells(185, 6).Value)
    End Sub

    ''' <summary>
    ''' Stores this grid in the form-wide activeSpread so that shared code can act on whichever grid
    ''' the user last typed into.
    ''' </summary>
    Private Sub sprBSComp_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles sprBSComp.KeyPress
        activeSpread = sprBSComp
    End Sub

    ''' <summary>
    ''' Works like the company grid handler, but reads row 127, column 6 of the firm sheet.
    ''' </summary>
    Private Sub sprBSFirm_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprBSFirm.Change
        txtProfitAfterTaxBS.Text = Val(sprBSFirm_Sheet1.Cells(127, 6).Value)
    End Sub
    Private Sub sprBSFirm_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles sprBSFirm.KeyPress
        activeSpread = sprBSFirm
    End Sub

    ''' <summary>
    ''' intPANStatusType values 0, 1 and 2 select ImportBSIndExcel, ImportBSCompExcel or
    ''' ImportBSFirmExcel; any other value selects no importer.
    ''' </summary>
    Private Sub btnBSImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBSImport.Click
        Dim strfilename As String
        Dim DLGOpen As New OpenFileDialog()
        DLGOpen.DefaultExt = ".xls"
        DLGOpen.Filter = "Excel File (*.xls)|*.xls"

        ' Cancelling returns before the cursor changes, so nothing is imported.
        If DLGOpen.ShowDialog = Windows.Forms.DialogResult.Cancel Then
            Exit Sub
        End If

        strfilename = DLGOpen.FileName
        Me.Cursor = Cursors.WaitCursor

        If intPANStatusType = 0 Then
            Call ImportBSIndExcel(strfilename)
        ElseIf intPANStatusType = 1 Then
            Call ImportBSCompExcel(strfilename)
        ElseIf intPANStatusType = 2 Then
            Call ImportBSFirmExcel(strfilename)
        End If
    End Sub

    ''' <summary>
    ''' Uses the same dispatch as the balance-sheet import, but calls the P&amp;L importers and
    ''' restores the default cursor after the importer returns.
    ''' </summary>
    Private Sub btnPLImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPLImport.Click
        Dim strfilename As String
        Dim DLGOpen As New OpenFileDialog()
        DLGOpen.DefaultExt = ".xls"
        DLGOpen.Filter = "Excel File (*.xls)|*.xls"

        If DLGOpen.ShowDialog = Windows.Forms.DialogResult.Cancel Then
            Exit Sub
        End If

        strfilename = DLGOpen.FileName
        Me.Cursor = Cursors.WaitCursor

        If intPANStatusType = 0 Then
            Call ImportPLIndExcel(strfilename)
        ElseIf intPANStatusType = 1 Then
            Call ImportPLCompExcel(strfilename)
        ElseIf intPANStatusType = 2 Then
            Call ImportPLFirmExcel(strfilename)
        End If
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' The edited row is recalculated only when its first column has text and blnFormload is 0, so
    ''' rows filled while the form loads are not recalculated. After that, every total is rebuilt
    ''' from scratch.
    ''' </summary>
    Private Sub sprDepChart_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprDepChart.Change
        If sprDepChart_Sheet1.Cells(e.Row, 0).Text <> "" And blnFormload = 0 Then
            Call DepreciationCalculation(e.Row)
        End If

        ' The totals are zeroed first because the loop adds onto the current text box values.
        ' Without this reset, each edit would stack on top of the previous totals.
        txtSalesConsideration.Text = 0
        txtFullRate1.Text = 0
        txtHalfRate1.Text = 0
        txtTotalValue.Text = 0
        txtFullRate2.Text = 0
        txtHalfRate2.Text = 0
        txtTotalDepriciation.Text = 0
        txtClosingBal.Text = 0
        txtSTCG.Text = 0

        ' NonEmptyRowCount bounds the loop, so rows after the last non-empty row are skipped, and
        ' Val counts blank cells as 0.
        For i As Integer = 0 To sprDepChart_Sheet1.NonEmptyRowCount - 1
            txtSalesConsideration.Text = Val(txtSalesConsideration.Text) + Val(sprDepChart_Sheet1.Cells(i, 8).Value)
            txtFullRate1.Text = Val(txtFullRate1.Text) + Val(sprDepChart_Sheet1.Cells(i, 9).Value)
            txtHalfRate1.Text = Val(txtHalfRate1.Text) + Val(sprDepChart_Sheet1.Cells(i, 10).Value)
            txtTotalValue.Text = Val(txtTotalValue.Text) + Val(sprDepChart_Sheet1.Cells(i, 11).Text)

            txtFullRate2.Text = Val(txtFullRate2.Text) + Val(sprDepChart_Sheet1.Cells(i, 13).Text)
            txtHalfRate2.Text = Val(txtHalfRate2.Text) + Val(sprDepChart_Sheet1.Cells(i, 14).Text)
            ' A positive column 26 takes precedence as the row's depreciation; otherwise column 21
            ' is used. For example, 26=500 adds 500 whatever column 21 holds, and 26=0 with
            ' 21=1200 adds 1200.
            If Val(sprDepChart_Sheet1.Cells(i, 26).Value) > 0 Then
                txtTotalDepriciation.Text = Val(txtTotalDepriciation.Text) + Val(sprDepChart_Sheet1.Cells(i, 26).Value)
            Else
                txtTotalDepriciation.Text = Val(txtTotalDepriciation.Text) + Val(sprDepChart_Sheet1.Cells(i, 21).Text)
            End If

            txtClosingBal.Text = Val(txtClosingBal.Text) + Val(sprDepChart_Sheet1.Cells(i, 23).Text)

            txtSTCG.Text = Val(txtSTCG.Text) + Val(sprDepChart_Sheet1.Cells(i, 24).Text)

        Next
        ' Each sum is rounded once, after all rows are added, so row fractions are not rounded one
        ' by one. AwayFromZero turns 2.5 into 3 and -2.5 into -3, where the default rounding would
        ' give 2 and -2.
        txtSalesConsideration.Text = Math.Round(Val(txtSalesConsideration.Text), 0, MidpointRounding.AwayFromZero)
        txtFullRate1.Text = Math.Round(Val(txtFullRate1.Text), 0, MidpointRounding.AwayFromZero)
        txtHalfRate1.Text = Math.Round(Val(txtHalfRate1.Text), 0, MidpointRounding.AwayFromZero)
        txtTotalValue.Text = Math.Round(Val(txtTotalValue.Text), 0, MidpointRounding.AwayFromZero)
        txtFullRate2.Text = Math.Round(Val(txtFullRate2.Text), 0, MidpointRounding.AwayFromZero)
        txtHalfRate2.Text = Math.Round(Val(txtHalfRate2.Text), 0, MidpointRounding.AwayFromZero)
        txtTotalDepriciation.Text = Math.Round(Val(txtTotalDepriciation.Text), 0, MidpointRounding.AwayFromZero)
        txtClosingBal.Text = Math.Round(Val(txtClosingBal.Text), 0, MidpointRounding.AwayFromZero)
        txtSTCG.Text = Math.Round(Val(txtSTCG.Text), 0, MidpointRounding.AwayFromZero)
    End Sub

    ''' <summary>
    ''' Acts on the active cell: a second call on the same cell removes the SUM formula that the
    ''' first call added. When the active column is D or H, the formula goes in the row below. When
    ''' it is C or G, the formula goes one column to the right in the same row.
    ''' </summary>
    Private Sub CalculateTotalinSheet(ByRef sprSpread As FarPoint.Win.Spread.SheetView)
        Dim intRowcount As Object
        Dim intColCount As Object
        Dim strformula As String
        Dim intswitch As Short

        intRowcount = sprSpread.ActiveRowIndex
        intColCount = sprSpread.ActiveColumnIndex
        strformula = ""
        intswitch = 0

        ' A1 style is required because formulas are built as text such as "SUM($D5:$D10)", and the
        ' scans look for the column letter in the formula text.
        sprSpread.ReferenceStyle = ReferenceStyle.A1

        ' The last row up to the active row whose formula mentions its own column letter sets
        ' intswitch, the start of the next range. It stays 0 when no such row is found, so the
        ' range then starts at row 1.
        If (intColCount = 3) Or (intColCount = 7) Then
            For ii As Integer = 0 To intRowcount Step 1

                If sprSpread.Cells(ii, intColCount).Formula <> "" Then
                    If intColCount = 3 Then
                        If sprSpread.Cells(ii, intColCount).Formula.ToString.Contains("D") Then
                            intswitch = ii
                        End If
                    End If
                    If intColCount = 7 Then
                        If sprSpread.Cells(ii, intColCount).Formula.ToString.Contains("H") Then
                            intswitch = ii
                        End If
                    End If
                End If
            Next
        End If

        ' An existing formula below the active cell is cleared (toggle off). Otherwise a sum is
        ' added, for example active D at row 9 with a prior total at row 4 gives SUM($D5:$D10) in
        ' row 10.
        If (intColCount = 3) Or (intColCount = 7) Then
            If sprSpread.Cells(intRowcount + 1, intColCount).Formula <> "" Then
                sprSpread.Cells(intRowcount + 1, intColCount).Formula = ""
                ' The two borders differ only in their last flag, which marks whether a total
                ' hangs off this cell.
                Dim objBevel6 As New BevelBorder(BevelBorderType.Raised, Color.Black, Color.Black, 1, False, False, True, False)
                sprSpread.Cells(intRowcount, intColCount).Border = objBevel6
            Else

                Dim objBevel8 As New BevelBorder(BevelBorderType.Raised, Color.Black, Color.Black, 1, False, False, True, True)
                sprSpread.Cells(intRowcount, intColCount).Border = objBevel8

                If intColCount = 3 Then
                    strformula = "SUM($D" & (intswitch + 1).ToString & ":$D" & (intRowcount + 1).ToString & ")"
                Else
                    strformula = "SUM($H" & (intswitch + 1).ToString & ":$H" & (intRowcount + 1).ToString & ")"
                End If

                sprSpread.Cells(intRowcount + 1, intColCount).Formula = strformula
            End If
        End If

        ' In this branch intswitch is one past the matching row. For example, active C at row 9
        ' with a prior formula in D at row 4 gives SUM($C6:$C10) in D at row 9.
        If (intColCount = 2) Or (intColCount = 6) Then
            For ii As Integer = 0 To intRowcount Step 1
                If sprSpread.Cells(ii, intColCount + 1).Formula <> "" Then
                    If intColCount = 2 Then
                        If sprSpread.Cells(ii, intColCount + 1).Formula.ToString.Contains("C") Then
                            intswitch = ii + 1
                        End If
                    End If
                    If intColCount = 6 Then
                        If sprSpread.Cells(ii, intColCount + 1).Formula.ToString.Contains("G") Then
                            intswitch = ii + 1
                        End If
                    End If
                End If
            Next

            If sprSpread.Cells(intRowcount, intColCount + 1).Formula <> "" Then
                sprSpread.Cells(intRowcount, intColCount + 1).Formula = ""
                Dim objBevel = New BevelBorder(BevelBorderType.Raised, Color.Black, Color.Black, 1, False, False, True, False)
                sprSpread.Cells(intRowcount, intColCount).Border = objBevel
            Else

                Dim objBevel1 As New BevelBorder(BevelBorderType.Raised, Color.Black, Color.Black, 1, False, False, True, True)

                If intColCount = 2 Then
                    strformula = "SUM($C" & (intswitch + 1).ToString & ":$C" & (intRowcount + 1).ToString & ")"
                Else
                    strformula = "SUM($G" & (intswitch + 1).ToString & ":$G" & (intRowcount + 1).ToString & ")"
                End If

                sprSpread.Cells(intRowcount, intColCount).Border = objBevel1
                sprSpread.Cells(intRowcount, intColCount + 1).Formula = strformula
            End If
        End If

        ' Returns focus to the cell the user started from after formulas and borders are set.
        sprSpread.SetActiveCell(intRowcount, intColCount)
    End Sub
    ''' <summary>
    ''' The end date uses the first four characters of cboDep2FY as the year, and the start date
    ''' uses "20" plus its last two characters. The implicit string-to-Date conversion needs a
    ''' culture that reads dd/MM/yyyy.
    ''' </summary>
    Private Sub DepreciationCompanyAct(ByVal intRow As Short)

        Dim strFYEndDate As Date
        strFYEndDate = "31/03/" & Microsoft.VisualBasic.Left(cboDep2FY.Text, 4)

        Dim strFYStartDate As Date
        strFYStartDate = "01/04/20" & Microsoft.VisualBasic.Right(cboDep2FY.Text, 2)

        ' Columns 4 and 6 are mutually exclusive amounts: a positive column 4 clears column 6,
        ' otherwise columns 4 and 5 are cleared. The chosen amount is split 5%/95% into columns 8
        ' and 9, so 10000 gives 500 and 9500.
        If Val(sprDepChart2_Sheet1.Cells(intRow, 4).Value) > 0 Then
            sprDepChart2_Sheet1.Cells(intRow, 6).Text = ""

            sprDepChart2_Sheet1.Cells(intRow, 8).Value = Math.Round(Val(sprDepChart2_Sheet1.Cells(intRow, 4).Value) * 0.05)
            sprDepChart2_Sheet1.Cells(intRow, 9).Value = Val(sprDepChart2_Sheet1.Cells(intRow, 4).Value) - Val(sprDepChart2_Sheet1.Cells(intRow, 8).Value)
        Else
            sprDepChart2_Sheet1.Cells(intRow, 4).Text = ""
            sprDepChart2_Sheet1.Cells(intRow, 5).Text = ""
            sprDepChart2_Sheet1.Cells(intRow, 8).Value = Math.Round(Val(sprDepChart2_Sheet1.Cells(intRow, 6).Value) * 0.05)
            sprDepChart2_Sheet1.Cells(intRow, 9).Value = Val(sprDepChart2_Sheet1.Cells(intRow, 6).Value) - Val(sprDepChart2_Sheet1.Cells(intRow, 8).Value)
        End If

        Dim intWDVClosingBalance As Double

        ' The rest runs only when column 3 holds a date and column 7 is positive. Column 12 is
        ' column 7 times 365, less the days from the column-3 date to the year end when that date
        ' is earlier. For example, 10 and a date one year before the end give 3650-365=3285.
        If IsDate(sprDepChart2_Sheet1.Cells(intRow, 3).Text) And Val(sprDepChart2_Sheet1.Cells(intRow, 7).Value) > 0 Then
            If CDate(sprDepChart2_Sheet1.Cells(intRow, 3).Text) < strFYEndDate Then
                sprDepChart2_Sheet1.Cells(intRow, 12).Value = Val(sprDepChart2_Sheet1.Cells(intRow, 7).Value) * 365 - DateDiff(DateInterval.Day, CDate(sprDepChart2_Sheet1.Cells(intRow, 3).Text), strFYEndDate)
            Else
                sprDepChart2_Sheet1.Cells(intRow, 12).Value = Val(sprDepChart2_Sheet1.Cells(intRow, 7).Value) * 365
            End If

            ' A date in column 11 gives the days from the year end to that date. Otherwise column
            ' 13 is the days from the column-3 date to the year start, capped at 365, but column
            ' 12 is used whenever it is not larger.
            If IsDate(sprDepChart2_Sheet1.Cells(intRow, 11).Text) Then
                sprDepChart2_Sheet1.Cells(intRow, 13).Value = DateDiff(DateInterval.Day, strFYEndDate, CDate(sprDepChart2_Sheet1.Cells(intRow, 11).Text))
            Else
                Dim lngDifinDays As Double
                Dim lngDifinDays2 As Double
                lngDifinDays = If(DateDiff(DateInterval.Day, CDate(sprDepChart2_Sheet1.Cells(intRow, 3).Text), strFYStartDate) > 365, 365, DateDiff(DateInterval.Day, CDate(sprDepChart2_Sheet1.Cells(intRow, 3).Text), strFYStartDate))

                lngDifinDays2 = If(DateDiff(DateInterval.Day, CDate(sprDepChart2_Sheet1.Cells(intRow, 3).Text), strFYStartDate) > 365, 365, DateDiff(DateInterval.Day, CDate(sprDepChart2_Sheet1.Cells(intRow, 3).Text), strFYStartDate))

                sprDepChart2_Sheet1.Cells(intRow, 13).Value = If(lngDifinDays < Val(sprDepChart2_Sheet1.Cells(intRow, 12).Value), lngDifinDays2, Val(sprDepChart2_Sheet1.Cells(intRow, 12).Value))
            End If

            ' The rate is 1-(residual/cost)^(1/n), where residual is 5% of columns 4+6, cost is
            ' columns 5+6, and n is column 12/365, or 1 when columns 12 and 13 match. For example,
            ' cost 100000 in column 6 with column 12 = 3650 gives 0.05^0.1≈0.741, so the rate is
            ' about 25.89%. With no cost the rate stays 0.
            If Val(sprDepChart2_Sheet1.Cells(intRow, 5).Value) > 0 Or Val(sprDepChart2_Sheet1.Cells(intRow, 6).Value) > 0 Then
                intWDVClosingBalance = 1 - ((Val(sprDepChart2_Sheet1.Cells(intRow, 4).Value) + Val(sprDepChart2_Sheet1.Cells(intRow, 6).Value)) * 0.05 / (Val(sprDepChart2_Sheet1.Cells(intRow, 5).Value) + Val(sprDepChart2_Sheet1.Cells(intRow, 6).Value))) ^ (1 / (Val(sprDepChart2_Sheet1.Cells(intRow, 12).Value) / If(Val(sprDepChart2_Sheet1.Cells(intRow, 12).Value) = Val(sprDepChart2_Sheet1.Cells(intRow, 13).Value), Val(sprDepChart2_Sheet1.Cells(intRow, 13).Value), 365)))
            End If

            ' The rate is stored as text with two decimals, so later steps use the rounded value
            ' through Val.
            sprDepChart2_Sheet1.Cells(intRow, 14).Value = Format(intWDVClosingBalance * 100, "0.00")

            ' Depreciation is cost times rate, times column 13/365 (or times 1 when columns 12 and
            ' 13 match), rounded to whole units. For example, 100000 at 25.89% over 365 days gives
            ' 25890.
            sprDepChart2_Sheet1.Cells(intRow, 15).Value = Math.Round(((Val(sprDepChart2_Sheet1.Cells(intRow, 5).Value) + Val(sprDepChart2_Sheet1.Cells(intRow, 6).Value)) * Val(sprDepChart2_Sheet1.Cells(intRow, 14).Value) / 100) * Val(sprDepChart2_Sheet1.Cells(intRow, 13).Value) / If(Val(sprDepChart2_Sheet1.Cells(intRow, 12).Value) = Val(sprDepChart2_Sheet1.Cells(intRow, 13).Value), Val(sprDepChart2_Sheet1.Cells(intRow, 13).Value), 365), 0)

            ' A positive column 10 zeroes column 16 and stores column 10 minus the written-down
            ' value in column 17, for example 80000-(100000-25890)=5890. Otherwise column 16 holds
            ' the written-down value of 74110 and column 17 is 0.
            If Val(sprDepChart2_Sheet1.Cells(intRow, 10).Value) > 0 Then
                sprDepChart2_Sheet1.Cells(intRow, 16).Value = 0
                sprDepChart2_Sheet1.Cells(intRow, 17).Value = Val(sprDepChart2_Sheet1.Cells(intRow, 10).Value) - (Val(sprDepChart2_Sheet1.Cells(intRow, 5).Value) + Val(sprDepChart2_Sheet1.Cells(intRow, 6).Value) - Val(sprDepChart2_Sheet1.Cells(intRow, 15).Value))
            Else
                sprDepChart2_Sheet1.Cells(intRow, 16).Value = Val(sprDepChart2_Sheet1.Cells(intRow, 5).Value) + Val(sprDepChart2_Sheet1.Cells(intRow, 6).Value) - Val(sprDepChart2_Sheet1.Cells(intRow, 15).Value)
                sprDepChart2_Sheet1.Cells(intRow, 17).Value = 0
            End If
        End If
    End Sub
End Class
