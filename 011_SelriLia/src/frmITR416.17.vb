' Works out how current-year capital losses are set off against capital gains on this form.
' CalculateTotalCG reads short and long term figures from fixed cells in column 4 of the sprSTCG
' and sprLTCG sheets. It sorts each category into the set-off grid sprCGSetOffLOsses: a negative
' total goes as a positive loss into row 0, and any other total goes as a gain into column 2. It
' then calls CGSetOff, which reads that grid back and sets off each loss column against gain rows
' in a fixed order. CGSetOff writes the amounts it sets off into the grid, then copies the grid's
' column 8 into sprCurrYearSetoff and five text boxes. The grid cells are the only state the two
' methods share, so CGSetOff relies on row 0 and column 2 being filled first.
Imports System.Xml.XPath
Imports System.Xml.Serialization
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread.Model
Imports FarPoint.Win
Imports Microsoft
Imports Microsoft.Office.Interop
Partial Public Class frmITR416
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each category owns a loss cell in row 0 and a gain cell in column 2 of its own row: short
    ''' term Losses (0,3)/(1,2), GrossSTCG (0,4)/(2,2), short term DED (0,5)/(3,2), long term Losses
    ''' (0,6)/(4,2) and long term DED (0,7)/(5,2). Each If below fills one cell of its pair and
    ''' blanks the other.
    ''' </summary>
    Private Sub CalculateTotalCG()
        Dim GrossSTCGLosses As Double
        Dim GrossSTCG As Double
        Dim GrossSTCGDED As Double
        Dim GrossLTCGLosses As Double = 0
        Dim GrossLTCGDED As Double = 0

        '----------Current Year Capital Gain--------------------
        GrossSTCGLosses = 0
        GrossSTCG = 0
        GrossSTCGDED = 0
        '---------- Short Term Capital Gain----------------
        txtTotalCGSTCG.Text = Val(sprSTCG_Sheet1.Cells(58, 4).Value())
        'Set Figures in Loss set off
        'Quoted Equity STCG at flat tax (15%)
        'Other than Quoted equity STCG at flat tax (30%)
        'Other than Quoted equity STCG at flat tax (normal tax rates)

        GrossSTCGLosses = Val(sprSTCG_Sheet1.Cells(27, 4).Value()) + Val(sprSTCG_Sheet1.Cells(29, 4).Value())


        GrossSTCG = 0
        ' Sum of seven fixed rows in column 4 of the short term sheet; the outer Val only converts
        ' the already numeric sum.
        GrossSTCGDED = Val(Val(sprSTCG_Sheet1.Cells(12, 4).Value()) + Val(sprSTCG_Sheet1.Cells(16, 4).Value()) + Val(sprSTCG_Sheet1.Cells(30, 4).Value()) + Val(sprSTCG_Sheet1.Cells(52, 4).Value()) + Val(sprSTCG_Sheet1.Cells(56, 4).Value()) + Val(sprSTCG_Sheet1.Cells(57, 4).Value()) + Val(sprSTCG_Sheet1.Cells(40, 4).Value()))

        ' Example: rows 27 and 29 holding -8000 and 3000 give -5000, so 5000 is written to (0,3)
        ' as a loss and (1,2) is blanked. A total of exactly 0 takes the Else branch and writes 0
        ' as a gain.
        If GrossSTCGLosses < 0 Then

            'A short term gain that results in a negative figure is moved to the loss column

            sprCGSetOffLOsses_Sheet1.Cells(0, 3).Text = -GrossSTCGLosses
            sprCGSetOffLOsses_Sheet1.Cells(1, 2).Text = ""

        Else
            sprCGSetOffLOsses_Sheet1.Cells(0, 3).Text = ""
            sprCGSetOffLOsses_Sheet1.Cells(1, 2).Text = GrossSTCGLosses


        End If


        ' GrossSTCG is set to 0 above, so this takes the Else branch, blanking (0,4) and writing 0
        ' into (2,2).
        If GrossSTCG < 0 Then
            sprCGSetOffLOsses_Sheet1.Cells(0, 4).Text = -GrossSTCG
            sprCGSetOffLOsses_Sheet1.Cells(2, 2).Text = ""
        Else
            sprCGSetOffLOsses_Sheet1.Cells(0, 4).Text = ""
            sprCGSetOffLOsses_Sheet1.Cells(2, 2).Text = GrossSTCG


        End If


        ' Same split for the short term DED total, between loss cell (0,5) and gain cell (3,2).
        If GrossSTCGDED < 0 Then
            sprCGSetOffLOsses_Sheet1.Cells(0, 5).Text = -GrossSTCGDED
            sprCGSetOffLOsses_Sheet1.Cells(3, 2).Text = ""
        Else
            sprCGSetOffLOsses_Sheet1.Cells(0, 5).Text = ""
            sprCGSetOffLOsses_Sheet1.Cells(3, 2).Text = GrossSTCGDED

        End If

        ' Long Term Capital Gain---------------------
        txtTotalLTCG.Text = Val(sprLTCG_Sheet1.Cells(77, 4).Value()) 'XQ42
        ' Sum of seven fixed rows in column 4 of the long term sheet, built the same way as the
        ' short term DED total.
        GrossLTCGDED = Val(Val(sprLTCG_Sheet1.Cells(12, 4).Value()) + Val(sprLTCG_Sheet1.Cells(18, 4).Value()) + Val(sprLTCG_Sheet1.Cells(28, 4).Value()) + Val(sprLTCG_Sheet1.Cells(54, 4).Value()) + Val(sprLTCG_Sheet1.Cells(71, 4).Value()) + Val(sprLTCG_Sheet1.Cells(75, 4).Value()) + Val(sprLTCG_Sheet1.Cells(76, 4).Value())) 'XQ26
        GrossLTCGLosses = Val(sprLTCG_Sheet1.Cells(39, 4).Value()) + Val(sprLTCG_Sheet1.Cells(43, 4).Value()) 'XQ33

        ' Long term totals use the same sign rule: loss columns 6 and 7 in row 0, gain rows 4 and
        ' 5 in column 2.
        If GrossLTCGLosses < 0 Then
            sprCGSetOffLOsses_Sheet1.Cells(0, 6).Text = -GrossLTCGLosses
            sprCGSetOffLOsses_Sheet1.Cells(4, 2).Text = ""
        Else
            sprCGSetOffLOsses_Sheet1.Cells(0, 6).Text = ""
            sprCGSetOffLOsses_Sheet1.Cells(4, 2).Text = GrossLTCGLosses

        End If

        If GrossLTCGDED < 0 Then
            sprCGSetOffLOsses_Sheet1.Cells(0, 7).Text = -GrossLTCGDED
            sprCGSetOffLOsses_Sheet1.Cells(5, 2).Text = ""
        Else
            sprCGSetOffLOsses_Sheet1.Cells(0, 7).Text = ""
            sprCGSetOffLOsses_Sheet1.Cells(5, 2).Text = GrossLTCGDED
        End If

        ' Runs only after every pair above is written, because CGSetOff reads its inputs back from
        ' these grid cells.
        CGSetOff()


    End Sub
    ''' <summary>
    ''' Each loss works like a waterfall: its remaining amount is set off against gain rows in a
    ''' fixed order. Each step takes the smaller of the remaining loss and that row's gain and
    ''' writes it where the loss column meets the gain row.
    ''' </summary>
    Private Sub CGSetOff()
        Dim BSTCGSetOff15Per As Double = 0
        Dim BSTCGSetOff30Per As Double = 0
        Dim BSTCGSetOff_norm_tax As Double = 0
        Dim BLTCGSetOff10Per As Double = 0
        Dim BLTCGSetOff20Per As Double = 0
        Dim GrossSTCGLosses As Double = 0
        Dim GrossSTCG30Per As Double = 0
        Dim GrossSTCGNormal As Double = 0
        Dim GrossLTCGLosses As Double = 0
        Dim GrossLTCGDED As Double = 0
        Dim CGDed As Double = 0

        ' Losses come from row 0 through Val, so a blanked loss cell reads as 0 and skips its pass
        ' below.
        GrossSTCGLosses = Val(sprCGSetOffLOsses_Sheet1.Cells(0, 3).Value())  ' short term loss
        GrossSTCG30Per = Val(sprCGSetOffLOsses_Sheet1.Cells(0, 4).Value())
        GrossSTCGNormal = Val(sprCGSetOffLOsses_Sheet1.Cells(0, 5).Value())

        GrossLTCGLosses = Val(sprCGSetOffLOsses_Sheet1.Cells(0, 6).Value())
        GrossLTCGDED = Val(sprCGSetOffLOsses_Sheet1.Cells(0, 7).Value())

        ' Gains come from column 2 with CDbl; row 2's gain is not read into any variable used
        ' below.
        BSTCGSetOff15Per = CDbl(sprCGSetOffLOsses_Sheet1.Cells(1, 2).Value())
        BSTCGSetOff_norm_tax = CDbl(sprCGSetOffLOsses_Sheet1.Cells(3, 2).Value())
        BLTCGSetOff10Per = CDbl(sprCGSetOffLOsses_Sheet1.Cells(4, 2).Value())

        BLTCGSetOff20Per = CDbl(sprCGSetOffLOsses_Sheet1.Cells(5, 2).Value())

        ' Blanks a fixed set of set-off cells in rows 1 to 5 before the passes below, which write
        ' a cell only when their conditions hold. Row 5 has columns 3 to 7 cleared, while row 4
        ' has only column 6 cleared.
        For cnt1 As Integer = 1 To 5


            If cnt1 = 1 Then


                sprCGSetOffLOsses_Sheet1.Cells(cnt1, 3).Text = ""
                sprCGSetOffLOsses_Sheet1.Cells(cnt1, 6).Text = ""
                sprCGSetOffLOsses_Sheet1.Cells(cnt1, 7).Text = ""


            ElseIf cnt1 = 2 Then

                sprCGSetOffLOsses_Sheet1.Cells(cnt1, 4).Text = ""
                sprCGSetOffLOsses_Sheet1.Cells(cnt1, 6).Text = ""
                sprCGSetOffLOsses_Sheet1.Cells(cnt1, 7).Text = ""


            ElseIf cnt1 = 3 Then
                sprCGSetOffLOsses_Sheet1.Cells(cnt1, 5).Text = ""
                sprCGSetOffLOsses_Sheet1.Cells(cnt1, 6).Text = ""
                sprCGSetOffLOsses_Sheet1.Cells(cnt1, 7).Text = ""


            ElseIf cnt1 = 4 Then
                sprCGSetOffLOsses_Sheet1.Cells(cnt1, 6).Text = ""


            ElseIf cnt1 = 5 Then
                sprCGSetOffLOsses_Sheet1.Cells(cnt1, 3).Text = ""
                sprCGSetOffLOsses_Sheet1.Cells(cnt1, 4).Text = ""
                sprCGSetOffLOsses_Sheet1.Cells(cnt1, 5).Text = ""
                sprCGSetOffLOsses_Sheet1.Cells(cnt1, 6).Text = ""
                sprCGSetOffLOsses_Sheet1.Cells(cnt1, 7).Text = ""

            End If


        Next

        'if return has negative short term capital gain of 10,000
        'if return has positive short term capital gain of 5,000
        'then 5000 will be set off and balance short term capital loss of 5000 will be c/f to next year

        If GrossSTCGLosses > 0 Then '(10000)

            'STCG taxed at normal rate
            If BSTCGSetOff_norm_tax > 0 Then '(5000)
                CGDed = BSTCGSetOff_norm_tax '5000

                If CGDed >= GrossSTCGLosses Then 'if 5000 >= 10000
                    sprCGSetOffLOsses_Sheet1.Cells(3, 3).Value = GrossSTCGLosses
                    GrossSTCGLosses = 0
                Else
                    sprCGSetOffLOsses_Sheet1.Cells(3, 3).Value = CGDed

                    GrossSTCGLosses = GrossSTCGLosses - CGDed
                    'reduce set off value from gross stcg loss
                End If
            End If

            ' Continuing the example above, 5000 of loss is left; a row 5 gain of 3000 writes 3000
            ' to (5,3) and leaves 2000.
            If GrossSTCGLosses > 0 Then


                'if return has negative st cap gain of 5,000
                'if return has positive LTCG
                'then 5000 will be set off

                If BLTCGSetOff20Per > 0 Then
                    CGDed = BLTCGSetOff20Per

                    If CGDed >= GrossSTCGLosses Then



                        sprCGSetOffLOsses_Sheet1.Cells(5, 3).Value = GrossSTCGLosses 'd3

                        GrossSTCGLosses = 0
                    Else

                        sprCGSetOffLOsses_Sheet1.Cells(5, 3).Value = CGDed
                        GrossSTCGLosses = GrossSTCGLosses - CGDed

                    End If


                End If
            End If

            If GrossSTCGLosses > 0 Then


                ' With 2000 left and a row 4 gain of 4000, the full 2000 goes to (4,3) and the
                ' loss ends at 0.
                If BLTCGSetOff10Per > 0 Then
                    CGDed = BLTCGSetOff10Per

                    If CGDed >= GrossSTCGLosses Then
                        sprCGSetOffLOsses_Sheet1.Cells(4, 3).Value = GrossSTCGLosses
                        GrossSTCGLosses = 0

                    Else

                        sprCGSetOffLOsses_Sheet1.Cells(4, 3).Value = CGDed
                        GrossSTCGLosses = GrossSTCGLosses - CGDed

                    End If
                End If
            End If

        End If

        'Now set off STCG losses taxed at normal rate

        If GrossSTCGNormal > 0 Then

            ' The gain variables are not reduced by the pass above, so this column is again
            ' matched against each row's full gain, in the order rows 1, 5, 4.
            If BSTCGSetOff15Per > 0 Then
                CGDed = BSTCGSetOff15Per

                If CGDed >= GrossSTCGNormal Then
                    sprCGSetOffLOsses_Sheet1.Cells(1, 5).Value = GrossSTCGNormal
                    GrossSTCGNormal = 0
                Else
                    sprCGSetOffLOsses_Sheet1.Cells(1, 5).Value = CGDed
                    GrossSTCGNormal = GrossSTCGNormal - CGDed
                End If
            End If

            ' Only the part of the column 5 loss that row 1's gain did not absorb moves on to row
            ' 5.
            If GrossSTCGNormal > 0 Then

                If BLTCGSetOff20Per > 0 Then
                    CGDed = BLTCGSetOff20Per

                    If CGDed >= GrossSTCGNormal Then
                        sprCGSetOffLOsses_Sheet1.Cells(5, 5).Value = GrossSTCGNormal
                        GrossSTCGNormal = 0
                    Else
                        sprCGSetOffLOsses_Sheet1.Cells(5, 5).Value = CGDed
                        GrossSTCGNormal = GrossSTCGNormal - CGDed
                    End If
                End If
            End If

            ' Anything still left after rows 1, 5 and 4 stays in GrossSTCGNormal and is not
            ' written anywhere.
            If GrossSTCGNormal > 0 Then

                If BLTCGSetOff10Per > 0 Then
                    CGDed = BLTCGSetOff10Per

                    If CGDed >= GrossSTCGNormal Then
                        sprCGSetOffLOsses_Sheet1.Cells(4, 5).Value = GrossSTCGNormal
                        GrossSTCGNormal = 0
                    Else
                        sprCGSetOffLOsses_Sheet1.Cells(4, 5).Value = CGDed
                        GrossSTCGNormal = GrossSTCGNormal - CGDed
                    End If
                End If
            End If

        End If



        'CAPITAL LOSS NOT TO BE SET OFF AGAINST LONG TERM CAPITAL GAIN EXCEPTED UNDER SEC 112.
        'Now set off LTCG Losses
        '-----------------------

        If GrossLTCGLosses > 0 Then

            ' A column 6 loss is set off only against the row 5 gain. With no positive gain there,
            ' (5,6) is written as 0 instead of being left blank.
            If BLTCGSetOff20Per > 0 Then


                CGDed = BLTCGSetOff20Per

                ' Example: a loss of 7000 against a row 5 gain of 2000 writes 2000 to (5,6) and
                ' leaves 5000 unallocated.
                If CGDed >= GrossLTCGLosses Then

                    sprCGSetOffLOsses_Sheet1.Cells(5, 6).Value = GrossLTCGLosses 'g4
                    GrossLTCGLosses = 0
                Else
                    sprCGSetOffLOsses_Sheet1.Cells(5, 6).Value = CGDed
                    GrossLTCGLosses = GrossLTCGLosses - CGDed

                End If
            Else
                sprCGSetOffLOsses_Sheet1.Cells(5, 6).Value = 0
            End If

        End If

        ' A column 7 loss is set off only against the row 4 gain. It writes 0 to (4,7) when that
        ' gain is not positive.
        If GrossLTCGDED > 0 Then

            If BLTCGSetOff10Per > 0 Then
                CGDed = BLTCGSetOff10Per

                If CGDed >= GrossLTCGDED Then
                    sprCGSetOffLOsses_Sheet1.Cells(4, 7).Value = GrossLTCGDED
                    GrossLTCGDED = 0

                Else

                    sprCGSetOffLOsses_Sheet1.Cells(4, 7).Value = CGDed
                    GrossLTCGDED = GrossLTCGDED - CGDed


                End If
            Else
                sprCGSetOffLOsses_Sheet1.Cells(4, 7).Value = 0

            End If

        End If

        ' final setoff
        sprCurrYearSetoff_Sheet1.Cells(6, 1).Value = Val(sprCGSetOffLOsses_Sheet1.Cells(1, 8).Value())
        ' Column 8 of rows 1 to 5 is read but never written in this method. Each value is copied
        ' into column 1 of sprCurrYearSetoff, rows 6 to 10 in the same order, and into the
        ' matching text box.
        txtSTCG15Per.Text = Val(sprCGSetOffLOsses_Sheet1.Cells(1, 8).Value())

        sprCurrYearSetoff_Sheet1.Cells(7, 1).Value = Val(sprCGSetOffLOsses_Sheet1.Cells(2, 8).Value())
        txtSTCG30Per.Text = Val(sprCGSetOffLOsses_Sheet1.Cells(2, 8).Value())

        sprCurrYearSetoff_Sheet1.Cells(8, 1).Value = Val(sprCGSetOffLOsses_Sheet1.Cells(3, 8).Value())
        txtSTCGAppRate.Text = Val(sprCGSetOffLOsses_Sheet1.Cells(3, 8).Value())

        sprCurrYearSetoff_Sheet1.Cells(9, 1).Value = Val(sprCGSetOffLOsses_Sheet1.Cells(4, 8).Value())
        txtLTCG10Per.Text = Val(sprCGSetOffLOsses_Sheet1.Cells(4, 8).Value())

        sprCurrYearSetoff_Sheet1.Cells(10, 1).Value = Val(sprCGSetOffLOsses_Sheet1.Cells(5, 8).Value())
        ' Row 5 of the grid goes to both row 10 of sprCurrYearSetoff and txtLTCG20Per, the last of
        ' the five pairs copied.
        txtLTCG20Per.Text = Val(sprCGSetOffLOsses_Sheet1.Cells(5, 8).Value())


    End Sub


End Class
