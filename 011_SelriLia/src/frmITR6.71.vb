' Fills the Schedule CG section of a report preview from the capital-gains grids and total boxes
' on frmITR6. PreviewScheduleCG calls loadSchedulePath, then writes each value into a named report
' object through SetCrText. It reads fixed rows at column 4 of sprSTCG_Sheet1 and sprLTCG_Sheet1,
' and Yes/No/NA cells that tick one of three fields. It also reads five variable-length grids and
' two set-off grids. Each variable-length grid prints inline only when it has fewer than 3
' non-empty rows; otherwise it writes no rows and sets EnableSuppress False on a separate report
' object. All state is shared form state: the grids and text boxes it reads, and ReportToPreview,
' which it writes to.
Imports System.Data.OleDb
Imports System.Xml.XPath

Partial Public Class frmITR6
    Inherits System.Windows.Forms.Form

#Region "PrintPreviewITR6"
    ''' <summary>
    ''' Report fields are addressed by name strings and grid cells by fixed positions. Renaming a
    ''' field in the report template, or inserting a row into a grid, silently changes what prints,
    ''' because nothing here checks that the two still match.
    ''' </summary>
    Private Sub PreviewScheduleCG()
        ' With On Error Resume Next, any failing statement is skipped and the method carries on. A
        ' ReportObjects lookup for a name the report lacks is one example, so a bad field name
        ' leaves that field unfilled instead of stopping the preview.
        On Error Resume Next
        Dim t As Integer
        Dim sTextType As String
        loadSchedulePath()
        With ReportToPreview
            ''Schedule CG
            Dim Col As Integer = 4
            ' Values come from column 4 of sprSTCG_Sheet1, one grid row per report field. Val
            ' reads digits until the first character it cannot parse. An empty cell gives 0, and a
            ' cell holding the text "1,250" gives 1 because the comma stops the scan.
            SetCrText(ReportToPreview, "txtCG_ConsiderationValue", Val(sprSTCG_Sheet1.Cells(2, Col).Value))
            SetCrText(ReportToPreview, "txtCG_NetWorthDivision", Val(sprSTCG_Sheet1.Cells(3, Col).Value))
            SetCrText(ReportToPreview, "txtCG_ShorttermCapitalGain", Val(sprSTCG_Sheet1.Cells(4, Col).Value))
            ' Rows 5, 13, 17, 19, 26, 28, 31, 33, 41, 43 and 53 of this grid are never read. The
            ' row numbers in these calls are fixed positions that must all shift if a row is
            ' inserted above them.
            SetCrText(ReportToPreview, "txtCG3bi", Val(sprSTCG_Sheet1.Cells(6, Col).Value))
            SetCrText(ReportToPreview, "txtCG3bii", Val(sprSTCG_Sheet1.Cells(7, Col).Value))
            SetCrText(ReportToPreview, "txtCG3biii", Val(sprSTCG_Sheet1.Cells(8, Col).Value))
            SetCrText(ReportToPreview, "txtCG3biv", Val(sprSTCG_Sheet1.Cells(9, Col).Value))
            SetCrText(ReportToPreview, "txtCG3c", Val(sprSTCG_Sheet1.Cells(10, Col).Value))
            SetCrText(ReportToPreview, "txtCG3d", Val(sprSTCG_Sheet1.Cells(11, Col).Value))
            SetCrText(ReportToPreview, "txtA1e", Val(sprSTCG_Sheet1.Cells(12, Col).Value))
            SetCrText(ReportToPreview, "txtCG2a", Val(sprSTCG_Sheet1.Cells(14, Col).Value))
            SetCrText(ReportToPreview, "txtCG2b", Val(sprSTCG_Sheet1.Cells(15, Col).Value))
            SetCrText(ReportToPreview, "txtCGA2c", Val(sprSTCG_Sheet1.Cells(16, Col).Value))
            SetCrText(ReportToPreview, "txtCG4a", Val(sprSTCG_Sheet1.Cells(18, Col).Value))
            SetCrText(ReportToPreview, "txtCG4bi", Val(sprSTCG_Sheet1.Cells(20, Col).Value))
            SetCrText(ReportToPreview, "txtCG4bii", Val(sprSTCG_Sheet1.Cells(21, Col).Value))
            SetCrText(ReportToPreview, "txtCG4biii", Val(sprSTCG_Sheet1.Cells(22, Col).Value))
            SetCrText(ReportToPreview, "txtCG4biv", Val(sprSTCG_Sheet1.Cells(23, Col).Value))
            SetCrText(ReportToPreview, "txtCG4c", Val(sprSTCG_Sheet1.Cells(24, Col).Value))
            SetCrText(ReportToPreview, "txtCG4d", Val(sprSTCG_Sheet1.Cells(25, Col).Value))
            SetCrText(ReportToPreview, "txtCGA3e", Val(sprSTCG_Sheet1.Cells(27, Col).Value))
            SetCrText(ReportToPreview, "txtCGA4a", Val(sprSTCG_Sheet1.Cells(29, Col).Value))
            SetCrText(ReportToPreview, "txtCGA4b", Val(sprSTCG_Sheet1.Cells(30, Col).Value))
            SetCrText(ReportToPreview, "txtCGA5a", Val(sprSTCG_Sheet1.Cells(32, Col).Value))
            SetCrText(ReportToPreview, "txtCGA5bi", Val(sprSTCG_Sheet1.Cells(34, Col).Value))
            SetCrText(ReportToPreview, "txtCGA5bii", Val(sprSTCG_Sheet1.Cells(35, Col).Value))
            SetCrText(ReportToPreview, "txtCGA5biii", Val(sprSTCG_Sheet1.Cells(36, Col).Value))
            SetCrText(ReportToPreview, "txtCGA5biv", Val(sprSTCG_Sheet1.Cells(37, Col).Value))
            SetCrText(ReportToPreview, "txtCGA5c", Val(sprSTCG_Sheet1.Cells(38, Col).Value))
            SetCrText(ReportToPreview, "txtCGA5d", Val(sprSTCG_Sheet1.Cells(39, Col).Value))
            SetCrText(ReportToPreview, "txtCGA5e", Val(sprSTCG_Sheet1.Cells(40, Col).Value))
            SetCrText(ReportToPreview, "txtCGA6a", Val(sprSTCG_Sheet1.Cells(42, Col).Value))
            SetCrText(ReportToPreview, "txtCGA6bi", Val(sprSTCG_Sheet1.Cells(44, Col).Value))
            SetCrText(ReportToPreview, "txtCGA6bii", Val(sprSTCG_Sheet1.Cells(45, Col).Value))
            SetCrText(ReportToPreview, "txtCGA6biii", Val(sprSTCG_Sheet1.Cells(46, Col).Value))
            SetCrText(ReportToPreview, "txtCGA6biv", Val(sprSTCG_Sheet1.Cells(47, Col).Value))
            SetCrText(ReportToPreview, "txtCGA6c", Val(sprSTCG_Sheet1.Cells(48, Col).Value))
            SetCrText(ReportToPreview, "txtCGA6d", Val(sprSTCG_Sheet1.Cells(49, Col).Value))
            SetCrText(ReportToPreview, "txtCGA6e", Val(sprSTCG_Sheet1.Cells(50, Col).Value))
            SetCrText(ReportToPreview, "txtCGA6f", Val(sprSTCG_Sheet1.Cells(51, Col).Value))
            SetCrText(ReportToPreview, "txtCG7b", Val(sprSTCG_Sheet1.Cells(54, Col).Value))
            SetCrText(ReportToPreview, "txtCGA7", Val(sprSTCG_Sheet1.Cells(55, Col).Value))
            SetCrText(ReportToPreview, "txtCGA8", Val(sprSTCG_Sheet1.Cells(56, Col).Value))
            SetCrText(ReportToPreview, "txtCGA9", Val(sprSTCG_Sheet1.Cells(57, Col).Value))
            SetCrText(ReportToPreview, "txtCGA10", Val(sprSTCG_Sheet1.Cells(58, Col).Value))
            ' Row 52 holds a choice, not an amount. Its displayed Text is compared with "Yes",
            ' "No" and "NA", and the marker string is written only into the matching one of three
            ' report fields. Any other text, blank included, marks none of them.
            If sprSTCG_Sheet1.Cells(52, Col).Text = "Yes" Then
                SetCrText(ReportToPreview, "chkScheduleCG6Yes", "ü")
            ElseIf sprSTCG_Sheet1.Cells(52, Col).Text = "No" Then
                SetCrText(ReportToPreview, "chkScheduleCG6No", "ü")
            ElseIf sprSTCG_Sheet1.Cells(52, Col).Text = "NA" Then
                SetCrText(ReportToPreview, "chkScheduleCG6NotApplicable", "ü")
            End If
            '' sprSTCG3
            Dim iRow2 As Short
            ' With 0, 1 or 2 non-empty rows, the rows print as fields numbered 1 and 2 at most.
            ' With 3 or more, no row is written and the Else branch sets txtSTCGPre visible
            ' instead.
            If sprSTCG3_Sheet1.NonEmptyRowCount < 3 Then
                ' Column 0 of the first two rows goes to two standalone fields before the loop
                ' starts. These two writes happen even when the grid is empty.
                SetCrText(ReportToPreview, "Text3248", sprSTCG3_Sheet1.Cells(0, 0).Text)
                SetCrText(ReportToPreview, "Text2834", sprSTCG3_Sheet1.Cells(1, 0).Text)
                ' With zero non-empty rows the upper bound is -1, so the loop body does not run.
                For iRow2 = 0 To sprSTCG3_Sheet1.NonEmptyRowCount - 1
                    ' In VB, + binds tighter than &, so the field name is the prefix followed by
                    ' the 1-based row number. Row iRow2 = 0 gives "txtScheduleCGA6Section1", and
                    ' row 1 gives "txtScheduleCGA6Section2".
                    SetCrText(ReportToPreview, "txtScheduleCGA6Section" & iRow2 + 1, sprSTCG3_Sheet1.Cells(iRow2, 1).Text)
                    SetCrText(ReportToPreview, "txtScheduleCGA6Year" & iRow2 + 1, Val(sprSTCG3_Sheet1.Cells(iRow2, 2).Value))
                    SetCrText(ReportToPreview, "txtScheduleCGA6AmtUtilised" & iRow2 + 1, Val(sprSTCG3_Sheet1.Cells(iRow2, 3).Value))
                    SetCrText(ReportToPreview, "txtScheduleCGA6AmtNotUtilised" & iRow2 + 1, Val(sprSTCG3_Sheet1.Cells(iRow2, 4).Value))
                Next
            Else : ReportToPreview.ReportDefinition.ReportObjects("txtSTCGPre").ObjectFormat.EnableSuppress = False
            End If

            ''sprSTCG4
            Dim iRow3 As Short
            If sprSTCG4_Sheet1.NonEmptyRowCount < 3 Then
                ' This branch also sets EnableSuppress to True on txtSTCG71. That object is
                ' therefore hidden whenever the rows fit inline, and shown only by the Else
                ' branch.
                ReportToPreview.ReportDefinition.ReportObjects("txtSTCG71").ObjectFormat.EnableSuppress = True
                For iRow3 = 0 To sprSTCG4_Sheet1.NonEmptyRowCount - 1
                    ' The country field joins column 0 of this grid's row, a space, and column 1
                    ' of the same row index in sprSTCG2_Sheet1, which is a different grid.
                    SetCrText(ReportToPreview, "txtScheduleCGA7Country" & iRow3 + 1, sprSTCG4_Sheet1.Cells(iRow3, 0).Text & " " & sprSTCG2_Sheet1.Cells(iRow3, 1).Text)
                    SetCrText(ReportToPreview, "txtScheduleCGA7Article" & iRow3 + 1, sprSTCG4_Sheet1.Cells(iRow3, 2).Text)
                    SetCrText(ReportToPreview, "txtScheduleCGA7Certificate" & iRow3 + 1, sprSTCG4_Sheet1.Cells(iRow3, 3).Text)
                    SetCrText(ReportToPreview, "txtScheduleCGA7Item" & iRow3 + 1, sprSTCG4_Sheet1.Cells(iRow3, 4).Text)
                    ' Only the amount in column 5 goes through Val; the other columns pass their
                    ' displayed text.
                    SetCrText(ReportToPreview, "txtScheduleCGA7Amount" & iRow3 + 1, Val(sprSTCG4_Sheet1.Cells(iRow3, 5).Value))
                Next
            Else : ReportToPreview.ReportDefinition.ReportObjects("txtSTCG71").ObjectFormat.EnableSuppress = False
            End If

            ' Col is set back to 4 for sprLTCG_Sheet1. Its value has not changed since the first
            ' block, but the reset keeps this section independent of the code above.
            Col = 4
            ' Long-term values follow the same scheme as the short-term grid: column 4, one fixed
            ' row per field. Rows 5, 13, 19, 21, 29, 31, 39, 43, 45, 53, 54, 56 and 65 are not
            ' read.
            SetCrText(ReportToPreview, "txtCGB1ai", Val(sprLTCG_Sheet1.Cells(2, Col).Value))
            SetCrText(ReportToPreview, "txtCGB1aii", Val(sprLTCG_Sheet1.Cells(3, Col).Value))
            SetCrText(ReportToPreview, "txtCGB1aiii", Val(sprLTCG_Sheet1.Cells(4, Col).Value))
            SetCrText(ReportToPreview, "txtCGB3bi", Val(sprLTCG_Sheet1.Cells(6, Col).Value))
            SetCrText(ReportToPreview, "txtCGB3bii", Val(sprLTCG_Sheet1.Cells(7, Col).Value))
            SetCrText(ReportToPreview, "txtCGB3biii", Val(sprLTCG_Sheet1.Cells(8, Col).Value))
            SetCrText(ReportToPreview, "txtCGB3biv", Val(sprLTCG_Sheet1.Cells(9, Col).Value))

            SetCrText(ReportToPreview, "txtCGB1c", Val(sprLTCG_Sheet1.Cells(10, Col).Value))
            SetCrText(ReportToPreview, "txtCGB1d", Val(sprLTCG_Sheet1.Cells(11, Col).Value))
            SetCrText(ReportToPreview, "txtCGB1e", Val(sprLTCG_Sheet1.Cells(12, Col).Value))
            SetCrText(ReportToPreview, "txtCGB2a", Val(sprLTCG_Sheet1.Cells(14, Col).Value))
            SetCrText(ReportToPreview, "txtCGB2b", Val(sprLTCG_Sheet1.Cells(15, Col).Value))
            SetCrText(ReportToPreview, "txtCGB2c", Val(sprLTCG_Sheet1.Cells(16, Col).Value))
            SetCrText(ReportToPreview, "txtCGB2d", Val(sprLTCG_Sheet1.Cells(17, Col).Value))
            SetCrText(ReportToPreview, "txtCGB2e", Val(sprLTCG_Sheet1.Cells(18, Col).Value))
            SetCrText(ReportToPreview, "txtCGB3a", Val(sprLTCG_Sheet1.Cells(20, Col).Value))
            SetCrText(ReportToPreview, "txtCGLTCGB3bi", Val(sprLTCG_Sheet1.Cells(22, Col).Value))
            SetCrText(ReportToPreview, "txtCGLTCGB3bii", Val(sprLTCG_Sheet1.Cells(23, Col).Value))
            SetCrText(ReportToPreview, "txtCGLTCGB3biii", Val(sprLTCG_Sheet1.Cells(24, Col).Value))
            SetCrText(ReportToPreview, "txtCGLTCGB3biv", Val(sprLTCG_Sheet1.Cells(25, Col).Value))
            SetCrText(ReportToPreview, "txtCGLTCGB3c", Val(sprLTCG_Sheet1.Cells(26, Col).Value))
            SetCrText(ReportToPreview, "txtCGLTCGB3d", Val(sprLTCG_Sheet1.Cells(27, Col).Value))
            SetCrText(ReportToPreview, "txtCGLTCGB3e", Val(sprLTCG_Sheet1.Cells(28, Col).Value))
            SetCrText(ReportToPreview, "txtCGLTCGB4a", Val(sprLTCG_Sheet1.Cells(30, Col).Value))
            SetCrText(ReportToPreview, "txtCGLTCGB4bi", Val(sprLTCG_Sheet1.Cells(32, Col).Value))
            SetCrText(ReportToPreview, "txtCGLTCGB4bii", Val(sprLTCG_Sheet1.Cells(33, Col).Value))
            SetCrText(ReportToPreview, "txtCGLTCGB4biii", Val(sprLTCG_Sheet1.Cells(34, Col).Value))
            SetCrText(ReportToPreview, "txtCGLTCGB4biv", Val(sprLTCG_Sheet1.Cells(35, Col).Value))
            SetCrText(ReportToPreview, "txtCGLTCGB4c", Val(sprLTCG_Sheet1.Cells(36, Col).Value))
            SetCrText(ReportToPreview, "txtCGLTCGB4d", Val(sprLTCG_Sheet1.Cells(37, Col).Value))
            SetCrText(ReportToPreview, "txtCGLTCGB4e", Val(sprLTCG_Sheet1.Cells(38, Col).Value))
            SetCrText(ReportToPreview, "txtCGLTCGB5a", Val(sprLTCG_Sheet1.Cells(40, Col).Value))
            SetCrText(ReportToPreview, "txtCGLTCGB5b", Val(sprLTCG_Sheet1.Cells(41, Col).Value))
            SetCrText(ReportToPreview, "txtCGLTCGB5c", Val(sprLTCG_Sheet1.Cells(42, Col).Value))
            SetCrText(ReportToPreview, "txtCGLTCGB6a", Val(sprLTCG_Sheet1.Cells(44, Col).Value))
            SetCrText(ReportToPreview, "txtCGLTCGB6bi", Val(sprLTCG_Sheet1.Cells(46, Col).Value))
            SetCrText(ReportToPreview, "txtCGLTCGB6bii", Val(sprLTCG_Sheet1.Cells(47, Col).Value))
            SetCrText(ReportToPreview, "txtCGLTCGB6biii", Val(sprLTCG_Sheet1.Cells(48, Col).Value))
            SetCrText(ReportToPreview, "txtCGLTCGB6biv", Val(sprLTCG_Sheet1.Cells(49, Col).Value))
            SetCrText(ReportToPreview, "txtCGLTCGB6c", Val(sprLTCG_Sheet1.Cells(50, Col).Value))
            SetCrText(ReportToPreview, "txtCGLTCGB6d", Val(sprLTCG_Sheet1.Cells(51, Col).Value))
            SetCrText(ReportToPreview, "txtCGLTCGB6e", Val(sprLTCG_Sheet1.Cells(52, Col).Value))
            SetCrText(ReportToPreview, "txtCGLTCGB7a", Val(sprLTCG_Sheet1.Cells(55, Col).Value))
            SetCrText(ReportToPreview, "txtCGLTCGB7bi", Val(sprLTCG_Sheet1.Cells(57, Col).Value))
            SetCrText(ReportToPreview, "txtCGLTCGB7bii", Val(sprLTCG_Sheet1.Cells(58, Col).Value))
            SetCrText(ReportToPreview, "txtCGLTCGB7biii", Val(sprLTCG_Sheet1.Cells(59, Col).Value))
            SetCrText(ReportToPreview, "txtCGLTCGB7biv", Val(sprLTCG_Sheet1.Cells(60, Col).Value))
            SetCrText(ReportToPreview, "txtCGLTCGB7c", Val(sprLTCG_Sheet1.Cells(61, Col).Value))
            SetCrText(ReportToPreview, "txtCGLTCGB7d", Val(sprLTCG_Sheet1.Cells(62, Col).Value))
            SetCrText(ReportToPreview, "txtCGLTCGB7e", Val(sprLTCG_Sheet1.Cells(63, Col).Value))
            SetCrText(ReportToPreview, "txtCGLTCGB8b", Val(sprLTCG_Sheet1.Cells(67, Col).Value))
            SetCrText(ReportToPreview, "txtCGLTCGB8bi", Val(sprLTCG_Sheet1.Cells(66, Col).Value))
            SetCrText(ReportToPreview, "txtCGLTCGB9", Val(sprLTCG_Sheet1.Cells(68, Col).Value))
            SetCrText(ReportToPreview, "txtCGLTCGB10", Val(sprLTCG_Sheet1.Cells(69, Col).Value))
            ' txtCGLTCGC is filled from the txtTotalCG text box, not a grid cell, so it prints
            ' whatever that box holds at preview time, passed through Val.
            SetCrText(ReportToPreview, "txtCGLTCGC", Val(txtTotalCG.Text))
            ' This is the same three-way choice as row 52 above, here read from row 64 of the
            ' long-term grid.
            If sprLTCG_Sheet1.Cells(64, Col).Text = "Yes" Then
                SetCrText(ReportToPreview, "txtLTCGTickYes1", "ü")
            ElseIf sprLTCG_Sheet1.Cells(64, Col).Text = "No" Then
                SetCrText(ReportToPreview, "txtLTCGTickNo1", "ü")
            ElseIf sprLTCG_Sheet1.Cells(64, Col).Text = "NA" Then
                SetCrText(ReportToPreview, "txtLTCGTickNotApplicable", "ü")
            End If

            ''sprDeduct7
            Dim iRow4 As Short
            ' The same inline-or-attachment rule applies here. Up to two rows print as numbered
            ' fields and txtLTCGdETAILPREYear is hidden; 3 or more rows print nothing and show
            ' that object.
            If sprDeduct7_Sheet1.NonEmptyRowCount < 3 Then
                ReportToPreview.ReportDefinition.ReportObjects("txtLTCGdETAILPREYear").ObjectFormat.EnableSuppress = True
                For iRow4 = 0 To sprDeduct7_Sheet1.NonEmptyRowCount - 1
                    ' Every column of this grid, amounts included, is passed as displayed Text
                    ' without Val. The report therefore shows each cell exactly as the grid
                    ' formats it.
                    SetCrText(ReportToPreview, "txtPreviousYear" & iRow4 + 1, sprDeduct7_Sheet1.Cells(iRow4, 0).Text)
                    SetCrText(ReportToPreview, "txtScheduleCGB8Sec" & iRow4 + 1, sprDeduct7_Sheet1.Cells(iRow4, 1).Text)
                    SetCrText(ReportToPreview, "txtScheduleCGB8Year" & iRow4 + 1, sprDeduct7_Sheet1.Cells(iRow4, 2).Text)
                    SetCrText(ReportToPreview, "txtScheduleCGB8Amount" & iRow4 + 1, sprDeduct7_Sheet1.Cells(iRow4, 3).Text)
                    SetCrText(ReportToPreview, "txtScheduleCGB8AmountNotUsed" & iRow4 + 1, sprDeduct7_Sheet1.Cells(iRow4, 4).Text)
                Next
            Else : ReportToPreview.ReportDefinition.ReportObjects("txtLTCGdETAILPREYear").ObjectFormat.EnableSuppress = False
            End If

            ''sprDeduct8

            Dim iRow5 As Short
            ' Up to two rows print as the numbered txtScheduleCGB9 fields and txtLTCG10 is hidden.
            ' With 3 or more rows, nothing is written and txtLTCG10 is shown.
            If sprDeduct8_Sheet1.NonEmptyRowCount < 3 Then
                ReportToPreview.ReportDefinition.ReportObjects("txtLTCG10").ObjectFormat.EnableSuppress = True
                For iRow5 = 0 To sprDeduct8_Sheet1.NonEmptyRowCount - 1
                    ' As in the sprSTCG4 block, the second part of the country text comes from
                    ' column 1 of sprSTCG2_Sheet1 at the same row index.
                    SetCrText(ReportToPreview, "txtScheduleCGB9Country" & iRow5 + 1, sprDeduct8_Sheet1.Cells(iRow5, 0).Text & " " & sprSTCG2_Sheet1.Cells(iRow5, 1).Text)
                    SetCrText(ReportToPreview, "txtScheduleCGB9Article" & iRow5 + 1, sprDeduct8_Sheet1.Cells(iRow5, 2).Text)
                    SetCrText(ReportToPreview, "txtScheduleCGB9Tax" & iRow5 + 1, sprDeduct8_Sheet1.Cells(iRow5, 3).Text)
                    SetCrText(ReportToPreview, "txtScheduleCGB9Item" & iRow5 + 1, sprDeduct8_Sheet1.Cells(iRow5, 4).Text)
                    SetCrText(ReportToPreview, "txtScheduleCGB9Amount" & iRow5 + 1, Val(sprDeduct8_Sheet1.Cells(iRow5, 5).Value))
                Next
            Else : ReportToPreview.ReportDefinition.ReportObjects("txtLTCG10").ObjectFormat.EnableSuppress = False
            End If

            ''''sprCGDeduct
            Dim iRow6 As Integer
            ' When the rows fit inline, this branch leaves txtDeductionAttach untouched. Only the
            ' Else branch changes its suppression, setting it visible.
            If sprCGDeduct_Sheet1.NonEmptyRowCount < 3 Then
                For iRow6 = 0 To sprCGDeduct_Sheet1.NonEmptyRowCount - 1
                    ' Row 0 uses suffix "a" and row 1 uses "b". The first row fills txtDa, txtD1a,
                    ' txtD1ai, txtD1aii and txtD1aiii, and the second fills the same names ending
                    ' in "b".
                    If iRow6 = 0 Then sTextType = "a" Else sTextType = "b"
                    SetCrText(ReportToPreview, "txtD" & sTextType, sprCGDeduct_Sheet1.Cells(iRow6, 0).Text)
                    SetCrText(ReportToPreview, "txtD1" & sTextType, sprCGDeduct_Sheet1.Cells(iRow6, 1).Text)
                    SetCrText(ReportToPreview, "txtD1" & sTextType & "i", sprCGDeduct_Sheet1.Cells(iRow6, 2).Text)
                    SetCrText(ReportToPreview, "txtD1" & sTextType & "ii", sprCGDeduct_Sheet1.Cells(iRow6, 3).Text)
                    SetCrText(ReportToPreview, "txtD1" & sTextType & "iii", sprCGDeduct_Sheet1.Cells(iRow6, 4).Text)
                Next
            Else : ReportToPreview.ReportDefinition.ReportObjects("txtDeductionAttach").ObjectFormat.EnableSuppress = False
            End If

            ' The deduction total comes from the txtTotalDeductClaim text box, converted with Val,
            ' not from the grid above.
            SetCrText(ReportToPreview, "txtD1C", Val(txtTotalDeductClaim.Text))

            '''sprCGSetOffLOsses
            Dim iRow7 As Integer
            ' Although named iRow7, this loop walks columns, starting at column 2 and ending at
            ' ColumnCount - 1. Each column c feeds fields numbered c - 1, so column 2 fills the
            ' txtST1 fields and column 3 fills the txtST2 fields.
            For iRow7 = 2 To sprCGSetOffLOsses_Sheet1.ColumnCount - 1

                ' Rows 0 to 7 map to the Roman suffixes i to viii. For example, a value in row 3
                ' of column 2 goes to "txtST1iv". A cell whose Text is empty is skipped, leaving
                ' that report field unchanged instead of writing 0.
                If sprCGSetOffLOsses_Sheet1.Cells(0, iRow7).Text <> "" Then
                    SetCrText(ReportToPreview, "txtST" & iRow7 - 1 & "i", Val(sprCGSetOffLOsses_Sheet1.Cells(0, iRow7).Value))
                End If
                If sprCGSetOffLOsses_Sheet1.Cells(1, iRow7).Text <> "" Then
                    SetCrText(ReportToPreview, "txtST" & iRow7 - 1 & "ii", Val(sprCGSetOffLOsses_Sheet1.Cells(1, iRow7).Value))
                End If
                If sprCGSetOffLOsses_Sheet1.Cells(2, iRow7).Text <> "" Then
                    SetCrText(ReportToPreview, "txtST" & iRow7 - 1 & "iii", Val(sprCGSetOffLOsses_Sheet1.Cells(2, iRow7).Value))
                End If
                If sprCGSetOffLOsses_Sheet1.Cells(3, iRow7).Text <> "" Then
                    SetCrText(ReportToPreview, "txtST" & iRow7 - 1 & "iv", Val(sprCGSetOffLOsses_Sheet1.Cells(3, iRow7).Value))
                End If
                If sprCGSetOffLOsses_Sheet1.Cells(4, iRow7).Text <> "" Then
                    SetCrText(ReportToPreview, "txtST" & iRow7 - 1 & "v", Val(sprCGSetOffLOsses_Sheet1.Cells(4, iRow7).Value))
                End If
                If sprCGSetOffLOsses_Sheet1.Cells(5, iRow7).Text <> "" Then
                    SetCrText(ReportToPreview, "txtST" & iRow7 - 1 & "vi", Val(sprCGSetOffLOsses_Sheet1.Cells(5, iRow7).Value))
                End If
                If sprCGSetOffLOsses_Sheet1.Cells(6, iRow7).Text <> "" Then
                    SetCrText(ReportToPreview, "txtST" & iRow7 - 1 & "vii", Val(sprCGSetOffLOsses_Sheet1.Cells(6, iRow7).Value))
                End If
                If sprCGSetOffLOsses_Sheet1.Cells(7, iRow7).Text <> "" Then
                    SetCrText(ReportToPreview, "txtST" & iRow7 - 1 & "viii", Val(sprCGSetOffLOsses_Sheet1.Cells(7, iRow7).Value))
                End If

            Next

            ' Each non-empty row t of sprSetOffCY_Sheet1 is scanned. Col is reused as the column
            ' cursor and reset to 1 for every row, so column 0 is never printed.
            For t = 0 To sprSetOffCY_Sheet1.NonEmptyRowCount - 1
                Col = 1
                ' The inner loop stops at NonEmptyColumnCount - 1, so how many fields a row fills
                ' depends on how many columns the sheet reports as non-empty, not on a fixed
                ' count.
                While Col <= sprSetOffCY_Sheet1.NonEmptyColumnCount - 1
                    ' The name joins the 1-based row number and the column index with no
                    ' separator. Row t = 0 and column 3 give "txtSTCG13".
                    SetCrText(ReportToPreview, "txtSTCG" & t + 1 & Col.ToString, Val(sprSetOffCY_Sheet1.Cells(t, Col).Value))
                    Col = Col + 1
                End While
            Next

        End With
    End Sub
#End Region

End Class
