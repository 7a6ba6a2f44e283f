Partial Class frmDeduction
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Dim NumberCellType3 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType4 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType5 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType6 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType7 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType8 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType9 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType10 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType11 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType12 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType13 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType14 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType15 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType16 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType17 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType18 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType19 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType20 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType21 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType22 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType23 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType24 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType25 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType26 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType27 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType28 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType29 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType30 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType31 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType32 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType33 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType34 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType35 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType36 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType37 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType38 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType39 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType40 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType41 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType42 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType43 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType44 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType45 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType46 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType47 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType48 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType49 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType50 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType51 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType52 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType53 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType54 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType55 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType56 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType57 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType58 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType59 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType60 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType61 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType62 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType63 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType64 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType65 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType66 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType67 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType68 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType69 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType70 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType71 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType72 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType73 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType74 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType75 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType76 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType77 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType78 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType79 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType80 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType81 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType82 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType83 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType84 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType85 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType86 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType1 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType2 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType94 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType95 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType96 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType97 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType98 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType99 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType100 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType101 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType102 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType103 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType104 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType105 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType106 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType107 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType108 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType109 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType110 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType111 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType112 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType113 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType114 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType115 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType116 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType117 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType118 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType119 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType120 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType121 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType122 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType123 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim TextCellType17 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType18 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType19 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType20 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType21 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        '
        'NumberCellType3
        '
        NumberCellType3.DecimalPlaces = 0
        NumberCellType3.MaximumValue = 99999999999999
        NumberCellType3.MinimumValue = -99999999999999
        NumberCellType3.ShowSeparator = True
        Me.sprBfLosses_Sheet1.Cells.Get(4, 5).CellType = NumberCellType3
        Me.sprBfLosses_Sheet1.Cells.Get(4, 5).Locked = False
        '
        'NumberCellType4
        '
        NumberCellType4.DecimalPlaces = 0
        NumberCellType4.MaximumValue = 99999999999999
        NumberCellType4.MinimumValue = -99999999999999
        NumberCellType4.ShowSeparator = True
        Me.sprBfLosses_Sheet1.Cells.Get(4, 6).CellType = NumberCellType4
        '
        'NumberCellType5
        '
        NumberCellType5.DecimalPlaces = 0
        NumberCellType5.MaximumValue = 99999999999999
        NumberCellType5.MinimumValue = -99999999999999
        NumberCellType5.ShowSeparator = True
        Me.sprBfLosses_Sheet1.Cells.Get(4, 7).CellType = NumberCellType5
        '
        'NumberCellType6
        '
        NumberCellType6.DecimalPlaces = 0
        NumberCellType6.MaximumValue = 99999999999999
        NumberCellType6.MinimumValue = -99999999999999
        NumberCellType6.ShowSeparator = True
        Me.sprBfLosses_Sheet1.Cells.Get(4, 8).CellType = NumberCellType6
        '
        'NumberCellType7
        '
        NumberCellType7.DecimalPlaces = 0
        NumberCellType7.MaximumValue = 99999999999999
        NumberCellType7.MinimumValue = -99999999999999
        NumberCellType7.ShowSeparator = True
        Me.sprBfLosses_Sheet1.Cells.Get(4, 9).CellType = NumberCellType7
        Me.sprBfLosses_Sheet1.Cells.Get(4, 9).Formula = "SUM(RC[-8],RC[-7],RC[-6],RC[-5],RC[-4],RC[-3],RC[-2],RC[-1])"
        Me.sprBfLosses_Sheet1.Cells.Get(4, 9).Value = 0.0R
        '
        'NumberCellType8
        '
        NumberCellType8.DecimalPlaces = 0
        NumberCellType8.MaximumValue = 99999999999999
        NumberCellType8.MinimumValue = -99999999999999
        NumberCellType8.ShowSeparator = True
        Me.sprBfLosses_Sheet1.Cells.Get(4, 10).CellType = NumberCellType8
        '
        'NumberCellType9
        '
        NumberCellType9.DecimalPlaces = 0
        NumberCellType9.MaximumValue = 99999999999999
        NumberCellType9.MinimumValue = -99999999999999
        NumberCellType9.ShowSeparator = True
        Me.sprBfLosses_Sheet1.Cells.Get(4, 11).CellType = NumberCellType9
        Me.sprBfLosses_Sheet1.Cells.Get(4, 11).Formula = "RC[-2]-RC[-1]"
        Me.sprBfLosses_Sheet1.Cells.Get(4, 11).Value = 0.0R
        '
        'sprBfLosses_Sheet1
        '
        Me.sprBfLosses_Sheet1.Cells.Get(4, 12).BackColor = System.Drawing.Color.Transparent
        '
        'NumberCellType10
        '
        NumberCellType10.DecimalPlaces = 0
        NumberCellType10.MaximumValue = 99999999999999
        NumberCellType10.MinimumValue = -99999999999999
        NumberCellType10.ShowSeparator = True
        Me.sprBfLosses_Sheet1.Cells.Get(4, 12).CellType = NumberCellType10
        '
        'sprBfLosses_Sheet1
        '
        Me.sprBfLosses_Sheet1.Cells.Get(5, 0).Note = "B.F. allowance u/s 35(4) loss should be set-off manually in 'Setoff of brought forward" & _
            " losses' table if user want to set it off against any income other than business i" & _
            "ncome."
        Me.sprBfLosses_Sheet1.Cells.Get(5, 0).Value = "Other Business Loss"
        '
        'NumberCellType11
        '
        NumberCellType11.DecimalPlaces = 0
        NumberCellType11.MaximumValue = 99999999999999
        NumberCellType11.MinimumValue = -99999999999999
        NumberCellType11.ShowSeparator = True
        Me.sprBfLosses_Sheet1.Cells.Get(5, 1).CellType = NumberCellType11
        '
        'NumberCellType12
        '
        NumberCellType12.DecimalPlaces = 0
        NumberCellType12.MaximumValue = 99999999999999
        NumberCellType12.MinimumValue = -99999999999999
        NumberCellType12.ShowSeparator = True
        Me.sprBfLosses_Sheet1.Cells.Get(5, 2).CellType = NumberCellType12
        '
        'NumberCellType13
        '
        NumberCellType13.DecimalPlaces = 0
        NumberCellType13.MaximumValue = 99999999999999
        NumberCellType13.MinimumValue = -99999999999999
        NumberCellType13.ShowSeparator = True
        Me.sprBfLosses_Sheet1.Cells.Get(5, 3).CellType = NumberCellType13
        '
        'NumberCellType14
        '
        NumberCellType14.DecimalPlaces = 0
        NumberCellType14.MaximumValue = 99999999999999
        NumberCellType14.MinimumValue = -99999999999999
        NumberCellType14.ShowSeparator = True
        Me.sprBfLosses_Sheet1.Cells.Get(5, 4).CellType = NumberCellType14
        '
        'NumberCellType15
        '
        NumberCellType15.DecimalPlaces = 0
        NumberCellType15.MaximumValue = 99999999999999
        NumberCellType15.MinimumValue = -99999999999999
        NumberCellType15.ShowSeparator = True
        Me.sprBfLosses_Sheet1.Cells.Get(5, 5).CellType = NumberCellType15
        '
        'NumberCellType16
        '
        NumberCellType16.DecimalPlaces = 0
        NumberCellType16.MaximumValue = 99999999999999
        NumberCellType16.MinimumValue = -99999999999999
        NumberCellType16.ShowSeparator = True
        Me.sprBfLosses_Sheet1.Cells.Get(5, 6).CellType = NumberCellType16
        '
        'NumberCellType17
        '
        NumberCellType17.DecimalPlaces = 0
        NumberCellType17.MaximumValue = 99999999999999
        NumberCellType17.MinimumValue = -99999999999999
        NumberCellType17.ShowSeparator = True
        Me.sprBfLosses_Sheet1.Cells.Get(5, 7).CellType = NumberCellType17
        '
        'NumberCellType18
        '
        NumberCellType18.DecimalPlaces = 0
        NumberCellType18.MaximumValue = 99999999999999
        NumberCellType18.MinimumValue = -99999999999999
        NumberCellType18.ShowSeparator = True
        Me.sprBfLosses_Sheet1.Cells.Get(5, 8).CellType = NumberCellType18
        '
        'NumberCellType19
        '
        NumberCellType19.DecimalPlaces = 0
        NumberCellType19.MaximumValue = 99999999999999
        NumberCellType19.MinimumValue = -99999999999999
        NumberCellType19.ShowSeparator = True
        Me.sprBfLosses_Sheet1.Cells.Get(5, 9).CellType = NumberCellType19
        Me.sprBfLosses_Sheet1.Cells.Get(5, 9).Formula = "SUM(RC[-8],RC[-7],RC[-6],RC[-5],RC[-4],RC[-3],RC[-2],RC[-1])"
        Me.sprBfLosses_Sheet1.Cells.Get(5, 9).Value = 0.0R
        '
        'NumberCellType20
        '
        NumberCellType20.DecimalPlaces = 0
        NumberCellType20.MaximumValue = 99999999999999
        NumberCellType20.MinimumValue = -99999999999999
        NumberCellType20.ShowSeparator = True
        Me.sprBfLosses_Sheet1.Cells.Get(5, 10).CellType = NumberCellType20
        '
        'NumberCellType21
        '
        NumberCellType21.DecimalPlaces = 0
        NumberCellType21.MaximumValue = 99999999999999
        NumberCellType21.MinimumValue = -99999999999999
        NumberCellType21.ShowSeparator = True
        Me.sprBfLosses_Sheet1.Cells.Get(5, 11).CellType = NumberCellType21
        Me.sprBfLosses_Sheet1.Cells.Get(5, 11).Formula = "RC[-2]-RC[-1]"
        Me.sprBfLosses_Sheet1.Cells.Get(5, 11).Value = 0.0R
        '
        'NumberCellType22
        '
        NumberCellType22.DecimalPlaces = 0
        NumberCellType22.MaximumValue = 99999999999999
        NumberCellType22.MinimumValue = -99999999999999
        NumberCellType22.ShowSeparator = True
        Me.sprBfLosses_Sheet1.Cells.Get(5, 12).CellType = NumberCellType22
        '
        'sprBfLosses_Sheet1
        '
        Me.sprBfLosses_Sheet1.Cells.Get(6, 0).Value = "Business Depreciation"
        '
        'NumberCellType23
        '
        NumberCellType23.DecimalPlaces = 0
        NumberCellType23.MaximumValue = 99999999999999
        NumberCellType23.MinimumValue = -99999999999999
        NumberCellType23.ShowSeparator = True
        Me.sprBfLosses_Sheet1.Cells.Get(6, 1).CellType = NumberCellType23
        '
        'NumberCellType24
        '
        NumberCellType24.DecimalPlaces = 0
        NumberCellType24.MaximumValue = 99999999999999
        NumberCellType24.MinimumValue = -99999999999999
        NumberCellType24.ShowSeparator = True
        Me.sprBfLosses_Sheet1.Cells.Get(6, 2).CellType = NumberCellType24
        '
        'NumberCellType25
        '
        NumberCellType25.DecimalPlaces = 0
        NumberCellType25.MaximumValue = 99999999999999
        NumberCellType25.MinimumValue = -99999999999999
        NumberCellType25.ShowSeparator = True
        Me.sprBfLosses_Sheet1.Cells.Get(6, 3).CellType = NumberCellType25
        '
        'NumberCellType26
        '
        NumberCellType26.DecimalPlaces = 0
        NumberCellType26.MaximumValue = 99999999999999
        NumberCellType26.MinimumValue = -99999999999999
        NumberCellType26.ShowSeparator = True
        Me.sprBfLosses_Sheet1.Cells.Get(6, 4).CellType = NumberCellType26
        '
        'NumberCellType27
        '
        NumberCellType27.DecimalPlaces = 0
        NumberCellType27.MaximumValue = 99999999999999
        NumberCellType27.MinimumValue = -99999999999999
        NumberCellType27.ShowSeparator = True
        Me.sprBfLosses_Sheet1.Cells.Get(6, 5).CellType = NumberCellType27
        '
        'NumberCellType28
        '
        NumberCellType28.DecimalPlaces = 0
        NumberCellType28.MaximumValue = 99999999999999
        NumberCellType28.MinimumValue = -99999999999999
        NumberCellType28.ShowSeparator = True
        Me.sprBfLosses_Sheet1.Cells.Get(6, 6).CellType = NumberCellType28
        '
        'NumberCellType29
        '
        NumberCellType29.DecimalPlaces = 0
        NumberCellType29.MaximumValue = 99999999999999
        NumberCellType29.MinimumValue = -99999999999999
        NumberCellType29.ShowSeparator = True
        Me.sprBfLosses_Sheet1.Cells.Get(6, 7).CellType = NumberCellType29
        '
        'NumberCellType30
        '
        NumberCellType30.DecimalPlaces = 0
        NumberCellType30.MaximumValue = 99999999999999
        NumberCellType30.MinimumValue = -99999999999999
        NumberCellType30.ShowSeparator = True
        Me.sprBfLosses_Sheet1.Cells.Get(6, 8).CellType = NumberCellType30
        '
        'NumberCellType31
        '
        NumberCellType31.DecimalPlaces = 0
        NumberCellType31.MaximumValue = 99999999999999
        NumberCellType31.MinimumValue = -99999999999999
        NumberCellType31.ShowSeparator = True
        Me.sprBfLosses_Sheet1.Cells.Get(6, 9).CellType = NumberCellType31
        Me.sprBfLosses_Sheet1.Cells.Get(6, 9).Formula = "SUM(RC[-8],RC[-7],RC[-6],RC[-5],RC[-4],RC[-3],RC[-2],RC[-1])"
        Me.sprBfLosses_Sheet1.Cells.Get(6, 9).Value = 0.0R
        '
        'NumberCellType32
        '
        NumberCellType32.DecimalPlaces = 0
        NumberCellType32.MaximumValue = 99999999999999
        NumberCellType32.MinimumValue = -99999999999999
        NumberCellType32.ShowSeparator = True
        Me.sprBfLosses_Sheet1.Cells.Get(6, 10).CellType = NumberCellType32
        '
        'NumberCellType33
        '
        NumberCellType33.DecimalPlaces = 0
        NumberCellType33.MaximumValue = 99999999999999
        NumberCellType33.MinimumValue = -99999999999999
        NumberCellType33.ShowSeparator = True
        Me.sprBfLosses_Sheet1.Cells.Get(6, 11).CellType = NumberCellType33
        Me.sprBfLosses_Sheet1.Cells.Get(6, 11).Formula = "RC[-2]-RC[-1]"
        Me.sprBfLosses_Sheet1.Cells.Get(6, 11).Value = 0.0R
        '
        'NumberCellType34
        '
        NumberCellType34.DecimalPlaces = 0
        NumberCellType34.MaximumValue = 99999999999999
        NumberCellType34.MinimumValue = -99999999999999
        NumberCellType34.ShowSeparator = True
        Me.sprBfLosses_Sheet1.Cells.Get(6, 12).CellType = NumberCellType34
        '
        'sprBfLosses_Sheet1
        '
        Me.sprBfLosses_Sheet1.Cells.Get(7, 0).Value = "Allowance u/s 35(4)"
        '
        'NumberCellType35
        '
        NumberCellType35.DecimalPlaces = 0
        NumberCellType35.MaximumValue = 99999999999999
        NumberCellType35.MinimumValue = -99999999999999
        NumberCellType35.ShowSeparator = True
        Me.sprBfLosses_Sheet1.Cells.Get(7, 1).CellType = NumberCellType35
        '
        'NumberCellType36
        '
        NumberCellType36.DecimalPlaces = 0
        NumberCellType36.MaximumValue = 99999999999999
        NumberCellType36.MinimumValue = -99999999999999
        NumberCellType36.ShowSeparator = True
        Me.sprBfLosses_Sheet1.Cells.Get(7, 2).CellType = NumberCellType36
        '
        'NumberCellType37
        '
        NumberCellType37.DecimalPlaces = 0
        NumberCellType37.MaximumValue = 99999999999999
        NumberCellType37.MinimumValue = -99999999999999
        NumberCellType37.ShowSeparator = True
        Me.sprBfLosses_Sheet1.Cells.Get(7, 3).CellType = NumberCellType37
        '
        'NumberCellType38
        '
        NumberCellType38.DecimalPlaces = 0
        NumberCellType38.MaximumValue = 99999999999999
        NumberCellType38.MinimumValue = -99999999999999
        NumberCellType38.ShowSeparator = True
        Me.sprBfLosses_Sheet1.Cells.Get(7, 4).CellType = NumberCellType38
        '
        'NumberCellType39
        '
        NumberCellType39.DecimalPlaces = 0
        NumberCellType39.MaximumValue = 99999999999999
        NumberCellType39.MinimumValue = -99999999999999
        NumberCellType39.ShowSeparator = True
        Me.sprBfLosses_Sheet1.Cells.Get(7, 5).CellType = NumberCellType39
        '
        'NumberCellType40
        '
        NumberCellType40.DecimalPlaces = 0
        NumberCellType40.MaximumValue = 99999999999999
        NumberCellType40.MinimumValue = -99999999999999
        NumberCellType40.ShowSeparator = True
        Me.sprBfLosses_Sheet1.Cells.Get(7, 6).CellType = NumberCellType40
        '
        'NumberCellType41
        '
        NumberCellType41.DecimalPlaces = 0
        NumberCellType41.MaximumValue = 99999999999999
        NumberCellType41.MinimumValue = -99999999999999
        NumberCellType41.ShowSeparator = True
        Me.sprBfLosses_Sheet1.Cells.Get(7, 7).CellType = NumberCellType41
        '
        'NumberCellType42
        '
        NumberCellType42.DecimalPlaces = 0
        NumberCellType42.MaximumValue = 99999999999999
        NumberCellType42.MinimumValue = -99999999999999
        NumberCellType42.ShowSeparator = True
        Me.sprBfLosses_Sheet1.Cells.Get(7, 8).CellType = NumberCellType42
        '
        'NumberCellType43
        '
        NumberCellType43.DecimalPlaces = 0
        NumberCellType43.MaximumValue = 99999999999999
        NumberCellType43.MinimumValue = -99999999999999
        NumberCellType43.ShowSeparator = True
        Me.sprBfLosses_Sheet1.Cells.Get(7, 9).CellType = NumberCellType43
        Me.sprBfLosses_Sheet1.Cells.Get(7, 9).Formula = "SUM(RC[-8],RC[-7],RC[-6],RC[-5],RC[-4],RC[-3],RC[-2],RC[-1])"
        Me.sprBfLosses_Sheet1.Cells.Get(7, 9).Value = 0.0R
        '
        'NumberCellType44
        '
        NumberCellType44.DecimalPlaces = 0
        NumberCellType44.MaximumValue = 99999999999999
        NumberCellType44.MinimumValue = -99999999999999
        NumberCellType44.ShowSeparator = True
        Me.sprBfLosses_Sheet1.Cells.Get(7, 10).CellType = NumberCellType44
        '
        'NumberCellType45
        '
        NumberCellType45.DecimalPlaces = 0
        NumberCellType45.MaximumValue = 99999999999999
        NumberCellType45.MinimumValue = -99999999999999
        NumberCellType45.ShowSeparator = True
        Me.sprBfLosses_Sheet1.Cells.Get(7, 11).CellType = NumberCellType45
        Me.sprBfLosses_Sheet1.Cells.Get(7, 11).Formula = "RC[-2]-RC[-1]"
        Me.sprBfLosses_Sheet1.Cells.Get(7, 11).Value = 0.0R
        '
        'NumberCellType46
        '
        NumberCellType46.DecimalPlaces = 0
        NumberCellType46.MaximumValue = 99999999999999
        NumberCellType46.MinimumValue = -99999999999999
        NumberCellType46.ShowSeparator = True
        Me.sprBfLosses_Sheet1.Cells.Get(7, 12).CellType = NumberCellType46
        '
        'sprBfLosses_Sheet1
        '
        Me.sprBfLosses_Sheet1.Cells.Get(8, 0).Value = "STCG Taxable @ 15 %"
        '
        'NumberCellType47
        '
        NumberCellType47.DecimalPlaces = 0
        NumberCellType47.MaximumValue = 99999999999999
        NumberCellType47.MinimumValue = -99999999999999
        NumberCellType47.ShowSeparator = True
        Me.sprBfLosses_Sheet1.Cells.Get(8, 1).CellType = NumberCellType47
        '
        'NumberCellType48
        '
        NumberCellType48.DecimalPlaces = 0
        NumberCellType48.MaximumValue = 99999999999999
        NumberCellType48.MinimumValue = -99999999999999
        NumberCellType48.ShowSeparator = True
        Me.sprBfLosses_Sheet1.Cells.Get(8, 2).CellType = NumberCellType48
        '
        'NumberCellType49
        '
        NumberCellType49.DecimalPlaces = 0
        NumberCellType49.MaximumValue = 99999999999999
        NumberCellType49.MinimumValue = -99999999999999
        NumberCellType49.ShowSeparator = True
        Me.sprBfLosses_Sheet1.Cells.Get(8, 3).CellType = NumberCellType49
        '
        'NumberCellType50
        '
        NumberCellType50.DecimalPlaces = 0
        NumberCellType50.MaximumValue = 99999999999999
        NumberCellType50.MinimumValue = -99999999999999
        NumberCellType50.ShowSeparator = True
        Me.sprBfLosses_Sheet1.Cells.Get(8, 4).CellType = NumberCellType50
        '
        'NumberCellType51
        '
        NumberCellType51.DecimalPlaces = 0
        NumberCellType51.MaximumValue = 99999999999999
        NumberCellType51.MinimumValue = -99999999999999
        NumberCellType51.ShowSeparator = True
        Me.sprBfLosses_Sheet1.Cells.Get(8, 5).CellType = NumberCellType51
        '
        'NumberCellType52
        '
        NumberCellType52.DecimalPlaces = 0
        NumberCellType52.MaximumValue = 99999999999999
        NumberCellType52.MinimumValue = -99999999999999
        NumberCellType52.ShowSeparator = True
        Me.sprBfLosses_Sheet1.Cells.Get(8, 6).CellType = NumberCellType52
        '
        'NumberCellType53
        '
        NumberCellType53.DecimalPlaces = 0
        NumberCellType53.MaximumValue = 99999999999999
        NumberCellType53.MinimumValue = -99999999999999
        NumberCellType53.ShowSeparator = True
        Me.sprBfLosses_Sheet1.Cells.Get(8, 7).CellType = NumberCellType53
        '
        'NumberCellType54
        '
        NumberCellType54.DecimalPlaces = 0
        NumberCellType54.MaximumValue = 99999999999999
        NumberCellType54.MinimumValue = -99999999999999
        NumberCellType54.ShowSeparator = True
        Me.sprBfLosses_Sheet1.Cells.Get(8, 8).CellType = NumberCellType54
        '
        'NumberCellType55
        '
        NumberCellType55.DecimalPlaces = 0
        NumberCellType55.MaximumValue = 99999999999999
        NumberCellType55.MinimumValue = -99999999999999
        NumberCellType55.ShowSeparator = True
        Me.sprBfLosses_Sheet1.Cells.Get(8, 9).CellType = NumberCellType55
        Me.sprBfLosses_Sheet1.Cells.Get(8, 9).Formula = "SUM(RC[-8],RC[-7],RC[-6],RC[-5],RC[-4],RC[-3],RC[-2],RC[-1])"
        Me.sprBfLosses_Sheet1.Cells.Get(8, 9).Value = 0.0R
        '
        'NumberCellType56
        '
        NumberCellType56.DecimalPlaces = 0
        NumberCellType56.MaximumValue = 99999999999999
        NumberCellType56.MinimumValue = -99999999999999
        NumberCellType56.ShowSeparator = True
        Me.sprBfLosses_Sheet1.Cells.Get(8, 10).CellType = NumberCellType56
        '
        'NumberCellType57
        '
        NumberCellType57.DecimalPlaces = 0
        NumberCellType57.MaximumValue = 99999999999999
        NumberCellType57.MinimumValue = -99999999999999
        NumberCellType57.ShowSeparator = True
        Me.sprBfLosses_Sheet1.Cells.Get(8, 11).CellType = NumberCellType57
        Me.sprBfLosses_Sheet1.Cells.Get(8, 11).Formula = "RC[-2]-RC[-1]"
        Me.sprBfLosses_Sheet1.Cells.Get(8, 11).Value = 0.0R
        '
        'NumberCellType58
        '
        NumberCellType58.DecimalPlaces = 0
        NumberCellType58.MaximumValue = 99999999999999
        NumberCellType58.MinimumValue = -99999999999999
        NumberCellType58.ShowSeparator = True
        Me.sprBfLosses_Sheet1.Cells.Get(8, 12).CellType = NumberCellType58
        '
        'sprBfLosses_Sheet1
        '
        Me.sprBfLosses_Sheet1.Cells.Get(9, 0).Value = "STCG Taxable @ 30%"
        '
        'NumberCellType59
        '
        NumberCellType59.DecimalPlaces = 0
        NumberCellType59.MaximumValue = 99999999999999
        NumberCellType59.MinimumValue = -99999999999999
        NumberCellType59.ShowSeparator = True
        Me.sprBfLosses_Sheet1.Cells.Get(9, 1).CellType = NumberCellType59
        '
        'NumberCellType60
        '
        NumberCellType60.DecimalPlaces = 0
        NumberCellType60.MaximumValue = 99999999999999
        NumberCellType60.MinimumValue = -99999999999999
        NumberCellType60.ShowSeparator = True
        Me.sprBfLosses_Sheet1.Cells.Get(9, 2).CellType = NumberCellType60
        '
        'NumberCellType61
        '
        NumberCellType61.DecimalPlaces = 0
        NumberCellType61.MaximumValue = 99999999999999
        NumberCellType61.MinimumValue = -99999999999999
        NumberCellType61.ShowSeparator = True
        Me.sprBfLosses_Sheet1.Cells.Get(9, 3).CellType = NumberCellType61
        '
        'NumberCellType62
        '
        NumberCellType62.DecimalPlaces = 0
        NumberCellType62.MaximumValue = 99999999999999
        NumberCellType62.MinimumValue = -99999999999999
        NumberCellType62.ShowSeparator = True
        Me.sprBfLosses_Sheet1.Cells.Get(9, 4).CellType = NumberCellType62
        '
        'NumberCellType63
        '
        NumberCellType63.DecimalPlaces = 0
        NumberCellType63.MaximumValue = 99999999999999
        NumberCellType63.MinimumValue = -99999999999999
        NumberCellType63.ShowSeparator = True
        Me.sprBfLosses_Sheet1.Cells.Get(9, 5).CellType = NumberCellType63
        '
        'NumberCellType64
        '
        NumberCellType64.DecimalPlaces = 0
        NumberCellType64.MaximumValue = 99999999999999
        NumberCellType64.MinimumValue = -99999999999999
        NumberCellType64.ShowSeparator = True
        Me.sprBfLosses_Sheet1.Cells.Get(9, 6).CellType = NumberCellType64
        '
        'NumberCellType65
        '
        NumberCellType65.DecimalPlaces = 0
        NumberCellType65.MaximumValue = 99999999999999
        NumberCellType65.MinimumValue = -99999999999999
        NumberCellType65.ShowSeparator = True
        Me.sprBfLosses_Sheet1.Cells.Get(9, 7).CellType = NumberCellType65
        '
        'NumberCellType66
        '
        NumberCellType66.DecimalPlaces = 0
        NumberCellType66.MaximumValue = 99999999999999
        NumberCellType66.MinimumValue = -99999999999999
        NumberCellType66.ShowSeparator = True
        Me.sprBfLosses_Sheet1.Cells.Get(9, 8).CellType = NumberCellType66
        '
        'NumberCellType67
        '
        NumberCellType67.DecimalPlaces = 0
        NumberCellType67.MaximumValue = 99999999999999
        NumberCellType67.MinimumValue = -99999999999999
        NumberCellType67.ShowSeparator = True
        Me.sprBfLosses_Sheet1.Cells.Get(9, 9).CellType = NumberCellType67
        Me.sprBfLosses_Sheet1.Cells.Get(9, 9).Formula = "SUM(RC[-8],RC[-7],RC[-6],RC[-5],RC[-4],RC[-3],RC[-2],RC[-1])"
        Me.sprBfLosses_Sheet1.Cells.Get(9, 9).Value = 0.0R
        '
        'NumberCellType68
        '
        NumberCellType68.DecimalPlaces = 0
        NumberCellType68.MaximumValue = 99999999999999
        NumberCellType68.MinimumValue = -99999999999999
        NumberCellType68.ShowSeparator = True
        Me.sprBfLosses_Sheet1.Cells.Get(9, 10).CellType = NumberCellType68
        '
        'NumberCellType69
        '
        NumberCellType69.DecimalPlaces = 0
        NumberCellType69.MaximumValue = 99999999999999
        NumberCellType69.MinimumValue = -99999999999999
        NumberCellType69.ShowSeparator = True
        Me.sprBfLosses_Sheet1.Cells.Get(9, 11).CellType = NumberCellType69
        Me.sprBfLosses_Sheet1.Cells.Get(9, 11).Formula = "RC[-2]-RC[-1]"
        Me.sprBfLosses_Sheet1.Cells.Get(9, 11).Value = 0.0R
        '
        'NumberCellType70
        '
        NumberCellType70.DecimalPlaces = 0
        NumberCellType70.MaximumValue = 99999999999999
        NumberCellType70.MinimumValue = -99999999999999
        NumberCellType70.ShowSeparator = True
        Me.sprBfLosses_Sheet1.Cells.Get(9, 12).CellType = NumberCellType70
        '
        'sprBfLosses_Sheet1
        '
        Me.sprBfLosses_Sheet1.Cells.Get(10, 0).Value = "STCG Taxable @ Normal Rates"
        '
        'NumberCellType71
        '
        NumberCellType71.DecimalPlaces = 0
        NumberCellType71.MaximumValue = 99999999999999
        NumberCellType71.MinimumValue = -99999999999999
        NumberCellType71.ShowSeparator = True
        Me.sprBfLosses_Sheet1.Cells.Get(10, 1).CellType = NumberCellType71
        '
        'NumberCellType72
        '
        NumberCellType72.DecimalPlaces = 0
        NumberCellType72.MaximumValue = 99999999999999
        NumberCellType72.MinimumValue = -99999999999999
        NumberCellType72.ShowSeparator = True
        Me.sprBfLosses_Sheet1.Cells.Get(10, 2).CellType = NumberCellType72
        '
        'NumberCellType73
        '
        NumberCellType73.DecimalPlaces = 0
        NumberCellType73.MaximumValue = 99999999999999
        NumberCellType73.MinimumValue = -99999999999999
        NumberCellType73.ShowSeparator = True
        Me.sprBfLosses_Sheet1.Cells.Get(10, 3).CellType = NumberCellType73
        '
        'NumberCellType74
        '
        NumberCellType74.DecimalPlaces = 0
        NumberCellType74.MaximumValue = 99999999999999
        NumberCellType74.MinimumValue = -99999999999999
        NumberCellType74.ShowSeparator = True
        Me.sprBfLosses_Sheet1.Cells.Get(10, 4).CellType = NumberCellType74
        '
        'NumberCellType75
        '
        NumberCellType75.DecimalPlaces = 0
        NumberCellType75.MaximumValue = 99999999999999
        NumberCellType75.MinimumValue = -99999999999999
        NumberCellType75.ShowSeparator = True
        Me.sprBfLosses_Sheet1.Cells.Get(10, 5).CellType = NumberCellType75
        '
        'NumberCellType76
        '
        NumberCellType76.DecimalPlaces = 0
        NumberCellType76.MaximumValue = 99999999999999
        NumberCellType76.MinimumValue = -99999999999999
        NumberCellType76.ShowSeparator = True
        Me.sprBfLosses_Sheet1.Cells.Get(10, 6).CellType = NumberCellType76
        '
        'NumberCellType77
        '
        NumberCellType77.DecimalPlaces = 0
        NumberCellType77.MaximumValue = 99999999999999
        NumberCellType77.MinimumValue = -99999999999999
        NumberCellType77.ShowSeparator = True
        Me.sprBfLosses_Sheet1.Cells.Get(10, 7).CellType = NumberCellType77
        '
        'NumberCellType78
        '
        NumberCellType78.DecimalPlaces = 0
        NumberCellType78.MaximumValue = 99999999999999
        NumberCellType78.MinimumValue = -99999999999999
        NumberCellType78.ShowSeparator = True
        Me.sprBfLosses_Sheet1.Cells.Get(10, 8).CellType = NumberCellType78
        '
        'NumberCellType79
        '
        NumberCellType79.DecimalPlaces = 0
        NumberCellType79.MaximumValue = 99999999999999
        NumberCellType79.MinimumValue = -99999999999999
        NumberCellType79.ShowSeparator = True
        Me.sprBfLosses_Sheet1.Cells.Get(10, 9).CellType = NumberCellType79
        Me.sprBfLosses_Sheet1.Cells.Get(10, 9).Formula = "SUM(RC[-8],RC[-7],RC[-6],RC[-5],RC[-4],RC[-3],RC[-2],RC[-1])"
        Me.sprBfLosses_Sheet1.Cells.Get(10, 9).Value = 0.0R
        '
        'NumberCellType80
        '
        NumberCellType80.DecimalPlaces = 0
        NumberCellType80.MaximumValue = 99999999999999
        NumberCellType80.MinimumValue = -99999999999999
        NumberCellType80.ShowSeparator = True
        Me.sprBfLosses_Sheet1.Cells.Get(10, 10).CellType = NumberCellType80
        '
        'NumberCellType81
        '
        NumberCellType81.DecimalPlaces = 0
        NumberCellType81.MaximumValue = 99999999999999
        NumberCellType81.MinimumValue = -99999999999999
        NumberCellType81.ShowSeparator = True
        Me.sprBfLosses_Sheet1.Cells.Get(10, 11).CellType = NumberCellType81
        Me.sprBfLosses_Sheet1.Cells.Get(10, 11).Formula = "RC[-2]-RC[-1]"
        Me.sprBfLosses_Sheet1.Cells.Get(10, 11).Value = 0.0R
        '
        'NumberCellType82
        '
        NumberCellType82.DecimalPlaces = 0
        NumberCellType82.MaximumValue = 99999999999999
        NumberCellType82.MinimumValue = -99999999999999
        NumberCellType82.ShowSeparator = True
        Me.sprBfLosses_Sheet1.Cells.Get(10, 12).CellType = NumberCellType82
        '
        'sprBfLosses_Sheet1
        '
        Me.sprBfLosses_Sheet1.Cells.Get(11, 0).Value = "LTCG Taxable @10%"
        '
        'NumberCellType83
        '
        NumberCellType83.DecimalPlaces = 0
        NumberCellType83.MaximumValue = 99999999999999
        NumberCellType83.MinimumValue = -99999999999999
        NumberCellType83.ShowSeparator = True
        Me.sprBfLosses_Sheet1.Cells.Get(11, 1).CellType = NumberCellType83
        '
        'NumberCellType84
        '
        NumberCellType84.DecimalPlaces = 0
        NumberCellType84.MaximumValue = 99999999999999
        NumberCellType84.MinimumValue = -99999999999999
        NumberCellType84.ShowSeparator = True
        Me.sprBfLosses_Sheet1.Cells.Get(11, 2).CellType = NumberCellType84
        '
        'NumberCellType85
        '
        NumberCellType85.DecimalPlaces = 0
        NumberCellType85.MaximumValue = 99999999999999
        NumberCellType85.MinimumValue = -99999999999999
        NumberCellType85.ShowSeparator = True
        Me.sprBfLosses_Sheet1.Cells.Get(11, 3).CellType = NumberCellType85
        '
        'NumberCellType86
        '
        NumberCellType86.DecimalPlaces = 0
        NumberCellType86.MaximumValue = 99999999999999
        NumberCellType86.MinimumValue = -99999999999999
        NumberCellType86.ShowSeparator = True
        Me.sprBfLosses_Sheet1.Cells.Get(11, 4).CellType = NumberCellType86
        '
        'NumberCellType1
        '
        NumberCellType1.DecimalPlaces = 0
        NumberCellType1.MaximumValue = 99999999999999
        NumberCellType1.MinimumValue = -99999999999999
        NumberCellType1.ShowSeparator = True
        Me.sprBfLosses_Sheet1.Cells.Get(11, 5).CellType = NumberCellType1
        '
        'NumberCellType2
        '
        NumberCellType2.DecimalPlaces = 0
        NumberCellType2.MaximumValue = 99999999999999
        NumberCellType2.MinimumValue = -99999999999999
        NumberCellType2.ShowSeparator = True
        Me.sprBfLosses_Sheet1.Cells.Get(11, 6).CellType = NumberCellType2
        '
        'NumberCellType94
        '
        NumberCellType94.DecimalPlaces = 0
        NumberCellType94.MaximumValue = 99999999999999
        NumberCellType94.MinimumValue = -99999999999999
        NumberCellType94.ShowSeparator = True
        Me.sprBfLosses_Sheet1.Cells.Get(11, 7).CellType = NumberCellType94
        '
        'NumberCellType95
        '
        NumberCellType95.DecimalPlaces = 0
        NumberCellType95.MaximumValue = 99999999999999
        NumberCellType95.MinimumValue = -99999999999999
        NumberCellType95.ShowSeparator = True
        Me.sprBfLosses_Sheet1.Cells.Get(11, 8).CellType = NumberCellType95
        '
        'NumberCellType96
        '
        NumberCellType96.DecimalPlaces = 0
        NumberCellType96.MaximumValue = 99999999999999
        NumberCellType96.MinimumValue = -99999999999999
        NumberCellType96.ShowSeparator = True
        Me.sprBfLosses_Sheet1.Cells.Get(11, 9).CellType = NumberCellType96
        Me.sprBfLosses_Sheet1.Cells.Get(11, 9).Formula = "SUM(RC[-8],RC[-7],RC[-6],RC[-5],RC[-4],RC[-3],RC[-2],RC[-1])"
        Me.sprBfLosses_Sheet1.Cells.Get(11, 9).Value = 0.0R
        '
        'NumberCellType97
        '
        NumberCellType97.DecimalPlaces = 0
        NumberCellType97.MaximumValue = 99999999999999
        NumberCellType97.MinimumValue = -99999999999999
        NumberCellType97.ShowSeparator = True
        Me.sprBfLosses_Sheet1.Cells.Get(11, 10).CellType = NumberCellType97
        '
        'NumberCellType98
        '
        NumberCellType98.DecimalPlaces = 0
        NumberCellType98.MaximumValue = 99999999999999
        NumberCellType98.MinimumValue = -99999999999999
        NumberCellType98.ShowSeparator = True
        Me.sprBfLosses_Sheet1.Cells.Get(11, 11).CellType = NumberCellType98
        Me.sprBfLosses_Sheet1.Cells.Get(11, 11).Formula = "RC[-2]-RC[-1]"
        Me.sprBfLosses_Sheet1.Cells.Get(11, 11).Value = 0.0R
        '
        'NumberCellType99
        '
        NumberCellType99.DecimalPlaces = 0
        NumberCellType99.MaximumValue = 99999999999999
        NumberCellType99.MinimumValue = -99999999999999
        NumberCellType99.ShowSeparator = True
        Me.sprBfLosses_Sheet1.Cells.Get(11, 12).CellType = NumberCellType99
        '
        'sprBfLosses_Sheet1
        '
        Me.sprBfLosses_Sheet1.Cells.Get(12, 0).Value = "LTCG Taxable @20%"
        '
        'NumberCellType100
        '
        NumberCellType100.DecimalPlaces = 0
        NumberCellType100.MaximumValue = 99999999999999
        NumberCellType100.MinimumValue = -99999999999999
        Me.sprBfLosses_Sheet1.Cells.Get(12, 1).CellType = NumberCellType100
        '
        'NumberCellType101
        '
        NumberCellType101.DecimalPlaces = 0
        NumberCellType101.MaximumValue = 99999999999999
        NumberCellType101.MinimumValue = -99999999999999
        Me.sprBfLosses_Sheet1.Cells.Get(12, 2).CellType = NumberCellType101
        '
        'NumberCellType102
        '
        NumberCellType102.DecimalPlaces = 0
        NumberCellType102.MaximumValue = 99999999999999
        NumberCellType102.MinimumValue = -99999999999999
        Me.sprBfLosses_Sheet1.Cells.Get(12, 3).CellType = NumberCellType102
        '
        'NumberCellType103
        '
        NumberCellType103.DecimalPlaces = 0
        NumberCellType103.MaximumValue = 99999999999999
        NumberCellType103.MinimumValue = -99999999999999
        Me.sprBfLosses_Sheet1.Cells.Get(12, 4).CellType = NumberCellType103
        '
        'NumberCellType104
        '
        NumberCellType104.DecimalPlaces = 0
        NumberCellType104.MaximumValue = 99999999999999
        NumberCellType104.MinimumValue = -99999999999999
        Me.sprBfLosses_Sheet1.Cells.Get(12, 5).CellType = NumberCellType104
        '
        'NumberCellType105
        '
        NumberCellType105.DecimalPlaces = 0
        NumberCellType105.MaximumValue = 99999999999999
        NumberCellType105.MinimumValue = -99999999999999
        Me.sprBfLosses_Sheet1.Cells.Get(12, 6).CellType = NumberCellType105
        '
        'NumberCellType106
        '
        NumberCellType106.DecimalPlaces = 0
        NumberCellType106.MaximumValue = 99999999999999
        NumberCellType106.MinimumValue = -99999999999999
        Me.sprBfLosses_Sheet1.Cells.Get(12, 7).CellType = NumberCellType106
        '
        'NumberCellType107
        '
        NumberCellType107.DecimalPlaces = 0
        NumberCellType107.MaximumValue = 99999999999999
        NumberCellType107.MinimumValue = -99999999999999
        Me.sprBfLosses_Sheet1.Cells.Get(12, 8).CellType = NumberCellType107
        '
        'NumberCellType108
        '
        NumberCellType108.DecimalPlaces = 0
        NumberCellType108.MaximumValue = 99999999999999
        NumberCellType108.MinimumValue = -99999999999999
        Me.sprBfLosses_Sheet1.Cells.Get(12, 9).CellType = NumberCellType108
        Me.sprBfLosses_Sheet1.Cells.Get(12, 9).Formula = "SUM(RC[-8],RC[-7],RC[-6],RC[-5],RC[-4],RC[-3],RC[-2],RC[-1])"
        Me.sprBfLosses_Sheet1.Cells.Get(12, 9).Value = 0.0R
        '
        'NumberCellType109
        '
        NumberCellType109.DecimalPlaces = 0
        NumberCellType109.MaximumValue = 99999999999999
        NumberCellType109.MinimumValue = -99999999999999
        Me.sprBfLosses_Sheet1.Cells.Get(12, 10).CellType = NumberCellType109
        '
        'NumberCellType110
        '
        NumberCellType110.DecimalPlaces = 0
        NumberCellType110.MaximumValue = 99999999999999
        NumberCellType110.MinimumValue = -99999999999999
        Me.sprBfLosses_Sheet1.Cells.Get(12, 11).CellType = NumberCellType110
        Me.sprBfLosses_Sheet1.Cells.Get(12, 11).Formula = "RC[-2]-RC[-1]"
        Me.sprBfLosses_Sheet1.Cells.Get(12, 11).Value = 0.0R
        '
        'sprBfLosses_Sheet1
        '
        Me.sprBfLosses_Sheet1.Cells.Get(12, 12).BackColor = System.Drawing.Color.Transparent
        '
        'NumberCellType111
        '
        NumberCellType111.DecimalPlaces = 0
        NumberCellType111.MaximumValue = 99999999999999
        NumberCellType111.MinimumValue = -99999999999999
        Me.sprBfLosses_Sheet1.Cells.Get(12, 12).CellType = NumberCellType111
        '
        'sprBfLosses_Sheet1
        '
        Me.sprBfLosses_Sheet1.Cells.Get(13, 0).BackColor = System.Drawing.Color.Transparent
        Me.sprBfLosses_Sheet1.Cells.Get(13, 0).Locked = True
        Me.sprBfLosses_Sheet1.Cells.Get(13, 0).Value = "Owning Race Horses Loss"
        '
        'sprBfLosses_Sheet1
        '
        Me.sprBfLosses_Sheet1.Cells.Get(13, 1).BackColor = System.Drawing.Color.Transparent
        '
        'NumberCellType112
        '
        NumberCellType112.DecimalPlaces = 0
        NumberCellType112.MaximumValue = 99999999999999
        NumberCellType112.MinimumValue = -99999999999999
        Me.sprBfLosses_Sheet1.Cells.Get(13, 1).CellType = NumberCellType112
        '
        'sprBfLosses_Sheet1
        '
        Me.sprBfLosses_Sheet1.Cells.Get(13, 1).Locked = True
        Me.sprBfLosses_Sheet1.Cells.Get(13, 2).BackColor = System.Drawing.Color.Transparent
        '
        'NumberCellType113
        '
        NumberCellType113.DecimalPlaces = 0
        NumberCellType113.MaximumValue = 99999999999999
        NumberCellType113.MinimumValue = -99999999999999
        Me.sprBfLosses_Sheet1.Cells.Get(13, 2).CellType = NumberCellType113
        '
        'sprBfLosses_Sheet1
        '
        Me.sprBfLosses_Sheet1.Cells.Get(13, 2).Locked = True
        Me.sprBfLosses_Sheet1.Cells.Get(13, 3).BackColor = System.Drawing.Color.Transparent
        '
        'NumberCellType114
        '
        NumberCellType114.DecimalPlaces = 0
        NumberCellType114.MaximumValue = 99999999999999
        NumberCellType114.MinimumValue = -99999999999999
        Me.sprBfLosses_Sheet1.Cells.Get(13, 3).CellType = NumberCellType114
        '
        'sprBfLosses_Sheet1
        '
        Me.sprBfLosses_Sheet1.Cells.Get(13, 3).Locked = True
        Me.sprBfLosses_Sheet1.Cells.Get(13, 4).BackColor = System.Drawing.Color.Transparent
        '
        'NumberCellType115
        '
        NumberCellType115.DecimalPlaces = 0
        NumberCellType115.MaximumValue = 99999999999999
        NumberCellType115.MinimumValue = -99999999999999
        Me.sprBfLosses_Sheet1.Cells.Get(13, 4).CellType = NumberCellType115
        '
        'sprBfLosses_Sheet1
        '
        Me.sprBfLosses_Sheet1.Cells.Get(13, 4).Locked = True
        '
        'NumberCellType116
        '
        NumberCellType116.DecimalPlaces = 0
        NumberCellType116.MaximumValue = 99999999999999
        NumberCellType116.MinimumValue = -99999999999999
        Me.sprBfLosses_Sheet1.Cells.Get(13, 5).CellType = NumberCellType116
        '
        'NumberCellType117
        '
        NumberCellType117.DecimalPlaces = 0
        NumberCellType117.MaximumValue = 99999999999999
        NumberCellType117.MinimumValue = -99999999999999
        Me.sprBfLosses_Sheet1.Cells.Get(13, 6).CellType = NumberCellType117
        '
        'NumberCellType118
        '
        NumberCellType118.DecimalPlaces = 0
        NumberCellType118.MaximumValue = 99999999999999
        NumberCellType118.MinimumValue = -99999999999999
        Me.sprBfLosses_Sheet1.Cells.Get(13, 7).CellType = NumberCellType118
        '
        'NumberCellType119
        '
        NumberCellType119.DecimalPlaces = 0
        NumberCellType119.MaximumValue = 99999999999999
        NumberCellType119.MinimumValue = -99999999999999
        Me.sprBfLosses_Sheet1.Cells.Get(13, 8).CellType = NumberCellType119
        '
        'NumberCellType120
        '
        NumberCellType120.DecimalPlaces = 0
        NumberCellType120.MaximumValue = 99999999999999
        NumberCellType120.MinimumValue = -99999999999999
        Me.sprBfLosses_Sheet1.Cells.Get(13, 9).CellType = NumberCellType120
        Me.sprBfLosses_Sheet1.Cells.Get(13, 9).Formula = "SUM(RC[-8],RC[-7],RC[-6],RC[-5],RC[-4],RC[-3],RC[-2],RC[-1])"
        Me.sprBfLosses_Sheet1.Cells.Get(13, 9).Value = 0.0R
        '
        'NumberCellType121
        '
        NumberCellType121.DecimalPlaces = 0
        NumberCellType121.MaximumValue = 99999999999999
        NumberCellType121.MinimumValue = -99999999999999
        Me.sprBfLosses_Sheet1.Cells.Get(13, 10).CellType = NumberCellType121
        '
        'NumberCellType122
        '
        NumberCellType122.DecimalPlaces = 0
        NumberCellType122.MaximumValue = 99999999999999
        NumberCellType122.MinimumValue = -99999999999999
        Me.sprBfLosses_Sheet1.Cells.Get(13, 11).CellType = NumberCellType122
        Me.sprBfLosses_Sheet1.Cells.Get(13, 11).Formula = "RC[-2]-RC[-1]"
        Me.sprBfLosses_Sheet1.Cells.Get(13, 11).Value = 0.0R
        '
        'sprBfLosses_Sheet1
        '
        Me.sprBfLosses_Sheet1.Cells.Get(13, 12).BackColor = System.Drawing.Color.Transparent
        '
        'NumberCellType123
        '
        NumberCellType123.DecimalPlaces = 0
        NumberCellType123.MaximumValue = 99999999999999
        NumberCellType123.MinimumValue = -99999999999999
        Me.sprBfLosses_Sheet1.Cells.Get(13, 12).CellType = NumberCellType123
        '
        'sprBfLosses_Sheet1
        '
        '
        'TextCellType17
        '
        Me.sprBfLosses_Sheet1.Cells.Get(14, 0).CellType = TextCellType17
        Me.sprBfLosses_Sheet1.Cells.Get(14, 0).Value = "Specified Business Loss"
        Me.sprBfLosses_Sheet1.Cells.Get(14, 9).Formula = "SUM(RC[-8],RC[-7],RC[-6],RC[-5],RC[-4],RC[-3],RC[-2],RC[-1])"
        Me.sprBfLosses_Sheet1.Cells.Get(14, 9).Value = 0.0R
        Me.sprBfLosses_Sheet1.Cells.Get(14, 11).Formula = "RC[-2]-RC[-1]"
        Me.sprBfLosses_Sheet1.Cells.Get(14, 11).Value = 0.0R
        '
        'sprBfLosses_Sheet1
        '
        '
        'TextCellType18
        '
        Me.sprBfLosses_Sheet1.Cells.Get(15, 0).CellType = TextCellType18
        Me.sprBfLosses_Sheet1.Cells.Get(15, 0).Value = "STCG Pass Through Income"
        Me.sprBfLosses_Sheet1.Cells.Get(15, 9).Formula = "SUM(RC[-8],RC[-7],RC[-6],RC[-5],RC[-4],RC[-3],RC[-2],RC[-1])"
        Me.sprBfLosses_Sheet1.Cells.Get(15, 9).Value = 0.0R
        Me.sprBfLosses_Sheet1.Cells.Get(15, 11).Formula = "RC[-2]-RC[-1]"
        Me.sprBfLosses_Sheet1.Cells.Get(15, 11).Value = 0.0R
        '
        'sprBfLosses_Sheet1
        '
        '
        'TextCellType19
        '
        Me.sprBfLosses_Sheet1.Cells.Get(16, 0).CellType = TextCellType19
        Me.sprBfLosses_Sheet1.Cells.Get(16, 0).Value = "LTCG Pass Through Income"
        Me.sprBfLosses_Sheet1.Cells.Get(16, 9).Formula = "SUM(RC[-8],RC[-7],RC[-6],RC[-5],RC[-4],RC[-3],RC[-2],RC[-1])"
        Me.sprBfLosses_Sheet1.Cells.Get(16, 9).Value = 0.0R
        Me.sprBfLosses_Sheet1.Cells.Get(16, 11).Formula = "RC[-2]-RC[-1]"
        Me.sprBfLosses_Sheet1.Cells.Get(16, 11).Value = 0.0R
        '
        'sprBfLosses_Sheet1
        '
        '
        'TextCellType20
        '
        Me.sprBfLosses_Sheet1.Cells.Get(17, 0).CellType = TextCellType20
        Me.sprBfLosses_Sheet1.Cells.Get(17, 0).ForeColor = System.Drawing.Color.Maroon
        Me.sprBfLosses_Sheet1.Cells.Get(17, 0).Value = "STCG Taxable @20%"
        Me.sprBfLosses_Sheet1.Cells.Get(17, 1).BackColor = System.Drawing.Color.White
        Me.sprBfLosses_Sheet1.Cells.Get(17, 2).BackColor = System.Drawing.Color.White
        Me.sprBfLosses_Sheet1.Cells.Get(17, 3).BackColor = System.Drawing.Color.White
        Me.sprBfLosses_Sheet1.Cells.Get(17, 4).BackColor = System.Drawing.Color.White
        Me.sprBfLosses_Sheet1.Cells.Get(17, 5).BackColor = System.Drawing.Color.White
        Me.sprBfLosses_Sheet1.Cells.Get(17, 6).BackColor = System.Drawing.Color.White
        Me.sprBfLosses_Sheet1.Cells.Get(17, 7).BackColor = System.Drawing.Color.White
        Me.sprBfLosses_Sheet1.Cells.Get(17, 8).BackColor = System.Drawing.Color.White
        Me.sprBfLosses_Sheet1.Cells.Get(17, 9).Formula = "SUM(RC[-8],RC[-7],RC[-6],RC[-5],RC[-4],RC[-3],RC[-2],RC[-1])"
        Me.sprBfLosses_Sheet1.Cells.Get(17, 9).Value = 0.0R
        Me.sprBfLosses_Sheet1.Cells.Get(17, 11).Formula = "RC[-2]-RC[-1]"
        Me.sprBfLosses_Sheet1.Cells.Get(17, 11).Value = 0.0R
        Me.sprBfLosses_Sheet1.Cells.Get(17, 12).BackColor = System.Drawing.Color.White
        '
        'sprBfLosses_Sheet1
        '
        Me.sprBfLosses_Sheet1.Cells.Get(18, 0).ForeColor = System.Drawing.Color.Maroon
        Me.sprBfLosses_Sheet1.Cells.Get(18, 0).Value = "LTCG Taxable @12.5%"
        Me.sprBfLosses_Sheet1.Cells.Get(18, 9).Formula = "SUM(RC[-8],RC[-7],RC[-6],RC[-5],RC[-4],RC[-3],RC[-2],RC[-1])"
        Me.sprBfLosses_Sheet1.Cells.Get(18, 9).Value = 0.0R
        Me.sprBfLosses_Sheet1.Cells.Get(18, 11).Formula = "RC[-2]-RC[-1]"
        Me.sprBfLosses_Sheet1.Cells.Get(18, 11).Value = 0.0R
        '
        'sprBfLosses_Sheet1
        '
        '
        'TextCellType21
        '
        Me.sprBfLosses_Sheet1.Cells.Get(19, 0).CellType = TextCellType21
        Me.sprBfLosses_Sheet1.Cells.Get(19, 0).Value = "Total"
        Me.sprBfLosses_Sheet1.Cells.Get(19, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprBfLosses_Sheet1.Cells.Get(19, 1).Formula = "SUM(R[-16]C:R[-1]C)"
        Me.sprBfLosses_Sheet1.Cells.Get(19, 1).Value = 0.0R
        Me.sprBfLosses_Sheet1.Cells.Get(19, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprBfLosses_Sheet1.Cells.Get(19, 2).Formula = "SUM(R[-16]C:R[-1]C)"
        Me.sprBfLosses_Sheet1.Cells.Get(19, 2).Value = 0.0R
        Me.sprBfLosses_Sheet1.Cells.Get(19, 3).Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprBfLosses_Sheet1.Cells.Get(19, 3).Formula = "SUM(R[-16]C:R[-1]C)"
        Me.sprBfLosses_Sheet1.Cells.Get(19, 3).Value = 0.0R
        Me.sprBfLosses_Sheet1.Cells.Get(19, 4).Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprBfLosses_Sheet1.Cells.Get(19, 4).Formula = "SUM(R[-16]C:R[-1]C)"
        Me.sprBfLosses_Sheet1.Cells.Get(19, 4).Value = 0.0R
        Me.sprBfLosses_Sheet1.Cells.Get(19, 5).Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprBfLosses_Sheet1.Cells.Get(19, 5).Formula = "SUM(R[-16]C:R[-1]C)"
        Me.sprBfLosses_Sheet1.Cells.Get(19, 5).Value = 0.0R
        Me.sprBfLosses_Sheet1.Cells.Get(19, 6).Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprBfLosses_Sheet1.Cells.Get(19, 6).Formula = "SUM(R[-16]C:R[-1]C)"
        Me.sprBfLosses_Sheet1.Cells.Get(19, 6).Value = 0.0R
        Me.sprBfLosses_Sheet1.Cells.Get(19, 7).Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprBfLosses_Sheet1.Cells.Get(19, 7).Formula = "SUM(R[-16]C:R[-1]C)"
        Me.sprBfLosses_Sheet1.Cells.Get(19, 7).Value = 0.0R
        Me.sprBfLosses_Sheet1.Cells.Get(19, 8).Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprBfLosses_Sheet1.Cells.Get(19, 8).Formula = "SUM(R[-16]C:R[-1]C)"
        Me.sprBfLosses_Sheet1.Cells.Get(19, 8).Value = 0.0R
        Me.sprBfLosses_Sheet1.Cells.Get(19, 10).Formula = "SUM(R[-16]C:R[-1]C)"
        Me.sprBfLosses_Sheet1.Cells.Get(19, 10).Value = 0.0R
        Me.sprBfLosses_Sheet1.Cells.Get(19, 11).Formula = "SUM(R[-16]C:R[-1]C)"
        Me.sprBfLosses_Sheet1.Cells.Get(19, 11).Value = 0.0R
        Me.sprBfLosses_Sheet1.Cells.Get(19, 12).Formula = "SUM(R[-16]C:R[-1]C)"

    End Sub

End Class
