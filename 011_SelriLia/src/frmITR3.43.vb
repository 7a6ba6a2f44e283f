' Fills one page of a Crystal Reports preview, ReportToPreview, from several spreadsheet grids
' through SetCrText, which is given a report-object name and a value. Amounts come from fixed rows
' in column 4 of the short-term sheet (sprSTCG) and the long-term sheet (sprLTCG). Yes/No/NA cells
' put a mark in one of three checkbox fields. Each detail grid goes inline into numbered fields
' only when it has fewer than three non-empty rows; with more, a report object is unsuppressed
' instead. Set-off and deduction grids are then mapped into fields whose names are built from
' their row and column positions.
Imports System.Data.OleDb
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Data.SqlClient

Partial Public Class frmITR3
    Inherits System.Windows.Forms.Form

#Region "Preview"
    ''' <summary>
    ''' Writes every capital-gain field of this report page. It reads only from the grids and text
    ''' boxes, so it can run again on the same report and overwrite the same fields with current
    ''' values. A field is left untouched only where the code skips a blank cell or a detail grid.
    ''' </summary>
    Private Sub PreviewPage6()
        ' Any failing statement, such as a report-object name missing from the report or an
        ' invalid cell, is skipped and execution goes on. A renamed field therefore leaves its
        ' value unset and shows no error.
        On Error Resume Next
        ' Column 4 holds the amounts for every fixed-row read from sprSTCG and sprLTCG in this
        ' method, so moving that column means changing only this value.
        Dim ColIdx As Integer = 4
        'Schedule CG - A

        SetCrText(ReportToPreview, "txtSTCG1ai", Val(sprSTCG_Sheet1.Cells(2, ColIdx).Value))
        ' Val turns each cell into a number: a blank cell gives 0, and "12abc" gives 12, so empty
        ' rows print as 0 rather than blank.
        SetCrText(ReportToPreview, "txtSTCG1aii", Val(sprSTCG_Sheet1.Cells(3, ColIdx).Value))
        SetCrText(ReportToPreview, "txtSTCG1aiii", Val(sprSTCG_Sheet1.Cells(4, ColIdx).Value))

        ' Row 5 is not read, and rows 13, 15, 23 and 24 are skipped further down as well. The row
        ' indices follow the sheet layout rather than running in order, so inserting a sheet row
        ' shifts every later index.
        SetCrText(ReportToPreview, "txtSTCG1bi", Val(sprSTCG_Sheet1.Cells(6, ColIdx).Value))
        SetCrText(ReportToPreview, "txtSTCG1bii", Val(sprSTCG_Sheet1.Cells(7, ColIdx).Value))
        SetCrText(ReportToPreview, "txtSTCG1biii", Val(sprSTCG_Sheet1.Cells(8, ColIdx).Value))
        SetCrText(ReportToPreview, "txtSTCG1biv", Val(sprSTCG_Sheet1.Cells(9, ColIdx).Value))

        SetCrText(ReportToPreview, "txtSTCG1c", Val(sprSTCG_Sheet1.Cells(10, ColIdx).Value))
        SetCrText(ReportToPreview, "txtSTCG1d", Val(sprSTCG_Sheet1.Cells(11, ColIdx).Value))
        SetCrText(ReportToPreview, "txtSTCG1e", Val(sprSTCG_Sheet1.Cells(12, ColIdx).Value))

        SetCrText(ReportToPreview, "txtSTCG2a", Val(sprSTCG_Sheet1.Cells(14, ColIdx).Value))

        SetCrText(ReportToPreview, "txtSTCG2Bi", Val(sprSTCG_Sheet1.Cells(16, ColIdx).Value))
        SetCrText(ReportToPreview, "txtSTCG2Bii", Val(sprSTCG_Sheet1.Cells(17, ColIdx).Value))
        SetCrText(ReportToPreview, "txtSTCG2Biii", Val(sprSTCG_Sheet1.Cells(18, ColIdx).Value))
        SetCrText(ReportToPreview, "txtSTCG2Biv", Val(sprSTCG_Sheet1.Cells(19, ColIdx).Value))

        SetCrText(ReportToPreview, "txtSTCG2c", Val(sprSTCG_Sheet1.Cells(20, ColIdx).Value))
        SetCrText(ReportToPreview, "txtSTCG2d", Val(sprSTCG_Sheet1.Cells(21, ColIdx).Value))
        SetCrText(ReportToPreview, "txtSTCG2e", Val(sprSTCG_Sheet1.Cells(22, ColIdx).Value))

        SetCrText(ReportToPreview, "txtSTCG3a", Val(sprSTCG_Sheet1.Cells(25, ColIdx).Value))
        SetCrText(ReportToPreview, "txtSTCG3b", Val(sprSTCG_Sheet1.Cells(26, ColIdx).Value))

        SetCrText(ReportToPreview, "txtSTCG4a", Val(sprSTCG_Sheet1.Cells(28, ColIdx).Value))
        SetCrText(ReportToPreview, "txtSTCG4bi", Val(sprSTCG_Sheet1.Cells(30, ColIdx).Value))
        SetCrText(ReportToPreview, "txtSTCG4bii", Val(sprSTCG_Sheet1.Cells(31, ColIdx).Value))
        SetCrText(ReportToPreview, "txtSTCG4biii", Val(sprSTCG_Sheet1.Cells(32, ColIdx).Value))
        SetCrText(ReportToPreview, "txtSTCG4biv", Val(sprSTCG_Sheet1.Cells(33, ColIdx).Value))
        SetCrText(ReportToPreview, "txtSTCG4c", Val(sprSTCG_Sheet1.Cells(34, ColIdx).Value))
        SetCrText(ReportToPreview, "txtSTCG4d", Val(sprSTCG_Sheet1.Cells(35, ColIdx).Value))
        SetCrText(ReportToPreview, "txtSTCG4e", Val(sprSTCG_Sheet1.Cells(36, ColIdx).Value))

        SetCrText(ReportToPreview, "txtSTCG5a", Val(sprSTCG_Sheet1.Cells(38, ColIdx).Value))
        SetCrText(ReportToPreview, "txtSTCG5bi", Val(sprSTCG_Sheet1.Cells(40, ColIdx).Value))
        SetCrText(ReportToPreview, "txtSTCG5bii", Val(sprSTCG_Sheet1.Cells(41, ColIdx).Value))
        SetCrText(ReportToPreview, "txtSTCG5biii", Val(sprSTCG_Sheet1.Cells(42, ColIdx).Value))
        SetCrText(ReportToPreview, "txtSTCG5biv", Val(sprSTCG_Sheet1.Cells(43, ColIdx).Value))

        SetCrText(ReportToPreview, "txtSTCG5c", Val(sprSTCG_Sheet1.Cells(44, ColIdx).Value))
        SetCrText(ReportToPreview, "txtSTCG5d", Val(sprSTCG_Sheet1.Cells(45, ColIdx).Value))
        SetCrText(ReportToPreview, "txtSTCG5e", Val(sprSTCG_Sheet1.Cells(46, ColIdx).Value))

        ' Row 47 is written here as a number and then tested as text below. If it holds "Yes", Val
        ' gives 0 and txtSTCG6 shows 0.
        SetCrText(ReportToPreview, "txtSTCG6", Val(sprSTCG_Sheet1.Cells(47, ColIdx).Value))
        SetCrText(ReportToPreview, "txtSTCG7", Val(sprSTCG_Sheet1.Cells(48, ColIdx).Value))
        ' Only an exact "Yes", "No" or "NA" marks a box. Any other text, including a blank cell,
        ' leaves all three unmarked.
        If sprSTCG_Sheet1.Cells(47, ColIdx).Text = "Yes" Then
            SetCrText(ReportToPreview, "chkScheduleCG6Yes", "ü")
        ElseIf sprSTCG_Sheet1.Cells(47, ColIdx).Text = "No" Then
            SetCrText(ReportToPreview, "chkScheduleCG6No", "ü")
        ElseIf sprSTCG_Sheet1.Cells(47, ColIdx).Text = "NA" Then
            SetCrText(ReportToPreview, "chkScheduleCG6NotApplicable", "ü")
        End If
        ' With 0, 1 or 2 non-empty rows the rows print inline: a count of 2 runs i = 0 to 1 and
        ' fills the fields ending in 1 and 2, and a count of 0 runs the loop no times. With 3 or
        ' more, nothing prints inline and txtSTCGPre is shown instead.
        If sprSTCG1_Sheet1.NonEmptyRowCount < 3 Then
            For i As Int16 = 0 To sprSTCG1_Sheet1.NonEmptyRowCount - 1s
                ' Column 0 of this grid is not read. Columns 1 to 4 feed section, year and the two
                ' amounts, and the field suffix is the row index plus one.
                SetCrText(ReportToPreview, "txtScheduleCGA6Section" & (i + 1).ToString, sprSTCG1_Sheet1.Cells(i, 1).Text)
                SetCrText(ReportToPreview, "txtScheduleCGA6Year" & (i + 1).ToString, sprSTCG1_Sheet1.Cells(i, 2).Text)
                SetCrText(ReportToPreview, "txtScheduleCGA6AmtUtilised" & (i + 1).ToString, Val(sprSTCG1_Sheet1.Cells(i, 3).Value))
                SetCrText(ReportToPreview, "txtScheduleCGA6AmtNotUtilised" & (i + 1).ToString, Val(sprSTCG1_Sheet1.Cells(i, 4).Value))
            Next
        Else
            ' ReportToPreview is cast to ReportDocument to reach section objects. This branch only
            ' sets EnableSuppress to False; the inline branch above leaves txtSTCGPre at whatever
            ' setting the report already has.
            CType(ReportToPreview, ReportDocument).ReportDefinition.Sections("SecITR3D").ReportObjects("txtSTCGPre").ObjectFormat.EnableSuppress = False
        End If

        If sprSTCG2_Sheet1.NonEmptyRowCount < 3 Then
            For i As Int16 = 0 To sprSTCG2_Sheet1.NonEmptyRowCount - 1s
                ' The first two columns are joined with a single space into one country field. A
                ' blank second column leaves a trailing space.
                SetCrText(ReportToPreview, "txtScheduleCGA7Country" & (i + 1).ToString, sprSTCG2_Sheet1.Cells(i, 0).Text & " " & sprSTCG2_Sheet1.Cells(i, 1).Text)
                SetCrText(ReportToPreview, "txtScheduleCGA7Article" & (i + 1).ToString, sprSTCG2_Sheet1.Cells(i, 2).Text)
                SetCrText(ReportToPreview, "txtScheduleCGA7Certificate" & (i + 1).ToString, sprSTCG2_Sheet1.Cells(i, 3).Text)
                SetCrText(ReportToPreview, "txtScheduleCGA7Item" & (i + 1).ToString, sprSTCG2_Sheet1.Cells(i, 4).Text)
                SetCrText(ReportToPreview, "txtScheduleCGA7Amount" & (i + 1).ToString, Val(sprSTCG2_Sheet1.Cells(i, 5).Value))
            Next
        Else
            ' Shown only when the grid has three or more non-empty rows, in place of the inline
            ' rows.
            CType(ReportToPreview, ReportDocument).ReportDefinition.Sections("SecITR3D").ReportObjects("txtSTCG71").ObjectFormat.EnableSuppress = False
        End If

        ' Rows 49 to 52 follow the detail grids. Row 49 is written to a report object named
        ' Text182.
        SetCrText(ReportToPreview, "Text182", Val(sprSTCG_Sheet1.Cells(49, ColIdx).Value))
        SetCrText(ReportToPreview, "txtSTCG16", Val(sprSTCG_Sheet1.Cells(50, ColIdx).Value))
        SetCrText(ReportToPreview, "txtSTCG17", Val(sprSTCG_Sheet1.Cells(51, ColIdx).Value))
        SetCrText(ReportToPreview, "txtSTCG18", Val(sprSTCG_Sheet1.Cells(52, ColIdx).Value))

        'Schedule CG - B

        SetCrText(ReportToPreview, "txtLTCG1ai", Val(sprLTCG_Sheet1.Cells(2, ColIdx).Value))
        ' The long-term block reads the same amount column but from its own row layout. Rows 5,
        ' 13, 15, 23, 25, 33, 34, 38, 40, 48, 49, 56 and 58 are skipped.
        SetCrText(ReportToPreview, "txtLTCG1aii", Val(sprLTCG_Sheet1.Cells(3, ColIdx).Value))
        SetCrText(ReportToPreview, "txtLTCG1aiii", Val(sprLTCG_Sheet1.Cells(4, ColIdx).Value))

        SetCrText(ReportToPreview, "txtLTCG1bi", Val(sprLTCG_Sheet1.Cells(6, ColIdx).Value))
        SetCrText(ReportToPreview, "txtLTCG1bii", Val(sprLTCG_Sheet1.Cells(7, ColIdx).Value))
        SetCrText(ReportToPreview, "txtLTCG1biii", Val(sprLTCG_Sheet1.Cells(8, ColIdx).Value))
        SetCrText(ReportToPreview, "txtLTCG1biv", Val(sprLTCG_Sheet1.Cells(9, ColIdx).Value))

        SetCrText(ReportToPreview, "txtLTCG1c", Val(sprLTCG_Sheet1.Cells(10, ColIdx).Value))
        SetCrText(ReportToPreview, "txtLTCG1d", Val(sprLTCG_Sheet1.Cells(11, ColIdx).Value))
        SetCrText(ReportToPreview, "txtLTCG1e", Val(sprLTCG_Sheet1.Cells(12, ColIdx).Value))

        SetCrText(ReportToPreview, "txtLTCG2a", Val(sprLTCG_Sheet1.Cells(14, ColIdx).Value))

        SetCrText(ReportToPreview, "txtLTCG2bi", Val(sprLTCG_Sheet1.Cells(16, ColIdx).Value))
        SetCrText(ReportToPreview, "txtLTCG2bii", Val(sprLTCG_Sheet1.Cells(17, ColIdx).Value))
        SetCrText(ReportToPreview, "txtLTCG2biii", Val(sprLTCG_Sheet1.Cells(18, ColIdx).Value))
        SetCrText(ReportToPreview, "txtLTCG2biv", Val(sprLTCG_Sheet1.Cells(19, ColIdx).Value))

        SetCrText(ReportToPreview, "txtLTCG2c", Val(sprLTCG_Sheet1.Cells(20, ColIdx).Value))
        SetCrText(ReportToPreview, "txtLTCG2d", Val(sprLTCG_Sheet1.Cells(21, ColIdx).Value))
        SetCrText(ReportToPreview, "txtLTCG2e", Val(sprLTCG_Sheet1.Cells(22, ColIdx).Value))

        SetCrText(ReportToPreview, "txtLTCG3a", Val(sprLTCG_Sheet1.Cells(24, ColIdx).Value))
        SetCrText(ReportToPreview, "txtLTCG3bi", Val(sprLTCG_Sheet1.Cells(26, ColIdx).Value))
        SetCrText(ReportToPreview, "txtLTCG3bii", Val(sprLTCG_Sheet1.Cells(27, ColIdx).Value))
        SetCrText(ReportToPreview, "txtLTCG3biii", Val(sprLTCG_Sheet1.Cells(28, ColIdx).Value))
        SetCrText(ReportToPreview, "txtLTCG3biv", Val(sprLTCG_Sheet1.Cells(29, ColIdx).Value))

        SetCrText(ReportToPreview, "txtLTCG3c", Val(sprLTCG_Sheet1.Cells(30, ColIdx).Value))
        SetCrText(ReportToPreview, "txtLTCG3d", Val(sprLTCG_Sheet1.Cells(31, ColIdx).Value))
        SetCrText(ReportToPreview, "txtLTCG3e", Val(sprLTCG_Sheet1.Cells(32, ColIdx).Value))

        SetCrText(ReportToPreview, "txtLTCG4a", Val(sprLTCG_Sheet1.Cells(35, ColIdx).Value))
        SetCrText(ReportToPreview, "txtLTCG4b", Val(sprLTCG_Sheet1.Cells(36, ColIdx).Value))
        SetCrText(ReportToPreview, "txtLTCG4c", Val(sprLTCG_Sheet1.Cells(37, ColIdx).Value))

        SetCrText(ReportToPreview, "txtLTCG5a", Val(sprLTCG_Sheet1.Cells(39, ColIdx).Value))
        SetCrText(ReportToPreview, "txtLTCG5bi", Val(sprLTCG_Sheet1.Cells(41, ColIdx).Value))
        SetCrText(ReportToPreview, "txtLTCG5bii", Val(sprLTCG_Sheet1.Cells(42, ColIdx).Value))
        SetCrText(ReportToPreview, "txtLTCG5biii", Val(sprLTCG_Sheet1.Cells(43, ColIdx).Value))
        SetCrText(ReportToPreview, "txtLTCG5biv", Val(sprLTCG_Sheet1.Cells(44, ColIdx).Value))

        SetCrText(ReportToPreview, "txtLTCG5c", Val(sprLTCG_Sheet1.Cells(45, ColIdx).Value))
        SetCrText(ReportToPreview, "txtLTCG5d", Val(sprLTCG_Sheet1.Cells(46, ColIdx).Value))
        SetCrText(ReportToPreview, "txtLTCG5e", Val(sprLTCG_Sheet1.Cells(47, ColIdx).Value))

        SetCrText(ReportToPreview, "txtLTCG6a", Val(sprLTCG_Sheet1.Cells(50, ColIdx).Value))
        SetCrText(ReportToPreview, "txtLTCG6b", Val(sprLTCG_Sheet1.Cells(51, ColIdx).Value))
        SetCrText(ReportToPreview, "txtLTCG6c", Val(sprLTCG_Sheet1.Cells(52, ColIdx).Value))

        SetCrText(ReportToPreview, "txtLTCG6d", Val(sprLTCG_Sheet1.Cells(53, ColIdx).Value))
        SetCrText(ReportToPreview, "txtLTCG6e", Val(sprLTCG_Sheet1.Cells(54, ColIdx).Value))
        SetCrText(ReportToPreview, "txtLTCG6f", Val(sprLTCG_Sheet1.Cells(55, ColIdx).Value))

        SetCrText(ReportToPreview, "txtLTCG7a", Val(sprLTCG_Sheet1.Cells(57, ColIdx).Value))
        SetCrText(ReportToPreview, "txtLTCG7bi", Val(sprLTCG_Sheet1.Cells(59, ColIdx).Value))
        SetCrText(ReportToPreview, "txtLTCG7bii", Val(sprLTCG_Sheet1.Cells(60, ColIdx).Value))
        SetCrText(ReportToPreview, "txtLTCG7biii", Val(sprLTCG_Sheet1.Cells(61, ColIdx).Value))
        SetCrText(ReportToPreview, "txtLTCG7biv", Val(sprLTCG_Sheet1.Cells(62, ColIdx).Value))

        SetCrText(ReportToPreview, "txtLTCG7c", Val(sprLTCG_Sheet1.Cells(63, ColIdx).Value))
        SetCrText(ReportToPreview, "txtLTCG7d", Val(sprLTCG_Sheet1.Cells(64, ColIdx).Value))
        SetCrText(ReportToPreview, "txtLTCG7e", Val(sprLTCG_Sheet1.Cells(65, ColIdx).Value))

        ' Row 66 is read only as Yes/No/NA text. Unlike row 47 of the short-term sheet, it is not
        ' also written as a number.
        If sprLTCG_Sheet1.Cells(66, ColIdx).Text = "Yes" Then
            SetCrText(ReportToPreview, "chkScheduleCGB8Yes", "ü")
        ElseIf sprLTCG_Sheet1.Cells(66, ColIdx).Text = "No" Then
            SetCrText(ReportToPreview, "chkScheduleCGB8No", "ü")
        ElseIf sprLTCG_Sheet1.Cells(66, ColIdx).Text = "NA" Then
            SetCrText(ReportToPreview, "chkScheduleCGB8NotApplicable", "ü")
        End If
        If sprDeduct7_Sheet1.NonEmptyRowCount < 3 Then
            ' Unlike the short-term detail blocks, this block sets suppression both ways. The
            ' inline case hides txtLTCGdETAILPREYear and the three-or-more case shows it, so the
            ' result does not depend on the report's stored setting.
            CType(ReportToPreview, ReportDocument).ReportDefinition.Sections("DetailSection5").ReportObjects("txtLTCGdETAILPREYear").ObjectFormat.EnableSuppress = True
            For i As Int16 = 0 To sprDeduct7_Sheet1.NonEmptyRowCount - 1s
                SetCrText(ReportToPreview, "txtScheduleCGB8Section" & (i + 1).ToString, sprDeduct7_Sheet1.Cells(i, 1).Text)
                SetCrText(ReportToPreview, "txtScheduleCGB8Year" & (i + 1).ToString, sprDeduct7_Sheet1.Cells(i, 2).Text)
                ' Both amount columns are passed as cell text rather than through Val, so they
                ' print as the grid displays them, and blank cells stay blank instead of becoming
                ' 0.
                SetCrText(ReportToPreview, "txtScheduleCGB8Amount" & (i + 1).ToString, sprDeduct7_Sheet1.Cells(i, 3).Text)
                SetCrText(ReportToPreview, "txtScheduleCGB8AmountNotUsed" & (i + 1).ToString, sprDeduct7_Sheet1.Cells(i, 4).Text)
            Next
        Else
            CType(ReportToPreview, ReportDocument).ReportDefinition.Sections("DetailSection5").ReportObjects("txtLTCGdETAILPREYear").ObjectFormat.EnableSuppress = False
        End If

        ' Rows 68 and 69 are read between the two long-term detail grids. Row 67 is not read.
        SetCrText(ReportToPreview, "Text189", Val(sprLTCG_Sheet1.Cells(68, ColIdx).Value))
        SetCrText(ReportToPreview, "txtLTCG8", Val(sprLTCG_Sheet1.Cells(69, ColIdx).Value))

        If sprDeduct8_Sheet1.NonEmptyRowCount < 3 Then
            ' Follows the same show-or-hide rule as the block above, applied to the txtLTCGdETAIL
            ' object for the sprDeduct8 grid.
            CType(ReportToPreview, ReportDocument).ReportDefinition.Sections("DetailSection5").ReportObjects("txtLTCGdETAIL").ObjectFormat.EnableSuppress = True
            For i As Int16 = 0 To sprDeduct8_Sheet1.NonEmptyRowCount - 1s
                SetCrText(ReportToPreview, "txtScheduleCGB9Country" & (i + 1).ToString, sprDeduct8_Sheet1.Cells(i, 0).Text & " " & sprDeduct8_Sheet1.Cells(i, 1).Text)
                SetCrText(ReportToPreview, "txtScheduleCGB9Article" & (i + 1).ToString, sprDeduct8_Sheet1.Cells(i, 2).Text)
                SetCrText(ReportToPreview, "txtScheduleCGB9Tax" & (i + 1).ToString, sprDeduct8_Sheet1.Cells(i, 3).Text)
                SetCrText(ReportToPreview, "txtScheduleCGB9Item" & (i + 1).ToString, sprDeduct8_Sheet1.Cells(i, 4).Text)
                ' The amount column here goes through Val, so a blank cell prints as 0, unlike the
                ' text amounts of the previous grid.
                SetCrText(ReportToPreview, "txtScheduleCGB9Amount" & (i + 1).ToString, Val(sprDeduct8_Sheet1.Cells(i, 5).Value))
            Next
        Else
            CType(ReportToPreview, ReportDocument).ReportDefinition.Sections("DetailSection5").ReportObjects("txtLTCGdETAIL").ObjectFormat.EnableSuppress = False
        End If
        SetCrText(ReportToPreview, "txtLTCG9", Val(sprLTCG_Sheet1.Cells(70, ColIdx).Value))
        SetCrText(ReportToPreview, "txtLTCG11", Val(sprLTCG_Sheet1.Cells(71, ColIdx).Value))

        ' The total comes from the txtTotalCG text box, not from a grid, so it shows whatever that
        ' box holds when the preview is built.
        SetCrText(ReportToPreview, "txtLTCGCapGain", Val(txtTotalCG.Text))

        ' The field name joins the row number plus one with the column number: row 0, column 3
        ' gives "txtSTCG13". Column 0 is never read. Both loops stop at the last non-empty row and
        ' column, so trailing empty cells produce no fields.
        For RowIDx As Integer = 0 To sprSetOffCY_Sheet1.NonEmptyRowCount - 1
            For ColNo As Integer = 1 To sprSetOffCY_Sheet1.NonEmptyColumnCount - 1
                SetCrText(ReportToPreview, "txtSTCG" & (RowIDx + 1).ToString & ColNo.ToString, Val(sprSetOffCY_Sheet1.Cells(RowIDx, ColNo).Value))
            Next
        Next

        ' Columns start at 2, and the field number is the column minus one. Each of rows 0 to 7
        ' maps to a roman-numeral suffix: column 2, row 3 gives "txtST1iv". Blank cells are
        ' skipped, so their fields keep any value they already had.
        For ColNo As Integer = 2 To sprCGSetOffLOsses_Sheet1.NonEmptyColumnCount - 1
            If sprCGSetOffLOsses_Sheet1.Cells(0, ColNo).Text <> "" Then
                SetCrText(ReportToPreview, "txtST" & (ColNo - 1).ToString & "i", Val(sprCGSetOffLOsses_Sheet1.Cells(0, ColNo).Value))
            End If
            If sprCGSetOffLOsses_Sheet1.Cells(1, ColNo).Text <> "" Then
                SetCrText(ReportToPreview, "txtST" & (ColNo - 1).ToString & "ii", Val(sprCGSetOffLOsses_Sheet1.Cells(1, ColNo).Value))
            End If
            If sprCGSetOffLOsses_Sheet1.Cells(2, ColNo).Text <> "" Then
                SetCrText(ReportToPreview, "txtST" & (ColNo - 1).ToString & "iii", Val(sprCGSetOffLOsses_Sheet1.Cells(2, ColNo).Value))
            End If
            If sprCGSetOffLOsses_Sheet1.Cells(3, ColNo).Text <> "" Then
                SetCrText(ReportToPreview, "txtST" & (ColNo - 1).ToString & "iv", Val(sprCGSetOffLOsses_Sheet1.Cells(3, ColNo).Value))
            End If
            If sprCGSetOffLOsses_Sheet1.Cells(4, ColNo).Text <> "" Then
                SetCrText(ReportToPreview, "txtST" & (ColNo - 1).ToString & "v", Val(sprCGSetOffLOsses_Sheet1.Cells(4, ColNo).Value))
            End If
            If sprCGSetOffLOsses_Sheet1.Cells(5, ColNo).Text <> "" Then
                SetCrText(ReportToPreview, "txtST" & (ColNo - 1).ToString & "vi", Val(sprCGSetOffLOsses_Sheet1.Cells(5, ColNo).Value))
            End If
            If sprCGSetOffLOsses_Sheet1.Cells(6, ColNo).Text <> "" Then
                SetCrText(ReportToPreview, "txtST" & (ColNo - 1).ToString & "vii", Val(sprCGSetOffLOsses_Sheet1.Cells(6, ColNo).Value))
            End If
            If sprCGSetOffLOsses_Sheet1.Cells(7, ColNo).Text <> "" Then
                SetCrText(ReportToPreview, "txtST" & (ColNo - 1).ToString & "viii", Val(sprCGSetOffLOsses_Sheet1.Cells(7, ColNo).Value))
            End If
        Next

        ' Uses the same fewer-than-three rule as the other detail grids, but only two rows are
        ' possible inline, and they map to suffixes "a" and "b".
        If sprCGDeduct_Sheet1.NonEmptyRowCount < 3 Then
            For i As Integer = 0 To sprCGDeduct_Sheet1.NonEmptyRowCount - 1
                Dim CrDs As String
                ' Because the loop runs only when there are fewer than three rows, i is 0 or 1, so
                ' "a" and "b" cover every case. Row 1, for example, fills txtDb, txtD1b, txtD1bi,
                ' txtD1bii and txtD1biii.
                If i = 0 Then
                    CrDs = "a"
                Else
                    CrDs = "b"
                End If
                SetCrText(ReportToPreview, "txtD" & CrDs, sprCGDeduct_Sheet1.Cells(i, 0).Text)
                SetCrText(ReportToPreview, "txtD1" & CrDs, Val(sprCGDeduct_Sheet1.Cells(i, 1).Value))
                SetCrText(ReportToPreview, "txtD1" & CrDs & "i", Val(sprCGDeduct_Sheet1.Cells(i, 2).Value))
                ' Column 3 is passed as text while columns 1, 2 and 4 go through Val, so only this
                ' column prints exactly as entered.
                SetCrText(ReportToPreview, "txtD1" & CrDs & "ii", sprCGDeduct_Sheet1.Cells(i, 3).Text)
                SetCrText(ReportToPreview, "txtD1" & CrDs & "iii", Val(sprCGDeduct_Sheet1.Cells(i, 4).Value))
            Next
            ' The claimed total is written in both branches, so txtD1c is always filled from
            ' txtTotalDeductClaim whether or not the rows print inline.
            SetCrText(ReportToPreview, "txtD1c", Val(txtTotalDeductClaim.Text))
        Else
            ' With three or more deduction rows, only txtCG2 is unsuppressed and the a/b fields
            ' are left unset.
            CType(ReportToPreview, ReportDocument).ReportDefinition.Sections("DetailSection5").ReportObjects("txtCG2").ObjectFormat.EnableSuppress = False
            SetCrText(ReportToPreview, "txtD1c", Val(txtTotalDeductClaim.Text))
        End If

        ' The PAN is copied as plain text without Val, keeping its letters and any leading zeros.
        SetCrText(ReportToPreview, "txtDeductPAN", txtDeductPAN.Text)
    End Sub
#End Region

End Class
