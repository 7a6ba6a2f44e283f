' Applies capital-gain losses against capital-gain amounts in a fixed priority order on the grid
' sprCGSetOffLOsses_Sheet1, then copies that grid's column 8 figures onto the current-year set-off
' grid and five text boxes. CGSetOff reads gains from row 0 and losses from column 2. It writes
' each amount applied into the cell where the loss's row meets the gain's column. Column 8 is only
' read here, never written.
Option Explicit On
Imports System.Data.OleDb
Partial Public Class frmITR3
    Inherits System.Windows.Forms.Form

#Region "Capital Gains"

    ''' <summary>
    ''' Each step caps the amount applied at the gain still outstanding. When the loss covers the
    ''' gain, the whole gain is written and the gain drops to 0; otherwise the loss is written and
    ''' subtracted. The loss variables are never reduced, so SetOffLtcg20 and SetOffLtcg10 are
    ''' offered in full to every gain they are tried against.
    ''' </summary>
    Private Sub CGSetOff()
        Dim PBF As Double
        Dim STCG50 As Double
        Dim STCG15 As Double
        Dim STCG30 As Double
        Dim LTCG10 As Double
        Dim LTCG20 As Double
        Dim SetOffLtcg20 As Double
        Dim SetOffLtcg10 As Double
        Dim Amor2000 As Double
        Dim SetOffStcg15 As Double
        Dim SetOffStcg30 As Double
        Dim LTCGSetOff As Double
        Dim STCGSetOff As Double


        '================================  Optimum Set off CG Losses
        PBF = 0
        STCG50 = 0
        STCG15 = 0
        STCG30 = 0
        LTCG10 = 0
        LTCG20 = 0
        SetOffLtcg20 = 0
        SetOffLtcg10 = 0
        Amor2000 = 0
        SetOffStcg15 = 0
        SetOffStcg30 = 0
        LTCGSetOff = 0
        STCGSetOff = 0

        ' Row 0 holds the gains in columns 3 to 7, and Val turns blank or non-numeric cells into
        ' 0.
        STCG15 = Val(sprCGSetOffLOsses_Sheet1.Cells(0, 3).Value)
        LTCG10 = Val(sprCGSetOffLOsses_Sheet1.Cells(0, 4).Value)
        STCG30 = Val(sprCGSetOffLOsses_Sheet1.Cells(0, 5).Value)
        LTCG20 = Val(sprCGSetOffLOsses_Sheet1.Cells(0, 6).Value)
        Amor2000 = Val(sprCGSetOffLOsses_Sheet1.Cells(0, 7).Value)

        ' Losses sit in column 2: PBF in row 1, STCG50 in row 3, SetOffLtcg10 in row 4 and
        ' SetOffLtcg20 in row 5. Unlike Val, CDbl raises an exception on text it cannot convert,
        ' though a cell whose Value is Nothing gives 0.
        PBF = CDbl(sprCGSetOffLOsses_Sheet1.Cells(1, 2).Value)
        STCG50 = CDbl(sprCGSetOffLOsses_Sheet1.Cells(3, 2).Value)
        SetOffLtcg10 = CDbl(sprCGSetOffLOsses_Sheet1.Cells(4, 2).Value)
        SetOffLtcg20 = CDbl(sprCGSetOffLOsses_Sheet1.Cells(5, 2).Value)

        ' Blanks a fixed pattern of cells in rows 1 to 5. Row 5 is blanked across columns 3 to 7,
        ' so its three set-off cells start empty before this run writes them.
        For i As Integer = 1 To 5

            If i = 1 Then
                sprCGSetOffLOsses_Sheet1.Cells(i, 3).Text = ""
                sprCGSetOffLOsses_Sheet1.Cells(i, 6).Text = ""
                sprCGSetOffLOsses_Sheet1.Cells(i, 7).Text = ""
            ElseIf i = 2 Then
                sprCGSetOffLOsses_Sheet1.Cells(i, 4).Text = ""
                sprCGSetOffLOsses_Sheet1.Cells(i, 6).Text = ""
                sprCGSetOffLOsses_Sheet1.Cells(i, 7).Text = ""
            ElseIf i = 3 Then
                sprCGSetOffLOsses_Sheet1.Cells(i, 5).Text = ""
                sprCGSetOffLOsses_Sheet1.Cells(i, 6).Text = ""
                sprCGSetOffLOsses_Sheet1.Cells(i, 7).Text = ""
            ElseIf i = 4 Then
                sprCGSetOffLOsses_Sheet1.Cells(i, 6).Text = ""
            ElseIf i = 5 Then

                sprCGSetOffLOsses_Sheet1.Cells(i, 3).Text = ""
                sprCGSetOffLOsses_Sheet1.Cells(i, 4).Text = ""
                sprCGSetOffLOsses_Sheet1.Cells(i, 5).Text = ""
                sprCGSetOffLOsses_Sheet1.Cells(i, 6).Text = ""
                sprCGSetOffLOsses_Sheet1.Cells(i, 7).Text = ""
            End If
        Next

        '------1------

        If STCG15 > 0 Then
            If STCG50 > 0 Then
                SetOffStcg15 = STCG50 ''Set off of 50% St Loss Against ST 15
                If SetOffStcg15 >= STCG15 Then
                    sprCGSetOffLOsses_Sheet1.Cells(3, 3).Value = STCG15
                    STCG15 = 0

                Else
                    sprCGSetOffLOsses_Sheet1.Cells(3, 3).Value = SetOffStcg15
                    STCG15 = STCG15 - SetOffStcg15
                End If

            End If
            If STCG15 > 0 Then
                If SetOffLtcg20 > 0 Then
                    SetOffStcg15 = SetOffLtcg20 ''Set off of Ltcg 20% Against ST 15
                    If SetOffStcg15 >= STCG15 Then
                        sprCGSetOffLOsses_Sheet1.Cells(5, 3).Value = STCG15
                        STCG15 = 0

                    Else
                        sprCGSetOffLOsses_Sheet1.Cells(5, 3).Value = SetOffStcg15
                        STCG15 = STCG15 - SetOffStcg15
                    End If
                End If
            End If
            If STCG15 > 0 Then
                If SetOffLtcg10 > 0 Then
                    SetOffStcg15 = SetOffLtcg10 ''Set off of Ltcg 10% Against ST 15
                    If SetOffStcg15 >= STCG15 Then
                        sprCGSetOffLOsses_Sheet1.Cells(4, 3).Value = STCG15
                        STCG15 = 0

                    Else
                        sprCGSetOffLOsses_Sheet1.Cells(4, 3).Value = SetOffStcg15
                        STCG15 = STCG15 - SetOffStcg15
                    End If
                End If
            End If

        End If

        '------2------
        If STCG30 > 0 Then
            If STCG30 > 0 Then
                If SetOffLtcg20 > 0 Then
                    SetOffStcg30 = SetOffLtcg20 ''Set off of Ltcg 20% Against ST 30
                    If SetOffStcg30 >= STCG30 Then
                        sprCGSetOffLOsses_Sheet1.Cells(5, 5).Value = STCG30
                        STCG30 = 0
                    Else
                        sprCGSetOffLOsses_Sheet1.Cells(5, 5).Value = SetOffStcg30
                        STCG30 = STCG30 - SetOffStcg30
                    End If
                End If
            End If
            If PBF > 0 Then
                SetOffStcg30 = PBF
                If SetOffStcg30 >= STCG30 Then
                    sprCGSetOffLOsses_Sheet1.Cells(1, 5).Value = STCG30
                    STCG30 = 0
                Else
                    sprCGSetOffLOsses_Sheet1.Cells(1, 5).Value = SetOffStcg30
                    STCG30 = STCG30 - SetOffStcg30
                End If
            End If
            If STCG30 > 0 Then
                If SetOffLtcg10 > 0 Then
                    SetOffStcg30 = SetOffLtcg10 ''Set off of Ltcg 10% Against ST 30
                    If SetOffStcg30 >= STCG30 Then
                        sprCGSetOffLOsses_Sheet1.Cells(4, 5).Value = STCG30
                        STCG30 = 0
                    Else
                        sprCGSetOffLOsses_Sheet1.Cells(4, 5).Value = SetOffStcg30
                        STCG30 = STCG30 - SetOffStcg30
                    End If
                End If
            End If
        End If
        '----3
        If LTCG20 > 0 Then
            If SetOffLtcg20 > 0 Then
                LTCGSetOff = SetOffLtcg20
                If LTCGSetOff >= LTCG20 Then
                    sprCGSetOffLOsses_Sheet1.Cells(5, 6).Value = LTCG20
                    LTCG20 = 0
                Else
                    sprCGSetOffLOsses_Sheet1.Cells(5, 6).Value = LTCGSetOff
                    LTCG20 = LTCG20 - LTCGSetOff
                End If
            Else
                sprCGSetOffLOsses_Sheet1.Cells(5, 6).Value = 0
            End If
        End If


        ' Amor2000 is matched only against SetOffLtcg10, with the result in (4,7). It uses the
        ' same capping rule and the same 0 fallback.
        If Amor2000 > 0 Then
            If SetOffLtcg10 > 0 Then
                LTCGSetOff = SetOffLtcg10
                If LTCGSetOff >= Amor2000 Then
                    sprCGSetOffLOsses_Sheet1.Cells(4, 7).Value = Amor2000
                    Amor2000 = 0
                Else
                    sprCGSetOffLOsses_Sheet1.Cells(4, 7).Value = LTCGSetOff
                    Amor2000 = Amor2000 - LTCGSetOff
                End If
            Else
                sprCGSetOffLOsses_Sheet1.Cells(4, 7).Value = 0
            End If
        End If

        ' Rows 1 to 5 of column 8 go to rows 6 to 10 of column 1 on sprCurrYearSetoff_Sheet1. They
        ' also go, in that order, to txtSTCG15Per, txtSTCG30Per, txtSTCGAppRate, txtLTCG10Per and
        ' txtLTCG20Per. The reduced gain variables are not used from here on.
        sprCurrYearSetoff_Sheet1.Cells(6, 1).Value = Val(sprCGSetOffLOsses_Sheet1.Cells(1, 8).Value)
        txtSTCG15Per.Text = Val(sprCGSetOffLOsses_Sheet1.Cells(1, 8).Value)
        sprCurrYearSetoff_Sheet1.Cells(7, 1).Value = Val(sprCGSetOffLOsses_Sheet1.Cells(2, 8).Value)
        txtSTCG30Per.Text = Val(sprCGSetOffLOsses_Sheet1.Cells(2, 8).Value)
        sprCurrYearSetoff_Sheet1.Cells(8, 1).Value = Val(sprCGSetOffLOsses_Sheet1.Cells(3, 8).Value)
        txtSTCGAppRate.Text = Val(sprCGSetOffLOsses_Sheet1.Cells(3, 8).Value)
        sprCurrYearSetoff_Sheet1.Cells(9, 1).Value = Val(sprCGSetOffLOsses_Sheet1.Cells(4, 8).Value)
        txtLTCG10Per.Text = Val(sprCGSetOffLOsses_Sheet1.Cells(4, 8).Value)
        sprCurrYearSetoff_Sheet1.Cells(10, 1).Value = Val(sprCGSetOffLOsses_Sheet1.Cells(5, 8).Value)
        txtLTCG20Per.Text = Val(sprCGSetOffLOsses_Sheet1.Cells(5, 8).Value)


    End Sub
#End Region

End Class
