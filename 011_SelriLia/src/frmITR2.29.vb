' Copies the capital-gains figures from the form's textboxes and spreadsheet sheets into named
' objects of the already-loaded Crystal report ReportToPreview. Cells are converted with Val or
' passed as raw text, then written through SetCrText. Most rows of the LTCG and STCG sheets map
' one-to-one onto fixed report fields. Small detail tables (fewer than three non-empty rows) go
' into numbered inline slots with a summary object suppressed. Larger tables leave the slots empty
' and show that object instead. Yes/No/NA cells become a tick in one of three check objects.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Partial Public Class frmITR2
    Inherits Form

    ''' <summary>
    ''' Needs ReportToPreview to be loaded with the report that contains every named section and
    ''' object, since nothing here creates or checks them.
    ''' </summary>
    Private Sub PreviewPage4()
        ' With On Error Resume Next, a missing report object, section or cell raises no message;
        ' that statement is skipped and filling carries on. A bad name therefore only shows up as
        ' an unfilled field.
        On Error Resume Next
        Dim pre As String
        Dim col1, col2, Row2 As Integer
        Dim Row1 As Short
        ' Val reads only the leading numeric part of the text, so "1500abc" gives 1500 and an
        ' empty box gives 0.
        SetCrText(ReportToPreview, "txtLTCGCapGain", Val(txtTotalCG.Text))
        ' Writes every non-empty cell of the set-off grid to a field named from the 1-based row
        ' and the column. For example, row 0, column 2 becomes "txtSTCG12". Column 0 is never read
        ' because col1 starts at 1.
        For Row2 = 0 To sprSetOffCY_Sheet1.NonEmptyRowCount - 1
            For col1 = 1 To sprSetOffCY_Sheet1.NonEmptyColumnCount - 1
                SetCrText(ReportToPreview, "txtSTCG" & (Row2 + 1).ToString & col1.ToString, Val(sprSetOffCY_Sheet1.Cells(Row2, col1).Value))
            Next
        Next


        ' Columns start at 2 and the name uses col2 - 1, so column 2 fills "txtST1..." and column
        ' 3 fills "txtST2...". Rows 0 to 7 map to the suffixes i to viii.
        For col2 = 2 To sprCGSetOffLOsses_Sheet1.NonEmptyColumnCount - 1
            ' Emptiness is tested on the cell's Text, but the number written comes from Value
            ' through Val. A blank cell is skipped, so its report object keeps whatever the report
            ' already holds rather than showing 0.
            If Not sprCGSetOffLOsses_Sheet1.Cells(0, col2).Text = "" Then
                SetCrText(ReportToPreview, "txtST" & (col2 - 1).ToString & "i", Val(sprCGSetOffLOsses_Sheet1.Cells(0, col2).Value))
            End If
            If Not sprCGSetOffLOsses_Sheet1.Cells(1, col2).Text = "" Then
                SetCrText(ReportToPreview, "txtST" & (col2 - 1).ToString & "ii", Val(sprCGSetOffLOsses_Sheet1.Cells(1, col2).Value))
            End If
            If Not sprCGSetOffLOsses_Sheet1.Cells(2, col2).Text = "" Then
                SetCrText(ReportToPreview, "txtST" & (col2 - 1).ToString & "iii", Val(sprCGSetOffLOsses_Sheet1.Cells(2, col2).Value))
            End If
            If Not sprCGSetOffLOsses_Sheet1.Cells(3, col2).Text = "" Then
                SetCrText(ReportToPreview, "txtST" & (col2 - 1).ToString & "iv", Val(sprCGSetOffLOsses_Sheet1.Cells(3, col2).Value))
            End If
            If Not sprCGSetOffLOsses_Sheet1.Cells(4, col2).Text = "" Then
                SetCrText(ReportToPreview, "txtST" & (col2 - 1).ToString & "v", Val(sprCGSetOffLOsses_Sheet1.Cells(4, col2).Value))
            End If
            If Not sprCGSetOffLOsses_Sheet1.Cells(5, col2).Text = "" Then
                SetCrText(ReportToPreview, "txtST" & (col2 - 1).ToString & "vi", Val(sprCGSetOffLOsses_Sheet1.Cells(5, col2).Value))
            End If
            If Not sprCGSetOffLOsses_Sheet1.Cells(6, col2).Text = "" Then
                SetCrText(ReportToPreview, "txtST" & (col2 - 1).ToString & "vii", Val(sprCGSetOffLOsses_Sheet1.Cells(6, col2).Value))
            End If
            If Not sprCGSetOffLOsses_Sheet1.Cells(7, col2).Text = "" Then
                SetCrText(ReportToPreview, "txtST" & (col2 - 1).ToString & "viii", Val(sprCGSetOffLOsses_Sheet1.Cells(7, col2).Value))
            End If
        Next

        'SprCGDeduct
        If sprCGDeduct_Sheet1.NonEmptyRowCount < 3 Then
            ' With at most two non-empty deduction rows, the txtCG2 object in DetailSection9 is
            ' hidden and the rows are printed inline in the fixed slots below.
            ReportToPreview.ReportDefinition.Sections("DetailSection9").ReportObjects.Item("txtCG2").ObjectFormat.EnableSuppress = True
            For Row2 = 0 To sprCGDeduct_Sheet1.NonEmptyRowCount - 1
                ' Row 0 fills the "a" slots and row 1 fills the "b" slots. For example, row 1,
                ' column 2 goes to "txtD1bi". The loop never runs past row 1 because of the count
                ' check above.
                If Row2 = 0 Then
                    pre = "a"
                Else
                    pre = "b"
                End If

                ' Columns 0 and 3 are passed as raw text. Columns 1, 2 and 4 go through Val, so
                ' non-numeric entries there print as 0.
                SetCrText(ReportToPreview, "txtD" & pre, sprCGDeduct_Sheet1.Cells(Row2, 0).Text)
                SetCrText(ReportToPreview, "txtD1" & pre, Val(sprCGDeduct_Sheet1.Cells(Row2, 1).Value))
                SetCrText(ReportToPreview, "txtD1" & pre & "i", Val(sprCGDeduct_Sheet1.Cells(Row2, 2).Value))
                SetCrText(ReportToPreview, "txtD1" & pre & "ii", sprCGDeduct_Sheet1.Cells(Row2, 3).Text)
                SetCrText(ReportToPreview, "txtD1" & pre & "iii", Val(sprCGDeduct_Sheet1.Cells(Row2, 4).Value))
            Next
            ' The deduction total comes from the textbox, not from summing the grid, and it is
            ' written in both branches.
            SetCrText(ReportToPreview, "txtD1c", Val(txtTotalDeductClaim.Text))
        Else
            ' With three or more rows, txtCG2 stays visible and none of the inline "a"/"b" slots
            ' are filled.
            ReportToPreview.ReportDefinition.Sections("DetailSection9").ReportObjects.Item("txtCG2").ObjectFormat.EnableSuppress = False
            SetCrText(ReportToPreview, "txtD1c", Val(txtTotalDeductClaim.Text))
        End If
        ' The PAN text is copied unchanged, including an empty value.
        SetCrText(ReportToPreview, "txtDeductPAN", txtDeductPAN.Text)
        '========================================================================
        '========================================================================
        col1 = 4
        ' col1 is reused here as the fixed value column 4 of the LTCG sheet. Each call maps one
        ' sheet row to one report field. Rows 0, 1, 5, 13, 15, 23, 25, 32, 34, 38, 40, 47, 49, 56
        ' and 58 are never read by this block.
        SetCrText(ReportToPreview, "txtLTCG1ai", Val(sprLTCG_Sheet1.Cells(2, col1).Value)) '.........LTCG
        SetCrText(ReportToPreview, "txtLTCG1aii", Val(sprLTCG_Sheet1.Cells(3, col1).Value)) '.........LTCG
        SetCrText(ReportToPreview, "txtLTCG1aiii", Val(sprLTCG_Sheet1.Cells(4, col1).Value)) '.........LTCG

        SetCrText(ReportToPreview, "txtLTCG1bi", Val(sprLTCG_Sheet1.Cells(6, col1).Value)) '.........LTCG
        SetCrText(ReportToPreview, "txtLTCG1bii", Val(sprLTCG_Sheet1.Cells(7, col1).Value)) '.........LTCG
        SetCrText(ReportToPreview, "txtLTCG1biii", Val(sprLTCG_Sheet1.Cells(8, col1).Value)) '.........LTCG
        SetCrText(ReportToPreview, "txtLTCG1biv", Val(sprLTCG_Sheet1.Cells(9, col1).Value)) '.........LTCG
        SetCrText(ReportToPreview, "txtLTCG1c", Val(sprLTCG_Sheet1.Cells(10, col1).Value)) '.........LTCG
        SetCrText(ReportToPreview, "txtLTCG1d", Val(sprLTCG_Sheet1.Cells(11, col1).Value)) '.........LTCG
        SetCrText(ReportToPreview, "txtLTCG1e", Val(sprLTCG_Sheet1.Cells(12, col1).Value)) '.........LTCG

        SetCrText(ReportToPreview, "txtLTCG2a", Val(sprLTCG_Sheet1.Cells(14, col1).Value)) '.........LTCG
        SetCrText(ReportToPreview, "txtLTCG2bi", Val(sprLTCG_Sheet1.Cells(16, col1).Value)) '.........LTCG
        SetCrText(ReportToPreview, "txtLTCG2bii", Val(sprLTCG_Sheet1.Cells(17, col1).Value)) '.........LTCG
        SetCrText(ReportToPreview, "txtLTCG2biii", Val(sprLTCG_Sheet1.Cells(18, col1).Value)) '.........LTCG
        SetCrText(ReportToPreview, "txtLTCG2biv", Val(sprLTCG_Sheet1.Cells(19, col1).Value)) '.........LTCG
        SetCrText(ReportToPreview, "txtLTCG2c", Val(sprLTCG_Sheet1.Cells(20, col1).Value)) '.........LTCG
        SetCrText(ReportToPreview, "txtLTCG2d", Val(sprLTCG_Sheet1.Cells(21, col1).Value)) '.........LTCG
        SetCrText(ReportToPreview, "txtLTCG2e", Val(sprLTCG_Sheet1.Cells(22, col1).Value)) '.........LTCG

        SetCrText(ReportToPreview, "txtLTCG3a", Val(sprLTCG_Sheet1.Cells(24, col1).Value)) '.........LTCG
        SetCrText(ReportToPreview, "txtLTCG3bi", Val(sprLTCG_Sheet1.Cells(26, col1).Value)) '.........LTCG
        SetCrText(ReportToPreview, "txtLTCG3bii", Val(sprLTCG_Sheet1.Cells(27, col1).Value)) '.........LTCG
        SetCrText(ReportToPreview, "txtLTCG3biii", Val(sprLTCG_Sheet1.Cells(28, col1).Value)) '.........LTCG
        SetCrText(ReportToPreview, "txtLTCG3biv", Val(sprLTCG_Sheet1.Cells(29, col1).Value)) '.........LTCG
        SetCrText(ReportToPreview, "txtLTCG3c", Val(sprLTCG_Sheet1.Cells(30, col1).Value)) '.........LTCG
        SetCrText(ReportToPreview, "txtLTCG3d", Val(sprLTCG_Sheet1.Cells(31, col1).Value)) '.........LTCG
        ' Row 32 is passed over, so 3e reads row 33.
        SetCrText(ReportToPreview, "txtLTCG3e", Val(sprLTCG_Sheet1.Cells(33, col1).Value)) '.........LTCG

        SetCrText(ReportToPreview, "txtLTCG4a", Val(sprLTCG_Sheet1.Cells(35, col1).Value)) '.........LTCG
        SetCrText(ReportToPreview, "txtLTCG4b", Val(sprLTCG_Sheet1.Cells(36, col1).Value)) '.........LTCG
        SetCrText(ReportToPreview, "txtLTCG4c", Val(sprLTCG_Sheet1.Cells(37, col1).Value)) '.........LTCG

        SetCrText(ReportToPreview, "txtLTCG5a", Val(sprLTCG_Sheet1.Cells(39, col1).Value)) '.........LTCG
        SetCrText(ReportToPreview, "txtLTCG5bi", Val(sprLTCG_Sheet1.Cells(41, col1).Value)) '.........LTCG
        SetCrText(ReportToPreview, "txtLTCG5bii", Val(sprLTCG_Sheet1.Cells(42, col1).Value)) '.........LTCG
        SetCrText(ReportToPreview, "txtLTCG5biii", Val(sprLTCG_Sheet1.Cells(43, col1).Value)) '.........LTCG
        SetCrText(ReportToPreview, "txtLTCG5biv", Val(sprLTCG_Sheet1.Cells(44, col1).Value)) '.........LTCG
        SetCrText(ReportToPreview, "txtLTCG5c", Val(sprLTCG_Sheet1.Cells(45, col1).Value)) '.........LTCG
        SetCrText(ReportToPreview, "txtLTCG5d", Val(sprLTCG_Sheet1.Cells(46, col1).Value)) '.........LTCG
        ' Row 47 is passed over, so 5e reads row 48.
        SetCrText(ReportToPreview, "txtLTCG5e", Val(sprLTCG_Sheet1.Cells(48, col1).Value)) '.........LTCG

        SetCrText(ReportToPreview, "txtLTCG6a", Val(sprLTCG_Sheet1.Cells(50, col1).Value)) '.........LTCG
        SetCrText(ReportToPreview, "txtLTCG6b", Val(sprLTCG_Sheet1.Cells(51, col1).Value)) '.........LTCG
        SetCrText(ReportToPreview, "txtLTCG6c", Val(sprLTCG_Sheet1.Cells(52, col1).Value)) '.........LTCG
        SetCrText(ReportToPreview, "txtLTCG6d", Val(sprLTCG_Sheet1.Cells(53, col1).Value)) '.........LTCG
        SetCrText(ReportToPreview, "txtLTCG6e", Val(sprLTCG_Sheet1.Cells(54, col1).Value)) '.........LTCG
        SetCrText(ReportToPreview, "txtLTCG6f", Val(sprLTCG_Sheet1.Cells(55, col1).Value)) '.........LTCG

        SetCrText(ReportToPreview, "txtLTCG7a", Val(sprLTCG_Sheet1.Cells(57, col1).Value)) '.........LTCG
        SetCrText(ReportToPreview, "txtLTCG7bi", Val(sprLTCG_Sheet1.Cells(59, col1).Value)) '.........LTCG
        SetCrText(ReportToPreview, "txtLTCG7bii", Val(sprLTCG_Sheet1.Cells(60, col1).Value)) '.........LTCG
        SetCrText(ReportToPreview, "txtLTCG7biii", Val(sprLTCG_Sheet1.Cells(61, col1).Value)) '.........LTCG
        SetCrText(ReportToPreview, "txtLTCG7biv", Val(sprLTCG_Sheet1.Cells(62, col1).Value)) '.........LTCG
        SetCrText(ReportToPreview, "txtLTCG7c", Val(sprLTCG_Sheet1.Cells(63, col1).Value)) '.........LTCG
        SetCrText(ReportToPreview, "txtLTCG7d", Val(sprLTCG_Sheet1.Cells(64, col1).Value)) '.........LTCG
        SetCrText(ReportToPreview, "txtLTCG7e", Val(sprLTCG_Sheet1.Cells(65, col1).Value)) '.........LTCG

        ' Row 66 is matched exactly against "Yes", "No" and "NA", and the tick character "ü" is
        ' written into the matching check object. Any other text, including different casing or
        ' spacing, ticks none of the three.
        If sprLTCG_Sheet1.Cells(66, col1).Text = "Yes" Then
            SetCrText(ReportToPreview, "chkScheduleCGB8Yes", "ü")
        ElseIf sprLTCG_Sheet1.Cells(66, col1).Text = "No" Then
            SetCrText(ReportToPreview, "chkScheduleCGB8No", "ü")
        ElseIf sprLTCG_Sheet1.Cells(66, col1).Text = "NA" Then
            SetCrText(ReportToPreview, "chkScheduleCGB8NotApplicable", "ü")
        End If
        ' Same small-table rule as the deduction grid. Below three non-empty rows,
        ' txtLTCGdETAILPREYear in DetailSection8 is hidden and the rows fill slots 1 and 2. Column
        ' 0 is not read, and the amount columns are passed as text, not through Val.
        If sprDeduct7_Sheet1.NonEmptyRowCount < 3 Then
            ReportToPreview.ReportDefinition.Sections("DetailSection8").ReportObjects.Item("txtLTCGdETAILPREYear").ObjectFormat.EnableSuppress = True
            For Row1 = 0 To sprDeduct7_Sheet1.NonEmptyRowCount - 1
                SetCrText(ReportToPreview, "txtScheduleCGB8Section" & (Row1 + 1).ToString, sprDeduct7_Sheet1.Cells(Row1, 1).Text)
                SetCrText(ReportToPreview, "txtScheduleCGB8Year" & (Row1 + 1).ToString, sprDeduct7_Sheet1.Cells(Row1, 2).Text)
                SetCrText(ReportToPreview, "txtScheduleCGB8Amount" & (Row1 + 1).ToString, sprDeduct7_Sheet1.Cells(Row1, 3).Text)
                SetCrText(ReportToPreview, "txtScheduleCGB8AmountNotUsed" & (Row1 + 1).ToString, sprDeduct7_Sheet1.Cells(Row1, 4).Text)
            Next
        Else
            ReportToPreview.ReportDefinition.Sections("DetailSection8").ReportObjects.Item("txtLTCGdETAILPREYear").ObjectFormat.EnableSuppress = False
        End If

        ' Rows 67 and 68 feed report objects that carry only the designer's default names Text190
        ' and Text189.
        SetCrText(ReportToPreview, "Text190", Val(sprLTCG_Sheet1.Cells(67, col1).Value)) '.........LTCG
        SetCrText(ReportToPreview, "Text189", Val(sprLTCG_Sheet1.Cells(68, col1).Value)) '.........LTCG
        SetCrText(ReportToPreview, "txtLTCG8", Val(sprLTCG_Sheet1.Cells(69, col1).Value)) '.........LTCG
        ' Third table on this page using the same rule. Below three non-empty rows, txtLTCGdETAIL
        ' in DetailSection8 is hidden and rows fill numbered slots 1 and 2.
        If sprDeduct8_Sheet1.NonEmptyRowCount < 3 Then
            ReportToPreview.ReportDefinition.Sections("DetailSection8").ReportObjects.Item("txtLTCGdETAIL").ObjectFormat.EnableSuppress = True
            For Row1 = 0 To sprDeduct8_Sheet1.NonEmptyRowCount - 1
                ' The Country slot joins columns 0 and 1 with a space between them. Cells "A" and
                ' "B" give "A B", and two blank cells give a single space.
                SetCrText(ReportToPreview, "txtScheduleCGB9Country" & (Row1 + 1).ToString, sprDeduct8_Sheet1.Cells(Row1, 0).Text & " " & sprDeduct8_Sheet1.Cells(Row1, 1).Text) '.........LTCG
                SetCrText(ReportToPreview, "txtScheduleCGB9Article" & (Row1 + 1).ToString, sprDeduct8_Sheet1.Cells(Row1, 2).Text) '.........LTCG
                SetCrText(ReportToPreview, "txtScheduleCGB9Tax" & (Row1 + 1).ToString, sprDeduct8_Sheet1.Cells(Row1, 3).Text)
                SetCrText(ReportToPreview, "txtScheduleCGB9Item" & (Row1 + 1).ToString, sprDeduct8_Sheet1.Cells(Row1, 4).Text)
                ' Only the last column is converted with Val. The other four columns of the row
                ' are printed as entered.
                SetCrText(ReportToPreview, "txtScheduleCGB9Amount" & (Row1 + 1).ToString, Val(sprDeduct8_Sheet1.Cells(Row1, 5).Value)) '.........LTCG
            Next
        Else
            ReportToPreview.ReportDefinition.Sections("DetailSection8").ReportObjects.Item("txtLTCGdETAIL").ObjectFormat.EnableSuppress = False
        End If
        ' Rows 70 and 71 are the last LTCG rows read, and they go to txtLTCG9 and txtLTCG11.
        SetCrText(ReportToPreview, "txtLTCG9", Val(sprLTCG_Sheet1.Cells(70, col1).Value)) '.........LTCG
        SetCrText(ReportToPreview, "txtLTCG11", Val(sprLTCG_Sheet1.Cells(71, col1).Value)) '.........LTCG
        '======================================================================================================================================
        col2 = 4
        ' col2 is now reused as the fixed value column 4 of the STCG sheet. The first two groups
        ' follow the LTCG row layout up to row 21.
        SetCrText(ReportToPreview, "txtSTCG1ai", Val(sprSTCG_Sheet1.Cells(2, col2).Value))
        SetCrText(ReportToPreview, "txtSTCG1aii", Val(sprSTCG_Sheet1.Cells(3, col2).Value))
        SetCrText(ReportToPreview, "txtSTCG1aiii", Val(sprSTCG_Sheet1.Cells(4, col2).Value))
        SetCrText(ReportToPreview, "txtSTCG1bi", Val(sprSTCG_Sheet1.Cells(6, col2).Value))
        SetCrText(ReportToPreview, "txtSTCG1bii", Val(sprSTCG_Sheet1.Cells(7, col2).Value))
        SetCrText(ReportToPreview, "txtSTCG1biii", Val(sprSTCG_Sheet1.Cells(8, col2).Value))
        SetCrText(ReportToPreview, "txtSTCG1biv", Val(sprSTCG_Sheet1.Cells(9, col2).Value))
        SetCrText(ReportToPreview, "txtSTCG1c", Val(sprSTCG_Sheet1.Cells(10, col2).Value))
        SetCrText(ReportToPreview, "txtSTCG1d", Val(sprSTCG_Sheet1.Cells(11, col2).Value))
        SetCrText(ReportToPreview, "txtSTCG1e", Val(sprSTCG_Sheet1.Cells(12, col2).Value))

        SetCrText(ReportToPreview, "txtSTCG2a", Val(sprSTCG_Sheet1.Cells(14, col2).Value))
        SetCrText(ReportToPreview, "txtSTCG2Bi", Val(sprSTCG_Sheet1.Cells(16, col2).Value))
        SetCrText(ReportToPreview, "txtSTCG2Bii", Val(sprSTCG_Sheet1.Cells(17, col2).Value))
        SetCrText(ReportToPreview, "txtSTCG2Biii", Val(sprSTCG_Sheet1.Cells(18, col2).Value))
        SetCrText(ReportToPreview, "txtSTCG2Biv", Val(sprSTCG_Sheet1.Cells(19, col2).Value))
        SetCrText(ReportToPreview, "txtSTCG2c", Val(sprSTCG_Sheet1.Cells(20, col2).Value))
        SetCrText(ReportToPreview, "txtSTCG2d", Val(sprSTCG_Sheet1.Cells(21, col2).Value))
        ' Row 22 is passed over, so 2e reads row 23. The rows that follow sit one lower than in
        ' the LTCG block.
        SetCrText(ReportToPreview, "txtSTCG2e", Val(sprSTCG_Sheet1.Cells(23, col2).Value))

        ' Group 3 here has only the a and b fields, read from rows 25 and 26.
        SetCrText(ReportToPreview, "txtSTCG3a", Val(sprSTCG_Sheet1.Cells(25, col2).Value))
        SetCrText(ReportToPreview, "txtSTCG3b", Val(sprSTCG_Sheet1.Cells(26, col2).Value))

        SetCrText(ReportToPreview, "txtSTCG4a", Val(sprSTCG_Sheet1.Cells(28, col2).Value))
        SetCrText(ReportToPreview, "txtSTCG4bi", Val(sprSTCG_Sheet1.Cells(30, col2).Value))
        SetCrText(ReportToPreview, "txtSTCG4bii", Val(sprSTCG_Sheet1.Cells(31, col2).Value))
        SetCrText(ReportToPreview, "txtSTCG4biii", Val(sprSTCG_Sheet1.Cells(32, col2).Value))
        SetCrText(ReportToPreview, "txtSTCG4biv", Val(sprSTCG_Sheet1.Cells(33, col2).Value))
        SetCrText(ReportToPreview, "txtSTCG4c", Val(sprSTCG_Sheet1.Cells(34, col2).Value))
        SetCrText(ReportToPreview, "txtSTCG4d", Val(sprSTCG_Sheet1.Cells(35, col2).Value))
        SetCrText(ReportToPreview, "txtSTCG4e", Val(sprSTCG_Sheet1.Cells(36, col2).Value))

        SetCrText(ReportToPreview, "txtSTCG5a", Val(sprSTCG_Sheet1.Cells(38, col2).Value))
        SetCrText(ReportToPreview, "txtSTCG5bi", Val(sprSTCG_Sheet1.Cells(40, col2).Value))
        SetCrText(ReportToPreview, "txtSTCG5bii", Val(sprSTCG_Sheet1.Cells(41, col2).Value))
        SetCrText(ReportToPreview, "txtSTCG5biii", Val(sprSTCG_Sheet1.Cells(42, col2).Value))
        SetCrText(ReportToPreview, "txtSTCG5biv", Val(sprSTCG_Sheet1.Cells(43, col2).Value))
        SetCrText(ReportToPreview, "txtSTCG5c", Val(sprSTCG_Sheet1.Cells(44, col2).Value))
        SetCrText(ReportToPreview, "txtSTCG5d", Val(sprSTCG_Sheet1.Cells(45, col2).Value))


        SetCrText(ReportToPreview, "txtSTCG5e", Val(sprSTCG_Sheet1.Cells(46, col2).Value))
        ' Rows 48 and 49 fill Text181 and Text182 here. The same two rows also feed txtSTCG7 and
        ' txtSTCG8 at the end of the method.
        SetCrText(ReportToPreview, "Text181", Val(sprSTCG_Sheet1.Cells(48, col2).Value))
        SetCrText(ReportToPreview, "Text182", Val(sprSTCG_Sheet1.Cells(49, col2).Value))

        ' Rows 50 to 52 are the last STCG rows read, and they fill txtSTCG16 to txtSTCG18.
        SetCrText(ReportToPreview, "txtSTCG16", Val(sprSTCG_Sheet1.Cells(50, col2).Value))
        SetCrText(ReportToPreview, "txtSTCG17", Val(sprSTCG_Sheet1.Cells(51, col2).Value))
        SetCrText(ReportToPreview, "txtSTCG18", Val(sprSTCG_Sheet1.Cells(52, col2).Value))

        ' Row 47 is read here as text for the Yes/No/NA tick. The same cell is also read through
        ' Val into txtSTCG6 further down, where Val gives 0 for text such as "Yes".
        If sprSTCG_Sheet1.Cells(47, col2).Text = "Yes" Then
            SetCrText(ReportToPreview, "chkScheduleCG6Yes", "ü")
        ElseIf sprSTCG_Sheet1.Cells(47, col2).Text = "No" Then
            SetCrText(ReportToPreview, "chkScheduleCG6No", "ü")
        ElseIf sprSTCG_Sheet1.Cells(47, col2).Text = "NA" Then
            SetCrText(ReportToPreview, "chkScheduleCG6NotApplicable", "ü")
        End If
        ' Below three non-empty rows, txtSTCGPre in DetailSection54 is hidden and the rows fill
        ' slots 1 and 2. Column 0 is skipped, and only the two amount columns go through Val.
        If sprSTCG1_Sheet1.NonEmptyRowCount < 3 Then
            ReportToPreview.ReportDefinition.Sections("DetailSection54").ReportObjects.Item("txtSTCGPre").ObjectFormat.EnableSuppress = True
            For Row1 = 0 To sprSTCG1_Sheet1.NonEmptyRowCount - 1
                SetCrText(ReportToPreview, "txtScheduleCGA6Section" & (Row1 + 1).ToString, sprSTCG1_Sheet1.Cells(Row1, 1).Text)
                SetCrText(ReportToPreview, "txtScheduleCGA6Year" & (Row1 + 1).ToString, sprSTCG1_Sheet1.Cells(Row1, 2).Text)
                SetCrText(ReportToPreview, "txtScheduleCGA6AmtUtilised" & (Row1 + 1).ToString, Val(sprSTCG1_Sheet1.Cells(Row1, 3).Value))
                SetCrText(ReportToPreview, "txtScheduleCGA6AmtNotUtilised" & (Row1 + 1).ToString, Val(sprSTCG1_Sheet1.Cells(Row1, 4).Value))
            Next
        Else
            ReportToPreview.ReportDefinition.Sections("DetailSection54").ReportObjects.Item("txtSTCGPre").ObjectFormat.EnableSuppress = False
        End If
        ' txtSTCG6 is set here between the two STCG tables and then set again to the same value
        ' after the second table.
        SetCrText(ReportToPreview, "txtSTCG6", Val(sprSTCG_Sheet1.Cells(47, col2).Value))
        ' Same small-table rule for the last table. Below three non-empty rows, txtSTCG71 in
        ' DetailSection54 is hidden and rows fill slots 1 and 2, with the Country slot built from
        ' columns 0 and 1 as in the LTCG table.
        If sprSTCG2_Sheet1.NonEmptyRowCount < 3 Then
            ReportToPreview.ReportDefinition.Sections("DetailSection54").ReportObjects.Item("txtSTCG71").ObjectFormat.EnableSuppress = True
            For Row1 = 0 To sprSTCG2_Sheet1.NonEmptyRowCount - 1
                SetCrText(ReportToPreview, "txtScheduleCGA7Country" & (Row1 + 1).ToString, sprSTCG2_Sheet1.Cells(Row1, 0).Text & " " & sprSTCG2_Sheet1.Cells(Row1, 1).Text)
                SetCrText(ReportToPreview, "txtScheduleCGA7Article" & (Row1 + 1).ToString, sprSTCG2_Sheet1.Cells(Row1, 2).Text)
                SetCrText(ReportToPreview, "txtScheduleCGA7Certificate" & (Row1 + 1).ToString, sprSTCG2_Sheet1.Cells(Row1, 3).Text)
                SetCrText(ReportToPreview, "txtScheduleCGA7Item" & (Row1 + 1).ToString, sprSTCG2_Sheet1.Cells(Row1, 4).Text)
                SetCrText(ReportToPreview, "txtScheduleCGA7Amount" & (Row1 + 1).ToString, Val(sprSTCG2_Sheet1.Cells(Row1, 5).Value))
            Next
        Else
            ReportToPreview.ReportDefinition.Sections("DetailSection54").ReportObjects.Item("txtSTCG71").ObjectFormat.EnableSuppress = False
        End If

        ' These three writes come after every table has been handled. Rows 48 and 49 are the same
        ' cells already sent to Text181 and Text182, so the two pairs of fields always show
        ' matching numbers.
        SetCrText(ReportToPreview, "txtSTCG6", Val(sprSTCG_Sheet1.Cells(47, col2).Value))
        SetCrText(ReportToPreview, "txtSTCG7", Val(sprSTCG_Sheet1.Cells(48, col2).Value))
        SetCrText(ReportToPreview, "txtSTCG8", Val(sprSTCG_Sheet1.Cells(49, col2).Value))
    End Sub

End Class
