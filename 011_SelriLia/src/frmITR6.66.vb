' Copies the entries of one input sheet into named text objects of the Crystal Reports document
' held in ReportToPreview, before that report is previewed. Every read uses column YCor and a
' fixed row, and each value is handed to SetCrText together with the name of the target report
' object. Choice rows, such as the accounting method and the yes/no questions, are matched against
' exact cell text. When one matches, a marker character goes into the matching object instead of
' the cell's content. Amount rows pass the cell Value straight through. Every step reads the
' report from ReportToPreview and stores it back there, so that field has to be set before this
' method is called.
Imports CrystalDecisions.CrystalReports.Engine

Partial Public Class frmITR6
    Inherits Form

    ''' <summary>
    ''' Fills the report from sprOI_Sheet1 rows 0 through 92. Rows 3, 8, 15, 34, 38, 50, 61, 68, 76
    ''' and 84 are left out of the mapping and are never read.
    ''' </summary>
    Private Sub PreviewPartAOI()
        ' Under On Error Resume Next, a failing statement is skipped and the next one runs. An
        ' error on one field therefore leaves that field unset while the rest still get filled. No
        ' error reaches the caller, and nothing signals that a field was missed.
        On Error Resume Next

        ' Column index shared by every cell read below. Changing it moves all fields to another
        ' column at once, while the first index of Cells picks the row.
        Dim YCor As Integer = 4

        ' Working reference for the three-step pattern each block repeats: take ReportToPreview,
        ' pass it to SetCrText with an object name and a value, then assign it back. New fields
        ' should follow the same pattern so that the write-back step is kept.
        Dim rptSeaIta As ReportDocument

        ' Both tests read the same cell, so at most one of txtMercantile and txtCash gets the
        ' marker. Text matching neither, such as an empty cell, leaves both unmarked. Example:
        ' "Cash" skips this block and marks only txtCash below.
        If sprOI_Sheet1.Cells(0, YCor).Text = "Mercantile" Then 'Method of Accounting
            rptSeaIta = ReportToPreview
            ' The value written is the same single marker character used by every choice field,
            ' not the cell text.
            SetCrText(rptSeaIta, "txtMercantile", "ü")
            ReportToPreview = rptSeaIta
        End If

        If sprOI_Sheet1.Cells(0, YCor).Text = "Cash" Then 'Method of Accounting
            rptSeaIta = ReportToPreview
            SetCrText(rptSeaIta, "txtCash", "ü")
            ReportToPreview = rptSeaIta
        End If

        ' Same exact-text rule for row 1: "Yes" marks txtMethoOfAccountingYes, "No" marks
        ' txtMethoOfAccountingNo, and anything else marks neither.
        If sprOI_Sheet1.Cells(1, YCor).Text = "Yes" Then 'method of accounting changed from the preceding year
            rptSeaIta = ReportToPreview
            SetCrText(rptSeaIta, "txtMethoOfAccountingYes", "ü")
            ReportToPreview = rptSeaIta
        End If
        If sprOI_Sheet1.Cells(1, YCor).Text = "No" Then 'method of accounting changed from the preceding year
            rptSeaIta = ReportToPreview
            SetCrText(rptSeaIta, "txtMethoOfAccountingNo", "ü")
            ReportToPreview = rptSeaIta
        End If

        'Effect on Net Income (Deficit) after cumulative adjustment on account of change in method of accounting on the current year's profit of retained income on the current year's profit or (loss)"
        rptSeaIta = ReportToPreview
        ' Unlike the choice rows, row 2 is not tested. The cell's Value goes to the report as it
        ' is, whatever its type or emptiness.
        SetCrText(rptSeaIta, "txtEffectOnPLFromAccountingStandard", sprOI_Sheet1.Cells(2, YCor).Value)
        ReportToPreview = rptSeaIta

        ' Each branch writes the cell's own text to txtOthRawMaterial, so the chain acts as a
        ' filter. "1", "2" or "3" is copied through, and any other text, including an empty cell,
        ' leaves the object untouched. Example: "2" puts "2" in the report, while "4" puts
        ' nothing.
        If sprOI_Sheet1.Cells(4, YCor).Text = "1" Then 'reason
            rptSeaIta = ReportToPreview
            SetCrText(rptSeaIta, "txtOthRawMaterial", sprOI_Sheet1.Cells(4, YCor).Text)
            ReportToPreview = rptSeaIta
        ElseIf sprOI_Sheet1.Cells(4, YCor).Text = "2" Then 'reason
            rptSeaIta = ReportToPreview
            SetCrText(rptSeaIta, "txtOthRawMaterial", sprOI_Sheet1.Cells(4, YCor).Text)
            ReportToPreview = rptSeaIta
        ElseIf sprOI_Sheet1.Cells(4, YCor).Text = "3" Then 'reason
            rptSeaIta = ReportToPreview
            SetCrText(rptSeaIta, "txtOthRawMaterial", sprOI_Sheet1.Cells(4, YCor).Text)
            ReportToPreview = rptSeaIta
        End If

        ' Same filter for row 5, into txtOthFinishedGoods: only "1", "2" or "3" reaches the
        ' report.
        If sprOI_Sheet1.Cells(5, YCor).Text = "1" Then 'reason
            rptSeaIta = ReportToPreview
            SetCrText(rptSeaIta, "txtOthFinishedGoods", sprOI_Sheet1.Cells(5, YCor).Text)
            ReportToPreview = rptSeaIta
        ElseIf sprOI_Sheet1.Cells(5, YCor).Text = "2" Then 'reason
            rptSeaIta = ReportToPreview
            SetCrText(rptSeaIta, "txtOthFinishedGoods", sprOI_Sheet1.Cells(5, YCor).Text)
            ReportToPreview = rptSeaIta
        ElseIf sprOI_Sheet1.Cells(5, YCor).Text = "3" Then 'reason
            rptSeaIta = ReportToPreview
            SetCrText(rptSeaIta, "txtOthFinishedGoods", sprOI_Sheet1.Cells(5, YCor).Text)
            ReportToPreview = rptSeaIta
        End If

        ' Row 6 uses the yes/no marker rule again, so a cell that is neither "Yes" nor "No" marks
        ' neither object.
        If sprOI_Sheet1.Cells(6, YCor).Text = "Yes" Then 'change in stock valuation
            rptSeaIta = ReportToPreview
            SetCrText(rptSeaIta, "txtChangeinStockValuationYes", "ü")
            ReportToPreview = rptSeaIta
        End If
        If sprOI_Sheet1.Cells(6, YCor).Text = "No" Then 'change in stock valuation
            rptSeaIta = ReportToPreview
            SetCrText(rptSeaIta, "txtChangeinStockValuationNo", "ü")
            ReportToPreview = rptSeaIta
        End If

        rptSeaIta = ReportToPreview
        ' Row 7 is passed through unfiltered, like row 2.
        SetCrText(rptSeaIta, "txtEffectOnPLFromValuation", sprOI_Sheet1.Cells(7, YCor).Value)
        ReportToPreview = rptSeaIta

        '5a
        rptSeaIta = ReportToPreview
        ' From here on, every row is copied straight across by Value with no test. Rows 9 to 14
        ' feed txtOI5a to txtOI5f in order. Row 8 is skipped, and a one-row gap also comes before
        ' groups 6, s, 7, 8A, 9, 10, 11 and 12.
        SetCrText(rptSeaIta, "txtOI5a", sprOI_Sheet1.Cells(9, YCor).Value)
        ReportToPreview = rptSeaIta

        '5b
        rptSeaIta = ReportToPreview
        SetCrText(rptSeaIta, "txtOI5b", sprOI_Sheet1.Cells(10, YCor).Value)
        ReportToPreview = rptSeaIta

        '5c
        rptSeaIta = ReportToPreview
        SetCrText(rptSeaIta, "txtOI5c", sprOI_Sheet1.Cells(11, YCor).Value)
        ReportToPreview = rptSeaIta

        '5d
        rptSeaIta = ReportToPreview
        SetCrText(rptSeaIta, "txtOI5d", sprOI_Sheet1.Cells(12, YCor).Value)
        ReportToPreview = rptSeaIta

        '5e
        rptSeaIta = ReportToPreview
        SetCrText(rptSeaIta, "txtOI5e", sprOI_Sheet1.Cells(13, YCor).Value)
        ReportToPreview = rptSeaIta

        '5f
        rptSeaIta = ReportToPreview
        SetCrText(rptSeaIta, "txtOI5f", sprOI_Sheet1.Cells(14, YCor).Value)
        ReportToPreview = rptSeaIta

        '6a
        rptSeaIta = ReportToPreview
        ' Rows 16 to 33 map to txtOI6a through txtOI6r: eighteen fields, one row each, in letter
        ' order.
        SetCrText(rptSeaIta, "txtOI6a", sprOI_Sheet1.Cells(16, YCor).Value)
        ReportToPreview = rptSeaIta

        '6b
        rptSeaIta = ReportToPreview
        SetCrText(rptSeaIta, "txtOI6b", sprOI_Sheet1.Cells(17, YCor).Value)
        ReportToPreview = rptSeaIta

        '6c
        rptSeaIta = ReportToPreview
        SetCrText(rptSeaIta, "txtOI6c", sprOI_Sheet1.Cells(18, YCor).Value)
        ReportToPreview = rptSeaIta

        '6d
        rptSeaIta = ReportToPreview
        SetCrText(rptSeaIta, "txtOI6d", sprOI_Sheet1.Cells(19, YCor).Value)
        ReportToPreview = rptSeaIta

        '6e
        rptSeaIta = ReportToPreview
        SetCrText(rptSeaIta, "txtOI6e", sprOI_Sheet1.Cells(20, YCor).Value)
        ReportToPreview = rptSeaIta

        '6f
        rptSeaIta = ReportToPreview
        SetCrText(rptSeaIta, "txtOI6f", sprOI_Sheet1.Cells(21, YCor).Value)
        ReportToPreview = rptSeaIta

        '6g
        rptSeaIta = ReportToPreview
        SetCrText(rptSeaIta, "txtOI6g", sprOI_Sheet1.Cells(22, YCor).Value)
        ReportToPreview = rptSeaIta

        '6h
        rptSeaIta = ReportToPreview
        SetCrText(rptSeaIta, "txtOI6h", sprOI_Sheet1.Cells(23, YCor).Value)
        ReportToPreview = rptSeaIta

        '6i
        rptSeaIta = ReportToPreview
        SetCrText(rptSeaIta, "txtOI6i", sprOI_Sheet1.Cells(24, YCor).Value)
        ReportToPreview = rptSeaIta

        '6j
        rptSeaIta = ReportToPreview
        SetCrText(rptSeaIta, "txtOI6j", sprOI_Sheet1.Cells(25, YCor).Value)
        ReportToPreview = rptSeaIta

        '6k
        rptSeaIta = ReportToPreview
        SetCrText(rptSeaIta, "txtOI6k", sprOI_Sheet1.Cells(26, YCor).Value)
        ReportToPreview = rptSeaIta

        '6l
        rptSeaIta = ReportToPreview
        SetCrText(rptSeaIta, "txtOI6l", sprOI_Sheet1.Cells(27, YCor).Value)
        ReportToPreview = rptSeaIta

        '6m
        rptSeaIta = ReportToPreview
        SetCrText(rptSeaIta, "txtOI6m", sprOI_Sheet1.Cells(28, YCor).Value)
        ReportToPreview = rptSeaIta

        '6n
        rptSeaIta = ReportToPreview
        SetCrText(rptSeaIta, "txtOI6n", sprOI_Sheet1.Cells(29, YCor).Value)
        ReportToPreview = rptSeaIta

        '6o
        rptSeaIta = ReportToPreview
        SetCrText(rptSeaIta, "txtOI6o", sprOI_Sheet1.Cells(30, YCor).Value)
        ReportToPreview = rptSeaIta

        '6p
        rptSeaIta = ReportToPreview
        SetCrText(rptSeaIta, "txtOI6p", sprOI_Sheet1.Cells(31, YCor).Value)
        ReportToPreview = rptSeaIta

        '6q
        rptSeaIta = ReportToPreview
        SetCrText(rptSeaIta, "txtOI6q", sprOI_Sheet1.Cells(32, YCor).Value)
        ReportToPreview = rptSeaIta

        '6r
        rptSeaIta = ReportToPreview
        SetCrText(rptSeaIta, "txtOI6r", sprOI_Sheet1.Cells(33, YCor).Value)
        ReportToPreview = rptSeaIta

        's1
        rptSeaIta = ReportToPreview
        ' Rows 35 to 37 feed txtOIs1 to txtOIs3, after the gap at row 34.
        SetCrText(rptSeaIta, "txtOIs1", sprOI_Sheet1.Cells(35, YCor).Value)
        ReportToPreview = rptSeaIta

        's2
        rptSeaIta = ReportToPreview
        SetCrText(rptSeaIta, "txtOIs2", sprOI_Sheet1.Cells(36, YCor).Value)
        ReportToPreview = rptSeaIta

        's3
        rptSeaIta = ReportToPreview
        SetCrText(rptSeaIta, "txtOIs3", sprOI_Sheet1.Cells(37, YCor).Value)
        ReportToPreview = rptSeaIta

        '7a
        rptSeaIta = ReportToPreview
        ' Rows 39 to 49 map to txtOI7a through txtOI7k, eleven fields in letter order.
        SetCrText(rptSeaIta, "txtOI7a", sprOI_Sheet1.Cells(39, YCor).Value)
        ReportToPreview = rptSeaIta

        '7b
        rptSeaIta = ReportToPreview
        SetCrText(rptSeaIta, "txtOI7b", sprOI_Sheet1.Cells(40, YCor).Value)
        ReportToPreview = rptSeaIta

        '7c
        rptSeaIta = ReportToPreview
        SetCrText(rptSeaIta, "txtOI7c", sprOI_Sheet1.Cells(41, YCor).Value)
        ReportToPreview = rptSeaIta

        '7d
        rptSeaIta = ReportToPreview
        SetCrText(rptSeaIta, "txtOI7d", sprOI_Sheet1.Cells(42, YCor).Value)
        ReportToPreview = rptSeaIta

        '7e
        rptSeaIta = ReportToPreview
        SetCrText(rptSeaIta, "txtOI7e", sprOI_Sheet1.Cells(43, YCor).Value)
        ReportToPreview = rptSeaIta

        '7f
        rptSeaIta = ReportToPreview
        SetCrText(rptSeaIta, "txtOI7f", sprOI_Sheet1.Cells(44, YCor).Value)
        ReportToPreview = rptSeaIta

        '7g
        rptSeaIta = ReportToPreview
        SetCrText(rptSeaIta, "txtOI7g", sprOI_Sheet1.Cells(45, YCor).Value)
        ReportToPreview = rptSeaIta

        '7h
        rptSeaIta = ReportToPreview
        SetCrText(rptSeaIta, "txtOI7h", sprOI_Sheet1.Cells(46, YCor).Value)
        ReportToPreview = rptSeaIta

        '7i
        rptSeaIta = ReportToPreview
        SetCrText(rptSeaIta, "txtOI7i", sprOI_Sheet1.Cells(47, YCor).Value)
        ReportToPreview = rptSeaIta

        '7j
        rptSeaIta = ReportToPreview
        SetCrText(rptSeaIta, "txtOI7j", sprOI_Sheet1.Cells(48, YCor).Value)
        ReportToPreview = rptSeaIta

        '7k
        rptSeaIta = ReportToPreview
        SetCrText(rptSeaIta, "txtOI7k", sprOI_Sheet1.Cells(49, YCor).Value)
        ReportToPreview = rptSeaIta

        ' 'PLEASE SPECIFY
        rptSeaIta = ReportToPreview
        ' Rows 51 to 59 fill txtOI8Aa through txtOI8Ai, nine fields in letter order.
        SetCrText(rptSeaIta, "txtOI8Aa", sprOI_Sheet1.Cells(51, YCor).Value)
        ReportToPreview = rptSeaIta

        ' 'PLEASE SPECIFY
        rptSeaIta = ReportToPreview
        SetCrText(rptSeaIta, "txtOI8Ab", sprOI_Sheet1.Cells(52, YCor).Value)
        ReportToPreview = rptSeaIta

        ' 'PLEASE SPECIFY
        rptSeaIta = ReportToPreview
        SetCrText(rptSeaIta, "txtOI8Ac", sprOI_Sheet1.Cells(53, YCor).Value)
        ReportToPreview = rptSeaIta

        ' 'PLEASE SPECIFY
        rptSeaIta = ReportToPreview
        SetCrText(rptSeaIta, "txtOI8Ad", sprOI_Sheet1.Cells(54, YCor).Value)
        ReportToPreview = rptSeaIta

        ' 'PLEASE SPECIFY
        rptSeaIta = ReportToPreview
        SetCrText(rptSeaIta, "txtOI8Ae", sprOI_Sheet1.Cells(55, YCor).Value)
        ReportToPreview = rptSeaIta

        ' 'PLEASE SPECIFY
        rptSeaIta = ReportToPreview
        SetCrText(rptSeaIta, "txtOI8Af", sprOI_Sheet1.Cells(56, YCor).Value)
        ReportToPreview = rptSeaIta

        ' 'PLEASE SPECIFY
        rptSeaIta = ReportToPreview
        SetCrText(rptSeaIta, "txtOI8Ag", sprOI_Sheet1.Cells(57, YCor).Value)
        ReportToPreview = rptSeaIta

        ' 'PLEASE SPECIFY
        rptSeaIta = ReportToPreview
        SetCrText(rptSeaIta, "txtOI8Ah", sprOI_Sheet1.Cells(58, YCor).Value)
        ReportToPreview = rptSeaIta

        ' 'PLEASE SPECIFY
        rptSeaIta = ReportToPreview
        SetCrText(rptSeaIta, "txtOI8Ai", sprOI_Sheet1.Cells(59, YCor).Value)
        ReportToPreview = rptSeaIta

        ' 'PLEASE SPECIFY
        rptSeaIta = ReportToPreview
        ' Row 60 is the single 8B field. It follows row 59 directly, with no gap row between it
        ' and 8Ai.
        SetCrText(rptSeaIta, "txtOI8B", sprOI_Sheet1.Cells(60, YCor).Value)
        ReportToPreview = rptSeaIta

        '9a
        rptSeaIta = ReportToPreview
        ' Rows 62 to 67 map to txtOI9a through txtOI9f.
        SetCrText(rptSeaIta, "txtOI9a", sprOI_Sheet1.Cells(62, YCor).Value)
        ReportToPreview = rptSeaIta

        '9b
        rptSeaIta = ReportToPreview
        SetCrText(rptSeaIta, "txtOI9b", sprOI_Sheet1.Cells(63, YCor).Value)
        ReportToPreview = rptSeaIta

        '9c
        rptSeaIta = ReportToPreview
        SetCrText(rptSeaIta, "txtOI9c", sprOI_Sheet1.Cells(64, YCor).Value)
        ReportToPreview = rptSeaIta

        '9d
        rptSeaIta = ReportToPreview
        SetCrText(rptSeaIta, "txtOI9d", sprOI_Sheet1.Cells(65, YCor).Value)
        ReportToPreview = rptSeaIta

        '9e
        rptSeaIta = ReportToPreview
        SetCrText(rptSeaIta, "txtOI9e", sprOI_Sheet1.Cells(66, YCor).Value)
        ReportToPreview = rptSeaIta

        '9f
        rptSeaIta = ReportToPreview
        SetCrText(rptSeaIta, "txtOI9f", sprOI_Sheet1.Cells(67, YCor).Value)
        ReportToPreview = rptSeaIta

        '10a
        rptSeaIta = ReportToPreview
        ' Rows 69 to 75 map to txtOI10a through txtOI10g.
        SetCrText(rptSeaIta, "txtOI10a", sprOI_Sheet1.Cells(69, YCor).Value)
        ReportToPreview = rptSeaIta

        '10b
        rptSeaIta = ReportToPreview
        SetCrText(rptSeaIta, "txtOI10b", sprOI_Sheet1.Cells(70, YCor).Value)
        ReportToPreview = rptSeaIta

        '10c
        rptSeaIta = ReportToPreview
        SetCrText(rptSeaIta, "txtOI10c", sprOI_Sheet1.Cells(71, YCor).Value)
        ReportToPreview = rptSeaIta

        '10d
        rptSeaIta = ReportToPreview
        SetCrText(rptSeaIta, "txtOI10d", sprOI_Sheet1.Cells(72, YCor).Value)
        ReportToPreview = rptSeaIta

        '10e
        rptSeaIta = ReportToPreview
        SetCrText(rptSeaIta, "txtOI10e", sprOI_Sheet1.Cells(73, YCor).Value)
        ReportToPreview = rptSeaIta

        '10f
        rptSeaIta = ReportToPreview
        SetCrText(rptSeaIta, "txtOI10f", sprOI_Sheet1.Cells(74, YCor).Value)
        ReportToPreview = rptSeaIta

        '10g
        rptSeaIta = ReportToPreview
        SetCrText(rptSeaIta, "txtOI10g", sprOI_Sheet1.Cells(75, YCor).Value)
        ReportToPreview = rptSeaIta

        '11a
        rptSeaIta = ReportToPreview
        ' Rows 77 to 83 map to txtOI11a through txtOI11g.
        SetCrText(rptSeaIta, "txtOI11a", sprOI_Sheet1.Cells(77, YCor).Value)
        ReportToPreview = rptSeaIta

        '11b
        rptSeaIta = ReportToPreview
        SetCrText(rptSeaIta, "txtOI11b", sprOI_Sheet1.Cells(78, YCor).Value)
        ReportToPreview = rptSeaIta

        '11c
        rptSeaIta = ReportToPreview
        SetCrText(rptSeaIta, "txtOI11c", sprOI_Sheet1.Cells(79, YCor).Value)
        ReportToPreview = rptSeaIta

        '11d
        rptSeaIta = ReportToPreview
        SetCrText(rptSeaIta, "txtOI11d", sprOI_Sheet1.Cells(80, YCor).Value)
        ReportToPreview = rptSeaIta

        '11e
        rptSeaIta = ReportToPreview
        SetCrText(rptSeaIta, "txtOI11e", sprOI_Sheet1.Cells(81, YCor).Value)
        ReportToPreview = rptSeaIta

        '11f
        rptSeaIta = ReportToPreview
        SetCrText(rptSeaIta, "txtOI11f", sprOI_Sheet1.Cells(82, YCor).Value)
        ReportToPreview = rptSeaIta

        '11g
        rptSeaIta = ReportToPreview
        SetCrText(rptSeaIta, "txtOI11g", sprOI_Sheet1.Cells(83, YCor).Value)
        ReportToPreview = rptSeaIta

        '12a
        rptSeaIta = ReportToPreview
        ' Rows 85 to 89 map to txtOI12a through txtOI12e.
        SetCrText(rptSeaIta, "txtOI12a", sprOI_Sheet1.Cells(85, YCor).Value)
        ReportToPreview = rptSeaIta

        '12b
        rptSeaIta = ReportToPreview
        SetCrText(rptSeaIta, "txtOI12b", sprOI_Sheet1.Cells(86, YCor).Value)
        ReportToPreview = rptSeaIta

        '12c
        rptSeaIta = ReportToPreview
        SetCrText(rptSeaIta, "txtOI12c", sprOI_Sheet1.Cells(87, YCor).Value)
        ReportToPreview = rptSeaIta

        '12d
        rptSeaIta = ReportToPreview
        SetCrText(rptSeaIta, "txtOI12d", sprOI_Sheet1.Cells(88, YCor).Value)
        ReportToPreview = rptSeaIta

        '12e
        rptSeaIta = ReportToPreview
        SetCrText(rptSeaIta, "txtOI12e", sprOI_Sheet1.Cells(89, YCor).Value)
        ReportToPreview = rptSeaIta

        '13
        rptSeaIta = ReportToPreview
        ' Rows 90 to 92 continue without a gap into txtOI13, txtOI14 and txtOI15, the last fields
        ' this method sets. After them the method ends, leaving the filled report in
        ' ReportToPreview.
        SetCrText(rptSeaIta, "txtOI13", sprOI_Sheet1.Cells(90, YCor).Value)
        ReportToPreview = rptSeaIta

        '14
        rptSeaIta = ReportToPreview
        SetCrText(rptSeaIta, "txtOI14", sprOI_Sheet1.Cells(91, YCor).Value)
        ReportToPreview = rptSeaIta

        '15
        rptSeaIta = ReportToPreview
        SetCrText(rptSeaIta, "txtOI15", sprOI_Sheet1.Cells(92, YCor).Value)
        ReportToPreview = rptSeaIta

    End Sub

End Class
