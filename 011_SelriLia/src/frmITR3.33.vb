' Recalculates income and capital-gain figures on the form whenever its FarPoint Spread grids are
' edited. House-property edits hand the changed column to HPCalculation. Other-source edits
' re-total the category textboxes from the grid rows. CalculateTotalCG reads fixed cells of the
' short-term and long-term gain sheets and splits each bucket into a loss (row 0) or a gain
' (column 2) on the set-off sheet, then calls CGSetOff. CGSetOff offsets those losses against
' gains in a fixed order and copies column 8 of rows 1 to 5 into the current-year set-off grid and
' textboxes, so the set-off sheet must be filled before it runs.
Partial Public Class frmITR3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Column 0 skips HPCalculation, but the row-4 check below still runs for every column, column
    ''' 0 included.
    ''' </summary>
    Private Sub sprHouseProperty_Change(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprHouseProperty.Change
        If e.Column > 0 Then HPCalculation(e.Column)
        ' Value is compared with the string "False" by late binding, so a Boolean False in row 4
        ' also matches and sets row 5 of the same column to 1.
        If sprHouseProperty_Sheet1.Cells(4, e.Column).Value = "False" Then
            sprHouseProperty_Sheet1.Cells(5, e.Column).Value = 1
        End If
    End Sub

    Private Sub sprOSOther_Change(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprOSOther.Change
        Dim pstrRent As String

        ' All five totals are blanked first so the loop can accumulate from zero; Val of an empty
        ' textbox gives 0.
        txtOtherGrossIncome.Text = ""
        txtOthIncomeUndXIIA.Text = ""
        txtWinningFromLotteries.Text = ""
        txtOS115BBDA.Text = ""
        txtOS115BBF.Text = ""
        ' Rows are scanned up to NonEmptyRowCount, with the category label in column 0 and the
        ' amount in column 1.
        For RowCount As Integer = 0 To sprOSOther_Sheet1.NonEmptyRowCount - 1
            pstrRent = sprOSOther_Sheet1.Cells(RowCount, 0).Text
            Select Case pstrRent
                Case "115BB (Winnings from lotteries, puzzles, races, games etc.)"
                    txtWinningFromLotteries.Text = Val(txtWinningFromLotteries.Text) + Val(sprOSOther_Sheet1.Cells(RowCount, 1).Value)
                Case "115BBDA -Dividend income from domestic company"
                    txtOS115BBDA.Text = Val(txtOS115BBDA.Text) + Val(sprOSOther_Sheet1.Cells(RowCount, 1).Value)
                Case "115BBF -Tax on income from patent"
                    txtOS115BBF.Text = Val(txtOS115BBF.Text) + Val(sprOSOther_Sheet1.Cells(RowCount, 1).Value)
                ' An "Others" row adds only to the gross total, while any label not listed above
                ' goes to the XIIA box. For example, rows 115BB 500, Others 200 and an unlisted
                ' label 300 give lotteries 500, XIIA 300 and gross 1000 before the addition below.
                Case "Others"
                Case Else
                    txtOthIncomeUndXIIA.Text = Val(txtOthIncomeUndXIIA.Text) + Val(sprOSOther_Sheet1.Cells(RowCount, 1).Value)
            End Select
            txtOtherGrossIncome.Text = Val(txtOtherGrossIncome.Text) + Val(sprOSOther_Sheet1.Cells(RowCount, 1).Value)
        Next
        ' The amount at row 6, column 1 of the other-gross sheet is added to the gross total once,
        ' after all grid rows.
        txtOtherGrossIncome.Text = Val(txtOtherGrossIncome.Text) + Val(sprOtherGross_Sheet1.Cells(6, 1).Value)
    End Sub

    ''' <summary>
    ''' Builds five gain buckets from fixed rows of the STCG and LTCG sheets and places each on the
    ''' set-off sheet as either a loss or a gain, never both.
    ''' </summary>
    Private Sub CalculateTotalCG()
        ' Any runtime error is logged under this method's name and reported, and the method exits
        ' without reaching CGSetOff.
        On Error GoTo ErrHandler
        Dim dblNegLTCG As Double
        Dim dblNegSTCG As Double
        Dim dblSTCG As Double
        Dim dblLTCG As Double
        Dim dblTotalSTCG As Double

        dblNegLTCG = 0
        dblNegSTCG = 0
        dblSTCG = 0
        dblLTCG = 0
        dblTotalSTCG = 0

        txtTotalCGSTCG.Text = Val(sprSTCG_Sheet1.Cells(52, 4).Value)

        ' Three short-term buckets are built from the STCG sheet: rows 23 and 25; row 36; and rows
        ' 12, 26, 46, 47 and 50.
        dblSTCG = Val(sprSTCG_Sheet1.Cells(23, 4).Value) + Val(sprSTCG_Sheet1.Cells(25, 4).Value)
        dblNegSTCG = Val(sprSTCG_Sheet1.Cells(36, 4).Value)
        dblTotalSTCG = Val(Val(sprSTCG_Sheet1.Cells(12, 4).Value) + Val(sprSTCG_Sheet1.Cells(26, 4).Value) + Val(sprSTCG_Sheet1.Cells(46, 4).Value) + Val(sprSTCG_Sheet1.Cells(47, 4).Value) + Val(sprSTCG_Sheet1.Cells(50, 4).Value))

        ' A negative bucket is stored as a positive loss in row 0 and its gain cell is cleared;
        ' otherwise the gain goes to column 2 and the loss cell is cleared. For example, -4000
        ' gives (0,3) = 4000 and (1,2) = "".
        If dblSTCG < 0 Then
            sprCGSetOffLOsses_Sheet1.Cells(0, 3).Text = -dblSTCG
            sprCGSetOffLOsses_Sheet1.Cells(1, 2).Text = ""
        Else
            sprCGSetOffLOsses_Sheet1.Cells(0, 3).Text = ""
            sprCGSetOffLOsses_Sheet1.Cells(1, 2).Text = dblSTCG
        End If

        If dblNegSTCG < 0 Then
            sprCGSetOffLOsses_Sheet1.Cells(0, 4).Text = -dblNegSTCG
            sprCGSetOffLOsses_Sheet1.Cells(2, 2).Text = ""
        Else
            sprCGSetOffLOsses_Sheet1.Cells(0, 4).Text = ""
            sprCGSetOffLOsses_Sheet1.Cells(2, 2).Text = dblNegSTCG
        End If

        If dblTotalSTCG < 0 Then
            sprCGSetOffLOsses_Sheet1.Cells(0, 5).Text = -dblTotalSTCG
            sprCGSetOffLOsses_Sheet1.Cells(3, 2).Text = ""
        Else
            sprCGSetOffLOsses_Sheet1.Cells(0, 5).Text = ""
            sprCGSetOffLOsses_Sheet1.Cells(3, 2).Text = dblTotalSTCG
        End If

        txtTotalLTCG.Text = Val(Val(sprLTCG_Sheet1.Cells(71, 4).Value))
        dblLTCG = Val(Val(sprLTCG_Sheet1.Cells(33, 4).Value) + Val(sprLTCG_Sheet1.Cells(48, 4).Value) + Val(sprLTCG_Sheet1.Cells(52, 4).Value))
        ' dblTotalSTCG is reused here for the second long-term bucket, rows 12, 22, 37, 55, 65, 66
        ' and 69 of the LTCG sheet.
        dblTotalSTCG = Val(Val(sprLTCG_Sheet1.Cells(12, 4).Value) + Val(sprLTCG_Sheet1.Cells(22, 4).Value) + Val(sprLTCG_Sheet1.Cells(37, 4).Value) + Val(sprLTCG_Sheet1.Cells(55, 4).Value) + Val(sprLTCG_Sheet1.Cells(65, 4).Value) + Val(sprLTCG_Sheet1.Cells(66, 4).Value) + Val(sprLTCG_Sheet1.Cells(69, 4).Value))


        ' Row 70 of the LTCG sheet is subtracted from that sum before its sign is tested.
        dblTotalSTCG = dblTotalSTCG - Val(sprLTCG_Sheet1.Cells(70, 4).Value)

        ' The long-term buckets use the pairs (0,6)/(4,2) and (0,7)/(5,2), which match the
        ' short-term pairs (0,3)/(1,2), (0,4)/(2,2) and (0,5)/(3,2).
        If dblLTCG < 0 Then
            sprCGSetOffLOsses_Sheet1.Cells(0, 6).Text = -dblLTCG
            sprCGSetOffLOsses_Sheet1.Cells(4, 2).Text = ""
        Else
            sprCGSetOffLOsses_Sheet1.Cells(0, 6).Text = ""
            sprCGSetOffLOsses_Sheet1.Cells(4, 2).Text = dblLTCG
        End If

        If dblTotalSTCG < 0 Then
            sprCGSetOffLOsses_Sheet1.Cells(0, 7).Text = -dblTotalSTCG
            sprCGSetOffLOsses_Sheet1.Cells(5, 2).Text = ""
        Else
            sprCGSetOffLOsses_Sheet1.Cells(0, 7).Text = ""
            sprCGSetOffLOsses_Sheet1.Cells(5, 2).Text = dblTotalSTCG
        End If

        ' Runs only after all five pairs above are written, because CGSetOff reads them back from
        ' the sheet.
        CGSetOff()
ExitProc:
        Exit Sub
ErrHandler:
        Dim stemp As String = "frmITR3 - CalculateTotalCG"

        Call ClsError.LogError(stemp)
        Call ClsError.ReportErrors()
        ' Resume clears the error state and leaves through ExitProc.
        Resume ExitProc

    End Sub

    ''' <summary>
    ''' Loss amounts in row 0 absorb gains in column 2 of rows 1 to 5. The amount used is written at
    ''' the cell where the gain row meets the loss column.
    ''' </summary>
    Private Sub CGSetOff()
        Dim dblSTCG15 As Double
        Dim dblSTCGAppRate As Double
        Dim dblLTCG10 As Double
        Dim dblLTCG20 As Double
        Dim dblLossSTCG15 As Double
        Dim dblLossSTCG30 As Double
        Dim dblLossAppRate As Double
        Dim dblLossLTCG10 As Double
        Dim dblLossLTCG20 As Double
        Dim dblTempAmt As Double
        Dim RowCount As Integer


        dblLossSTCG15 = 0
        dblLossSTCG30 = 0
        dblTempAmt = 0


        'Set CG Losses
        dblLossSTCG15 = Val(sprCGSetOffLOsses_Sheet1.Cells(0, 3).Value)
        dblLossSTCG30 = Val(sprCGSetOffLOsses_Sheet1.Cells(0, 4).Value)
        dblLossAppRate = Val(sprCGSetOffLOsses_Sheet1.Cells(0, 5).Value)
        dblLossLTCG10 = Val(sprCGSetOffLOsses_Sheet1.Cells(0, 6).Value)
        dblLossLTCG20 = Val(sprCGSetOffLOsses_Sheet1.Cells(0, 7).Value)

        ' Gain cells are read without Val, unlike the loss cells above.
        dblSTCG15 = sprCGSetOffLOsses_Sheet1.Cells(1, 2).Value
        dblSTCGAppRate = sprCGSetOffLOsses_Sheet1.Cells(3, 2).Value
        dblLTCG10 = sprCGSetOffLOsses_Sheet1.Cells(4, 2).Value
        dblLTCG20 = sprCGSetOffLOsses_Sheet1.Cells(5, 2).Value

        ' Clears the offset cells from the previous run for each gain row, so amounts that no
        ' longer apply do not remain.
        For RowCount = 1 To 5
            If RowCount = 1 Then
                sprCGSetOffLOsses_Sheet1.Cells(RowCount, 3).Text = ""
                sprCGSetOffLOsses_Sheet1.Cells(RowCount, 6).Text = ""
                sprCGSetOffLOsses_Sheet1.Cells(RowCount, 7).Text = ""
            ElseIf RowCount = 2 Then
                sprCGSetOffLOsses_Sheet1.Cells(RowCount, 4).Text = ""
                sprCGSetOffLOsses_Sheet1.Cells(RowCount, 6).Text = ""
                sprCGSetOffLOsses_Sheet1.Cells(RowCount, 7).Text = ""
            ElseIf RowCount = 3 Then
                sprCGSetOffLOsses_Sheet1.Cells(RowCount, 5).Text = ""
                sprCGSetOffLOsses_Sheet1.Cells(RowCount, 6).Text = ""
                sprCGSetOffLOsses_Sheet1.Cells(RowCount, 7).Text = ""
            ElseIf RowCount = 4 Then
                sprCGSetOffLOsses_Sheet1.Cells(RowCount, 6).Text = ""
            ElseIf RowCount = 5 Then
                sprCGSetOffLOsses_Sheet1.Cells(RowCount, 7).Text = ""
            End If
        Next

        'Start Set off for current year
        If dblLossSTCG15 > 0 Then
            ' The column-3 loss is taken first from the row-3 gain, then row 5, then row 4, and
            ' each step lowers the remaining loss. For example, a loss of 10000 against gains of
            ' 6000, 3000 and 5000 gives (3,3) = 6000, (5,3) = 3000 and (4,3) = 1000.
            If dblSTCGAppRate > 0 Then
                dblTempAmt = dblSTCGAppRate
                ' Using >= means a gain equal to the loss absorbs all of it and leaves 0.
                If dblTempAmt >= dblLossSTCG15 Then
                    sprCGSetOffLOsses_Sheet1.Cells(3, 3).Value = dblLossSTCG15
                    dblLossSTCG15 = 0
                Else
                    sprCGSetOffLOsses_Sheet1.Cells(3, 3).Value = dblTempAmt
                    dblLossSTCG15 = dblLossSTCG15 - dblTempAmt
                End If
            End If
            If dblLossSTCG15 > 0 Then
                If dblLTCG20 > 0 Then
                    dblTempAmt = dblLTCG20
                    If dblTempAmt >= dblLossSTCG15 Then
                        sprCGSetOffLOsses_Sheet1.Cells(5, 3).Value = dblLossSTCG15
                        dblLossSTCG15 = 0
                    Else
                        sprCGSetOffLOsses_Sheet1.Cells(5, 3).Value = dblTempAmt
                        dblLossSTCG15 = dblLossSTCG15 - dblTempAmt
                    End If
                End If
            End If
            If dblLossSTCG15 > 0 Then
                If dblLTCG10 > 0 Then
                    dblTempAmt = dblLTCG10
                    If dblTempAmt >= dblLossSTCG15 Then
                        sprCGSetOffLOsses_Sheet1.Cells(4, 3).Value = dblLossSTCG15
                        dblLossSTCG15 = 0
                    Else
                        sprCGSetOffLOsses_Sheet1.Cells(4, 3).Value = dblTempAmt
                        dblLossSTCG15 = dblLossSTCG15 - dblTempAmt
                    End If
                End If
            End If
        End If

        ' The column-5 loss is taken from the row-1 gain, then row 5, then row 4, in the same way.
        If dblLossAppRate > 0 Then
            If dblSTCG15 > 0 Then
                dblTempAmt = dblSTCG15
                If dblTempAmt >= dblLossAppRate Then
                    sprCGSetOffLOsses_Sheet1.Cells(1, 5).Value = dblLossAppRate
                    dblLossAppRate = 0
                Else
                    sprCGSetOffLOsses_Sheet1.Cells(1, 5).Value = dblTempAmt
                    dblLossAppRate = dblLossAppRate - dblTempAmt
                End If
            End If
            If dblLossAppRate > 0 Then
                If dblLTCG20 > 0 Then
                    dblTempAmt = dblLTCG20
                    If dblTempAmt >= dblLossAppRate Then
                        sprCGSetOffLOsses_Sheet1.Cells(5, 5).Value = dblLossAppRate
                        dblLossAppRate = 0
                    Else
                        sprCGSetOffLOsses_Sheet1.Cells(5, 5).Value = dblTempAmt
                        dblLossAppRate = dblLossAppRate - dblTempAmt
                    End If
                End If
            End If
            If dblLossAppRate > 0 Then
                If dblLTCG10 > 0 Then
                    dblTempAmt = dblLTCG10
                    If dblTempAmt >= dblLossAppRate Then
                        sprCGSetOffLOsses_Sheet1.Cells(4, 5).Value = dblLossAppRate
                        dblLossAppRate = 0
                    Else
                        sprCGSetOffLOsses_Sheet1.Cells(4, 5).Value = dblTempAmt
                        dblLossAppRate = dblLossAppRate - dblTempAmt
                    End If
                End If
            End If
        End If

        ' The column-6 loss is set off only against the row-5 gain; with no such gain, 0 is
        ' written to (5,6).
        If dblLossLTCG10 > 0 Then
            If dblLTCG20 > 0 Then
                dblTempAmt = dblLTCG20
                If dblTempAmt >= dblLossLTCG10 Then
                    sprCGSetOffLOsses_Sheet1.Cells(5, 6).Value = dblLossLTCG10
                    dblLossLTCG10 = 0
                Else
                    sprCGSetOffLOsses_Sheet1.Cells(5, 6).Value = dblTempAmt
                    dblLossLTCG10 = dblLossLTCG10 - dblTempAmt
                End If
            Else
                sprCGSetOffLOsses_Sheet1.Cells(5, 6).Value = 0
            End If
        End If

        ' The column-7 loss is set off only against the row-4 gain; with no such gain, 0 is
        ' written to (4,7).
        If dblLossLTCG20 > 0 Then
            If dblLTCG10 > 0 Then
                dblTempAmt = dblLTCG10
                If dblTempAmt >= dblLossLTCG20 Then
                    sprCGSetOffLOsses_Sheet1.Cells(4, 7).Value = dblLossLTCG20
                    dblLossLTCG20 = 0
                Else
                    sprCGSetOffLOsses_Sheet1.Cells(4, 7).Value = dblTempAmt
                    dblLossLTCG20 = dblLossLTCG20 - dblTempAmt
                End If
            Else
                sprCGSetOffLOsses_Sheet1.Cells(4, 7).Value = 0
            End If
        End If
        ' Column 8 of set-off rows 1 to 5 goes to rows 4 to 8 of the current-year grid and to the
        ' five matching textboxes; Val turns blank cells into 0.
        sprCurrYearSetoff_Sheet1.Cells(4, 1).Value = Val(sprCGSetOffLOsses_Sheet1.Cells(1, 8).Value)
        txtSTCG15Per.Text = Val(sprCGSetOffLOsses_Sheet1.Cells(1, 8).Value)
        sprCurrYearSetoff_Sheet1.Cells(5, 1).Value = Val(sprCGSetOffLOsses_Sheet1.Cells(2, 8).Value)
        txtSTCG30Per.Text = Val(sprCGSetOffLOsses_Sheet1.Cells(2, 8).Value)
        sprCurrYearSetoff_Sheet1.Cells(6, 1).Value = Val(sprCGSetOffLOsses_Sheet1.Cells(3, 8).Value)
        txtSTCGAppRate.Text = Val(sprCGSetOffLOsses_Sheet1.Cells(3, 8).Value)
        sprCurrYearSetoff_Sheet1.Cells(7, 1).Value = Val(sprCGSetOffLOsses_Sheet1.Cells(4, 8).Value)
        txtLTCG10Per.Text = Val(sprCGSetOffLOsses_Sheet1.Cells(4, 8).Value)
        sprCurrYearSetoff_Sheet1.Cells(8, 1).Value = Val(sprCGSetOffLOsses_Sheet1.Cells(5, 8).Value)
        txtLTCG20Per.Text = Val(sprCGSetOffLOsses_Sheet1.Cells(5, 8).Value)
    End Sub

End Class
