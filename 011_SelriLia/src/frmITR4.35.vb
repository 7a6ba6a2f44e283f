' Fills the capital-gains pages of the report preview from the form's spreadsheet grids and text
' boxes. Fixed cells of the short-term and long-term grids are converted with Val and passed to
' SetCrText together with a report field name. Each detail grid fills up to two numbered sets of
' fields, or shows one separate report object instead when it holds three or more rows. A
' Yes/No/NA cell chooses which of three checkbox fields gets a mark. ReportToPreview and every
' grid read here are form state that must already be loaded before this runs.
Partial Class frmITR4
    Inherits System.Windows.Forms.Form

    Private Sub PreviewPage11()
        'SET CG
        On Error Resume Next
        ' Every single-value read from sprSTCG_Sheet1 and sprLTCG_Sheet1 uses column index 4.
        ' Changing this moves all of those reads together. It does not affect the detail-grid
        ' loops, which use literal column numbers.
        Dim col As Integer = 4
        Dim alpha As String

        'SCHEDULE SI ITR 4
        SetCrText(ReportToPreview, "Text2245", Val(sprSTCG_Sheet1.Cells(2, col).Value))
        SetCrText(ReportToPreview, "Text2246", Val(sprSTCG_Sheet1.Cells(3, col).Value))
        SetCrText(ReportToPreview, "Text2149", Val(sprSTCG_Sheet1.Cells(4, col).Value)) '3 A (ii)
        SetCrText(ReportToPreview, "Text2117", Val(sprSTCG_Sheet1.Cells(6, col).Value)) '4 a (ii)
        SetCrText(ReportToPreview, "Text2133", Val(sprSTCG_Sheet1.Cells(7, col).Value))
        SetCrText(ReportToPreview, "Text2140", Val(sprSTCG_Sheet1.Cells(8, col).Value))
        SetCrText(ReportToPreview, "Text2143", Val(sprSTCG_Sheet1.Cells(9, col).Value))
        SetCrText(ReportToPreview, "Text389", Val(sprSTCG_Sheet1.Cells(10, col).Value))
        SetCrText(ReportToPreview, "Text2148", Val(sprSTCG_Sheet1.Cells(11, col).Value)) '6
        SetCrText(ReportToPreview, "Text589", Val(sprSTCG_Sheet1.Cells(12, col).Value)) '6G

        'SCHEDULE SI ITR 4 ROW 9
        SetCrText(ReportToPreview, "Text2284", Val(sprSTCG_Sheet1.Cells(14, col).Value))
        SetCrText(ReportToPreview, "Text2305", Val(sprSTCG_Sheet1.Cells(15, col).Value))
        SetCrText(ReportToPreview, "Text2326", Val(sprSTCG_Sheet1.Cells(16, col).Value)) 'ROW 11
        SetCrText(ReportToPreview, "Text2355", Val(sprSTCG_Sheet1.Cells(18, col).Value))
        SetCrText(ReportToPreview, "STCG3Bi", Val(sprSTCG_Sheet1.Cells(20, col).Value))
        SetCrText(ReportToPreview, "STCG3Bii", Val(sprSTCG_Sheet1.Cells(21, col).Value))
        SetCrText(ReportToPreview, "STCG3Biii", Val(sprSTCG_Sheet1.Cells(22, col).Value))
        SetCrText(ReportToPreview, "Text582", Val(sprSTCG_Sheet1.Cells(23, col).Value))
        SetCrText(ReportToPreview, "Text587", Val(sprSTCG_Sheet1.Cells(24, col).Value))
        SetCrText(ReportToPreview, "STCG3D", Val(sprSTCG_Sheet1.Cells(25, col).Value))
        SetCrText(ReportToPreview, "STCG3E", Val(sprSTCG_Sheet1.Cells(27, col).Value))

        'SCHEDULE SI ITR 3 ROW 13
        SetCrText(ReportToPreview, "Text2446", Val(sprSTCG_Sheet1.Cells(29, col).Value))
        SetCrText(ReportToPreview, "Text2445", Val(sprSTCG_Sheet1.Cells(30, col).Value))

        SetCrText(ReportToPreview, "Text2514", Val(sprSTCG_Sheet1.Cells(32, col).Value))
        SetCrText(ReportToPreview, "Text2500", Val(sprSTCG_Sheet1.Cells(34, col).Value))
        SetCrText(ReportToPreview, "Text2494", Val(sprSTCG_Sheet1.Cells(35, col).Value))  'row 18
        SetCrText(ReportToPreview, "Text2491", Val(sprSTCG_Sheet1.Cells(36, col).Value))
        SetCrText(ReportToPreview, "Text2489", Val(sprSTCG_Sheet1.Cells(37, col).Value))

        SetCrText(ReportToPreview, "Text2487", Val(sprSTCG_Sheet1.Cells(38, col).Value))
        SetCrText(ReportToPreview, "Text2485", Val(sprSTCG_Sheet1.Cells(39, col).Value))
        SetCrText(ReportToPreview, "Text2481", Val(sprSTCG_Sheet1.Cells(40, col).Value))

        SetCrText(ReportToPreview, "Text2704", Val(sprSTCG_Sheet1.Cells(42, col).Value))

        SetCrText(ReportToPreview, "Text2699", Val(sprSTCG_Sheet1.Cells(44, col).Value))
        SetCrText(ReportToPreview, "Text2700", Val(sprSTCG_Sheet1.Cells(45, col).Value))
        SetCrText(ReportToPreview, "Text2701", Val(sprSTCG_Sheet1.Cells(46, col).Value))
        SetCrText(ReportToPreview, "Text2702", Val(sprSTCG_Sheet1.Cells(47, col).Value))
        SetCrText(ReportToPreview, "Text2703", Val(sprSTCG_Sheet1.Cells(48, col).Value))

        SetCrText(ReportToPreview, "Text2706", Val(sprSTCG_Sheet1.Cells(49, col).Value))
        SetCrText(ReportToPreview, "Text588", Val(sprSTCG_Sheet1.Cells(50, col).Value))
        SetCrText(ReportToPreview, "Text2709", Val(sprSTCG_Sheet1.Cells(51, col).Value))

        SetCrText(ReportToPreview, "Text2825", Val(sprSTCG_Sheet1.Cells(54, col).Value))
        SetCrText(ReportToPreview, "Text2820", Val(sprSTCG_Sheet1.Cells(55, col).Value))

        SetCrText(ReportToPreview, "Text2945", Val(sprSTCG_Sheet1.Cells(56, col).Value))

        SetCrText(ReportToPreview, "Text3087", Val(sprSTCG_Sheet1.Cells(57, col).Value)) 'ROW 32
        SetCrText(ReportToPreview, "Text3088", Val(sprSTCG_Sheet1.Cells(58, col).Value))

        ' Cell 52 is matched by its displayed Text against exactly "Yes", "No" or "NA",
        ' case-sensitive. At most one of the three checkbox fields gets the mark. Any other text,
        ' including a blank cell, leaves all three untouched.
        If sprSTCG_Sheet1.Cells(52, col).Text = "Yes" Then
            SetCrText(ReportToPreview, "chkScheduleCG6Yes", "ü")
        ElseIf sprSTCG_Sheet1.Cells(52, col).Text = "No" Then
            SetCrText(ReportToPreview, "chkScheduleCG6No", "ü")
        ElseIf sprSTCG_Sheet1.Cells(52, col).Text = "NA" Then
            SetCrText(ReportToPreview, "chkScheduleCG6NotApplicable", "ü")
        End If

        'SET CG SPECIFICED PROFITS ETC
        If sprSTCG3_Sheet1.NonEmptyRowCount < 3 Then
            ' Below three filled rows, the rows go into the two numbered field sets and txtSTCG6
            ' is suppressed. At three or more, no numbered field is filled and txtSTCG6 is shown
            ' instead. The Else branch sets suppression back to False, so a later preview on the
            ' same report object still follows the current row count.
            ReportToPreview.ReportDefinition.ReportObjects("txtSTCG6").ObjectFormat.EnableSuppress = True
            ' Row i fills the fields numbered i+1. For example, with NonEmptyRowCount 2, row 0
            ' goes to "txtScheduleCGA6Section1" and row 1 goes to "txtScheduleCGA6Section2". With
            ' 0 rows the loop body never runs. Section and year are copied as displayed text,
            ' while the two amounts go through Val.
            For i As Short = 0 To sprSTCG3_Sheet1.NonEmptyRowCount - 1
                SetCrText(ReportToPreview, "txtScheduleCGA6Section" & CStr(i + 1).ToString, sprSTCG3_Sheet1.Cells(CInt(i), 1).Text)
                SetCrText(ReportToPreview, "txtScheduleCGA6Year" & CStr(i + 1).ToString, sprSTCG3_Sheet1.Cells(CInt(i), 2).Text)
                SetCrText(ReportToPreview, "txtScheduleCGA6AmtUtilised" & CStr(i + 1).ToString, Val(sprSTCG3_Sheet1.Cells(CInt(i), 3).Value))
                SetCrText(ReportToPreview, "txtScheduleCGA6AmtNotUtilised" & CStr(i + 1).ToString, Val(sprSTCG3_Sheet1.Cells(CInt(i), 4).Value))
            Next
        Else
            ReportToPreview.ReportDefinition.ReportObjects("txtSTCG6").ObjectFormat.EnableSuppress = False
        End If

        'SET CG PARTICULARS OF ASSETS & AMT RECD ETC
        If sprSTCG4_Sheet1.NonEmptyRowCount < 3 Then
            ' Same threshold rule as above, applied to sprSTCG4_Sheet1 with txtSTCG71 as the
            ' object shown in place of the numbered fields. Rows 0 and 1 fill the fields numbered
            ' 1 and 2.
            ReportToPreview.ReportDefinition.ReportObjects("txtSTCG71").ObjectFormat.EnableSuppress = True
            For i As Short = 0 To sprSTCG4_Sheet1.NonEmptyRowCount - 1
                SetCrText(ReportToPreview, "txtScheduleCGA7Country" & CStr(i + 1).ToString, sprSTCG4_Sheet1.Cells(CInt(i), 0).Text & " " & sprSTCG2_Sheet1.Cells(CInt(i), 1).Text)
                SetCrText(ReportToPreview, "txtScheduleCGA7Article" & CStr(i + 1).ToString, sprSTCG4_Sheet1.Cells(CInt(i), 2).Text)
                SetCrText(ReportToPreview, "txtScheduleCGA7Certificate" & CStr(i + 1).ToString, sprSTCG4_Sheet1.Cells(CInt(i), 3).Text)
                SetCrText(ReportToPreview, "txtScheduleCGA7Item" & CStr(i + 1).ToString, sprSTCG4_Sheet1.Cells(CInt(i), 4).Text)
                SetCrText(ReportToPreview, "txtScheduleCGA7Amount" & CStr(i + 1).ToString, Val(sprSTCG4_Sheet1.Cells(CInt(i), 5).Value))
            Next
        Else
            ReportToPreview.ReportDefinition.ReportObjects("txtSTCG71").ObjectFormat.EnableSuppress = False
        End If

        'SET LT CG CONTINUED
        SetCrText(ReportToPreview, "Text3082", Val(sprLTCG_Sheet1.Cells(2, col).Value))
        SetCrText(ReportToPreview, "Text3083", Val(sprLTCG_Sheet1.Cells(3, col).Value))
        SetCrText(ReportToPreview, "Text3078", Val(sprLTCG_Sheet1.Cells(4, col).Value))
        SetCrText(ReportToPreview, "Text3238", Val(sprLTCG_Sheet1.Cells(6, col).Value))
        SetCrText(ReportToPreview, "Text3244", Val(sprLTCG_Sheet1.Cells(7, col).Value))
        SetCrText(ReportToPreview, "Text3245", Val(sprLTCG_Sheet1.Cells(8, col).Value))
        SetCrText(ReportToPreview, "Text3248", Val(sprLTCG_Sheet1.Cells(9, col).Value))
        SetCrText(ReportToPreview, "Text3251", Val(sprLTCG_Sheet1.Cells(10, col).Value))
        SetCrText(ReportToPreview, "Text3254", Val(sprLTCG_Sheet1.Cells(11, col).Value))
        SetCrText(ReportToPreview, "Text3234", Val(sprLTCG_Sheet1.Cells(12, col).Value))
        SetCrText(ReportToPreview, "Text3316", Val(sprLTCG_Sheet1.Cells(14, col).Value))
        SetCrText(ReportToPreview, "Text3317", Val(sprLTCG_Sheet1.Cells(15, col).Value))
        SetCrText(ReportToPreview, "Text3318", Val(sprLTCG_Sheet1.Cells(16, col).Value))
        SetCrText(ReportToPreview, "Text3319", Val(sprLTCG_Sheet1.Cells(17, col).Value))
        SetCrText(ReportToPreview, "Text3320", Val(sprLTCG_Sheet1.Cells(18, col).Value))
        SetCrText(ReportToPreview, "Text3283", Val(sprLTCG_Sheet1.Cells(20, col).Value))
        SetCrText(ReportToPreview, "Text3277", Val(sprLTCG_Sheet1.Cells(22, col).Value))
        SetCrText(ReportToPreview, "Text3278", Val(sprLTCG_Sheet1.Cells(23, col).Value))
        SetCrText(ReportToPreview, "Text3279", Val(sprLTCG_Sheet1.Cells(24, col).Value))
        SetCrText(ReportToPreview, "Text3282", Val(sprLTCG_Sheet1.Cells(25, col).Value))
        SetCrText(ReportToPreview, "Text3280", Val(sprLTCG_Sheet1.Cells(26, col).Value))
        SetCrText(ReportToPreview, "Text3281", Val(sprLTCG_Sheet1.Cells(27, col).Value))
        SetCrText(ReportToPreview, "Text3232", Val(sprLTCG_Sheet1.Cells(28, col).Value))
        SetCrText(ReportToPreview, "Text3338", Val(sprLTCG_Sheet1.Cells(30, col).Value))
        SetCrText(ReportToPreview, "Text3346", Val(sprLTCG_Sheet1.Cells(32, col).Value))
        SetCrText(ReportToPreview, "Text3347", Val(sprLTCG_Sheet1.Cells(33, col).Value))
        SetCrText(ReportToPreview, "Text3348", Val(sprLTCG_Sheet1.Cells(34, col).Value))
        SetCrText(ReportToPreview, "Text3349", Val(sprLTCG_Sheet1.Cells(35, col).Value))
        SetCrText(ReportToPreview, "Text3336", Val(sprLTCG_Sheet1.Cells(36, col).Value))
        SetCrText(ReportToPreview, "Text3337", Val(sprLTCG_Sheet1.Cells(37, col).Value))
        SetCrText(ReportToPreview, "Text3324", Val(sprLTCG_Sheet1.Cells(39, col).Value))
        SetCrText(ReportToPreview, "Text3391", Val(sprLTCG_Sheet1.Cells(41, col).Value))
        SetCrText(ReportToPreview, "Text3392", Val(sprLTCG_Sheet1.Cells(42, col).Value))
        SetCrText(ReportToPreview, "Text3394", Val(sprLTCG_Sheet1.Cells(43, col).Value))
        SetCrText(ReportToPreview, "Text2349", Val(sprLTCG_Sheet1.Cells(45, col).Value))
        SetCrText(ReportToPreview, "Text2348", Val(sprLTCG_Sheet1.Cells(47, col).Value))
        SetCrText(ReportToPreview, "Text2347", Val(sprLTCG_Sheet1.Cells(48, col).Value))
        SetCrText(ReportToPreview, "Text2346", Val(sprLTCG_Sheet1.Cells(49, col).Value))
        SetCrText(ReportToPreview, "Text2345", Val(sprLTCG_Sheet1.Cells(50, col).Value))
        SetCrText(ReportToPreview, "Text2344", Val(sprLTCG_Sheet1.Cells(51, col).Value))
        SetCrText(ReportToPreview, "Text2350", Val(sprLTCG_Sheet1.Cells(52, col).Value))
        SetCrText(ReportToPreview, "Text3408", Val(sprLTCG_Sheet1.Cells(54, col).Value))
        SetCrText(ReportToPreview, "Text3431", Val(sprLTCG_Sheet1.Cells(56, col).Value))    '35
        SetCrText(ReportToPreview, "Text3432", Val(sprLTCG_Sheet1.Cells(57, col).Value))
        SetCrText(ReportToPreview, "Text3430", Val(sprLTCG_Sheet1.Cells(58, col).Value))

        SetCrText(ReportToPreview, "Text3440", Val(sprLTCG_Sheet1.Cells(59, col).Value))
        SetCrText(ReportToPreview, "Text3439", Val(sprLTCG_Sheet1.Cells(60, col).Value))
        SetCrText(ReportToPreview, "Text3437", Val(sprLTCG_Sheet1.Cells(61, col).Value))

        SetCrText(ReportToPreview, "Text3477", Val(sprLTCG_Sheet1.Cells(63, col).Value))
        SetCrText(ReportToPreview, "Text3471", Val(sprLTCG_Sheet1.Cells(65, col).Value))
        SetCrText(ReportToPreview, "Text3476", Val(sprLTCG_Sheet1.Cells(66, col).Value))    '40
        SetCrText(ReportToPreview, "Text3475", Val(sprLTCG_Sheet1.Cells(67, col).Value))
        SetCrText(ReportToPreview, "Text3474", Val(sprLTCG_Sheet1.Cells(68, col).Value))
        SetCrText(ReportToPreview, "Text3473", Val(sprLTCG_Sheet1.Cells(69, col).Value))
        SetCrText(ReportToPreview, "Text3472", Val(sprLTCG_Sheet1.Cells(70, col).Value))
        SetCrText(ReportToPreview, "Text3470", Val(sprLTCG_Sheet1.Cells(71, col).Value))

        ' Row 72 of the long-term grid drives the B8 checkboxes with the same exact-text rule as
        ' row 52 above. Blank or any other text marks none of them.
        If sprLTCG_Sheet1.Cells(72, col).Text = "Yes" Then
            SetCrText(ReportToPreview, "chkScheduleCGB8Yes", "ü")
        ElseIf sprLTCG_Sheet1.Cells(72, col).Text = "No" Then
            SetCrText(ReportToPreview, "chkScheduleCGB8No", "ü")
        ElseIf sprLTCG_Sheet1.Cells(72, col).Text = "NA" Then
            SetCrText(ReportToPreview, "chkScheduleCGB8NotApplicable", "ü")
        End If

        'SCHEDULE CG B8
        If sprDeduct8_Sheet1.NonEmptyRowCount < 3 Then
            ' sprDeduct8_Sheet1 follows the same under-three rule, with txtLTCGdETAILPREYear as
            ' the object that is suppressed or shown. Unlike the other tables, all four columns,
            ' the amounts included, are copied as displayed Text rather than through Val. Amounts
            ' therefore print as formatted in the grid, and a blank cell stays blank instead of
            ' becoming 0.
            ReportToPreview.ReportDefinition.ReportObjects("txtLTCGdETAILPREYear").ObjectFormat.EnableSuppress = True
            For i As Short = 0 To sprDeduct8_Sheet1.NonEmptyRowCount - 1
                SetCrText(ReportToPreview, "txtScheduleCGB8Section" & CStr(i + 1).ToString, sprDeduct8_Sheet1.Cells(CInt(i), 1).Text)
                SetCrText(ReportToPreview, "txtScheduleCGB8Year" & CStr(i + 1).ToString, sprDeduct8_Sheet1.Cells(CInt(i), 2).Text)
                SetCrText(ReportToPreview, "txtScheduleCGB8Amount" & CStr(i + 1).ToString, sprDeduct8_Sheet1.Cells(CInt(i), 3).Text)
                SetCrText(ReportToPreview, "txtScheduleCGB8AmountNotUsed" & CStr(i + 1).ToString, sprDeduct8_Sheet1.Cells(CInt(i), 4).Text)
            Next
        Else
            ReportToPreview.ReportDefinition.ReportObjects("txtLTCGdETAILPREYear").ObjectFormat.EnableSuppress = False
        End If

        ' Rows 74 to 76 continue the long-term values after the B8 table. Each call writes a
        ' different field, so moving these lines around does not change the output.
        SetCrText(ReportToPreview, "Text2524", Val(sprLTCG_Sheet1.Cells(74, col).Value))
        SetCrText(ReportToPreview, "Text2525", Val(sprLTCG_Sheet1.Cells(75, col).Value))
        SetCrText(ReportToPreview, "Text2536", Val(sprLTCG_Sheet1.Cells(76, col).Value)) '73

        'SCHEDULE CG B9 
        If sprDeduct9_Sheet1.NonEmptyRowCount < 3 Then
            ' sprDeduct9_Sheet1 uses the same threshold, with txtLTCG10 as the alternate object.
            ' In this table only the Amount column is converted with Val; the tax column and the
            ' others are copied as displayed text.
            ReportToPreview.ReportDefinition.ReportObjects("txtLTCG10").ObjectFormat.EnableSuppress = True
            For i As Short = 0 To sprDeduct9_Sheet1.NonEmptyRowCount - 1
                SetCrText(ReportToPreview, "txtScheduleCGB9Country" & CStr(i + 1).ToString, sprDeduct9_Sheet1.Cells(CInt(i), 0).Text & " " & sprSTCG2_Sheet1.Cells(CInt(i), 1).Text)
                SetCrText(ReportToPreview, "txtScheduleCGB9Article" & CStr(i + 1).ToString, sprDeduct9_Sheet1.Cells(CInt(i), 2).Text)
                SetCrText(ReportToPreview, "txtScheduleCGB9Tax" & CStr(i + 1).ToString, sprDeduct9_Sheet1.Cells(CInt(i), 3).Text)
                SetCrText(ReportToPreview, "txtScheduleCGB9Item" & CStr(i + 1).ToString, sprDeduct9_Sheet1.Cells(CInt(i), 4).Text)
                SetCrText(ReportToPreview, "txtScheduleCGB9Amount" & CStr(i + 1).ToString, Val(sprDeduct9_Sheet1.Cells(CInt(i), 5).Value))
            Next
        Else
            ReportToPreview.ReportDefinition.ReportObjects("txtLTCG10").ObjectFormat.EnableSuppress = False
        End If

        SetCrText(ReportToPreview, "Text2398", Val(sprLTCG_Sheet1.Cells(77, col).Value)) 'ROW 77
        ' The total comes from the txtTotalCG text box, not from a grid cell. It reflects whatever
        ' that box holds when the preview runs, and non-numeric text prints as 0.
        SetCrText(ReportToPreview, "Text2724", Val(txtTotalCG.Text))
        'DEDUCTION 
        ReportToPreview.ReportDefinition.ReportObjects("txtDeductionAttach").ObjectFormat.EnableSuppress = True
        ' txtDeductionAttach is suppressed on every run, before the row count is tested. With
        ' three or more rows in sprCGDeduct_Sheet1, none of the txtD fields and not txtD1C are
        ' written here.
        If sprCGDeduct_Sheet1.NonEmptyRowCount < 3 Then
            For i As Integer = 0 To sprCGDeduct_Sheet1.NonEmptyRowCount - 1
                ' Because the count is below three, i is only ever 0 or 1. Row 0 gets suffix "a"
                ' and row 1 gets suffix "b". For example, row 1 column 3 goes to "txtD1bii" and
                ' row 0 column 0 goes to "txtDa".
                If i = 0 Then
                    alpha = "a"
                Else
                    alpha = "b"
                End If
                SetCrText(ReportToPreview, "txtD" & alpha, sprCGDeduct_Sheet1.Cells(i, 0).Text)
                SetCrText(ReportToPreview, "txtD1" & alpha, sprCGDeduct_Sheet1.Cells(i, 1).Text)
                SetCrText(ReportToPreview, "txtD1" & alpha & "i", sprCGDeduct_Sheet1.Cells(i, 2).Text)
                SetCrText(ReportToPreview, "txtD1" & alpha & "ii", sprCGDeduct_Sheet1.Cells(i, 3).Text)
                SetCrText(ReportToPreview, "txtD1" & alpha & "iii", sprCGDeduct_Sheet1.Cells(i, 4).Text)
            Next
            ' The claimed total is read from txtTotalDeductClaim through Val. It is written only
            ' when the row-count test above passed.
            SetCrText(ReportToPreview, "txtD1C", Val(txtTotalDeductClaim.Text))
        End If
        ' The PAN field is copied whatever the deduction grid holds, as plain text with no
        ' conversion.
        SetCrText(ReportToPreview, "mskCGPAN", txtDeductPAN.Text)
        'Set Off
        For i As Integer = 2 To sprCGSetOffLOsses_Sheet1.ColumnCount - 1
            ' The outer loop starts at column 2, and column i maps to field number i−1. Rows 0 to
            ' 7 map to the suffixes i to viii. For example, column 3 row 2 goes to "txtST2iii". A
            ' cell whose Text is blank is skipped, so that field keeps whatever text the report
            ' already had rather than showing 0.
            If sprCGSetOffLOsses_Sheet1.Cells(0, i).Text <> "" Then SetCrText(ReportToPreview, "txtST" & CStr(i - 1).ToString() & "i", Val(sprCGSetOffLOsses_Sheet1.Cells(0, i).Value))
            If sprCGSetOffLOsses_Sheet1.Cells(1, i).Text <> "" Then SetCrText(ReportToPreview, "txtST" & CStr(i - 1).ToString() & "ii", Val(sprCGSetOffLOsses_Sheet1.Cells(1, i).Value))
            If sprCGSetOffLOsses_Sheet1.Cells(2, i).Text <> "" Then SetCrText(ReportToPreview, "txtST" & CStr(i - 1).ToString() & "iii", Val(sprCGSetOffLOsses_Sheet1.Cells(2, i).Value))
            If sprCGSetOffLOsses_Sheet1.Cells(3, i).Text <> "" Then SetCrText(ReportToPreview, "txtST" & CStr(i - 1).ToString() & "iv", Val(sprCGSetOffLOsses_Sheet1.Cells(3, i).Value))
            If sprCGSetOffLOsses_Sheet1.Cells(4, i).Text <> "" Then SetCrText(ReportToPreview, "txtST" & CStr(i - 1).ToString() & "v", Val(sprCGSetOffLOsses_Sheet1.Cells(4, i).Value))
            If sprCGSetOffLOsses_Sheet1.Cells(5, i).Text <> "" Then SetCrText(ReportToPreview, "txtST" & CStr(i - 1).ToString() & "vi", Val(sprCGSetOffLOsses_Sheet1.Cells(5, i).Value))
            If sprCGSetOffLOsses_Sheet1.Cells(6, i).Text <> "" Then SetCrText(ReportToPreview, "txtST" & CStr(i - 1).ToString() & "vii", Val(sprCGSetOffLOsses_Sheet1.Cells(6, i).Value))
            If sprCGSetOffLOsses_Sheet1.Cells(7, i).Text <> "" Then SetCrText(ReportToPreview, "txtST" & CStr(i - 1).ToString() & "viii", Val(sprCGSetOffLOsses_Sheet1.Cells(7, i).Value))
        Next

        'Set Off Current year
        For i As Integer = 0 To sprSetOffCY_Sheet1.NonEmptyRowCount - 1
            ' Row i and column j are joined with no separator as "txtSTCG" & (i+1) & j. For
            ' example, row 0 column 2 goes to "txtSTCG12", and row 1 column 1 goes to "txtSTCG21".
            ' Column 0 is never read.
            For j As Integer = 1 To sprSetOffCY_Sheet1.NonEmptyColumnCount - 1
                ' Unlike the set-off loop above, no blank check is made here. Every cell in range
                ' is written, and blank or non-numeric cells print as 0 through Val.
                SetCrText(ReportToPreview, "txtSTCG" & CStr(i + 1).ToString & j.ToString, Val(sprSetOffCY_Sheet1.Cells(i, j).Value))
            Next
        Next

    End Sub

End Class
