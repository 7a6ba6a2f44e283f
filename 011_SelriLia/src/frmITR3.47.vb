' Fills one page of a Crystal Reports preview, ReportToPreview, from the form's schedule grids and
' total text boxes. PreviewPage10 works through several grids in turn. When a grid has few filled
' rows, each row is copied cell by cell into report fields whose names join a prefix, the
' one-based row number and a field number, and the grid's summary object is suppressed. When a
' grid has more rows, those fields are left alone and the summary object is shown instead. Every
' value is passed to SetCrText by field name, and runtime errors are skipped throughout, so a name
' the report lacks does not stop the rest of the page.
Option Strict Off
Option Explicit On

Imports CrystalDecisions.CrystalReports.Engine

Partial Public Class frmITR3
	Inherits System.Windows.Forms.Form
	
	
	''' <summary>
	''' Expects ReportToPreview to hold a loaded report with DetailSection9, DetailSection15 and
	''' DetailSection16. If a section or object is absent, the suppress line fails, the error is
	''' skipped, and that object's suppression stays as it was.
	''' </summary>
	Private Sub PreviewPage10()
		' Any runtime error jumps to the next statement, so one failing lookup only loses that
		' single write. The second On Error Resume Next further down keeps this same behaviour.
		On Error Resume Next
		Dim i As Integer
        ' Four or fewer filled rows are listed one by one in the report; five or more switch to
        ' the single txtTR object. A count of 0 still suppresses txtTR, and the loop then runs
        ' zero times.
        If sprITR2SchdTR_Sheet1.NonEmptyRowCount < 5 Then
            ReportToPreview.ReportDefinition.Sections("DetailSection9").ReportObjects("txtTR").ObjectFormat.EnableSuppress = True
            For i = 0 To sprITR2SchdTR_Sheet1.NonEmptyRowCount - 1 Step 1
                ' Field names join the prefix, the row number and the column number. For example,
                ' i = 1 and column 3 give "txtTR23". Grid column 0 is not read in this loop.
                SetCrText(ReportToPreview, "txtTR" & (i + 1).ToString & 1, (sprITR2SchdTR_Sheet1.Cells(i, 1).Text))
                SetCrText(ReportToPreview, "txtTR" & (i + 1).ToString & 2, (sprITR2SchdTR_Sheet1.Cells(i, 2).Text))
                ' Columns 3 and 4 go through Val, which keeps only the leading numeric part of the
                ' value. Text without a leading number therefore becomes 0 instead of raising an
                ' error.
                SetCrText(ReportToPreview, "txtTR" & (i + 1).ToString & 3, Val(sprITR2SchdTR_Sheet1.Cells(i, 3).Value))
                SetCrText(ReportToPreview, "txtTR" & (i + 1).ToString & 4, Val(sprITR2SchdTR_Sheet1.Cells(i, 4).Value))
                SetCrText(ReportToPreview, "txtTR" & (i + 1).ToString & 5, (sprITR2SchdTR_Sheet1.Cells(i, 5).Text))
            Next
        Else
            ' With five or more rows, txtTR is shown and the totals, the yes/no mark, the refunded
            ' amount and txtTRAY are filled.
            ReportToPreview.ReportDefinition.Sections("DetailSection9").ReportObjects("txtTR").ObjectFormat.EnableSuppress = False
            SetCrText(ReportToPreview, "txtTRTotal1", Val(txtTotTaxOnFSI.Text))
            SetCrText(ReportToPreview, "txtTRTotal2", Val(txtTxReliefUS90A.Text))
            SetCrText(ReportToPreview, "txtTR3TotalTaxesPaid", Val(txtTotIncDTAAppl.Text))
            SetCrText(ReportToPreview, "txtTR4TotalTaxesPaid", Val(txtTotIncDTANotAppl.Text))
            ' Index 0 marks chk4Yes and index 1 marks chk4No. With no selection (-1), neither box
            ' gets the mark.
            If cboTR.SelectedIndex = 0 Then
                SetCrText(ReportToPreview, "chk4Yes", "ü")
            ElseIf cboTR.SelectedIndex = 1 Then
                SetCrText(ReportToPreview, "chk4No", "ü")
            End If
            SetCrText(ReportToPreview, "txtAmtTaxRefunded", Val(txtTotalTaxRefund.Text))
            SetCrText(ReportToPreview, "txtTRAY", txtTaxReliefAY.Text)
        End If
        ' These totals and the mark are written again whatever the row count. As a result, both
        ' branches end with the same values in these fields.
        SetCrText(ReportToPreview, "txtTRTotal1", Val(txtTotTaxOnFSI.Text))
        SetCrText(ReportToPreview, "txtTRTotal2", Val(txtTxReliefUS90A.Text))
        SetCrText(ReportToPreview, "txtTR3TotalTaxesPaid", Val(txtTotIncDTAAppl.Text))
        SetCrText(ReportToPreview, "txtTR4TotalTaxesPaid", Val(txtTotIncDTANotAppl.Text))
        If cboTR.SelectedIndex = 0 Then
            SetCrText(ReportToPreview, "chk4Yes", "ü")
        ElseIf cboTR.SelectedIndex = 1 Then
            SetCrText(ReportToPreview, "chk4No", "ü")
        End If
        SetCrText(ReportToPreview, "txtAmtTaxRefunded", Val(txtTotalTaxRefund.Text))
        SetCrText(ReportToPreview, "txtTRAY", txtTaxReliefAY.Text)
        On Error Resume Next
        ' Each schedule grid below follows the TR pattern with a lower threshold. Up to two filled
        ' rows are written field by field, and the schedule's own object is hidden. Three or more
        ' rows show that object instead.
        If sprSchITR2FAA_Sheet1.NonEmptyRowCount < 3 Then
            ReportToPreview.ReportDefinition.Sections("DetailSection15").ReportObjects("txtFAA").ObjectFormat.EnableSuppress = True
            For i = 0 To sprSchITR2FAA_Sheet1.NonEmptyRowCount - 1 Step 1
                ' Field numbers start at 2, and some fields join two adjacent cells with a space.
                ' Field 2 takes cells 0 and 1, field 3 takes cells 2 and 3, and each field n from
                ' 4 to 12 reads cell n. For the second row (i = 1), the last field is
                ' "txtScheduleFA212".
                SetCrText(ReportToPreview, "txtScheduleFA" & (i + 1).ToString & 2, sprSchITR2FAA_Sheet1.Cells(i, 0).Text & " " & sprSchITR2FAA_Sheet1.Cells(i, 1).Text)
                SetCrText(ReportToPreview, "txtScheduleFA" & (i + 1).ToString & 3, sprSchITR2FAA_Sheet1.Cells(i, 2).Text & " " & sprSchITR2FAA_Sheet1.Cells(i, 3).Text)
                SetCrText(ReportToPreview, "txtScheduleFA" & (i + 1).ToString & 4, sprSchITR2FAA_Sheet1.Cells(i, 4).Text)
                SetCrText(ReportToPreview, "txtScheduleFA" & (i + 1).ToString & 5, sprSchITR2FAA_Sheet1.Cells(i, 5).Text)
                SetCrText(ReportToPreview, "txtScheduleFA" & (i + 1).ToString & 6, sprSchITR2FAA_Sheet1.Cells(i, 6).Text)
                SetCrText(ReportToPreview, "txtScheduleFA" & (i + 1).ToString & 7, sprSchITR2FAA_Sheet1.Cells(i, 7).Text)
                ' Fields 8 to 10 pass the cell's Value object rather than its display Text. The
                ' stored value, not the formatted one, therefore reaches SetCrText.
                SetCrText(ReportToPreview, "txtScheduleFA" & (i + 1).ToString & 8, sprSchITR2FAA_Sheet1.Cells(i, 8).Value)
                SetCrText(ReportToPreview, "txtScheduleFA" & (i + 1).ToString & 9, sprSchITR2FAA_Sheet1.Cells(i, 9).Value)
                SetCrText(ReportToPreview, "txtScheduleFA" & (i + 1).ToString & 10, sprSchITR2FAA_Sheet1.Cells(i, 10).Value)
                SetCrText(ReportToPreview, "txtScheduleFA" & (i + 1).ToString & 11, sprSchITR2FAA_Sheet1.Cells(i, 11).Text)
                SetCrText(ReportToPreview, "txtScheduleFA" & (i + 1).ToString & 12, sprSchITR2FAA_Sheet1.Cells(i, 12).Text)
            Next
        Else
            ' Once the threshold is reached, the per-row fields are not written at all, so they
            ' keep whatever the report held before this call.
            ReportToPreview.ReportDefinition.Sections("DetailSection15").ReportObjects("txtFAA").ObjectFormat.EnableSuppress = False
        End If
        If sprITR2SchFAB_Sheet1.NonEmptyRowCount < 3 Then
            ReportToPreview.ReportDefinition.Sections("DetailSection15").ReportObjects("txtFAB").ObjectFormat.EnableSuppress = True
            For i = 0 To sprITR2SchFAB_Sheet1.NonEmptyRowCount - 1 Step 1
                ' Only field 2 (cells 0 and 1) and field 4 (cells 3 and 4) are joined here. Field
                ' 3 reads cell 2, and fields 5 to 12 read the cell with the same number.
                SetCrText(ReportToPreview, "txtScheduleFAB" & (i + 1).ToString & 2, sprITR2SchFAB_Sheet1.Cells(i, 0).Text & " " & sprITR2SchFAB_Sheet1.Cells(i, 1).Text)
                SetCrText(ReportToPreview, "txtScheduleFAB" & (i + 1).ToString & 3, sprITR2SchFAB_Sheet1.Cells(i, 2).Text)
                SetCrText(ReportToPreview, "txtScheduleFAB" & (i + 1).ToString & 4, sprITR2SchFAB_Sheet1.Cells(i, 3).Text & " " & sprITR2SchFAB_Sheet1.Cells(i, 4).Text)
                SetCrText(ReportToPreview, "txtScheduleFAB" & (i + 1).ToString & 5, sprITR2SchFAB_Sheet1.Cells(i, 5).Text)
                SetCrText(ReportToPreview, "txtScheduleFAB" & (i + 1).ToString & 6, sprITR2SchFAB_Sheet1.Cells(i, 6).Text)
                SetCrText(ReportToPreview, "txtScheduleFAB" & (i + 1).ToString & 7, sprITR2SchFAB_Sheet1.Cells(i, 7).Value)
                SetCrText(ReportToPreview, "txtScheduleFAB" & (i + 1).ToString & 8, sprITR2SchFAB_Sheet1.Cells(i, 8).Value)
                SetCrText(ReportToPreview, "txtScheduleFAB" & (i + 1).ToString & 9, sprITR2SchFAB_Sheet1.Cells(i, 9).Text)
                SetCrText(ReportToPreview, "txtScheduleFAB" & (i + 1).ToString & 10, sprITR2SchFAB_Sheet1.Cells(i, 10).Value)
                SetCrText(ReportToPreview, "txtScheduleFAB" & (i + 1).ToString & 11, sprITR2SchFAB_Sheet1.Cells(i, 11).Text)
                SetCrText(ReportToPreview, "txtScheduleFAB" & (i + 1).ToString & 12, sprITR2SchFAB_Sheet1.Cells(i, 12).Text)
            Next
        Else
            ReportToPreview.ReportDefinition.Sections("DetailSection15").ReportObjects("txtFAB").ObjectFormat.EnableSuppress = False
        End If
        If sprITR2SchFAC_Sheet1.NonEmptyRowCount < 3 Then
            ReportToPreview.ReportDefinition.Sections("DetailSection15").ReportObjects("txtFAC").ObjectFormat.EnableSuppress = True
            For i = 0 To sprITR2SchFAC_Sheet1.NonEmptyRowCount - 1 Step 1
                ' From field 3 on, field n reads cell n-1, so field 11 takes cell 10. Fields 6, 7
                ' and 9 pass Value instead of Text.
                SetCrText(ReportToPreview, "txtScheduleFAC" & (i + 1).ToString & 2, sprITR2SchFAC_Sheet1.Cells(i, 0).Text & " " & sprITR2SchFAC_Sheet1.Cells(i, 1).Text)
                SetCrText(ReportToPreview, "txtScheduleFAC" & (i + 1).ToString & 3, sprITR2SchFAC_Sheet1.Cells(i, 2).Text)
                SetCrText(ReportToPreview, "txtScheduleFAC" & (i + 1).ToString & 4, sprITR2SchFAC_Sheet1.Cells(i, 3).Text)
                SetCrText(ReportToPreview, "txtScheduleFAC" & (i + 1).ToString & 5, sprITR2SchFAC_Sheet1.Cells(i, 4).Text)
                SetCrText(ReportToPreview, "txtScheduleFAC" & (i + 1).ToString & 6, sprITR2SchFAC_Sheet1.Cells(i, 5).Value)
                SetCrText(ReportToPreview, "txtScheduleFAC" & (i + 1).ToString & 7, sprITR2SchFAC_Sheet1.Cells(i, 6).Value)
                SetCrText(ReportToPreview, "txtScheduleFAC" & (i + 1).ToString & 8, sprITR2SchFAC_Sheet1.Cells(i, 7).Text)
                SetCrText(ReportToPreview, "txtScheduleFAC" & (i + 1).ToString & 9, sprITR2SchFAC_Sheet1.Cells(i, 8).Value)
                SetCrText(ReportToPreview, "txtScheduleFAC" & (i + 1).ToString & 10, sprITR2SchFAC_Sheet1.Cells(i, 9).Text)
                SetCrText(ReportToPreview, "txtScheduleFAC" & (i + 1).ToString & 11, sprITR2SchFAC_Sheet1.Cells(i, 10).Text)
            Next
        Else
            ReportToPreview.ReportDefinition.Sections("DetailSection15").ReportObjects("txtFAC").ObjectFormat.EnableSuppress = False
        End If
        If sprITR2SchFAD_Sheet1.NonEmptyRowCount < 3 Then
            ReportToPreview.ReportDefinition.Sections("DetailSection15").ReportObjects("txtFAD").ObjectFormat.EnableSuppress = True
            For i = 0 To sprITR2SchFAD_Sheet1.NonEmptyRowCount - 1 Step 1
                ' Same mapping as the previous schedule: field 2 joins cells 0 and 1, and each
                ' later field n reads cell n-1, up to field 11.
                SetCrText(ReportToPreview, "txtScheduleFAD" & (i + 1).ToString & 2, sprITR2SchFAD_Sheet1.Cells(i, 0).Text & " " & sprITR2SchFAD_Sheet1.Cells(i, 1).Text)
                SetCrText(ReportToPreview, "txtScheduleFAD" & (i + 1).ToString & 3, sprITR2SchFAD_Sheet1.Cells(i, 2).Text)
                SetCrText(ReportToPreview, "txtScheduleFAD" & (i + 1).ToString & 4, sprITR2SchFAD_Sheet1.Cells(i, 3).Text)
                SetCrText(ReportToPreview, "txtScheduleFAD" & (i + 1).ToString & 5, sprITR2SchFAD_Sheet1.Cells(i, 4).Text)
                SetCrText(ReportToPreview, "txtScheduleFAD" & (i + 1).ToString & 6, sprITR2SchFAD_Sheet1.Cells(i, 5).Value)
                SetCrText(ReportToPreview, "txtScheduleFAD" & (i + 1).ToString & 7, sprITR2SchFAD_Sheet1.Cells(i, 6).Value)
                SetCrText(ReportToPreview, "txtScheduleFAD" & (i + 1).ToString & 8, sprITR2SchFAD_Sheet1.Cells(i, 7).Text)
                SetCrText(ReportToPreview, "txtScheduleFAD" & (i + 1).ToString & 9, sprITR2SchFAD_Sheet1.Cells(i, 8).Value)
                SetCrText(ReportToPreview, "txtScheduleFAD" & (i + 1).ToString & 10, sprITR2SchFAD_Sheet1.Cells(i, 9).Text)
                SetCrText(ReportToPreview, "txtScheduleFAD" & (i + 1).ToString & 11, sprITR2SchFAD_Sheet1.Cells(i, 10).Text)
            Next
        Else
            ReportToPreview.ReportDefinition.Sections("DetailSection15").ReportObjects("txtFAD").ObjectFormat.EnableSuppress = False
        End If
        If sprITR2SchFAE_Sheet1.NonEmptyRowCount < 3 Then
            ReportToPreview.ReportDefinition.Sections("DetailSection15").ReportObjects("txtFAE").ObjectFormat.EnableSuppress = True
            For i = 0 To sprITR2SchFAE_Sheet1.NonEmptyRowCount - 1 Step 1
                ' No cells are joined in this schedule. Each field n reads cell n-2, from field 2
                ' (cell 0) to field 11 (cell 9).
                SetCrText(ReportToPreview, "txtScheduleFAE" & (i + 1).ToString & 2, sprITR2SchFAE_Sheet1.Cells(i, 0).Text)
                SetCrText(ReportToPreview, "txtScheduleFAE" & (i + 1).ToString & 3, sprITR2SchFAE_Sheet1.Cells(i, 1).Text)
                SetCrText(ReportToPreview, "txtScheduleFAE" & (i + 1).ToString & 4, sprITR2SchFAE_Sheet1.Cells(i, 2).Text)
                SetCrText(ReportToPreview, "txtScheduleFAE" & (i + 1).ToString & 5, sprITR2SchFAE_Sheet1.Cells(i, 3).Text)
                SetCrText(ReportToPreview, "txtScheduleFAE" & (i + 1).ToString & 6, sprITR2SchFAE_Sheet1.Cells(i, 4).Value)
                SetCrText(ReportToPreview, "txtScheduleFAE" & (i + 1).ToString & 7, sprITR2SchFAE_Sheet1.Cells(i, 5).Text)
                SetCrText(ReportToPreview, "txtScheduleFAE" & (i + 1).ToString & 8, sprITR2SchFAE_Sheet1.Cells(i, 6).Value)
                SetCrText(ReportToPreview, "txtScheduleFAE" & (i + 1).ToString & 9, sprITR2SchFAE_Sheet1.Cells(i, 7).Value)
                SetCrText(ReportToPreview, "txtScheduleFAE" & (i + 1).ToString & 10, sprITR2SchFAE_Sheet1.Cells(i, 8).Value)
                SetCrText(ReportToPreview, "txtScheduleFAE" & (i + 1).ToString & 11, sprITR2SchFAE_Sheet1.Cells(i, 9).Text)
            Next
        Else
            ReportToPreview.ReportDefinition.Sections("DetailSection15").ReportObjects("txtFAE").ObjectFormat.EnableSuppress = False
        End If
        If sprITR2SchFAF_Sheet1.NonEmptyRowCount < 3 Then
            ' This schedule and the next one hide their objects in DetailSection16 rather than
            ' DetailSection15.
            ReportToPreview.ReportDefinition.Sections("DetailSection16").ReportObjects("txtFAF").ObjectFormat.EnableSuppress = True
            For i = 0 To sprITR2SchFAF_Sheet1.NonEmptyRowCount - 1 Step 1
                ' Fields 2 to 6 each join a pair of cells, from (0,1) through (8,9). Each field n
                ' from 7 to 12 then reads cell n+3, so field 12 takes cell 15.
                SetCrText(ReportToPreview, "txtScheduleFAF" & (i + 1).ToString & 2, sprITR2SchFAF_Sheet1.Cells(i, 0).Text & " " & sprITR2SchFAF_Sheet1.Cells(i, 1).Text)
                SetCrText(ReportToPreview, "txtScheduleFAF" & (i + 1).ToString & 3, sprITR2SchFAF_Sheet1.Cells(i, 2).Text & " " & sprITR2SchFAF_Sheet1.Cells(i, 3).Text)
                SetCrText(ReportToPreview, "txtScheduleFAF" & (i + 1).ToString & 4, sprITR2SchFAF_Sheet1.Cells(i, 4).Text & " " & sprITR2SchFAF_Sheet1.Cells(i, 5).Text)
                SetCrText(ReportToPreview, "txtScheduleFAF" & (i + 1).ToString & 5, sprITR2SchFAF_Sheet1.Cells(i, 6).Text & " " & sprITR2SchFAF_Sheet1.Cells(i, 7).Text)
                SetCrText(ReportToPreview, "txtScheduleFAF" & (i + 1).ToString & 6, sprITR2SchFAF_Sheet1.Cells(i, 8).Text & " " & sprITR2SchFAF_Sheet1.Cells(i, 9).Text)
                SetCrText(ReportToPreview, "txtScheduleFAF" & (i + 1).ToString & 7, sprITR2SchFAF_Sheet1.Cells(i, 10).Text)
                SetCrText(ReportToPreview, "txtScheduleFAF" & (i + 1).ToString & 8, sprITR2SchFAF_Sheet1.Cells(i, 11).Text)
                SetCrText(ReportToPreview, "txtScheduleFAF" & (i + 1).ToString & 9, sprITR2SchFAF_Sheet1.Cells(i, 12).Value)
                SetCrText(ReportToPreview, "txtScheduleFAF" & (i + 1).ToString & 10, sprITR2SchFAF_Sheet1.Cells(i, 13).Value)
                SetCrText(ReportToPreview, "txtScheduleFAF" & (i + 1).ToString & 11, sprITR2SchFAF_Sheet1.Cells(i, 14).Text)
                SetCrText(ReportToPreview, "txtScheduleFAF" & (i + 1).ToString & 12, sprITR2SchFAF_Sheet1.Cells(i, 15).Text)
            Next
        Else
            ReportToPreview.ReportDefinition.Sections("DetailSection16").ReportObjects("txtFAF").ObjectFormat.EnableSuppress = False
        End If
        If sprITR2SchFAG_Sheet1.NonEmptyRowCount < 3 Then
            ReportToPreview.ReportDefinition.Sections("DetailSection16").ReportObjects("txtFAG").ObjectFormat.EnableSuppress = True
            For i = 0 To sprITR2SchFAG_Sheet1.NonEmptyRowCount - 1 Step 1
                ' Fields 2 and 3 join cells (0,1) and (2,3). Fields 4 to 9 read the cell with the
                ' same number, and fields 4 and 7 pass Value rather than Text.
                SetCrText(ReportToPreview, "txtScheduleFAG" & (i + 1).ToString & 2, sprITR2SchFAG_Sheet1.Cells(i, 0).Text & " " & sprITR2SchFAG_Sheet1.Cells(i, 1).Text)
                SetCrText(ReportToPreview, "txtScheduleFAG" & (i + 1).ToString & 3, sprITR2SchFAG_Sheet1.Cells(i, 2).Text & " " & sprITR2SchFAG_Sheet1.Cells(i, 3).Text)
                SetCrText(ReportToPreview, "txtScheduleFAG" & (i + 1).ToString & 4, sprITR2SchFAG_Sheet1.Cells(i, 4).Value)
                SetCrText(ReportToPreview, "txtScheduleFAG" & (i + 1).ToString & 5, sprITR2SchFAG_Sheet1.Cells(i, 5).Text)
                SetCrText(ReportToPreview, "txtScheduleFAG" & (i + 1).ToString & 6, sprITR2SchFAG_Sheet1.Cells(i, 6).Text)
                SetCrText(ReportToPreview, "txtScheduleFAG" & (i + 1).ToString & 7, sprITR2SchFAG_Sheet1.Cells(i, 7).Value)
                SetCrText(ReportToPreview, "txtScheduleFAG" & (i + 1).ToString & 8, sprITR2SchFAG_Sheet1.Cells(i, 8).Text)
                SetCrText(ReportToPreview, "txtScheduleFAG" & (i + 1).ToString & 9, sprITR2SchFAG_Sheet1.Cells(i, 9).Text)
            Next
        Else
            ReportToPreview.ReportDefinition.Sections("DetailSection16").ReportObjects("txtFAG").ObjectFormat.EnableSuppress = False
        End If
    End Sub
End Class
