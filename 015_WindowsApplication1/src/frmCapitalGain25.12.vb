' Splits seven net figures from row 6 of the break-up sheet into positive and negative parts on
' the set-off sheet, then spreads each negative part over other rows of that sheet. The set-off
' grid is a square in which each head owns one row (1–7) and one column (2–8), with row r paired
' to column r+1. Column 1 holds a head's positive figure, row 0 holds the magnitude of its
' negative figure, and column 9 supplies what each row can absorb. Allocation takes from column 9
' row by row in a fixed order. That order depends on the STCGApp entry in BriteRexMain.dtOption.
' Column 9 is only read here, so it must already hold its amounts before the call; otherwise
' nothing gets allocated.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports MySql.Data.MySqlClient
Imports System.Data.Odbc
Imports itextsharp.text.pdf
Imports CrystalDecisions.Windows.Forms
Imports OpenQA
Imports System.Web
Partial Public Class frmCapitalGain25
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds column 1 and row 0 of sprCGSetOff_Sheet1 from the break-up totals, blanks the inner
    ''' grid, then fills cell (row, head column) with the portion of each head's set-off amount
    ''' taken from that row. Nothing is returned; all output lands in the sheet cells. No head is
    ''' ever set off against its own paired row, so the diagonal cells (1,2), (2,3) … (7,8) are
    ''' always left blank after the clearing loop.
    ''' </summary>
    Private Sub CGInterHeadSetoff()
        ' Columns 1 to 5 of break-up row 6 feed STIL, STIS, STIU, LTIU and LHP. Val reads only a
        ' leading number, so a blank or non-numeric cell counts as 0 rather than raising an error.
        Dim STIL As Double = CDbl(Val(sprCapitalGainBreakUp_Sheet1.Cells(6, 1).Value))
        Dim STIS As Double = CDbl(Val(sprCapitalGainBreakUp_Sheet1.Cells(6, 2).Value))
        Dim STIU As Double = CDbl(Val(sprCapitalGainBreakUp_Sheet1.Cells(6, 3).Value))
        Dim LTIU As Double = CDbl(Val(sprCapitalGainBreakUp_Sheet1.Cells(6, 4).Value))
        Dim LHP As Double = CDbl(Val(sprCapitalGainBreakUp_Sheet1.Cells(6, 5).Value))
        Dim STLU, STS, LTIL As Double
        ' STLU and LTIL come from columns 7 and 8 of the same row 6. Column 6 of that row is not
        ' read by this method.
        STLU = CDbl(Val(sprCapitalGainBreakUp_Sheet1.Cells(6, 7).Value))
        LTIL = CDbl(Val(sprCapitalGainBreakUp_Sheet1.Cells(6, 8).Value))
        STS = 0
        ' Each head is split the same way. A positive figure goes to column 1 of the head's row
        ' and its row-0 cell is zeroed. A zero or negative figure zeroes column 1 and stores the
        ' magnitude in row 0. Example: STLU = -1500 gives (6,1)=0 and (0,7)=1500, while STLU = 900
        ' gives (6,1)=900 and (0,7)=0. Both cells are written on every call, so leftovers from an
        ' earlier run are overwritten.
        If STLU > 0 Then
            sprCGSetOff_Sheet1.Cells(6, 1).Value = CDbl(STLU)
            sprCGSetOff_Sheet1.Cells(0, 7).Value = 0
        Else
            sprCGSetOff_Sheet1.Cells(6, 1).Value = 0
            sprCGSetOff_Sheet1.Cells(0, 7).Value = -CDbl(STLU)
        End If
        ' LTIL pairs row 7 with column 8, the last row and column of the grid.
        If LTIL > 0 Then
            sprCGSetOff_Sheet1.Cells(7, 1).Value = CDbl(LTIL)
            sprCGSetOff_Sheet1.Cells(0, 8).Value = 0
        Else
            sprCGSetOff_Sheet1.Cells(7, 1).Value = 0
            sprCGSetOff_Sheet1.Cells(0, 8).Value = -CDbl(LTIL)
        End If
        ' STIL pairs row 4 with column 5.
        If STIL > 0 Then
            sprCGSetOff_Sheet1.Cells(4, 1).Value = CDbl(STIL)
            sprCGSetOff_Sheet1.Cells(0, 5).Value = 0
        Else
            sprCGSetOff_Sheet1.Cells(4, 1).Value = 0
            sprCGSetOff_Sheet1.Cells(0, 5).Value = -CDbl(STIL)
        End If
        ' STIS pairs row 5 with column 6. The value written to (0,6) here is what STSSetOff is
        ' loaded from further down.
        If STIS > 0 Then
            sprCGSetOff_Sheet1.Cells(5, 1).Value = CDbl(STIS)
            sprCGSetOff_Sheet1.Cells(0, 6).Value = 0
        Else
            sprCGSetOff_Sheet1.Cells(5, 1).Value = 0
            sprCGSetOff_Sheet1.Cells(0, 6).Value = -CDbl(STIS)
        End If
        ' STIU pairs row 1 with column 2.
        If STIU > 0 Then
            sprCGSetOff_Sheet1.Cells(1, 1).Value = CDbl(STIU)
            sprCGSetOff_Sheet1.Cells(0, 2).Value = 0
        Else
            sprCGSetOff_Sheet1.Cells(1, 1).Value = 0
            sprCGSetOff_Sheet1.Cells(0, 2).Value = -CDbl(STIU)
        End If
        ' LTIU pairs row 3 with column 4.
        If LTIU > 0 Then
            sprCGSetOff_Sheet1.Cells(3, 1).Value = CDbl(LTIU)
            sprCGSetOff_Sheet1.Cells(0, 4).Value = 0
        Else
            sprCGSetOff_Sheet1.Cells(3, 1).Value = 0
            sprCGSetOff_Sheet1.Cells(0, 4).Value = -CDbl(LTIU)
        End If
        ' LHP pairs row 2 with column 3, which completes the pattern of row r matching column r+1.
        If LHP > 0 Then
            sprCGSetOff_Sheet1.Cells(2, 1).Value = CDbl(LHP)
            sprCGSetOff_Sheet1.Cells(0, 3).Value = 0
        Else
            sprCGSetOff_Sheet1.Cells(2, 1).Value = 0
            sprCGSetOff_Sheet1.Cells(0, 3).Value = -CDbl(LHP)
        End If

        ' Blanks rows 1–7, columns 2–8 so that any cell not reached by this run's allocations
        ' shows empty instead of a figure from the previous run. Row 0, column 1 and column 9 fall
        ' outside the loop and keep their values.
        Dim ct As Int32
        For ct = 1 To 7
            sprCGSetOff_Sheet1.Cells(ct, 2).Text = ""
            sprCGSetOff_Sheet1.Cells(ct, 3).Text = ""
            sprCGSetOff_Sheet1.Cells(ct, 4).Text = ""
            sprCGSetOff_Sheet1.Cells(ct, 5).Text = ""
            sprCGSetOff_Sheet1.Cells(ct, 6).Text = ""
            sprCGSetOff_Sheet1.Cells(ct, 7).Text = ""
            sprCGSetOff_Sheet1.Cells(ct, 8).Text = ""
        Next
        ' One remaining-to-absorb counter per head. ShortTermIndex is reused as scratch for the
        ' current row's column-9 amount.
        Dim ShortTermIndex, STISetOff, STIUSetOff, LTIUSetOff, LHPSetOff As Double
        Dim STLUSetOff, STSSetOff, LTILSetOff As Double


        STIUSetOff = 0 : LTIUSetOff = 0 : STISetOff = 0 : STSSetOff = 0 : ShortTermIndex = 0 : STLUSetOff = 0 : LTILSetOff = 0
        ' The counters are read back from row 0 just written, so each holds either 0 or the
        ' magnitude of a negative head figure. Each counter is then reduced as portions are
        ' placed. Once a counter reaches 0, the guarded steps for that head skip their rows.
        STIUSetOff = CDbl(Val(sprCGSetOff_Sheet1.Cells(0, 2).Value))
        LHPSetOff = CDbl(Val(sprCGSetOff_Sheet1.Cells(0, 3).Value))
        LTIUSetOff = CDbl(Val(sprCGSetOff_Sheet1.Cells(0, 4).Value))
        STISetOff = CDbl(Val(sprCGSetOff_Sheet1.Cells(0, 5).Value))
        STSSetOff = CDbl(Val(sprCGSetOff_Sheet1.Cells(0, 6).Value))
        STLUSetOff = CDbl(Val(sprCGSetOff_Sheet1.Cells(0, 7).Value))
        LTILSetOff = CDbl(Val(sprCGSetOff_Sheet1.Cells(0, 8).Value))

        ' A missing STCGApp row falls back to "False". CBool accepts "True"/"False" in any case or
        ' a numeric string; any other stored text raises an InvalidCastException at the test
        ' below.
        Dim strSTCGapp As String
        If BriteRexMain.dtOption.Select("KeyName ='STCGApp'").Length > 0 Then strSTCGapp = BriteRexMain.dtOption.Select("KeyName ='STCGApp'")(0).Item("KeyValue").ToString() Else : strSTCGapp = "False"
        ' With the option on, heads are processed in the order LHP, STLU, STIU, LTIU, STI, STS,
        ' LTIL. With it off, STLU, STIU and LTIU come before LHP, and several heads try their rows
        ' in a different sequence. This method writes nothing into column 9, so it reads each
        ' row's available amount the same way for every head.
        If CBool(strSTCGapp) = True Then
            ' LHP (column 3) tries rows 3, 6, 5, 1, 7, 4 in this branch. Example: LHPSetOff=50000
            ' and (3,9)=20000 gives (3,3)=20000 with 30000 left. If (6,9)=0, row 6 is skipped.
            ' Then (5,9)=45000 covers the rest, so (5,3)=30000 and the counter drops to 0, which
            ' skips rows 1, 7 and 4.
            If LHPSetOff > 0 Then
                If LHPSetOff > 0 Then
                    ' A column-9 value of zero or less skips the row entirely, so its allocation
                    ' cell stays blank from the clearing loop.
                    If CDbl(Val(sprCGSetOff_Sheet1.Cells(3, 9).Value)) > 0 Then
                        ShortTermIndex = CDbl(Val(sprCGSetOff_Sheet1.Cells(3, 9).Value))
                        ' When the row can cover the whole remainder, only the remainder is
                        ' written and the counter is cleared. Otherwise the row's full amount is
                        ' taken and the difference is carried to the next row.
                        If ShortTermIndex >= LHPSetOff Then
                            sprCGSetOff_Sheet1.Cells(3, 3).Value = LHPSetOff
                            LHPSetOff = 0
                        Else
                            sprCGSetOff_Sheet1.Cells(3, 3).Value = ShortTermIndex
                            LHPSetOff = LHPSetOff - ShortTermIndex
                        End If
                    End If
                End If
                ' Second stop for LHP is row 6, reached only if row 3 did not absorb everything.
                If LHPSetOff > 0 Then
                    If CDbl(Val(sprCGSetOff_Sheet1.Cells(6, 9).Value)) > 0 Then
                        ShortTermIndex = CDbl(Val(sprCGSetOff_Sheet1.Cells(6, 9).Value))
                        If ShortTermIndex >= LHPSetOff Then
                            sprCGSetOff_Sheet1.Cells(6, 3).Value = LHPSetOff
                            LHPSetOff = 0
                        Else
                            sprCGSetOff_Sheet1.Cells(6, 3).Value = ShortTermIndex
                            LHPSetOff = LHPSetOff - ShortTermIndex
                        End If
                    End If
                End If
                ' Row 5 is tried next with the same take-the-smaller rule.
                If LHPSetOff > 0 Then
                    If CDbl(Val(sprCGSetOff_Sheet1.Cells(5, 9).Value)) > 0 Then
                        ShortTermIndex = CDbl(Val(sprCGSetOff_Sheet1.Cells(5, 9).Value))
                        If ShortTermIndex >= LHPSetOff Then
                            sprCGSetOff_Sheet1.Cells(5, 3).Value = LHPSetOff
                            LHPSetOff = 0
                        Else
                            sprCGSetOff_Sheet1.Cells(5, 3).Value = ShortTermIndex
                            LHPSetOff = LHPSetOff - ShortTermIndex
                        End If
                    End If
                End If
                ' Row 1 next. Each step reads its column-9 cell twice, once for the test and once
                ' for the amount, both through Val.
                If LHPSetOff > 0 Then
                    If CDbl(Val(sprCGSetOff_Sheet1.Cells(1, 9).Value)) > 0 Then
                        ShortTermIndex = CDbl(Val(sprCGSetOff_Sheet1.Cells(1, 9).Value))
                        If ShortTermIndex >= LHPSetOff Then
                            sprCGSetOff_Sheet1.Cells(1, 3).Value = LHPSetOff
                            LHPSetOff = 0
                        Else
                            sprCGSetOff_Sheet1.Cells(1, 3).Value = ShortTermIndex
                            LHPSetOff = LHPSetOff - ShortTermIndex
                        End If
                    End If
                End If
                ' Row 7 next for LHP.
                If LHPSetOff > 0 Then
                    If CDbl(Val(sprCGSetOff_Sheet1.Cells(7, 9).Value)) > 0 Then
                        ShortTermIndex = CDbl(Val(sprCGSetOff_Sheet1.Cells(7, 9).Value))
                        If ShortTermIndex >= LHPSetOff Then
                            sprCGSetOff_Sheet1.Cells(7, 3).Value = LHPSetOff
                            LHPSetOff = 0
                        Else
                            sprCGSetOff_Sheet1.Cells(7, 3).Value = ShortTermIndex
                            LHPSetOff = LHPSetOff - ShortTermIndex
                        End If
                    End If
                End If
                ' Row 4 is LHP's last stop in this branch. Any amount still left in LHPSetOff
                ' after it is not written anywhere by this method.
                If LHPSetOff > 0 Then
                    If CDbl(Val(sprCGSetOff_Sheet1.Cells(4, 9).Value)) > 0 Then
                        ShortTermIndex = CDbl(Val(sprCGSetOff_Sheet1.Cells(4, 9).Value))
                        If ShortTermIndex >= LHPSetOff Then
                            sprCGSetOff_Sheet1.Cells(4, 3).Value = LHPSetOff
                            LHPSetOff = 0
                        Else
                            sprCGSetOff_Sheet1.Cells(4, 3).Value = ShortTermIndex
                            LHPSetOff = LHPSetOff - ShortTermIndex
                        End If
                    End If
                End If
            End If

            ' STLU (column 7) tries rows 2, 3, 5, 1, 7, 4, covering every row except its own row
            ' 6.
            If STLUSetOff > 0 Then
                If STLUSetOff > 0 Then
                    If CDbl(Val(sprCGSetOff_Sheet1.Cells(2, 9).Value)) > 0 Then
                        ShortTermIndex = CDbl(Val(sprCGSetOff_Sheet1.Cells(2, 9).Value))
                        If ShortTermIndex >= STLUSetOff Then
                            sprCGSetOff_Sheet1.Cells(2, 7).Value = STLUSetOff
                            STLUSetOff = 0
                        Else
                            sprCGSetOff_Sheet1.Cells(2, 7).Value = ShortTermIndex
                            STLUSetOff = STLUSetOff - ShortTermIndex
                        End If
                    End If
                End If
                ' Row 3 for STLU, reached only while some amount remains after row 2.
                If STLUSetOff > 0 Then
                    If CDbl(Val(sprCGSetOff_Sheet1.Cells(3, 9).Value)) > 0 Then
                        ShortTermIndex = CDbl(Val(sprCGSetOff_Sheet1.Cells(3, 9).Value))
                        If ShortTermIndex >= STLUSetOff Then
                            sprCGSetOff_Sheet1.Cells(3, 7).Value = STLUSetOff
                            STLUSetOff = 0
                        Else
                            sprCGSetOff_Sheet1.Cells(3, 7).Value = ShortTermIndex
                            STLUSetOff = STLUSetOff - ShortTermIndex
                        End If
                    End If
                End If
                ' Row 5 for STLU.
                If STLUSetOff > 0 Then
                    If CDbl(Val(sprCGSetOff_Sheet1.Cells(5, 9).Value)) > 0 Then
                        ShortTermIndex = CDbl(Val(sprCGSetOff_Sheet1.Cells(5, 9).Value))
                        If ShortTermIndex >= STLUSetOff Then
                            sprCGSetOff_Sheet1.Cells(5, 7).Value = STLUSetOff
                            STLUSetOff = 0
                        Else
                            sprCGSetOff_Sheet1.Cells(5, 7).Value = ShortTermIndex
                            STLUSetOff = STLUSetOff - ShortTermIndex
                        End If
                    End If
                End If
                ' This step has no remaining > 0 guard. If STLUSetOff is already 0 and (1,9) is
                ' positive, ShortTermIndex >= 0 holds, so (1,7) receives a written 0 instead of
                ' staying blank, and the counter remains 0.
                If CDbl(Val(sprCGSetOff_Sheet1.Cells(1, 9).Value)) > 0 Then
                    ShortTermIndex = CDbl(Val(sprCGSetOff_Sheet1.Cells(1, 9).Value))
                    If ShortTermIndex >= STLUSetOff Then
                        sprCGSetOff_Sheet1.Cells(1, 7).Value = STLUSetOff
                        STLUSetOff = 0
                    Else
                        sprCGSetOff_Sheet1.Cells(1, 7).Value = ShortTermIndex
                        STLUSetOff = STLUSetOff - ShortTermIndex
                    End If
                End If
                ' The guards come back for rows 7 and 4, so a zero counter leaves those cells
                ' blank.
                If STLUSetOff > 0 Then
                    If CDbl(Val(sprCGSetOff_Sheet1.Cells(7, 9).Value)) > 0 Then
                        ShortTermIndex = CDbl(Val(sprCGSetOff_Sheet1.Cells(7, 9).Value))
                        If ShortTermIndex >= STLUSetOff Then
                            sprCGSetOff_Sheet1.Cells(7, 7).Value = STLUSetOff
                            STLUSetOff = 0
                        Else
                            sprCGSetOff_Sheet1.Cells(7, 7).Value = ShortTermIndex
                            STLUSetOff = STLUSetOff - ShortTermIndex
                        End If
                    End If
                End If
                ' Row 4 is STLU's last stop here. Anything left unabsorbed is dropped when the
                ' method ends.
                If STLUSetOff > 0 Then
                    If CDbl(Val(sprCGSetOff_Sheet1.Cells(4, 9).Value)) > 0 Then
                        ShortTermIndex = CDbl(Val(sprCGSetOff_Sheet1.Cells(4, 9).Value))
                        If ShortTermIndex >= STLUSetOff Then
                            sprCGSetOff_Sheet1.Cells(4, 7).Value = STLUSetOff
                            STLUSetOff = 0
                        Else
                            sprCGSetOff_Sheet1.Cells(4, 7).Value = ShortTermIndex
                            STLUSetOff = STLUSetOff - ShortTermIndex
                        End If
                    End If
                End If
            End If

            ' STIU (column 2) tries rows 2, 3, 6, 5, 7, 4, every row except its own row 1.
            If STIUSetOff > 0 Then
                If STIUSetOff > 0 Then
                    If CDbl(Val(sprCGSetOff_Sheet1.Cells(2, 9).Value)) > 0 Then
                        ShortTermIndex = CDbl(Val(sprCGSetOff_Sheet1.Cells(2, 9).Value))
                        If ShortTermIndex >= STIUSetOff Then
                            sprCGSetOff_Sheet1.Cells(2, 2).Value = STIUSetOff
                            STIUSetOff = 0
                        Else
                            sprCGSetOff_Sheet1.Cells(2, 2).Value = ShortTermIndex
                            STIUSetOff = STIUSetOff - ShortTermIndex
                        End If
                    End If
                End If
                ' Row 3 for STIU, using the same take-the-smaller rule as the other heads.
                If STIUSetOff > 0 Then
                    If CDbl(Val(sprCGSetOff_Sheet1.Cells(3, 9).Value)) > 0 Then
                        ShortTermIndex = CDbl(Val(sprCGSetOff_Sheet1.Cells(3, 9).Value))
                        If ShortTermIndex >= STIUSetOff Then
                            sprCGSetOff_Sheet1.Cells(3, 2).Value = STIUSetOff
                            STIUSetOff = 0
                        Else
                            sprCGSetOff_Sheet1.Cells(3, 2).Value = ShortTermIndex
                            STIUSetOff = STIUSetOff - ShortTermIndex
                        End If
                    End If
                End If
                ' Row 6 for STIU. The same (6,9) amount LHP read earlier is read again here
                ' unchanged by this method.
                If STIUSetOff > 0 Then
                    If CDbl(Val(sprCGSetOff_Sheet1.Cells(6, 9).Value)) > 0 Then
                        ShortTermIndex = CDbl(Val(sprCGSetOff_Sheet1.Cells(6, 9).Value))
                        If ShortTermIndex >= STIUSetOff Then
                            sprCGSetOff_Sheet1.Cells(6, 2).Value = STIUSetOff
                            STIUSetOff = 0
                        Else
                            sprCGSetOff_Sheet1.Cells(6, 2).Value = ShortTermIndex
                            STIUSetOff = STIUSetOff - ShortTermIndex
                        End If
                    End If
                End If
                ' Row 5 for STIU.
                If STIUSetOff > 0 Then
                    If CDbl(Val(sprCGSetOff_Sheet1.Cells(5, 9).Value)) > 0 Then
                        ShortTermIndex = CDbl(Val(sprCGSetOff_Sheet1.Cells(5, 9).Value))
                        If ShortTermIndex >= STIUSetOff Then
                            sprCGSetOff_Sheet1.Cells(5, 2).Value = STIUSetOff
                            STIUSetOff = 0
                        Else
                            sprCGSetOff_Sheet1.Cells(5, 2).Value = ShortTermIndex
                            STIUSetOff = STIUSetOff - ShortTermIndex
                        End If
                    End If
                End If
                ' Row 7 for STIU.
                If STIUSetOff > 0 Then
                    If CDbl(Val(sprCGSetOff_Sheet1.Cells(7, 9).Value)) > 0 Then
                        ShortTermIndex = CDbl(Val(sprCGSetOff_Sheet1.Cells(7, 9).Value))
                        If ShortTermIndex >= STIUSetOff Then
                            sprCGSetOff_Sheet1.Cells(7, 2).Value = STIUSetOff
                            STIUSetOff = 0
                        Else
                            sprCGSetOff_Sheet1.Cells(7, 2).Value = ShortTermIndex
                            STIUSetOff = STIUSetOff - ShortTermIndex
                        End If
                    End If
                End If
                ' Row 4 is STIU's last candidate in this branch.
                If STIUSetOff > 0 Then
                    If CDbl(Val(sprCGSetOff_Sheet1.Cells(4, 9).Value)) > 0 Then
                        ShortTermIndex = CDbl(Val(sprCGSetOff_Sheet1.Cells(4, 9).Value))
                        If ShortTermIndex >= STIUSetOff Then
                            sprCGSetOff_Sheet1.Cells(4, 2).Value = STIUSetOff
                            STIUSetOff = 0
                        Else
                            sprCGSetOff_Sheet1.Cells(4, 2).Value = ShortTermIndex
                            STIUSetOff = STIUSetOff - ShortTermIndex
                        End If
                    End If
                End If
            End If

            ' LTIU (column 4) tries rows 2, 5, 6, 1, 7, 4, skipping row 3, its own row.
            If LTIUSetOff > 0 Then
                If LTIUSetOff > 0 Then
                    If CDbl(Val(sprCGSetOff_Sheet1.Cells(2, 9).Value)) > 0 Then
                        ShortTermIndex = CDbl(Val(sprCGSetOff_Sheet1.Cells(2, 9).Value))
                        If ShortTermIndex >= LTIUSetOff Then
                            sprCGSetOff_Sheet1.Cells(2, 4).Value = LTIUSetOff
                            LTIUSetOff = 0
                        Else
                            sprCGSetOff_Sheet1.Cells(2, 4).Value = ShortTermIndex
                            LTIUSetOff = LTIUSetOff - ShortTermIndex
                        End If
                    End If
                End If
                ' Row 5 for LTIU, guarded like row 2.
                If LTIUSetOff > 0 Then
                    If CDbl(Val(sprCGSetOff_Sheet1.Cells(5, 9).Value)) > 0 Then
                        ShortTermIndex = CDbl(Val(sprCGSetOff_Sheet1.Cells(5, 9).Value))
                        If ShortTermIndex >= LTIUSetOff Then
                            sprCGSetOff_Sheet1.Cells(5, 4).Value = LTIUSetOff
                            LTIUSetOff = 0
                        Else
                            sprCGSetOff_Sheet1.Cells(5, 4).Value = ShortTermIndex
                            LTIUSetOff = LTIUSetOff - ShortTermIndex
                        End If
                    End If
                End If
                ' Row 6 for LTIU.
                If LTIUSetOff > 0 Then
                    If CDbl(Val(sprCGSetOff_Sheet1.Cells(6, 9).Value)) > 0 Then
                        ShortTermIndex = CDbl(Val(sprCGSetOff_Sheet1.Cells(6, 9).Value))
                        If ShortTermIndex >= LTIUSetOff Then
                            sprCGSetOff_Sheet1.Cells(6, 4).Value = LTIUSetOff
                            LTIUSetOff = 0
                        Else
                            sprCGSetOff_Sheet1.Cells(6, 4).Value = ShortTermIndex
                            LTIUSetOff = LTIUSetOff - ShortTermIndex
                        End If
                    End If
                End If
                ' Rows 1 and 7 are unguarded for LTIU. With the counter already at 0 and a
                ' positive column 9, they write 0 into (1,4) and (7,4).
                If CDbl(Val(sprCGSetOff_Sheet1.Cells(1, 9).Value)) > 0 Then
                    ShortTermIndex = CDbl(Val(sprCGSetOff_Sheet1.Cells(1, 9).Value))
                    If ShortTermIndex >= LTIUSetOff Then
                        sprCGSetOff_Sheet1.Cells(1, 4).Value = LTIUSetOff
                        LTIUSetOff = 0
                    Else
                        sprCGSetOff_Sheet1.Cells(1, 4).Value = ShortTermIndex
                        LTIUSetOff = LTIUSetOff - ShortTermIndex
                    End If
                End If
                ' Example: if LTIUSetOff became 0 at row 6 and (7,9)=500, the test 500 >= 0 is
                ' true, so (7,4)=0 is written and the counter stays 0.
                If CDbl(Val(sprCGSetOff_Sheet1.Cells(7, 9).Value)) > 0 Then
                    ShortTermIndex = CDbl(Val(sprCGSetOff_Sheet1.Cells(7, 9).Value))
                    If ShortTermIndex >= LTIUSetOff Then
                        sprCGSetOff_Sheet1.Cells(7, 4).Value = LTIUSetOff
                        LTIUSetOff = 0
                    Else
                        sprCGSetOff_Sheet1.Cells(7, 4).Value = ShortTermIndex
                        LTIUSetOff = LTIUSetOff - ShortTermIndex
                    End If
                End If
                ' Row 4 is guarded again and is LTIU's last stop.
                If LTIUSetOff > 0 Then
                    If CDbl(Val(sprCGSetOff_Sheet1.Cells(4, 9).Value)) > 0 Then
                        ShortTermIndex = CDbl(Val(sprCGSetOff_Sheet1.Cells(4, 9).Value))
                        If ShortTermIndex >= LTIUSetOff Then
                            sprCGSetOff_Sheet1.Cells(4, 4).Value = LTIUSetOff
                            LTIUSetOff = 0
                        Else
                            sprCGSetOff_Sheet1.Cells(4, 4).Value = ShortTermIndex
                            LTIUSetOff = LTIUSetOff - ShortTermIndex
                        End If
                    End If
                End If
            End If

            ' STI (column 5) has only two candidate rows, 5 then 7, in both branches of the
            ' option.
            If STISetOff > 0 Then
                If STISetOff > 0 Then
                    If CDbl(Val(sprCGSetOff_Sheet1.Cells(5, 9).Value)) > 0 Then
                        ShortTermIndex = CDbl(Val(sprCGSetOff_Sheet1.Cells(5, 9).Value))
                        If ShortTermIndex >= STISetOff Then
                            sprCGSetOff_Sheet1.Cells(5, 5).Value = STISetOff
                            STISetOff = 0
                        Else
                            sprCGSetOff_Sheet1.Cells(5, 5).Value = ShortTermIndex
                            STISetOff = STISetOff - ShortTermIndex
                        End If
                    End If
                End If
                ' Row 7 is STI's second and final stop. Example: STISetOff=3000 and (5,9)=1000
                ' gives (5,5)=1000; then (7,9)=5000 gives (7,5)=2000.
                If STISetOff > 0 Then
                    If CDbl(Val(sprCGSetOff_Sheet1.Cells(7, 9).Value)) > 0 Then
                        ShortTermIndex = CDbl(Val(sprCGSetOff_Sheet1.Cells(7, 9).Value))
                        If ShortTermIndex >= STISetOff Then
                            sprCGSetOff_Sheet1.Cells(7, 5).Value = STISetOff
                            STISetOff = 0
                        Else
                            sprCGSetOff_Sheet1.Cells(7, 5).Value = ShortTermIndex
                            STISetOff = STISetOff - ShortTermIndex
                        End If
                    End If
                End If
            End If

            ' The STS counter was loaded from (0,6), which the STIS split wrote, so this column
            ' absorbs STIS's negative figure. It tries row 7 then row 4.
            If STSSetOff > 0 Then
                If STSSetOff > 0 Then
                    If CDbl(Val(sprCGSetOff_Sheet1.Cells(7, 9).Value)) > 0 Then
                        ShortTermIndex = CDbl(Val(sprCGSetOff_Sheet1.Cells(7, 9).Value))
                        If ShortTermIndex >= STSSetOff Then
                            sprCGSetOff_Sheet1.Cells(7, 6).Value = STSSetOff
                            STSSetOff = 0
                        Else
                            sprCGSetOff_Sheet1.Cells(7, 6).Value = ShortTermIndex
                            STSSetOff = STSSetOff - ShortTermIndex
                        End If
                    End If
                End If
                ' Row 4 is STS's last stop. Any leftover is not recorded.
                If STSSetOff > 0 Then
                    If CDbl(Val(sprCGSetOff_Sheet1.Cells(4, 9).Value)) > 0 Then
                        ShortTermIndex = CDbl(Val(sprCGSetOff_Sheet1.Cells(4, 9).Value))
                        If ShortTermIndex >= STSSetOff Then
                            sprCGSetOff_Sheet1.Cells(4, 6).Value = STSSetOff
                            STSSetOff = 0
                        Else
                            sprCGSetOff_Sheet1.Cells(4, 6).Value = ShortTermIndex
                            STSSetOff = STSSetOff - ShortTermIndex
                        End If
                    End If
                End If
            End If

            ' LTIL (column 8) tries row 5, then row 4.
            If LTILSetOff > 0 Then
                If LTILSetOff > 0 Then
                    If CDbl(Val(sprCGSetOff_Sheet1.Cells(5, 9).Value)) > 0 Then
                        ShortTermIndex = CDbl(Val(sprCGSetOff_Sheet1.Cells(5, 9).Value))
                        If ShortTermIndex >= LTILSetOff Then
                            sprCGSetOff_Sheet1.Cells(5, 8).Value = LTILSetOff
                            LTILSetOff = 0
                        Else
                            sprCGSetOff_Sheet1.Cells(5, 8).Value = ShortTermIndex
                            LTILSetOff = LTILSetOff - ShortTermIndex
                        End If
                    End If
                End If
                ' Row 4 is LTIL's final candidate, and the last allocation in this branch.
                If LTILSetOff > 0 Then
                    If CDbl(Val(sprCGSetOff_Sheet1.Cells(4, 9).Value)) > 0 Then
                        ShortTermIndex = CDbl(Val(sprCGSetOff_Sheet1.Cells(4, 9).Value))
                        If ShortTermIndex >= LTILSetOff Then
                            sprCGSetOff_Sheet1.Cells(4, 8).Value = LTILSetOff
                            LTILSetOff = 0
                        Else
                            sprCGSetOff_Sheet1.Cells(4, 8).Value = ShortTermIndex
                            LTILSetOff = LTILSetOff - ShortTermIndex
                        End If
                    End If
                End If
            End If
        Else

            ' With the option off, STLU (column 7) tries rows 5, 1, 7, 4, 3. Row 2, which the
            ' other branch tries first, is never tried here.
            If STLUSetOff > 0 Then
                If STLUSetOff > 0 Then
                    If CDbl(Val(sprCGSetOff_Sheet1.Cells(5, 9).Value)) > 0 Then
                        ShortTermIndex = CDbl(Val(sprCGSetOff_Sheet1.Cells(5, 9).Value))
                        If ShortTermIndex >= STLUSetOff Then
                            sprCGSetOff_Sheet1.Cells(5, 7).Value = STLUSetOff
                            STLUSetOff = 0
                        Else
                            sprCGSetOff_Sheet1.Cells(5, 7).Value = ShortTermIndex
                            STLUSetOff = STLUSetOff - ShortTermIndex
                        End If
                    End If
                End If
                ' This row-1 step is unguarded here too. A zero counter with a positive (1,9)
                ' writes 0 into (1,7).
                If CDbl(Val(sprCGSetOff_Sheet1.Cells(1, 9).Value)) > 0 Then
                    ShortTermIndex = CDbl(Val(sprCGSetOff_Sheet1.Cells(1, 9).Value))
                    If ShortTermIndex >= STLUSetOff Then
                        sprCGSetOff_Sheet1.Cells(1, 7).Value = STLUSetOff
                        STLUSetOff = 0
                    Else
                        sprCGSetOff_Sheet1.Cells(1, 7).Value = ShortTermIndex
                        STLUSetOff = STLUSetOff - ShortTermIndex
                    End If
                End If
                ' Row 7 for STLU once row 1 leaves something over.
                If STLUSetOff > 0 Then
                    If CDbl(Val(sprCGSetOff_Sheet1.Cells(7, 9).Value)) > 0 Then
                        ShortTermIndex = CDbl(Val(sprCGSetOff_Sheet1.Cells(7, 9).Value))
                        If ShortTermIndex >= STLUSetOff Then
                            sprCGSetOff_Sheet1.Cells(7, 7).Value = STLUSetOff
                            STLUSetOff = 0
                        Else
                            sprCGSetOff_Sheet1.Cells(7, 7).Value = ShortTermIndex
                            STLUSetOff = STLUSetOff - ShortTermIndex
                        End If
                    End If
                End If
                ' Row 4 for STLU.
                If STLUSetOff > 0 Then
                    If CDbl(Val(sprCGSetOff_Sheet1.Cells(4, 9).Value)) > 0 Then
                        ShortTermIndex = CDbl(Val(sprCGSetOff_Sheet1.Cells(4, 9).Value))
                        If ShortTermIndex >= STLUSetOff Then
                            sprCGSetOff_Sheet1.Cells(4, 7).Value = STLUSetOff
                            STLUSetOff = 0
                        Else
                            sprCGSetOff_Sheet1.Cells(4, 7).Value = ShortTermIndex
                            STLUSetOff = STLUSetOff - ShortTermIndex
                        End If
                    End If
                End If
                ' Row 3 is STLU's last stop in this branch, whereas the other branch reaches row 3
                ' second.
                If STLUSetOff > 0 Then
                    If CDbl(Val(sprCGSetOff_Sheet1.Cells(3, 9).Value)) > 0 Then
                        ShortTermIndex = CDbl(Val(sprCGSetOff_Sheet1.Cells(3, 9).Value))
                        If ShortTermIndex >= STLUSetOff Then
                            sprCGSetOff_Sheet1.Cells(3, 7).Value = STLUSetOff
                            STLUSetOff = 0
                        Else
                            sprCGSetOff_Sheet1.Cells(3, 7).Value = ShortTermIndex
                            STLUSetOff = STLUSetOff - ShortTermIndex
                        End If
                    End If
                End If
            End If

            ' STIU (column 2) tries rows 6, 5, 7, 4, 3 in this branch. Row 2 is not tried, and row
            ' 3 moves from second to last.
            If STIUSetOff > 0 Then
                If STIUSetOff > 0 Then
                    If CDbl(Val(sprCGSetOff_Sheet1.Cells(6, 9).Value)) > 0 Then
                        ShortTermIndex = CDbl(Val(sprCGSetOff_Sheet1.Cells(6, 9).Value))
                        If ShortTermIndex >= STIUSetOff Then
                            sprCGSetOff_Sheet1.Cells(6, 2).Value = STIUSetOff
                            STIUSetOff = 0
                        Else
                            sprCGSetOff_Sheet1.Cells(6, 2).Value = ShortTermIndex
                            STIUSetOff = STIUSetOff - ShortTermIndex
                        End If
                    End If
                End If
                ' Row 5 for STIU.
                If STIUSetOff > 0 Then
                    If CDbl(Val(sprCGSetOff_Sheet1.Cells(5, 9).Value)) > 0 Then
                        ShortTermIndex = CDbl(Val(sprCGSetOff_Sheet1.Cells(5, 9).Value))
                        If ShortTermIndex >= STIUSetOff Then
                            sprCGSetOff_Sheet1.Cells(5, 2).Value = STIUSetOff
                            STIUSetOff = 0
                        Else
                            sprCGSetOff_Sheet1.Cells(5, 2).Value = ShortTermIndex
                            STIUSetOff = STIUSetOff - ShortTermIndex
                        End If
                    End If
                End If
                ' Row 7 for STIU.
                If STIUSetOff > 0 Then
                    If CDbl(Val(sprCGSetOff_Sheet1.Cells(7, 9).Value)) > 0 Then
                        ShortTermIndex = CDbl(Val(sprCGSetOff_Sheet1.Cells(7, 9).Value))
                        If ShortTermIndex >= STIUSetOff Then
                            sprCGSetOff_Sheet1.Cells(7, 2).Value = STIUSetOff
                            STIUSetOff = 0
                        Else
                            sprCGSetOff_Sheet1.Cells(7, 2).Value = ShortTermIndex
                            STIUSetOff = STIUSetOff - ShortTermIndex
                        End If
                    End If
                End If
                ' Row 4 for STIU.
                If STIUSetOff > 0 Then
                    If CDbl(Val(sprCGSetOff_Sheet1.Cells(4, 9).Value)) > 0 Then
                        ShortTermIndex = CDbl(Val(sprCGSetOff_Sheet1.Cells(4, 9).Value))
                        If ShortTermIndex >= STIUSetOff Then
                            sprCGSetOff_Sheet1.Cells(4, 2).Value = STIUSetOff
                            STIUSetOff = 0
                        Else
                            sprCGSetOff_Sheet1.Cells(4, 2).Value = ShortTermIndex
                            STIUSetOff = STIUSetOff - ShortTermIndex
                        End If
                    End If
                End If
                ' Row 3 closes STIU's sequence. Whatever remains after it is dropped.
                If STIUSetOff > 0 Then
                    If CDbl(Val(sprCGSetOff_Sheet1.Cells(3, 9).Value)) > 0 Then
                        ShortTermIndex = CDbl(Val(sprCGSetOff_Sheet1.Cells(3, 9).Value))
                        If ShortTermIndex >= STIUSetOff Then
                            sprCGSetOff_Sheet1.Cells(3, 2).Value = STIUSetOff
                            STIUSetOff = 0
                        Else
                            sprCGSetOff_Sheet1.Cells(3, 2).Value = ShortTermIndex
                            STIUSetOff = STIUSetOff - ShortTermIndex
                        End If
                    End If
                End If
            End If

            ' LTIU (column 4) tries rows 5, 6, 1, 7, 4, the same sequence as the other branch
            ' minus row 2.
            If LTIUSetOff > 0 Then
                If LTIUSetOff > 0 Then
                    If CDbl(Val(sprCGSetOff_Sheet1.Cells(5, 9).Value)) > 0 Then
                        ShortTermIndex = CDbl(Val(sprCGSetOff_Sheet1.Cells(5, 9).Value))
                        If ShortTermIndex >= LTIUSetOff Then
                            sprCGSetOff_Sheet1.Cells(5, 4).Value = LTIUSetOff
                            LTIUSetOff = 0
                        Else
                            sprCGSetOff_Sheet1.Cells(5, 4).Value = ShortTermIndex
                            LTIUSetOff = LTIUSetOff - ShortTermIndex
                        End If
                    End If
                End If
                ' Row 6 for LTIU.
                If LTIUSetOff > 0 Then
                    If CDbl(Val(sprCGSetOff_Sheet1.Cells(6, 9).Value)) > 0 Then
                        ShortTermIndex = CDbl(Val(sprCGSetOff_Sheet1.Cells(6, 9).Value))
                        If ShortTermIndex >= LTIUSetOff Then
                            sprCGSetOff_Sheet1.Cells(6, 4).Value = LTIUSetOff
                            LTIUSetOff = 0
                        Else
                            sprCGSetOff_Sheet1.Cells(6, 4).Value = ShortTermIndex
                            LTIUSetOff = LTIUSetOff - ShortTermIndex
                        End If
                    End If
                End If
                ' As in the other branch, rows 1 and 7 lack the remaining > 0 guard, so they can
                ' write 0 into (1,4) and (7,4) when nothing is left.
                If CDbl(Val(sprCGSetOff_Sheet1.Cells(1, 9).Value)) > 0 Then
                    ShortTermIndex = CDbl(Val(sprCGSetOff_Sheet1.Cells(1, 9).Value))
                    If ShortTermIndex >= LTIUSetOff Then
                        sprCGSetOff_Sheet1.Cells(1, 4).Value = LTIUSetOff
                        LTIUSetOff = 0
                    Else
                        sprCGSetOff_Sheet1.Cells(1, 4).Value = ShortTermIndex
                        LTIUSetOff = LTIUSetOff - ShortTermIndex
                    End If
                End If
                ' Row 7 for LTIU, likewise unguarded.
                If CDbl(Val(sprCGSetOff_Sheet1.Cells(7, 9).Value)) > 0 Then
                    ShortTermIndex = CDbl(Val(sprCGSetOff_Sheet1.Cells(7, 9).Value))
                    If ShortTermIndex >= LTIUSetOff Then
                        sprCGSetOff_Sheet1.Cells(7, 4).Value = LTIUSetOff
                        LTIUSetOff = 0
                    Else
                        sprCGSetOff_Sheet1.Cells(7, 4).Value = ShortTermIndex
                        LTIUSetOff = LTIUSetOff - ShortTermIndex
                    End If
                End If
                ' Row 4 is guarded and is LTIU's final stop.
                If LTIUSetOff > 0 Then
                    If CDbl(Val(sprCGSetOff_Sheet1.Cells(4, 9).Value)) > 0 Then
                        ShortTermIndex = CDbl(Val(sprCGSetOff_Sheet1.Cells(4, 9).Value))
                        If ShortTermIndex >= LTIUSetOff Then
                            sprCGSetOff_Sheet1.Cells(4, 4).Value = LTIUSetOff
                            LTIUSetOff = 0
                        Else
                            sprCGSetOff_Sheet1.Cells(4, 4).Value = ShortTermIndex
                            LTIUSetOff = LTIUSetOff - ShortTermIndex
                        End If
                    End If
                End If
            End If

            ' LHP comes after STLU, STIU and LTIU in this branch and tries rows 6, 5, 1, 7, 4, 3,
            ' so row 3 moves from first to last. Example: LHPSetOff=10000, (6,9)=4000, (3,9)=9000.
            ' The other branch takes 9000 from row 3 and then 1000 from row 6. This branch takes
            ' 4000 from row 6 first, and if rows 5, 1, 7 and 4 offer nothing, it takes 6000 from
            ' row 3.
            If LHPSetOff > 0 Then
                If LHPSetOff > 0 Then
                    If CDbl(Val(sprCGSetOff_Sheet1.Cells(6, 9).Value)) > 0 Then
                        ShortTermIndex = CDbl(Val(sprCGSetOff_Sheet1.Cells(6, 9).Value))
                        If ShortTermIndex >= LHPSetOff Then
                            sprCGSetOff_Sheet1.Cells(6, 3).Value = LHPSetOff
                            LHPSetOff = 0
                        Else
                            sprCGSetOff_Sheet1.Cells(6, 3).Value = ShortTermIndex
                            LHPSetOff = LHPSetOff - ShortTermIndex
                        End If
                    End If
                End If
                ' Row 5 for LHP.
                If LHPSetOff > 0 Then
                    If CDbl(Val(sprCGSetOff_Sheet1.Cells(5, 9).Value)) > 0 Then
                        ShortTermIndex = CDbl(Val(sprCGSetOff_Sheet1.Cells(5, 9).Value))
                        If ShortTermIndex >= LHPSetOff Then
                            sprCGSetOff_Sheet1.Cells(5, 3).Value = LHPSetOff
                            LHPSetOff = 0
                        Else
                            sprCGSetOff_Sheet1.Cells(5, 3).Value = ShortTermIndex
                            LHPSetOff = LHPSetOff - ShortTermIndex
                        End If
                    End If
                End If
                ' Row 1 for LHP, guarded here unlike the row-1 steps of STLU and LTIU.
                If LHPSetOff > 0 Then
                    If CDbl(Val(sprCGSetOff_Sheet1.Cells(1, 9).Value)) > 0 Then
                        ShortTermIndex = CDbl(Val(sprCGSetOff_Sheet1.Cells(1, 9).Value))
                        If ShortTermIndex >= LHPSetOff Then
                            sprCGSetOff_Sheet1.Cells(1, 3).Value = LHPSetOff
                            LHPSetOff = 0
                        Else
                            sprCGSetOff_Sheet1.Cells(1, 3).Value = ShortTermIndex
                            LHPSetOff = LHPSetOff - ShortTermIndex
                        End If
                    End If
                End If
                ' Row 7 for LHP.
                If LHPSetOff > 0 Then
                    If CDbl(Val(sprCGSetOff_Sheet1.Cells(7, 9).Value)) > 0 Then
                        ShortTermIndex = CDbl(Val(sprCGSetOff_Sheet1.Cells(7, 9).Value))
                        If ShortTermIndex >= LHPSetOff Then
                            sprCGSetOff_Sheet1.Cells(7, 3).Value = LHPSetOff
                            LHPSetOff = 0
                        Else
                            sprCGSetOff_Sheet1.Cells(7, 3).Value = ShortTermIndex
                            LHPSetOff = LHPSetOff - ShortTermIndex
                        End If
                    End If
                End If
                ' Row 4 for LHP.
                If LHPSetOff > 0 Then
                    If CDbl(Val(sprCGSetOff_Sheet1.Cells(4, 9).Value)) > 0 Then
                        ShortTermIndex = CDbl(Val(sprCGSetOff_Sheet1.Cells(4, 9).Value))
                        If ShortTermIndex >= LHPSetOff Then
                            sprCGSetOff_Sheet1.Cells(4, 3).Value = LHPSetOff
                            LHPSetOff = 0
                        Else
                            sprCGSetOff_Sheet1.Cells(4, 3).Value = ShortTermIndex
                            LHPSetOff = LHPSetOff - ShortTermIndex
                        End If
                    End If
                End If
                ' Row 3 is LHP's last candidate in this branch.
                If LHPSetOff > 0 Then
                    If CDbl(Val(sprCGSetOff_Sheet1.Cells(3, 9).Value)) > 0 Then
                        ShortTermIndex = CDbl(Val(sprCGSetOff_Sheet1.Cells(3, 9).Value))
                        If ShortTermIndex >= LHPSetOff Then
                            sprCGSetOff_Sheet1.Cells(3, 3).Value = LHPSetOff
                            LHPSetOff = 0
                        Else
                            sprCGSetOff_Sheet1.Cells(3, 3).Value = ShortTermIndex
                            LHPSetOff = LHPSetOff - ShortTermIndex
                        End If
                    End If
                End If
            End If

            ' STI's rows and order (5 then 7) match the other branch exactly.
            If STISetOff > 0 Then
                If STISetOff > 0 Then
                    If CDbl(Val(sprCGSetOff_Sheet1.Cells(5, 9).Value)) > 0 Then
                        ShortTermIndex = CDbl(Val(sprCGSetOff_Sheet1.Cells(5, 9).Value))
                        If ShortTermIndex >= STISetOff Then
                            sprCGSetOff_Sheet1.Cells(5, 5).Value = STISetOff
                            STISetOff = 0
                        Else
                            sprCGSetOff_Sheet1.Cells(5, 5).Value = ShortTermIndex
                            STISetOff = STISetOff - ShortTermIndex
                        End If
                    End If
                End If
                ' Row 7 is STI's final stop.
                If STISetOff > 0 Then
                    If CDbl(Val(sprCGSetOff_Sheet1.Cells(7, 9).Value)) > 0 Then
                        ShortTermIndex = CDbl(Val(sprCGSetOff_Sheet1.Cells(7, 9).Value))
                        If ShortTermIndex >= STISetOff Then
                            sprCGSetOff_Sheet1.Cells(7, 5).Value = STISetOff
                            STISetOff = 0
                        Else
                            sprCGSetOff_Sheet1.Cells(7, 5).Value = ShortTermIndex
                            STISetOff = STISetOff - ShortTermIndex
                        End If
                    End If
                End If
            End If

            ' STS again tries row 7 then row 4, matching the other branch.
            If STSSetOff > 0 Then
                If STSSetOff > 0 Then
                    If CDbl(Val(sprCGSetOff_Sheet1.Cells(7, 9).Value)) > 0 Then
                        ShortTermIndex = CDbl(Val(sprCGSetOff_Sheet1.Cells(7, 9).Value))
                        If ShortTermIndex >= STSSetOff Then
                            sprCGSetOff_Sheet1.Cells(7, 6).Value = STSSetOff
                            STSSetOff = 0
                        Else
                            sprCGSetOff_Sheet1.Cells(7, 6).Value = ShortTermIndex
                            STSSetOff = STSSetOff - ShortTermIndex
                        End If
                    End If
                End If
                ' Row 4 is STS's final stop.
                If STSSetOff > 0 Then
                    If CDbl(Val(sprCGSetOff_Sheet1.Cells(4, 9).Value)) > 0 Then
                        ShortTermIndex = CDbl(Val(sprCGSetOff_Sheet1.Cells(4, 9).Value))
                        If ShortTermIndex >= STSSetOff Then
                            sprCGSetOff_Sheet1.Cells(4, 6).Value = STSSetOff
                            STSSetOff = 0
                        Else
                            sprCGSetOff_Sheet1.Cells(4, 6).Value = ShortTermIndex
                            STSSetOff = STSSetOff - ShortTermIndex
                        End If
                    End If
                End If
            End If

            ' LTIL again tries row 5 then row 4, matching the other branch.
            If LTILSetOff > 0 Then
                If LTILSetOff > 0 Then
                    If CDbl(Val(sprCGSetOff_Sheet1.Cells(5, 9).Value)) > 0 Then
                        ShortTermIndex = CDbl(Val(sprCGSetOff_Sheet1.Cells(5, 9).Value))
                        If ShortTermIndex >= LTILSetOff Then
                            sprCGSetOff_Sheet1.Cells(5, 8).Value = LTILSetOff
                            LTILSetOff = 0
                        Else
                            sprCGSetOff_Sheet1.Cells(5, 8).Value = ShortTermIndex
                            LTILSetOff = LTILSetOff - ShortTermIndex
                        End If
                    End If
                End If
                ' Last allocation of the method. A remainder still in LTILSetOff afterwards is
                ' discarded with the local variables.
                If LTILSetOff > 0 Then
                    If CDbl(Val(sprCGSetOff_Sheet1.Cells(4, 9).Value)) > 0 Then
                        ShortTermIndex = CDbl(Val(sprCGSetOff_Sheet1.Cells(4, 9).Value))
                        If ShortTermIndex >= LTILSetOff Then
                            sprCGSetOff_Sheet1.Cells(4, 8).Value = LTILSetOff
                            LTILSetOff = 0
                        Else
                            sprCGSetOff_Sheet1.Cells(4, 8).Value = ShortTermIndex
                            LTILSetOff = LTILSetOff - ShortTermIndex
                        End If
                    End If
                End If
            End If
        End If
    End Sub

End Class
