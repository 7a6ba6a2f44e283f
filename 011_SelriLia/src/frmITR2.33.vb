' Copies the rows of seven spreadsheet schedules into named text objects of the Crystal Reports
' document held in ReportToPreview, one block per sheet from sprSchITR2FAA_Sheet1 through
' sprITR2SchFAG_Sheet1. Each block counts the non-empty rows of its sheet. With fewer than three,
' it suppresses one report object for that schedule and writes each row's cells into fields for
' that row. Otherwise it sets that object's suppression flag and writes none of the row fields.
' Field names are built from a schedule prefix, the one-based row number and a column suffix, and
' every value is handed to SetCrText.
Partial Class frmITR2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Takes no arguments and returns nothing: it reads the form's spread sheets and writes only
    ''' into ReportToPreview.
    ''' </summary>
    Private Sub PreviewPage12()
        ' With On Error Resume Next, a failing statement is skipped and execution carries on with
        ' the next one, so a section or report object name the loaded report lacks leaves just
        ' that step undone instead of stopping the remaining schedules.
        On Error Resume Next
        Dim i As Integer
        ' The threshold of three means at most two rows are copied per schedule, so i stays 0 or 1
        ' and the built names stay distinct: for row index 1 and suffix "10" the name is
        ' "txtScheduleFA210". A sheet with no non-empty rows still suppresses the object, and the
        ' loop runs zero times because the range 0 To -1 is empty.
        If sprSchITR2FAA_Sheet1.NonEmptyRowCount < 3 Then
            ' Each schedule sets exactly one report object; FAA, FAB and FAC look theirs up in
            ' DetailSection31, while FAD to FAG use DetailSection34, so moving an object to
            ' another section means editing these strings.
            ReportToPreview.ReportDefinition.Sections("DetailSection31").ReportObjects("txtFAA").ObjectFormat.EnableSuppress = True
            ' Rows are read by position from index 0, so the filled rows are taken to be the first
            ' NonEmptyRowCount rows of the sheet; i is shared by every later loop and reset by
            ' each For.
            For i = 0 To sprSchITR2FAA_Sheet1.NonEmptyRowCount - 1
                ' Suffixes start at 2 and rise with the report column; here sheet columns 0 and 1
                ' are joined with one space, so "A" and "B" print as "A B" and an empty second
                ' cell leaves a trailing space. For the first row this field is "txtScheduleFA12".
                SetCrText(ReportToPreview, "txtScheduleFA" & CStr(i + 1) & "2", sprSchITR2FAA_Sheet1.Cells(i, 0).Text & " " & sprSchITR2FAA_Sheet1.Cells(i, 1).Text)
                SetCrText(ReportToPreview, "txtScheduleFA" & CStr(i + 1) & "3", sprSchITR2FAA_Sheet1.Cells(i, 2).Text & " " & sprSchITR2FAA_Sheet1.Cells(i, 3).Text)
                SetCrText(ReportToPreview, "txtScheduleFA" & CStr(i + 1) & "4", sprSchITR2FAA_Sheet1.Cells(i, 4).Text)
                SetCrText(ReportToPreview, "txtScheduleFA" & CStr(i + 1) & "5", sprSchITR2FAA_Sheet1.Cells(i, 5).Text)
                SetCrText(ReportToPreview, "txtScheduleFA" & CStr(i + 1) & "6", sprSchITR2FAA_Sheet1.Cells(i, 6).Text)
                SetCrText(ReportToPreview, "txtScheduleFA" & CStr(i + 1) & "7", sprSchITR2FAA_Sheet1.Cells(i, 7).Text)
                ' Amount columns go through Val, which returns a Double from the leading numeric
                ' part of the value, so "250" gives 250 and "abc" gives 0, instead of passing the
                ' cell's displayed text.
                SetCrText(ReportToPreview, "txtScheduleFA" & CStr(i + 1) & "8", Val(sprSchITR2FAA_Sheet1.Cells(i, 8).Value))
                SetCrText(ReportToPreview, "txtScheduleFA" & CStr(i + 1) & "9", Val(sprSchITR2FAA_Sheet1.Cells(i, 9).Value))
                SetCrText(ReportToPreview, "txtScheduleFA" & CStr(i + 1) & "10", Val(sprSchITR2FAA_Sheet1.Cells(i, 10).Value))
                SetCrText(ReportToPreview, "txtScheduleFA" & CStr(i + 1) & "11", sprSchITR2FAA_Sheet1.Cells(i, 11).Text)
                SetCrText(ReportToPreview, "txtScheduleFA" & CStr(i + 1) & "12", sprSchITR2FAA_Sheet1.Cells(i, 12).Text)
            Next
        Else
            ' With three or more rows none of the per-row fields are written in this block; only
            ' the object's suppression flag changes, so whatever those fields already hold stays
            ' as it is.
            ReportToPreview.ReportDefinition.Sections("DetailSection31").ReportObjects("txtFAA").ObjectFormat.EnableSuppress = False
        End If
        ' FAB follows the same pattern under the prefix "txtScheduleFAB"; which columns are joined
        ' or converted with Val differs per schedule and has to match that sheet's column layout.
        If sprITR2SchFAB_Sheet1.NonEmptyRowCount < 3 Then
            ReportToPreview.ReportDefinition.Sections("DetailSection31").ReportObjects("txtFAB").ObjectFormat.EnableSuppress = True
            For i = 0 To sprITR2SchFAB_Sheet1.NonEmptyRowCount - 1
                SetCrText(ReportToPreview, "txtScheduleFAB" & CStr(i + 1) & "2", sprITR2SchFAB_Sheet1.Cells(i, 0).Text & " " & sprITR2SchFAB_Sheet1.Cells(i, 1).Text)
                SetCrText(ReportToPreview, "txtScheduleFAB" & CStr(i + 1) & "3", sprITR2SchFAB_Sheet1.Cells(i, 2).Text)
                ' After this join of columns 3 and 4, each FAB suffix equals its sheet column
                ' index, e.g. suffix 9 reads column 9 and suffix 12 reads column 12.
                SetCrText(ReportToPreview, "txtScheduleFAB" & CStr(i + 1) & "4", sprITR2SchFAB_Sheet1.Cells(i, 3).Text & " " & sprITR2SchFAB_Sheet1.Cells(i, 4).Text)
                SetCrText(ReportToPreview, "txtScheduleFAB" & CStr(i + 1) & "5", sprITR2SchFAB_Sheet1.Cells(i, 5).Text)
                SetCrText(ReportToPreview, "txtScheduleFAB" & CStr(i + 1) & "6", sprITR2SchFAB_Sheet1.Cells(i, 6).Text)
                SetCrText(ReportToPreview, "txtScheduleFAB" & CStr(i + 1) & "7", Val(sprITR2SchFAB_Sheet1.Cells(i, 7).Value))
                SetCrText(ReportToPreview, "txtScheduleFAB" & CStr(i + 1) & "8", Val(sprITR2SchFAB_Sheet1.Cells(i, 8).Value))
                SetCrText(ReportToPreview, "txtScheduleFAB" & CStr(i + 1) & "9", sprITR2SchFAB_Sheet1.Cells(i, 9).Text)
                SetCrText(ReportToPreview, "txtScheduleFAB" & CStr(i + 1) & "10", Val(sprITR2SchFAB_Sheet1.Cells(i, 10).Value))
                SetCrText(ReportToPreview, "txtScheduleFAB" & CStr(i + 1) & "11", sprITR2SchFAB_Sheet1.Cells(i, 11).Text)
                SetCrText(ReportToPreview, "txtScheduleFAB" & CStr(i + 1) & "12", sprITR2SchFAB_Sheet1.Cells(i, 12).Text)
            Next
        Else
            ReportToPreview.ReportDefinition.Sections("DetailSection31").ReportObjects("txtFAB").ObjectFormat.EnableSuppress = False
        End If
        ' FAC and FAD both write suffixes 2 to 11 only, one fewer than FAA and FAB, reading sheet
        ' columns 0 to 10.
        If sprITR2SchFAC_Sheet1.NonEmptyRowCount < 3 Then
            ReportToPreview.ReportDefinition.Sections("DetailSection31").ReportObjects("txtFAC").ObjectFormat.EnableSuppress = True
            For i = 0 To sprITR2SchFAC_Sheet1.NonEmptyRowCount - 1
                ' Only this first field joins two cells; each later suffix n reads column n minus
                ' 1, e.g. suffix 9 reads column 8 through Val.
                SetCrText(ReportToPreview, "txtScheduleFAC" & CStr(i + 1) & "2", sprITR2SchFAC_Sheet1.Cells(i, 0).Text & " " & sprITR2SchFAC_Sheet1.Cells(i, 1).Text)
                SetCrText(ReportToPreview, "txtScheduleFAC" & CStr(i + 1) & "3", sprITR2SchFAC_Sheet1.Cells(i, 2).Text)
                SetCrText(ReportToPreview, "txtScheduleFAC" & CStr(i + 1) & "4", sprITR2SchFAC_Sheet1.Cells(i, 3).Text)
                SetCrText(ReportToPreview, "txtScheduleFAC" & CStr(i + 1) & "5", sprITR2SchFAC_Sheet1.Cells(i, 4).Text)
                SetCrText(ReportToPreview, "txtScheduleFAC" & CStr(i + 1) & "6", Val(sprITR2SchFAC_Sheet1.Cells(i, 5).Value))
                SetCrText(ReportToPreview, "txtScheduleFAC" & CStr(i + 1) & "7", Val(sprITR2SchFAC_Sheet1.Cells(i, 6).Value))
                SetCrText(ReportToPreview, "txtScheduleFAC" & CStr(i + 1) & "8", sprITR2SchFAC_Sheet1.Cells(i, 7).Text)
                SetCrText(ReportToPreview, "txtScheduleFAC" & CStr(i + 1) & "9", Val(sprITR2SchFAC_Sheet1.Cells(i, 8).Value))
                SetCrText(ReportToPreview, "txtScheduleFAC" & CStr(i + 1) & "10", sprITR2SchFAC_Sheet1.Cells(i, 9).Text)
                SetCrText(ReportToPreview, "txtScheduleFAC" & CStr(i + 1) & "11", sprITR2SchFAC_Sheet1.Cells(i, 10).Text)
            Next
        Else
            ReportToPreview.ReportDefinition.Sections("DetailSection31").ReportObjects("txtFAC").ObjectFormat.EnableSuppress = True
        End If
        ' From FAD onward the suppressed object is looked up in DetailSection34 instead of
        ' DetailSection31.
        If sprITR2SchFAD_Sheet1.NonEmptyRowCount < 3 Then
            ReportToPreview.ReportDefinition.Sections("DetailSection34").ReportObjects("txtFAD").ObjectFormat.EnableSuppress = True
            For i = 0 To sprITR2SchFAD_Sheet1.NonEmptyRowCount - 1
                SetCrText(ReportToPreview, "txtScheduleFAD" & CStr(i + 1) & "2", sprITR2SchFAD_Sheet1.Cells(i, 0).Text & " " & sprITR2SchFAD_Sheet1.Cells(i, 1).Text)
                SetCrText(ReportToPreview, "txtScheduleFAD" & CStr(i + 1) & "3", sprITR2SchFAD_Sheet1.Cells(i, 2).Text)
                SetCrText(ReportToPreview, "txtScheduleFAD" & CStr(i + 1) & "4", sprITR2SchFAD_Sheet1.Cells(i, 3).Text)
                SetCrText(ReportToPreview, "txtScheduleFAD" & CStr(i + 1) & "5", sprITR2SchFAD_Sheet1.Cells(i, 4).Text)
                SetCrText(ReportToPreview, "txtScheduleFAD" & CStr(i + 1) & "6", Val(sprITR2SchFAD_Sheet1.Cells(i, 5).Value))
                SetCrText(ReportToPreview, "txtScheduleFAD" & CStr(i + 1) & "7", Val(sprITR2SchFAD_Sheet1.Cells(i, 6).Value))
                SetCrText(ReportToPreview, "txtScheduleFAD" & CStr(i + 1) & "8", sprITR2SchFAD_Sheet1.Cells(i, 7).Text)
                SetCrText(ReportToPreview, "txtScheduleFAD" & CStr(i + 1) & "9", Val(sprITR2SchFAD_Sheet1.Cells(i, 8).Value))
                SetCrText(ReportToPreview, "txtScheduleFAD" & CStr(i + 1) & "10", sprITR2SchFAD_Sheet1.Cells(i, 9).Text)
                SetCrText(ReportToPreview, "txtScheduleFAD" & CStr(i + 1) & "11", sprITR2SchFAD_Sheet1.Cells(i, 10).Text)

            Next
        Else
            ReportToPreview.ReportDefinition.Sections("DetailSection34").ReportObjects("txtFAD").ObjectFormat.EnableSuppress = False
        End If
        ' FAE writes ten fields per row, suffixes 2 to 11.
        If sprITR2SchFAE_Sheet1.NonEmptyRowCount < 3 Then
            ReportToPreview.ReportDefinition.Sections("DetailSection34").ReportObjects("txtFAE").ObjectFormat.EnableSuppress = True
            For i = 0 To sprITR2SchFAE_Sheet1.NonEmptyRowCount - 1
                ' FAE is the only schedule whose first field joins no cells, so suffix n reads
                ' column n minus 2: suffix 2 reads column 0 and suffix 11 reads column 9.
                SetCrText(ReportToPreview, "txtScheduleFAE" & CStr(i + 1) & "2", sprITR2SchFAE_Sheet1.Cells(i, 0).Text)
                SetCrText(ReportToPreview, "txtScheduleFAE" & CStr(i + 1) & "3", sprITR2SchFAE_Sheet1.Cells(i, 1).Text)
                SetCrText(ReportToPreview, "txtScheduleFAE" & CStr(i + 1) & "4", sprITR2SchFAE_Sheet1.Cells(i, 2).Text)
                SetCrText(ReportToPreview, "txtScheduleFAE" & CStr(i + 1) & "5", sprITR2SchFAE_Sheet1.Cells(i, 3).Text)
                SetCrText(ReportToPreview, "txtScheduleFAE" & CStr(i + 1) & "6", Val(sprITR2SchFAE_Sheet1.Cells(i, 4).Value))
                SetCrText(ReportToPreview, "txtScheduleFAE" & CStr(i + 1) & "7", sprITR2SchFAE_Sheet1.Cells(i, 5).Text)
                SetCrText(ReportToPreview, "txtScheduleFAE" & CStr(i + 1) & "8", Val(sprITR2SchFAE_Sheet1.Cells(i, 6).Value))
                SetCrText(ReportToPreview, "txtScheduleFAE" & CStr(i + 1) & "9", Val(sprITR2SchFAE_Sheet1.Cells(i, 7).Value))
                SetCrText(ReportToPreview, "txtScheduleFAE" & CStr(i + 1) & "10", Val(sprITR2SchFAE_Sheet1.Cells(i, 8).Value))
                SetCrText(ReportToPreview, "txtScheduleFAE" & CStr(i + 1) & "11", sprITR2SchFAE_Sheet1.Cells(i, 9).Text)
            Next
        Else
            ReportToPreview.ReportDefinition.Sections("DetailSection34").ReportObjects("txtFAE").ObjectFormat.EnableSuppress = False
        End If
        ' FAF reads the widest range, columns 0 to 15, into eleven report fields, suffixes 2 to
        ' 12.
        If sprITR2SchFAF_Sheet1.NonEmptyRowCount < 3 Then
            ReportToPreview.ReportDefinition.Sections("DetailSection34").ReportObjects("txtFAF").ObjectFormat.EnableSuppress = True
            For i = 0 To sprITR2SchFAF_Sheet1.NonEmptyRowCount - 1
                ' Five pairs of cells are joined here and below, columns 0 and 1 through 8 and 9,
                ' filling suffixes 2 to 6; after them suffix n reads column n plus 3.
                SetCrText(ReportToPreview, "txtScheduleFAF" & CStr(i + 1) & "2", sprITR2SchFAF_Sheet1.Cells(i, 0).Text & " " & sprITR2SchFAF_Sheet1.Cells(i, 1).Text)
                SetCrText(ReportToPreview, "txtScheduleFAF" & CStr(i + 1) & "3", sprITR2SchFAF_Sheet1.Cells(i, 2).Text & " " & sprITR2SchFAF_Sheet1.Cells(i, 3).Text)
                SetCrText(ReportToPreview, "txtScheduleFAF" & CStr(i + 1) & "4", sprITR2SchFAF_Sheet1.Cells(i, 4).Text & " " & sprITR2SchFAF_Sheet1.Cells(i, 5).Text)
                SetCrText(ReportToPreview, "txtScheduleFAF" & CStr(i + 1) & "5", sprITR2SchFAF_Sheet1.Cells(i, 6).Text & " " & sprITR2SchFAF_Sheet1.Cells(i, 7).Text)
                SetCrText(ReportToPreview, "txtScheduleFAF" & CStr(i + 1) & "6", sprITR2SchFAF_Sheet1.Cells(i, 8).Text & " " & sprITR2SchFAF_Sheet1.Cells(i, 9).Text)
                SetCrText(ReportToPreview, "txtScheduleFAF" & CStr(i + 1) & "7", sprITR2SchFAF_Sheet1.Cells(i, 10).Text)
                SetCrText(ReportToPreview, "txtScheduleFAF" & CStr(i + 1) & "8", sprITR2SchFAF_Sheet1.Cells(i, 11).Text)
                ' Columns 12 and 13 are the only FAF cells converted with Val; all others are
                ' passed as their displayed Text.
                SetCrText(ReportToPreview, "txtScheduleFAF" & CStr(i + 1) & "9", Val(sprITR2SchFAF_Sheet1.Cells(i, 12).Value))
                SetCrText(ReportToPreview, "txtScheduleFAF" & CStr(i + 1) & "10", Val(sprITR2SchFAF_Sheet1.Cells(i, 13).Value))
                SetCrText(ReportToPreview, "txtScheduleFAF" & CStr(i + 1) & "11", sprITR2SchFAF_Sheet1.Cells(i, 14).Text)
                SetCrText(ReportToPreview, "txtScheduleFAF" & CStr(i + 1) & "12", sprITR2SchFAF_Sheet1.Cells(i, 15).Text)
            Next
        Else
            ReportToPreview.ReportDefinition.Sections("DetailSection34").ReportObjects("txtFAF").ObjectFormat.EnableSuppress = False
        End If
        ' FAG writes the fewest fields, suffixes 2 to 9: two joined pairs, then single columns 4
        ' to 9.
        If sprITR2SchFAG_Sheet1.NonEmptyRowCount < 3 Then
            ReportToPreview.ReportDefinition.Sections("DetailSection34").ReportObjects("txtFAG").ObjectFormat.EnableSuppress = True
            For i = 0 To sprITR2SchFAG_Sheet1.NonEmptyRowCount - 1
                SetCrText(ReportToPreview, "txtScheduleFAG" & CStr(i + 1) & "2", sprITR2SchFAG_Sheet1.Cells(i, 0).Text & " " & sprITR2SchFAG_Sheet1.Cells(i, 1).Text)
                SetCrText(ReportToPreview, "txtScheduleFAG" & CStr(i + 1) & "3", sprITR2SchFAG_Sheet1.Cells(i, 2).Text & " " & sprITR2SchFAG_Sheet1.Cells(i, 3).Text)
                ' Columns 4 and 7 go through Val while the other FAG columns pass their Text, so
                ' sheet formatting carries into the report only for the text fields.
                SetCrText(ReportToPreview, "txtScheduleFAG" & CStr(i + 1) & "4", Val(sprITR2SchFAG_Sheet1.Cells(i, 4).Value))
                SetCrText(ReportToPreview, "txtScheduleFAG" & CStr(i + 1) & "5", sprITR2SchFAG_Sheet1.Cells(i, 5).Text)
                SetCrText(ReportToPreview, "txtScheduleFAG" & CStr(i + 1) & "6", sprITR2SchFAG_Sheet1.Cells(i, 6).Text)
                SetCrText(ReportToPreview, "txtScheduleFAG" & CStr(i + 1) & "7", Val(sprITR2SchFAG_Sheet1.Cells(i, 7).Value))
                SetCrText(ReportToPreview, "txtScheduleFAG" & CStr(i + 1) & "8", sprITR2SchFAG_Sheet1.Cells(i, 8).Text)
                SetCrText(ReportToPreview, "txtScheduleFAG" & CStr(i + 1) & "9", sprITR2SchFAG_Sheet1.Cells(i, 9).Text)
            Next
        Else
            ' This is the last schedule; the method ends here without any refresh call on
            ' ReportToPreview.
            ReportToPreview.ReportDefinition.Sections("DetailSection34").ReportObjects("txtFAG").ObjectFormat.EnableSuppress = False
        End If
    End Sub
   
End Class
