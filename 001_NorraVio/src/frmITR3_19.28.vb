' Computes capital-gain totals for the form and spreads losses over gain buckets, keeping every
' intermediate figure in spreadsheet cells rather than fields. CalculateTotalCG sums fixed rows of
' the STCG and LTCG sheets, plus row 12 of each land-sheet column, and writes the grand totals to
' text boxes. It then splits each bucket by sign: a negative amount goes to a loss cell in row 0
' of sprCGSetOffLOsses_Sheet1, and a non-negative one goes to a gain cell in column 2. It finally
' calls CGSetOff, which reads row 0 and the column 10 balances of that same grid and fills rows 1
' to 7 with offset amounts. CGSetOff therefore has to run after the row-0 cells are written.
Partial Public Class frmITR3_19
    Inherits System.Windows.Forms.Form

#Region "   ............. Calculate Total Capital Gain .............."
    ''' <summary>
    ''' Val turns blank or non-numeric cells into 0, so empty rows add nothing. Each bucket ends in
    ''' a sign split: an STCG of -5000 puts 5000 in the loss cell (0, 3) and blanks the gain cell
    ''' (1, 2), while an STCG of 5000 blanks (0, 3) and puts 5000 in (1, 2). Blanking the opposite
    ''' cell stops a figure from an earlier run from staying on screen.
    ''' </summary>
    Private Sub CalculateTotalCG()

        Dim TotalLTCG As Double = 0
        Dim TotalSTCG As Double = 0
        Dim LTCG As Double = 0
        Dim STCG As Double = 0
        Dim STCGLand As Double = 0
        Dim LTCGLand As Double = 0


        ' Sums row 12 of each non-empty column from index 4 upward; when the sheet has four or
        ' fewer non-empty columns the body never runs and STCGLand stays 0.
        For i As Short = 4 To sprSTCGLand_Sheet1.NonEmptyColumnCount - 1 Step 1
            STCGLand = STCGLand + Val(sprSTCGLand_Sheet1.Cells(12, i).Value)
        Next i
        ' The displayed total adds rows 3, 13, 15, 16, 31, 48, 52 and 53 and subtracts row 57;
        ' rows 54, 55 and 56 are not part of it but do feed the bucket split below.
        txtTotalCGSTCG.Text = CStr(STCGLand + Val(sprSTCG_Sheet1.Cells(3, 4).Value) + Val(sprSTCG_Sheet1.Cells(13, 4).Value) + Val(sprSTCG_Sheet1.Cells(15, 4).Value) + Val(sprSTCG_Sheet1.Cells(16, 4).Value) + Val(sprSTCG_Sheet1.Cells(31, 4).Value) + Val(sprSTCG_Sheet1.Cells(48, 4).Value) + Val(sprSTCG_Sheet1.Cells(52, 4).Value) + Val(sprSTCG_Sheet1.Cells(53, 4).Value) - Val(sprSTCG_Sheet1.Cells(57, 4).Value))

        STCG = Val(sprSTCG_Sheet1.Cells(13, 4).Value) + Val(sprSTCG_Sheet1.Cells(15, 4).Value) + Val(sprSTCG_Sheet1.Cells(54, 4).Value)


        ' This LTCG comes from the STCG sheet; the same variable is overwritten later with the
        ' LTCG sheet's own bucket, after this value has already been written out.
        LTCG = Val(sprSTCG_Sheet1.Cells(31, 4).Value) + Val(sprSTCG_Sheet1.Cells(55, 4).Value)
        ' STCGLand already holds the land-sheet sum, so the land columns count both in the
        ' displayed total and in this bucket.
        STCGLand = STCGLand + Val(sprSTCG_Sheet1.Cells(3, 4).Value) + Val(sprSTCG_Sheet1.Cells(16, 4).Value) + Val(sprSTCG_Sheet1.Cells(48, 4).Value) + Val(sprSTCG_Sheet1.Cells(52, 4).Value) + Val(sprSTCG_Sheet1.Cells(56, 4).Value)

        If STCG < 0 Then
            sprCGSetOffLOsses_Sheet1.Cells(0, 3).Text = (CStr(Math.Abs(STCG)))
            sprCGSetOffLOsses_Sheet1.Cells(1, 2).Text = CStr("")
        Else
            sprCGSetOffLOsses_Sheet1.Cells(0, 3).Text = CStr("")
            sprCGSetOffLOsses_Sheet1.Cells(1, 2).Text = (CStr(Math.Abs(STCG)))
        End If

        If LTCG < 0 Then
            ' Negation gives the same positive figure as Math.Abs here because LTCG is known to be
            ' negative.
            sprCGSetOffLOsses_Sheet1.Cells(0, 4).Text = CStr(-LTCG)
            sprCGSetOffLOsses_Sheet1.Cells(2, 2).Text = CStr("")
        Else
            sprCGSetOffLOsses_Sheet1.Cells(0, 4).Text = CStr("")
            sprCGSetOffLOsses_Sheet1.Cells(2, 2).Text = CStr(LTCG)
        End If


        If STCGLand < 0 Then
            sprCGSetOffLOsses_Sheet1.Cells(0, 5).Text = CStr(-STCGLand)
            sprCGSetOffLOsses_Sheet1.Cells(3, 2).Text = CStr("")
        Else
            sprCGSetOffLOsses_Sheet1.Cells(1, 5).Text = CStr("")
            sprCGSetOffLOsses_Sheet1.Cells(0, 5).Text = CStr("")
            sprCGSetOffLOsses_Sheet1.Cells(3, 2).Text = CStr(STCGLand)
        End If


        ' Same column-4-onward row-12 sum as the short-term land sheet, with the same zero result
        ' when there are too few columns.
        For i As Short = 4 To sprLTCGLand_Sheet1.NonEmptyColumnCount - 1 Step 1
            LTCGLand = LTCGLand + Val(sprLTCGLand_Sheet1.Cells(12, i).Value)
        Next i
        ' Adds twelve rows of the LTCG sheet plus the land sum and subtracts row 104.
        txtTotalLTCG.Text = CStr(LTCGLand + Val(sprLTCG_Sheet1.Cells(5, 4).Value) + Val(sprLTCG_Sheet1.Cells(15, 4).Value) + Val(sprLTCG_Sheet1.Cells(25, 4).Value) + Val(sprLTCG_Sheet1.Cells(40, 4).Value) + Val(sprLTCG_Sheet1.Cells(44, 4).Value) + Val(sprLTCG_Sheet1.Cells(59, 4).Value) + Val(sprLTCG_Sheet1.Cells(74, 4).Value) + Val(sprLTCG_Sheet1.Cells(78, 4).Value) + Val(sprLTCG_Sheet1.Cells(81, 4).Value) + Val(sprLTCG_Sheet1.Cells(96, 4).Value) + Val(sprLTCG_Sheet1.Cells(100, 4).Value) + Val(sprLTCG_Sheet1.Cells(101, 4).Value) - Val(sprLTCG_Sheet1.Cells(104, 4).Value))

        LTCGLand = LTCGLand + Val(sprLTCG_Sheet1.Cells(5, 4).Value) + Val(sprLTCG_Sheet1.Cells(15, 4).Value) + Val(sprLTCG_Sheet1.Cells(44, 4).Value) + Val(sprLTCG_Sheet1.Cells(81, 4).Value) + Val(sprLTCG_Sheet1.Cells(96, 4).Value) + Val(sprLTCG_Sheet1.Cells(100, 4).Value) + Val(sprLTCG_Sheet1.Cells(103, 4).Value)

        ' Rows 25, 40, 59, 74, 78 and 102 form this bucket, disjoint from the rows added to
        ' LTCGLand just above.
        LTCG = Val(sprLTCG_Sheet1.Cells(25, 4).Value) + Val(sprLTCG_Sheet1.Cells(40, 4).Value) + Val(sprLTCG_Sheet1.Cells(59, 4).Value) + Val(sprLTCG_Sheet1.Cells(74, 4).Value) + Val(sprLTCG_Sheet1.Cells(78, 4).Value) + Val(sprLTCG_Sheet1.Cells(102, 4).Value)

        ' Sign split into loss cell (0, 7) or gain cell (5, 2).
        If LTCG < 0 Then
            sprCGSetOffLOsses_Sheet1.Cells(0, 7).Text = CStr(-LTCG)
            sprCGSetOffLOsses_Sheet1.Cells(5, 2).Text = CStr("")
        Else
            sprCGSetOffLOsses_Sheet1.Cells(0, 7).Text = CStr("")
            sprCGSetOffLOsses_Sheet1.Cells(5, 2).Text = CStr(LTCG)
        End If
        ' Sign split into loss cell (0, 8) or gain cell (6, 2).
        If LTCGLand < 0 Then
            sprCGSetOffLOsses_Sheet1.Cells(0, 8).Text = CStr(-LTCGLand)
            sprCGSetOffLOsses_Sheet1.Cells(6, 2).Text = CStr("")
        Else
            sprCGSetOffLOsses_Sheet1.Cells(0, 8).Text = CStr("")
            sprCGSetOffLOsses_Sheet1.Cells(6, 2).Text = CStr(LTCGLand)
        End If

        ' Must stay last, because CGSetOff reads the row-0 cells written above.
        CGSetOff()

    End Sub

    ''' <summary>
    ''' Offsets each loss against the gain balances in column 10 in a fixed order, writing the
    ''' amount used into the loss's column on the gain's row. Balances are reduced only in local
    ''' variables, so each later step sees what earlier steps consumed. The shown code never writes
    ''' column 10 itself.
    ''' </summary>
    Private Sub CGSetOff()
        Dim STCG15 As Double = 0
        Dim LTCGOther As Double = 0
        Dim STCG30 As Double = 0
        Dim LTCGLand As Double = 0
        Dim STCGLand As Double = 0
        Dim STCGCurrYearSetOff1 As Double = 0
        Dim STCGCurrYearSetOff2 As Double = 0
        Dim STCGCurrYearSetOff3 As Double = 0
        Dim LTCGCurrYearSetOff1 As Double = 0
        Dim LTCGCurrYearSetOff2 As Double = 0
        Dim STCGYearBrought3 As Double = 0
        Dim STCGYearBrought2 As Double = 0
        Dim STCGYearBrought1 As Double = 0
        Dim LTCGYearBrought2 As Double = 0
        Dim LTCGYearBrought1 As Double = 0
        Dim CurrYearIncome As Double = 0

        ' Val yields 0 for a loss cell left blank by CalculateTotalCG, and a 0 loss skips its
        ' whole block.
        STCG15 = Val(sprCGSetOffLOsses_Sheet1.Cells(0, 3).Value)
        STCG30 = Val(sprCGSetOffLOsses_Sheet1.Cells(0, 4).Value)
        LTCGOther = Val(sprCGSetOffLOsses_Sheet1.Cells(0, 5).Value)
        LTCGLand = Val(sprCGSetOffLOsses_Sheet1.Cells(0, 6).Value)
        STCGYearBrought3 = Val(sprCGSetOffLOsses_Sheet1.Cells(0, 7).Value)
        STCGYearBrought2 = Val(sprCGSetOffLOsses_Sheet1.Cells(0, 8).Value)
        STCGYearBrought1 = Val(sprCGSetOffLOsses_Sheet1.Cells(0, 9).Value)

        Dim i As Integer = 0
        ' Clears output cells in rows 1 to 7 so an offset from an earlier run does not survive
        ' when a loss or balance is now zero; columns 2, 6 and 10 are untouched.
        For i = 1 To 7 Step 1
            sprCGSetOffLOsses_Sheet1.Cells(i, 3).Text = ("")
            sprCGSetOffLOsses_Sheet1.Cells(i, 4).Text = ("")
            sprCGSetOffLOsses_Sheet1.Cells(i, 5).Text = ("")
            sprCGSetOffLOsses_Sheet1.Cells(i, 7).Text = ("")
            sprCGSetOffLOsses_Sheet1.Cells(i, 8).Text = ("")
        Next i
        ' These balances are assigned without Val; a blank cell converts to 0, while text that is
        ' not a number raises an InvalidCastException.
        STCGCurrYearSetOff1 = sprCGSetOffLOsses_Sheet1.Cells(1, 10).Value
        STCGCurrYearSetOff2 = sprCGSetOffLOsses_Sheet1.Cells(3, 10).Value
        LTCGCurrYearSetOff1 = sprCGSetOffLOsses_Sheet1.Cells(5, 10).Value
        LTCGCurrYearSetOff2 = sprCGSetOffLOsses_Sheet1.Cells(6, 10).Value
        STCGCurrYearSetOff1 = sprCGSetOffLOsses_Sheet1.Cells(1, 10).Value
        STCGCurrYearSetOff2 = sprCGSetOffLOsses_Sheet1.Cells(3, 10).Value
        LTCGCurrYearSetOff1 = sprCGSetOffLOsses_Sheet1.Cells(5, 10).Value
        LTCGCurrYearSetOff2 = sprCGSetOffLOsses_Sheet1.Cells(6, 10).Value

        ' Each loss is matched against balances in order until it is used up. Example: STCG15
        ' 8000, (3, 10) balance 5000, (6, 10) balance 2000 and (5, 10) balance 4000 give (3, 3) =
        ' 5000, (6, 3) = 2000 and (5, 3) = 1000, leaving 3000 in the (5, 10) balance for later
        ' steps.
        If STCG15 > 0 Then
            If STCGCurrYearSetOff2 > 0 Then
                If STCGCurrYearSetOff2 >= STCG15 Then
                    sprCGSetOffLOsses_Sheet1.Cells(3, 3).Value = STCG15
                    STCGCurrYearSetOff2 = STCGCurrYearSetOff2 - STCG15
                    STCG15 = 0
                Else
                    sprCGSetOffLOsses_Sheet1.Cells(3, 3).Value = STCGCurrYearSetOff2
                    STCG15 = STCG15 - STCGCurrYearSetOff2
                    STCGCurrYearSetOff2 = 0
                End If
            End If

            If STCG15 > 0 Then
                If LTCGCurrYearSetOff2 > 0 Then
                    If LTCGCurrYearSetOff2 >= STCG15 Then
                        sprCGSetOffLOsses_Sheet1.Cells(6, 3).Value = STCG15
                        LTCGCurrYearSetOff2 = LTCGCurrYearSetOff2 - STCG15
                        STCG15 = 0
                    Else
                        sprCGSetOffLOsses_Sheet1.Cells(6, 3).Value = LTCGCurrYearSetOff2
                        STCG15 = STCG15 - LTCGCurrYearSetOff2
                        LTCGCurrYearSetOff2 = 0
                    End If
                End If
            End If

            If STCG15 > 0 Then
                If LTCGCurrYearSetOff1 > 0 Then
                    If LTCGCurrYearSetOff1 >= STCG15 Then
                        sprCGSetOffLOsses_Sheet1.Cells(5, 3).Value = STCG15
                        LTCGCurrYearSetOff1 = LTCGCurrYearSetOff1 - STCG15
                        STCG15 = 0
                    Else
                        sprCGSetOffLOsses_Sheet1.Cells(5, 3).Value = LTCGCurrYearSetOff1
                        STCG15 = STCG15 - LTCGCurrYearSetOff1
                        LTCGCurrYearSetOff1 = 0
                    End If
                End If
            End If
        End If

        ' LTCGOther draws on the (6, 10) balance first, then (1, 10), then (5, 10).
        If LTCGOther > 0 Then
            If LTCGOther > 0 Then
                If LTCGCurrYearSetOff2 > 0 Then
                    If LTCGCurrYearSetOff2 >= LTCGOther Then
                        sprCGSetOffLOsses_Sheet1.Cells(6, 5).Value = LTCGOther
                        LTCGCurrYearSetOff2 = LTCGCurrYearSetOff2 - LTCGOther
                        LTCGOther = 0
                    Else
                        sprCGSetOffLOsses_Sheet1.Cells(6, 5).Value = LTCGCurrYearSetOff2
                        LTCGOther = LTCGOther - LTCGCurrYearSetOff2
                        LTCGCurrYearSetOff2 = 0
                    End If
                End If
            End If

            ' This step does not recheck LTCGOther, so when the previous step used it all up, (1,
            ' 5) receives 0 and the balance stays the same.
            If STCGCurrYearSetOff1 > 0 Then
                If STCGCurrYearSetOff1 >= LTCGOther Then
                    sprCGSetOffLOsses_Sheet1.Cells(1, 5).Value = LTCGOther
                    STCGCurrYearSetOff1 = STCGCurrYearSetOff1 - LTCGOther
                    LTCGOther = 0
                Else
                    sprCGSetOffLOsses_Sheet1.Cells(1, 5).Value = STCGCurrYearSetOff1
                    LTCGOther = LTCGOther - STCGCurrYearSetOff1
                    STCGCurrYearSetOff1 = 0
                End If
            End If

            If LTCGOther > 0 Then
                If LTCGCurrYearSetOff1 > 0 Then
                    If LTCGCurrYearSetOff1 >= LTCGOther Then
                        sprCGSetOffLOsses_Sheet1.Cells(5, 5).Value = LTCGOther
                        LTCGCurrYearSetOff1 = LTCGCurrYearSetOff1 - LTCGOther
                        LTCGOther = 0
                    Else
                        sprCGSetOffLOsses_Sheet1.Cells(5, 5).Value = LTCGCurrYearSetOff1
                        LTCGOther = LTCGOther - LTCGCurrYearSetOff1
                        LTCGCurrYearSetOff1 = 0
                    End If
                End If
            End If
        End If

        ' The column-7 loss is matched only against what remains of the (6, 10) balance; when
        ' nothing remains the cell is written as 0 rather than left blank, and any unmatched part
        ' is simply dropped.
        If STCGYearBrought3 > 0 Then
            If LTCGCurrYearSetOff2 > 0 Then
                If LTCGCurrYearSetOff2 >= STCGYearBrought3 Then
                    sprCGSetOffLOsses_Sheet1.Cells(6, 7).Value = STCGYearBrought3
                    LTCGCurrYearSetOff2 = LTCGCurrYearSetOff2 - STCGYearBrought3
                    STCGYearBrought3 = 0
                Else
                    sprCGSetOffLOsses_Sheet1.Cells(6, 7).Value = LTCGCurrYearSetOff2
                    STCGYearBrought3 = STCGYearBrought3 - LTCGCurrYearSetOff2
                    LTCGCurrYearSetOff2 = 0
                End If
            Else
                sprCGSetOffLOsses_Sheet1.Cells(6, 7).Value = 0
            End If
        End If

        ' Likewise, the column-8 loss uses only the remaining (5, 10) balance.
        If STCGYearBrought2 > 0 Then
            If LTCGCurrYearSetOff1 > 0 Then
                If LTCGCurrYearSetOff1 >= STCGYearBrought2 Then
                    sprCGSetOffLOsses_Sheet1.Cells(5, 8).Value = STCGYearBrought2
                    LTCGCurrYearSetOff1 = LTCGCurrYearSetOff1 - STCGYearBrought2
                    STCGYearBrought2 = 0
                Else
                    sprCGSetOffLOsses_Sheet1.Cells(5, 8).Value = LTCGCurrYearSetOff1
                    STCGYearBrought2 = STCGYearBrought2 - LTCGCurrYearSetOff1
                    LTCGCurrYearSetOff1 = 0
                End If
            Else
                sprCGSetOffLOsses_Sheet1.Cells(5, 8).Value = 0
            End If
        End If

        ' These values are read again from the grid, so they show the column 10 figures as they
        ' stood before the offsets above, not the reduced local balances; the row-4 balance is not
        ' copied.
        sprCurrYearSetoff_Sheet1.Cells(6, 1).Value = Val(sprCGSetOffLOsses_Sheet1.Cells(1, 10).Value)
        txtSTCG15Per.Text = CStr(Val(sprCGSetOffLOsses_Sheet1.Cells(1, 10).Value)) 'STCG 15%
        sprCurrYearSetoff_Sheet1.Cells(7, 1).Value = Val(sprCGSetOffLOsses_Sheet1.Cells(2, 10).Value)
        txtSTCG30Per.Text = CStr(Val(sprCGSetOffLOsses_Sheet1.Cells(2, 10).Value)) 'STCG30%
        sprCurrYearSetoff_Sheet1.Cells(8, 1).Value = Val(sprCGSetOffLOsses_Sheet1.Cells(3, 10).Value)
        txtSTCGAppRate.Text = CStr(Val(sprCGSetOffLOsses_Sheet1.Cells(3, 10).Value))
        sprCurrYearSetoff_Sheet1.Cells(10, 1).Value = Val(sprCGSetOffLOsses_Sheet1.Cells(5, 10).Value)
        txtLTCG10Per.Text = CStr(Val(sprCGSetOffLOsses_Sheet1.Cells(5, 10).Value))
        sprCurrYearSetoff_Sheet1.Cells(11, 1).Value = Val(sprCGSetOffLOsses_Sheet1.Cells(6, 10).Value)
        txtLTCG20Per.Text = CStr(Val(sprCGSetOffLOsses_Sheet1.Cells(6, 10).Value))

    End Sub

#End Region
End Class
