' Recalculates one row of a depreciation chart held in a FarPoint Spread sheet
' (sprDepChart_Sheet1) and handles hover styling for the form's buttons. DepreciationCalculation
' reads a row's input cells and writes each derived column in a fixed order. Later steps read back
' cells that earlier steps just wrote, so the grid itself carries state between steps. Cells in
' the column the user is editing are left alone, and an optional rounding pass (ChkRoundoff)
' rounds the row to whole numbers and recomputes the totals that depend on rounded values. The
' event handlers swap button background images between the images held by btnGreen and btnViolet.
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports FarPoint.Win.Spread.CellType

Partial Public Class frmBalanceSheet_PL
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Computes every derived column of row intRow from its input columns; the order of the steps
    ''' matters because c8, c9, c10, c11, c19 and c21 are written to the sheet and then read back by
    ''' later steps, so moving a block above the block it reads from would use stale values. Example
    ''' used below: c3=100, c4=50, c5=30, c6=40, c7=20, c2=15.
    ''' </summary>
    Public Sub DepreciationCalculation(ByVal intRow As Integer)

        'Loss on Transfer of block of assets (Minus Depreciation in Financial years for Block)
        sprDepChart_Sheet1.Cells(intRow, DEP_Columns.c8_TotalDepreciation).Value = Val(sprDepChart_Sheet1.Cells(intRow, DEP_Columns.c6_DepreciationIn_InFinancialYear).Value) + Val(sprDepChart_Sheet1.Cells(intRow, DEP_Columns.c7_DepreciationOpeningWDV).Value)


        'Loss on Transfer of block of assets
        Dim LossOnTranferOfBlockAsset As Double = Val(sprDepChart_Sheet1.Cells(intRow, DEP_Columns.c3_OpeningWDV).Value) + Val(sprDepChart_Sheet1.Cells(intRow, DEP_Columns.c4_PurchaseValue).Value) + Val(sprDepChart_Sheet1.Cells(intRow, DEP_Columns.c5_AdditionAfterPurchase).Value) - Val(sprDepChart_Sheet1.Cells(intRow, DEP_Columns.c8_TotalDepreciation).Value)
        ' The loss is kept only when opening plus purchase plus addition still exceeds c8; with
        ' the example, 180 - 60 = 120 > 0, so the loss becomes 100 + 50 - 40 = 110 (c5 and c7 are
        ' left out of this second formula).
        If LossOnTranferOfBlockAsset > 0 Then
            LossOnTranferOfBlockAsset = Val(sprDepChart_Sheet1.Cells(intRow, DEP_Columns.c3_OpeningWDV).Value) + Val(sprDepChart_Sheet1.Cells(intRow, DEP_Columns.c4_PurchaseValue).Value) - Val(sprDepChart_Sheet1.Cells(intRow, DEP_Columns.c6_DepreciationIn_InFinancialYear).Value)
            ' Clamps the loss to zero so c9 is never negative.
            If LossOnTranferOfBlockAsset < 0 Then LossOnTranferOfBlockAsset = 0
        Else
            LossOnTranferOfBlockAsset = 0
        End If
        sprDepChart_Sheet1.Cells(intRow, DEP_Columns.c9_LossOnTransferAsset).Value = LossOnTranferOfBlockAsset

        'Closing WDV
        Dim ClosingWDV As Double = Val(sprDepChart_Sheet1.Cells(intRow, DEP_Columns.c3_OpeningWDV).Value) + Val(sprDepChart_Sheet1.Cells(intRow, DEP_Columns.c4_PurchaseValue).Value) + Val(sprDepChart_Sheet1.Cells(intRow, DEP_Columns.c5_AdditionAfterPurchase).Value) - Val(sprDepChart_Sheet1.Cells(intRow, DEP_Columns.c8_TotalDepreciation).Value)
        ' Second candidate: addition after purchase less depreciation on opening WDV; in the
        ' example 30 - 20 = 10.
        Dim ClosingWDV1 As Double = Val(sprDepChart_Sheet1.Cells(intRow, DEP_Columns.c5_AdditionAfterPurchase).Value) - Val(sprDepChart_Sheet1.Cells(intRow, DEP_Columns.c7_DepreciationOpeningWDV).Value)
        Dim ClosingWDV2 As Double
        ' ClosingWDV2 is the smaller of the two candidates, min(120, 10) = 10 in the example.
        ClosingWDV2 = IIf(ClosingWDV1 > ClosingWDV, ClosingWDV, ClosingWDV1)
        ' c10 is zero when the full balance is not positive or when the second candidate is
        ' negative; otherwise it is the smaller candidate, so the example stores 10.
        If ClosingWDV > 0 Then
            ClosingWDV = IIf(ClosingWDV1 < 0, 0, ClosingWDV2)
        Else
            ClosingWDV = 0
        End If
        sprDepChart_Sheet1.Cells(intRow, DEP_Columns.c10_UnadjustedWDV).Value = ClosingWDV

        'Short Term Capital Gains u/s 50
        sprDepChart_Sheet1.Cells(intRow, DEP_Columns.c11_DeemedSTCG).Value = Val(sprDepChart_Sheet1.Cells(intRow, DEP_Columns.c9_LossOnTransferAsset).Value) + Val(sprDepChart_Sheet1.Cells(intRow, DEP_Columns.c10_UnadjustedWDV).Value)
        ' c11 = c9 + c10 (110 + 10 = 120 in the example); the note is set only for a negative c11
        ' and cleared otherwise, so a note from an earlier run does not stay on the cell.
        If Val(sprDepChart_Sheet1.Cells(intRow, DEP_Columns.c11_DeemedSTCG).Value) < 0 Then
            sprDepChart_Sheet1.Cells(intRow, DEP_Columns.c11_DeemedSTCG).Note = -Val(sprDepChart_Sheet1.Cells(intRow, DEP_Columns.c11_DeemedSTCG).Value).ToString + "/- Deemed Short Term Capital Gain on depreciable assets u/s 50"
        Else
            sprDepChart_Sheet1.Cells(intRow, DEP_Columns.c11_DeemedSTCG).Note = ""
        End If

        'Add: Increasing Depreciation as per Income Tax Rules
        ClosingWDV = Val(sprDepChart_Sheet1.Cells(intRow, DEP_Columns.c13_Depriciation).Value) + Val(sprDepChart_Sheet1.Cells(intRow, DEP_Columns.c14_Deduct).Value) + Val(sprDepChart_Sheet1.Cells(intRow, DEP_Columns.c16_ProRata).Value) + Val(sprDepChart_Sheet1.Cells(intRow, DEP_Columns.c17_Plant_Machinery).Value) + Val(sprDepChart_Sheet1.Cells(intRow, DEP_Columns.c18_W_back).Value)
        ' First pass at c19: the sum of c13, c14, c16, c17 and c18, floored at zero; it uses
        ' whatever c13 and c14 hold before the branches below recompute them.
        sprDepChart_Sheet1.Cells(intRow, DEP_Columns.c19_Total).Value = IIf(ClosingWDV >= 0, ClosingWDV, 0)

        'Balance Depreciation
        sprDepChart_Sheet1.Cells(intRow, DEP_Columns.c21_BalanceDepreciation).Value = Val(sprDepChart_Sheet1.Cells(intRow, DEP_Columns.c19_Total).Value) - Val(sprDepChart_Sheet1.Cells(intRow, DEP_Columns.c20_BackDepreciation).Value)

        Dim blnDeduct As Boolean
        ' Reads the c12 cell as a flag; any value other than True leaves blnDeduct False.
        If sprDepChart_Sheet1.Cells(intRow, DEP_Columns.c12_DeduceIncome).Value = True Then
            blnDeduct = True
        Else
            blnDeduct = False
        End If
        ' Deduct holds c11 as computed above and, together with blnDeduct, picks one of three
        ' branches.
        Dim Deduct As Double = Val(sprDepChart_Sheet1.Cells(intRow, DEP_Columns.c11_DeemedSTCG).Value)

        ' Branch taken only when the flag is set and c11 is positive; c24 is cleared here.
        If blnDeduct = True And Deduct > 0 Then
            sprDepChart_Sheet1.Cells(intRow, DEP_Columns.c24_WrongDepriciation).Value = 0
            ' When the active column is c13 or c14, neither cell is recomputed, so a value the
            ' user is typing in either column is kept.
            If sprDepChart_Sheet1.ActiveColumnIndex = DEP_Columns.c13_Depriciation Or sprDepChart_Sheet1.ActiveColumnIndex = DEP_Columns.c14_Deduct Then
            Else
                If sprDepChart_Sheet1.ActiveColumnIndex <> DEP_Columns.c13_Depriciation Then
                    '13 Depriciation
                    sprDepChart_Sheet1.Cells(intRow, DEP_Columns.c13_Depriciation).Value = Val(sprDepChart_Sheet1.Cells(intRow, DEP_Columns.c9_LossOnTransferAsset).Value) * (Val(sprDepChart_Sheet1.Cells(intRow, DEP_Columns.c2_Percentage).Value) / 100)
                End If

                '14 Deduct
                If Val(sprDepChart_Sheet1.Cells(intRow, DEP_Columns.c11_DeemedSTCG).Value) < Val(sprDepChart_Sheet1.Cells(intRow, DEP_Columns.c10_UnadjustedWDV).Value) Then
                    sprDepChart_Sheet1.Cells(intRow, DEP_Columns.c14_Deduct).Value = Val(sprDepChart_Sheet1.Cells(intRow, DEP_Columns.c11_DeemedSTCG).Value) * Val(Val(sprDepChart_Sheet1.Cells(intRow, DEP_Columns.c2_Percentage).Value) / 100) / 2
                Else
                    sprDepChart_Sheet1.Cells(intRow, DEP_Columns.c14_Deduct).Value = Val(sprDepChart_Sheet1.Cells(intRow, DEP_Columns.c10_UnadjustedWDV).Value) * Val(Val(sprDepChart_Sheet1.Cells(intRow, DEP_Columns.c2_Percentage).Value) / 100) / 2
                End If
            End If
            ' Add: Increasing
            ClosingWDV = Val(sprDepChart_Sheet1.Cells(intRow, DEP_Columns.c13_Depriciation).Value) + Val(sprDepChart_Sheet1.Cells(intRow, DEP_Columns.c14_Deduct).Value) + Val(sprDepChart_Sheet1.Cells(intRow, DEP_Columns.c16_ProRata).Value) + Val(sprDepChart_Sheet1.Cells(intRow, DEP_Columns.c17_Plant_Machinery).Value) + Val(sprDepChart_Sheet1.Cells(intRow, DEP_Columns.c18_W_back).Value)
            ' c19 and c21 are recomputed because c13 and c14 may have changed since the first
            ' pass.
            sprDepChart_Sheet1.Cells(intRow, DEP_Columns.c19_Total).Value = IIf(ClosingWDV >= 0, ClosingWDV, 0)
            'Balance Depreciation
            sprDepChart_Sheet1.Cells(intRow, DEP_Columns.c21_BalanceDepreciation).Value = Val(sprDepChart_Sheet1.Cells(intRow, DEP_Columns.c19_Total).Value) - Val(sprDepChart_Sheet1.Cells(intRow, DEP_Columns.c20_BackDepreciation).Value)
        ElseIf blnDeduct = False And Deduct > 0 Or blnDeduct = True And Deduct = 0 Or blnDeduct = False And Deduct = 0 Then
            ' c24 = c8 minus (c3 + c22 + c4 + c5); with the example and c22=0, 60 - 180 = -120.
            sprDepChart_Sheet1.Cells(intRow, DEP_Columns.c24_WrongDepriciation).Value = Val(sprDepChart_Sheet1.Cells(intRow, DEP_Columns.c8_TotalDepreciation).Value) - Val(Val(sprDepChart_Sheet1.Cells(intRow, DEP_Columns.c3_OpeningWDV).Value) + Val(sprDepChart_Sheet1.Cells(intRow, DEP_Columns.c22_PartA_PurchaseWDV).Value) + Val(sprDepChart_Sheet1.Cells(intRow, DEP_Columns.c4_PurchaseValue).Value) + Val(sprDepChart_Sheet1.Cells(intRow, DEP_Columns.c5_AdditionAfterPurchase).Value))
            '13 Depriciation
            If sprDepChart_Sheet1.ActiveColumnIndex <> DEP_Columns.c13_Depriciation Then sprDepChart_Sheet1.Cells(intRow, DEP_Columns.c13_Depriciation).Value = Val(sprDepChart_Sheet1.Cells(intRow, DEP_Columns.c9_LossOnTransferAsset).Value) * (Val(sprDepChart_Sheet1.Cells(intRow, DEP_Columns.c2_Percentage).Value) / 100)
            '14 Deduct
            If sprDepChart_Sheet1.ActiveColumnIndex <> DEP_Columns.c14_Deduct Then sprDepChart_Sheet1.Cells(intRow, DEP_Columns.c14_Deduct).Value = Val(sprDepChart_Sheet1.Cells(intRow, DEP_Columns.c10_UnadjustedWDV).Value) * Val(Val(sprDepChart_Sheet1.Cells(intRow, DEP_Columns.c2_Percentage).Value) / 100) / 2
            ' Positive results are reset to zero, so in this branch c13 and c14 keep only zero or
            ' negative values.
            If sprDepChart_Sheet1.Cells(intRow, DEP_Columns.c13_Depriciation).Value > 0 Then sprDepChart_Sheet1.Cells(intRow, DEP_Columns.c13_Depriciation).Value = 0
            If sprDepChart_Sheet1.Cells(intRow, DEP_Columns.c14_Deduct).Value > 0 Then sprDepChart_Sheet1.Cells(intRow, DEP_Columns.c14_Deduct).Value = 0
            ' Add: Increasing
            ClosingWDV = Val(sprDepChart_Sheet1.Cells(intRow, DEP_Columns.c13_Depriciation).Value) + Val(sprDepChart_Sheet1.Cells(intRow, DEP_Columns.c14_Deduct).Value) + Val(sprDepChart_Sheet1.Cells(intRow, DEP_Columns.c16_ProRata).Value) + Val(sprDepChart_Sheet1.Cells(intRow, DEP_Columns.c17_Plant_Machinery).Value) + Val(sprDepChart_Sheet1.Cells(intRow, DEP_Columns.c18_W_back).Value)
            ' c19 and c21 are recomputed from the adjusted c13 and c14.
            sprDepChart_Sheet1.Cells(intRow, DEP_Columns.c19_Total).Value = IIf(ClosingWDV >= 0, ClosingWDV, 0)
            'Balance Depreciation
            sprDepChart_Sheet1.Cells(intRow, DEP_Columns.c21_BalanceDepreciation).Value = Val(sprDepChart_Sheet1.Cells(intRow, DEP_Columns.c19_Total).Value) - Val(sprDepChart_Sheet1.Cells(intRow, DEP_Columns.c20_BackDepreciation).Value)

            ' c23 is cleared here; when the flag is set (the c11 = 0 case), it is overwritten
            ' again further down.
            sprDepChart_Sheet1.Cells(intRow, DEP_Columns.c23_ClosingDepreciation).Value = 0
        Else
            ' Reached only for a negative c11: c13, c14 and c24 are zeroed, and c19 and c21 keep
            ' their values from the first pass.
            sprDepChart_Sheet1.Cells(intRow, DEP_Columns.c13_Depriciation).Value = 0
            sprDepChart_Sheet1.Cells(intRow, DEP_Columns.c14_Deduct).Value = 0
            sprDepChart_Sheet1.Cells(intRow, DEP_Columns.c24_WrongDepriciation).Value = 0
        End If

        'Carrying Forward Unabsorbed Depreciation
        Dim CarrFWD As Double = Val(sprDepChart_Sheet1.Cells(intRow, DEP_Columns.c3_OpeningWDV).Value) + Val(sprDepChart_Sheet1.Cells(intRow, DEP_Columns.c4_PurchaseValue).Value) + Val(sprDepChart_Sheet1.Cells(intRow, DEP_Columns.c5_AdditionAfterPurchase).Value) - Val(sprDepChart_Sheet1.Cells(intRow, DEP_Columns.c8_TotalDepreciation).Value) - Val(sprDepChart_Sheet1.Cells(intRow, DEP_Columns.c19_Total).Value)
        If CarrFWD > 0 Then
            ' A positive carry-forward is still dropped to zero when c9 + c10 - c21 is negative.
            If Val(sprDepChart_Sheet1.Cells(intRow, DEP_Columns.c9_LossOnTransferAsset).Value) + Val(sprDepChart_Sheet1.Cells(intRow, DEP_Columns.c10_UnadjustedWDV).Value) - Val(sprDepChart_Sheet1.Cells(intRow, DEP_Columns.c21_BalanceDepreciation).Value) < 0 Then
                CarrFWD = 0
            End If
        Else
            CarrFWD = 0
        End If
        ' c23 is written only when the flag is set; otherwise it keeps its earlier value (zeroed
        ' in the middle branch).
        If blnDeduct = True Then
            sprDepChart_Sheet1.Cells(intRow, DEP_Columns.c23_ClosingDepreciation).Value = CarrFWD
        End If

        ' Rounding pass: values are rounded in place to whole numbers with ties away from zero
        ' (2.5 becomes 3, -2.5 becomes -3); c9, c10 and c11 are rounded as stored and are not
        ' recomputed from the rounded inputs.
        If ChkRoundoff.Checked = True Then
            sprDepChart_Sheet1.Cells(intRow, DEP_Columns.c3_OpeningWDV).Value = Math.Round(Val(sprDepChart_Sheet1.Cells(intRow, DEP_Columns.c3_OpeningWDV).Value), 0, MidpointRounding.AwayFromZero)
            sprDepChart_Sheet1.Cells(intRow, DEP_Columns.c4_PurchaseValue).Value = Math.Round(Val(sprDepChart_Sheet1.Cells(intRow, DEP_Columns.c4_PurchaseValue).Value), 0, MidpointRounding.AwayFromZero)
            sprDepChart_Sheet1.Cells(intRow, DEP_Columns.c5_AdditionAfterPurchase).Value = Math.Round(Val(sprDepChart_Sheet1.Cells(intRow, DEP_Columns.c5_AdditionAfterPurchase).Value), 0, MidpointRounding.AwayFromZero)
            sprDepChart_Sheet1.Cells(intRow, DEP_Columns.c6_DepreciationIn_InFinancialYear).Value = Math.Round(Val(sprDepChart_Sheet1.Cells(intRow, DEP_Columns.c6_DepreciationIn_InFinancialYear).Value), 0, MidpointRounding.AwayFromZero)
            sprDepChart_Sheet1.Cells(intRow, DEP_Columns.c7_DepreciationOpeningWDV).Value = Math.Round(Val(sprDepChart_Sheet1.Cells(intRow, DEP_Columns.c7_DepreciationOpeningWDV).Value), 0, MidpointRounding.AwayFromZero)
            sprDepChart_Sheet1.Cells(intRow, DEP_Columns.c8_TotalDepreciation).Value = Math.Round(Val(sprDepChart_Sheet1.Cells(intRow, DEP_Columns.c8_TotalDepreciation).Value), 0, MidpointRounding.AwayFromZero)
            sprDepChart_Sheet1.Cells(intRow, DEP_Columns.c9_LossOnTransferAsset).Value = Math.Round(Val(sprDepChart_Sheet1.Cells(intRow, DEP_Columns.c9_LossOnTransferAsset).Value), 0, MidpointRounding.AwayFromZero)
            sprDepChart_Sheet1.Cells(intRow, DEP_Columns.c10_UnadjustedWDV).Value = Math.Round(Val(sprDepChart_Sheet1.Cells(intRow, DEP_Columns.c10_UnadjustedWDV).Value), 0, MidpointRounding.AwayFromZero)
            sprDepChart_Sheet1.Cells(intRow, DEP_Columns.c11_DeemedSTCG).Value = Math.Round(Val(sprDepChart_Sheet1.Cells(intRow, DEP_Columns.c11_DeemedSTCG).Value), 0, MidpointRounding.AwayFromZero)

            'Add: Increasing Depreciation as per Income Tax Rules
            sprDepChart_Sheet1.Cells(intRow, DEP_Columns.c13_Depriciation).Value = Math.Round(Val(sprDepChart_Sheet1.Cells(intRow, DEP_Columns.c13_Depriciation).Value), 0, MidpointRounding.AwayFromZero)
            sprDepChart_Sheet1.Cells(intRow, DEP_Columns.c14_Deduct).Value = Math.Round(Val(sprDepChart_Sheet1.Cells(intRow, DEP_Columns.c14_Deduct).Value), 0, MidpointRounding.AwayFromZero)
            sprDepChart_Sheet1.Cells(intRow, DEP_Columns.c16_ProRata).Value = Math.Round(Val(sprDepChart_Sheet1.Cells(intRow, DEP_Columns.c16_ProRata).Value), 0, MidpointRounding.AwayFromZero)
            sprDepChart_Sheet1.Cells(intRow, DEP_Columns.c17_Plant_Machinery).Value = Math.Round(Val(sprDepChart_Sheet1.Cells(intRow, DEP_Columns.c17_Plant_Machinery).Value), 0, MidpointRounding.AwayFromZero)
            sprDepChart_Sheet1.Cells(intRow, DEP_Columns.c18_W_back).Value = Math.Round(Val(sprDepChart_Sheet1.Cells(intRow, DEP_Columns.c18_W_back).Value), 0, MidpointRounding.AwayFromZero)
            ' c19 is rebuilt from the rounded components rather than by rounding the earlier sum,
            ' so it equals the sum of the whole numbers shown.
            ClosingWDV = Val(sprDepChart_Sheet1.Cells(intRow, DEP_Columns.c13_Depriciation).Value) + Val(sprDepChart_Sheet1.Cells(intRow, DEP_Columns.c14_Deduct).Value) + Val(sprDepChart_Sheet1.Cells(intRow, DEP_Columns.c16_ProRata).Value) + Val(sprDepChart_Sheet1.Cells(intRow, DEP_Columns.c17_Plant_Machinery).Value) + Val(sprDepChart_Sheet1.Cells(intRow, DEP_Columns.c18_W_back).Value)

            sprDepChart_Sheet1.Cells(intRow, DEP_Columns.c19_Total).Value = IIf(ClosingWDV >= 0, ClosingWDV, 0)
            sprDepChart_Sheet1.Cells(intRow, DEP_Columns.c19_Total).Value = Math.Round(Val(sprDepChart_Sheet1.Cells(intRow, DEP_Columns.c19_Total).Value), 0, MidpointRounding.AwayFromZero)
            sprDepChart_Sheet1.Cells(intRow, DEP_Columns.c20_BackDepreciation).Value = Math.Round(Val(sprDepChart_Sheet1.Cells(intRow, DEP_Columns.c20_BackDepreciation).Value), 0, MidpointRounding.AwayFromZero)
            'Balance Depreciation
            sprDepChart_Sheet1.Cells(intRow, DEP_Columns.c21_BalanceDepreciation).Value = Val(sprDepChart_Sheet1.Cells(intRow, DEP_Columns.c19_Total).Value) - Val(sprDepChart_Sheet1.Cells(intRow, DEP_Columns.c20_BackDepreciation).Value)
            sprDepChart_Sheet1.Cells(intRow, DEP_Columns.c21_BalanceDepreciation).Value = Math.Round(Val(sprDepChart_Sheet1.Cells(intRow, DEP_Columns.c21_BalanceDepreciation).Value), 0, MidpointRounding.AwayFromZero)

            ' Carry-forward is recomputed with the same rules as above, now using the rounded
            ' cells.
            CarrFWD = Val(sprDepChart_Sheet1.Cells(intRow, DEP_Columns.c3_OpeningWDV).Value) + Val(sprDepChart_Sheet1.Cells(intRow, DEP_Columns.c4_PurchaseValue).Value) + Val(sprDepChart_Sheet1.Cells(intRow, DEP_Columns.c5_AdditionAfterPurchase).Value) - Val(sprDepChart_Sheet1.Cells(intRow, DEP_Columns.c8_TotalDepreciation).Value) - Val(sprDepChart_Sheet1.Cells(intRow, DEP_Columns.c19_Total).Value)
            If CarrFWD > 0 Then
                If Val(sprDepChart_Sheet1.Cells(intRow, DEP_Columns.c9_LossOnTransferAsset).Value) + Val(sprDepChart_Sheet1.Cells(intRow, DEP_Columns.c10_UnadjustedWDV).Value) - Val(sprDepChart_Sheet1.Cells(intRow, DEP_Columns.c21_BalanceDepreciation).Value) < 0 Then
                    CarrFWD = 0
                End If
            Else
                CarrFWD = 0
            End If
            If blnDeduct = True Then sprDepChart_Sheet1.Cells(intRow, DEP_Columns.c23_ClosingDepreciation).Value = CarrFWD
            ' c23 is rounded whether or not it was rewritten just above.
            sprDepChart_Sheet1.Cells(intRow, DEP_Columns.c23_ClosingDepreciation).Value = Math.Round(Val(sprDepChart_Sheet1.Cells(intRow, DEP_Columns.c23_ClosingDepreciation).Value), 0, MidpointRounding.AwayFromZero)
            ' Uses the same three-way condition as the middle branch, so c24 is rebuilt from
            ' rounded inputs only in those cases; for the other cases the existing c24 is only
            ' rounded.
            If blnDeduct = False And Deduct > 0 Or blnDeduct = True And Deduct = 0 Or blnDeduct = False And Deduct = 0 Then sprDepChart_Sheet1.Cells(intRow, DEP_Columns.c24_WrongDepriciation).Value = Val(sprDepChart_Sheet1.Cells(intRow, DEP_Columns.c8_TotalDepreciation).Value) - Val(Val(sprDepChart_Sheet1.Cells(intRow, DEP_Columns.c3_OpeningWDV).Value) + Val(sprDepChart_Sheet1.Cells(intRow, DEP_Columns.c22_PartA_PurchaseWDV).Value) + Val(sprDepChart_Sheet1.Cells(intRow, DEP_Columns.c4_PurchaseValue).Value) + Val(sprDepChart_Sheet1.Cells(intRow, DEP_Columns.c5_AdditionAfterPurchase).Value))
            sprDepChart_Sheet1.Cells(intRow, DEP_Columns.c24_WrongDepriciation).Value = Math.Round(Val(sprDepChart_Sheet1.Cells(intRow, DEP_Columns.c24_WrongDepriciation).Value), 0, MidpointRounding.AwayFromZero)

            ' c26 is not computed in this method; it is only rounded here.
            sprDepChart_Sheet1.Cells(intRow, DEP_Columns.c26_MAT_AS_115).Value = Math.Round(Val(sprDepChart_Sheet1.Cells(intRow, DEP_Columns.c26_MAT_AS_115).Value), 0, MidpointRounding.AwayFromZero)

        End If
    End Sub


    #Region "Events"

    ''' <summary>
    ''' Hover shows the green image by copying the BackgroundImage of btnGreen.
    ''' </summary>
    Private Sub btnBalanceSheet_MouseHover(sender As System.Object, e As System.EventArgs) Handles btnBalanceSheet.MouseHover
        btnBalanceSheet.BackgroundImage = btnGreen.BackgroundImage
    End Sub

    ''' <summary>
    ''' Restores the violet image only while pnlBS is hidden, so the button for the panel on screen
    ''' stays green after the mouse leaves.
    ''' </summary>
    Private Sub btnBalanceSheet_MouseLeave(sender As System.Object, e As System.EventArgs) Handles btnBalanceSheet.MouseLeave
        If pnlBS.Visible = False Then btnBalanceSheet.BackgroundImage = btnViolet.BackgroundImage
    End Sub

    ''' <summary>
    ''' Hover shows the green image on the profit and loss button.
    ''' </summary>
    Private Sub btnPLAccount_MouseHover(sender As System.Object, e As System.EventArgs) Handles btnPLAccount.MouseHover
        btnPLAccount.BackgroundImage = btnGreen.BackgroundImage
    End Sub

    ''' <summary>
    ''' Same rule as the balance sheet button, tied to pnlPL being visible.
    ''' </summary>
    Private Sub btnPLAccount_MouseLeave(sender As System.Object, e As System.EventArgs) Handles btnPLAccount.MouseLeave
        If pnlPL.Visible = False Then btnPLAccount.BackgroundImage = btnViolet.BackgroundImage
    End Sub

    ''' <summary>
    ''' Hover shows the green image on the save button.
    ''' </summary>
    Private Sub btnSaveBS_MouseHover(sender As System.Object, e As System.EventArgs) Handles btnSaveBS.MouseHover
        btnSaveBS.BackgroundImage = btnGreen.BackgroundImage
    End Sub

    ''' <summary>
    ''' The save button always goes back to the violet image, as it has no panel state to reflect.
    ''' </summary>
    Private Sub btnSaveBS_MouseLeave(sender As System.Object, e As System.EventArgs) Handles btnSaveBS.MouseLeave
        btnSaveBS.BackgroundImage = btnViolet.BackgroundImage
    End Sub

    ''' <summary>
    ''' Hover shows the green image on the delete button.
    ''' </summary>
    Private Sub btnDeleteBS_MouseHover(sender As System.Object, e As System.EventArgs) Handles btnDeleteBS.MouseHover
        btnDeleteBS.BackgroundImage = btnGreen.BackgroundImage
    End Sub

    ''' <summary>
    ''' The delete button always returns to the violet image when the mouse leaves.
    ''' </summary>
    Private Sub btnDeleteBS_MouseLeave(sender As System.Object, e As System.EventArgs) Handles btnDeleteBS.MouseLeave
        btnDeleteBS.BackgroundImage = btnViolet.BackgroundImage
    End Sub

    ''' <summary>
    ''' Hover shows the green image on the import button.
    ''' </summary>
    Private Sub btnBSImport_MouseHover(sender As System.Object, e As System.EventArgs) Handles btnBSImport.MouseHover
        btnBSImport.BackgroundImage = btnGreen.BackgroundImage
    End Sub

#End Region

End Class
