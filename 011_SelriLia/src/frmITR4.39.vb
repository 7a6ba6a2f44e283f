' Fills one page of a Crystal Reports preview from seven FarPoint Spread sheets, one block per
' schedule with the same shape in each. For each sheet, if it has fewer than three non-empty rows,
' a marker object in the report is suppressed and each row's cells are written into text objects
' whose names are built from a prefix, the 1-based row number and a slot number. With three or
' more rows, the marker object is shown and no per-row text is written. Every write passes the
' form-level ReportToPreview through the local rptobj to SetCrText and assigns it back afterwards.
' On Error Resume Next lets a bad object name or cell skip that one step and continue.
Imports MySql.Data.MySqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType

Partial Public Class frmITR4
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Takes no arguments and returns nothing; it reads the seven sheets and changes
    ''' ReportToPreview in place, so ReportToPreview must already hold the loaded report before this
    ''' runs.
    ''' </summary>
    Private Sub PreviewPage20()
        ' Any runtime error goes straight to the next statement. An object name the report lacks,
        ' or a Nothing report, therefore leaves that field unchanged without any message, and the
        ' method never raises to its caller.
        On Error Resume Next
        ' The one counter is reused by all seven loops; each For resets it to 0, so nothing
        ' carries over between sheets.
        Dim i As Integer
        ' A local handle used only to pass the report into SetCrText; each call is wrapped in the
        ' same copy-in, copy-back pair.
        Dim rptobj As ReportDocument

        ' The threshold is strict: 0, 1 or 2 rows are written inline and 3 or more are not. For
        ' example, NonEmptyRowCount = 2 suppresses txtFAA and runs i = 0 and 1, producing names
        ' from txtScheduleFA12 up to txtScheduleFA212.
        If sprSchITR2FAA_Sheet1.NonEmptyRowCount < 3 Then
            ' Hides the marker object because the rows fit in the inline fields below.
            ReportToPreview.ReportDefinition.ReportObjects.Item("txtFAA").ObjectFormat.EnableSuppress = True
            ' With zero rows the loop runs from 0 to -1, so it does nothing and only the
            ' suppression above takes effect. Rows are read by index from 0 to count-1.
            For i = 0 To sprSchITR2FAA_Sheet1.NonEmptyRowCount - 1
                ' Row number and slot are joined with no separator, e.g. row 1 slot 12 gives
                ' txtScheduleFA112. With at most two rows there is no clash with a row-11 name.
                rptobj = ReportToPreview
                ' Slot 2 joins columns 0 and 1 with a single space; two empty cells still give the
                ' text " ".
                SetCrText(rptobj, "txtScheduleFA" & CStr(i + 1) & "2", sprSchITR2FAA_Sheet1.Cells(i, 0).Text & " " & sprSchITR2FAA_Sheet1.Cells(i, 1).Text)
                ReportToPreview = rptobj
                rptobj = ReportToPreview
                ' Slot 3 likewise joins columns 2 and 3.
                SetCrText(rptobj, "txtScheduleFA" & CStr(i + 1) & "3", sprSchITR2FAA_Sheet1.Cells(i, 2).Text & " " & sprSchITR2FAA_Sheet1.Cells(i, 3).Text)
                ReportToPreview = rptobj
                rptobj = ReportToPreview
                ' From here to slot 12, each slot takes a single cell, and the column index equals
                ' the slot number (slot 4 is column 4, slot 12 is column 12).
                SetCrText(rptobj, "txtScheduleFA" & CStr(i + 1) & "4", sprSchITR2FAA_Sheet1.Cells(i, 4).Text)
                ReportToPreview = rptobj
                rptobj = ReportToPreview
                SetCrText(rptobj, "txtScheduleFA" & CStr(i + 1) & "5", sprSchITR2FAA_Sheet1.Cells(i, 5).Text)
                ReportToPreview = rptobj
                rptobj = ReportToPreview
                SetCrText(rptobj, "txtScheduleFA" & CStr(i + 1) & "6", sprSchITR2FAA_Sheet1.Cells(i, 6).Text)
                ReportToPreview = rptobj
                rptobj = ReportToPreview
                SetCrText(rptobj, "txtScheduleFA" & CStr(i + 1) & "7", sprSchITR2FAA_Sheet1.Cells(i, 7).Text)
                ReportToPreview = rptobj
                rptobj = ReportToPreview
                SetCrText(rptobj, "txtScheduleFA" & CStr(i + 1) & "8", sprSchITR2FAA_Sheet1.Cells(i, 8).Text)
                ReportToPreview = rptobj
                rptobj = ReportToPreview
                SetCrText(rptobj, "txtScheduleFA" & CStr(i + 1) & "9", sprSchITR2FAA_Sheet1.Cells(i, 9).Text)
                ReportToPreview = rptobj
                rptobj = ReportToPreview
                SetCrText(rptobj, "txtScheduleFA" & CStr(i + 1) & "10", sprSchITR2FAA_Sheet1.Cells(i, 10).Text)
                ReportToPreview = rptobj
                rptobj = ReportToPreview
                SetCrText(rptobj, "txtScheduleFA" & CStr(i + 1) & "11", sprSchITR2FAA_Sheet1.Cells(i, 11).Text)
                ReportToPreview = rptobj
                rptobj = ReportToPreview
                SetCrText(rptobj, "txtScheduleFA" & CStr(i + 1) & "12", sprSchITR2FAA_Sheet1.Cells(i, 12).Text)
                ReportToPreview = rptobj
            Next i
        Else
            ' Three or more rows: the marker object is made visible and no txtScheduleFA field is
            ' written, so those fields keep whatever text they already held.
            ReportToPreview.ReportDefinition.ReportObjects.Item("txtFAA").ObjectFormat.EnableSuppress = False
        End If

        ' This block uses the prefix txtScheduleFAB. Slot 2 joins columns 0 and 1, slot 3 is
        ' column 2, slot 4 joins columns 3 and 4, and slots 5 to 12 take columns 5 to 12 one to
        ' one.
        If sprITR2SchFAB_Sheet1.NonEmptyRowCount < 3 Then
            ReportToPreview.ReportDefinition.ReportObjects.Item("txtFAB").ObjectFormat.EnableSuppress = True
            For i = 0 To sprITR2SchFAB_Sheet1.NonEmptyRowCount - 1
                rptobj = ReportToPreview
                SetCrText(rptobj, "txtScheduleFAB" & CStr(i + 1) & "2", sprITR2SchFAB_Sheet1.Cells(i, 0).Text & " " & sprITR2SchFAB_Sheet1.Cells(i, 1).Text)
                ReportToPreview = rptobj
                rptobj = ReportToPreview
                ' Unlike the first block, slot 3 here is a single cell, which shifts where the
                ' second joined pair falls.
                SetCrText(rptobj, "txtScheduleFAB" & CStr(i + 1) & "3", sprITR2SchFAB_Sheet1.Cells(i, 2).Text)
                ReportToPreview = rptobj
                rptobj = ReportToPreview
                ' The second joined pair (columns 3 and 4) brings the column index back in line
                ' with the slot number for the remaining slots.
                SetCrText(rptobj, "txtScheduleFAB" & CStr(i + 1) & "4", sprITR2SchFAB_Sheet1.Cells(i, 3).Text & " " & sprITR2SchFAB_Sheet1.Cells(i, 4).Text)
                ReportToPreview = rptobj
                rptobj = ReportToPreview
                SetCrText(rptobj, "txtScheduleFAB" & CStr(i + 1) & "5", sprITR2SchFAB_Sheet1.Cells(i, 5).Text)
                ReportToPreview = rptobj
                rptobj = ReportToPreview
                SetCrText(rptobj, "txtScheduleFAB" & CStr(i + 1) & "6", sprITR2SchFAB_Sheet1.Cells(i, 6).Text)
                ReportToPreview = rptobj
                rptobj = ReportToPreview
                SetCrText(rptobj, "txtScheduleFAB" & CStr(i + 1) & "7", sprITR2SchFAB_Sheet1.Cells(i, 7).Text)
                ReportToPreview = rptobj
                rptobj = ReportToPreview
                SetCrText(rptobj, "txtScheduleFAB" & CStr(i + 1) & "8", sprITR2SchFAB_Sheet1.Cells(i, 8).Text)
                ReportToPreview = rptobj
                rptobj = ReportToPreview
                SetCrText(rptobj, "txtScheduleFAB" & CStr(i + 1) & "9", sprITR2SchFAB_Sheet1.Cells(i, 9).Text)
                ReportToPreview = rptobj
                rptobj = ReportToPreview
                SetCrText(rptobj, "txtScheduleFAB" & CStr(i + 1) & "10", sprITR2SchFAB_Sheet1.Cells(i, 10).Text)
                ReportToPreview = rptobj
                rptobj = ReportToPreview
                SetCrText(rptobj, "txtScheduleFAB" & CStr(i + 1) & "11", sprITR2SchFAB_Sheet1.Cells(i, 11).Text)
                ReportToPreview = rptobj
                rptobj = ReportToPreview
                SetCrText(rptobj, "txtScheduleFAB" & CStr(i + 1) & "12", sprITR2SchFAB_Sheet1.Cells(i, 12).Text)
                ReportToPreview = rptobj
            Next i
        Else
            ' As in the first block, a count of three or more shows txtFAB and leaves the
            ' txtScheduleFAB fields untouched.
            ReportToPreview.ReportDefinition.ReportObjects.Item("txtFAB").ObjectFormat.EnableSuppress = False
        End If

        ' The layout here is slot 2 from columns 0 and 1 joined, then slots 3 to 11 from columns 2
        ' to 10, so the column is the slot minus one. This block stops at slot 11 and reads 11
        ' columns.
        If sprITR2SchFAC_Sheet1.NonEmptyRowCount < 3 Then
            ReportToPreview.ReportDefinition.ReportObjects.Item("txtFAC").ObjectFormat.EnableSuppress = True
            For i = 0 To sprITR2SchFAC_Sheet1.NonEmptyRowCount - 1
                rptobj = ReportToPreview
                SetCrText(rptobj, "txtScheduleFAC" & CStr(i + 1) & "2", sprITR2SchFAC_Sheet1.Cells(i, 0).Text & " " & sprITR2SchFAC_Sheet1.Cells(i, 1).Text)
                ReportToPreview = rptobj
                rptobj = ReportToPreview
                SetCrText(rptobj, "txtScheduleFAC" & CStr(i + 1) & "3", sprITR2SchFAC_Sheet1.Cells(i, 2).Text)
                ReportToPreview = rptobj
                rptobj = ReportToPreview
                ' Worked mapping: row 2 writes column 3 into txtScheduleFAC24, since the slot (4)
                ' minus one is column 3.
                SetCrText(rptobj, "txtScheduleFAC" & CStr(i + 1) & "4", sprITR2SchFAC_Sheet1.Cells(i, 3).Text)
                ReportToPreview = rptobj
                rptobj = ReportToPreview
                SetCrText(rptobj, "txtScheduleFAC" & CStr(i + 1) & "5", sprITR2SchFAC_Sheet1.Cells(i, 4).Text)
                ReportToPreview = rptobj
                rptobj = ReportToPreview
                SetCrText(rptobj, "txtScheduleFAC" & CStr(i + 1) & "6", sprITR2SchFAC_Sheet1.Cells(i, 5).Text)
                ReportToPreview = rptobj
                rptobj = ReportToPreview
                SetCrText(rptobj, "txtScheduleFAC" & CStr(i + 1) & "7", sprITR2SchFAC_Sheet1.Cells(i, 6).Text)
                ReportToPreview = rptobj
                rptobj = ReportToPreview
                SetCrText(rptobj, "txtScheduleFAC" & CStr(i + 1) & "8", sprITR2SchFAC_Sheet1.Cells(i, 7).Text)
                ReportToPreview = rptobj
                rptobj = ReportToPreview
                SetCrText(rptobj, "txtScheduleFAC" & CStr(i + 1) & "9", sprITR2SchFAC_Sheet1.Cells(i, 8).Text)
                ReportToPreview = rptobj
                rptobj = ReportToPreview
                SetCrText(rptobj, "txtScheduleFAC" & CStr(i + 1) & "10", sprITR2SchFAC_Sheet1.Cells(i, 9).Text)
                ReportToPreview = rptobj
                rptobj = ReportToPreview
                SetCrText(rptobj, "txtScheduleFAC" & CStr(i + 1) & "11", sprITR2SchFAC_Sheet1.Cells(i, 10).Text)
                ReportToPreview = rptobj
            Next i
        Else
            ' Three or more rows show txtFAC and skip the per-row writes.
            ReportToPreview.ReportDefinition.ReportObjects.Item("txtFAC").ObjectFormat.EnableSuppress = False
        End If

        ' Same layout as the previous block, with prefix txtScheduleFAD: slot 2 joins columns 0
        ' and 1, and slots 3 to 11 take columns 2 to 10.
        If sprITR2SchFAD_Sheet1.NonEmptyRowCount < 3 Then
            ReportToPreview.ReportDefinition.ReportObjects.Item("txtFAD").ObjectFormat.EnableSuppress = True
            For i = 0 To sprITR2SchFAD_Sheet1.NonEmptyRowCount - 1
                rptobj = ReportToPreview
                SetCrText(rptobj, "txtScheduleFAD" & CStr(i + 1) & "2", sprITR2SchFAD_Sheet1.Cells(i, 0).Text & " " & sprITR2SchFAD_Sheet1.Cells(i, 1).Text)
                ReportToPreview = rptobj
                rptobj = ReportToPreview
                SetCrText(rptobj, "txtScheduleFAD" & CStr(i + 1) & "3", sprITR2SchFAD_Sheet1.Cells(i, 2).Text)
                ReportToPreview = rptobj
                rptobj = ReportToPreview
                SetCrText(rptobj, "txtScheduleFAD" & CStr(i + 1) & "4", sprITR2SchFAD_Sheet1.Cells(i, 3).Text)
                ReportToPreview = rptobj
                rptobj = ReportToPreview
                SetCrText(rptobj, "txtScheduleFAD" & CStr(i + 1) & "5", sprITR2SchFAD_Sheet1.Cells(i, 4).Text)
                ReportToPreview = rptobj
                rptobj = ReportToPreview
                SetCrText(rptobj, "txtScheduleFAD" & CStr(i + 1) & "6", sprITR2SchFAD_Sheet1.Cells(i, 5).Text)
                ReportToPreview = rptobj
                rptobj = ReportToPreview
                SetCrText(rptobj, "txtScheduleFAD" & CStr(i + 1) & "7", sprITR2SchFAD_Sheet1.Cells(i, 6).Text)
                ReportToPreview = rptobj
                rptobj = ReportToPreview
                SetCrText(rptobj, "txtScheduleFAD" & CStr(i + 1) & "8", sprITR2SchFAD_Sheet1.Cells(i, 7).Text)
                ReportToPreview = rptobj
                rptobj = ReportToPreview
                SetCrText(rptobj, "txtScheduleFAD" & CStr(i + 1) & "9", sprITR2SchFAD_Sheet1.Cells(i, 8).Text)
                ReportToPreview = rptobj
                rptobj = ReportToPreview
                SetCrText(rptobj, "txtScheduleFAD" & CStr(i + 1) & "10", sprITR2SchFAD_Sheet1.Cells(i, 9).Text)
                ReportToPreview = rptobj
                rptobj = ReportToPreview
                SetCrText(rptobj, "txtScheduleFAD" & CStr(i + 1) & "11", sprITR2SchFAD_Sheet1.Cells(i, 10).Text)
                ReportToPreview = rptobj
            Next i
        Else
            ' Three or more rows show txtFAD and skip the per-row writes.
            ReportToPreview.ReportDefinition.ReportObjects.Item("txtFAD").ObjectFormat.EnableSuppress = False
        End If

        ' No cells are joined here. Slots 2 to 11 take columns 0 to 9, so the column is the slot
        ' minus two; for example, row 1 slot 7 writes column 5 into txtScheduleFAE17.
        If sprITR2SchFAE_Sheet1.NonEmptyRowCount < 3 Then
            ReportToPreview.ReportDefinition.ReportObjects.Item("txtFAE").ObjectFormat.EnableSuppress = True
            For i = 0 To sprITR2SchFAE_Sheet1.NonEmptyRowCount - 1
                rptobj = ReportToPreview
                ' Slot 2 is a single cell here, unlike the other six blocks, where it joins two
                ' columns.
                SetCrText(rptobj, "txtScheduleFAE" & CStr(i + 1) & "2", sprITR2SchFAE_Sheet1.Cells(i, 0).Text)
                ReportToPreview = rptobj
                rptobj = ReportToPreview
                SetCrText(rptobj, "txtScheduleFAE" & CStr(i + 1) & "3", sprITR2SchFAE_Sheet1.Cells(i, 1).Text)
                ReportToPreview = rptobj
                rptobj = ReportToPreview
                SetCrText(rptobj, "txtScheduleFAE" & CStr(i + 1) & "4", sprITR2SchFAE_Sheet1.Cells(i, 2).Text)
                ReportToPreview = rptobj
                rptobj = ReportToPreview
                SetCrText(rptobj, "txtScheduleFAE" & CStr(i + 1) & "5", sprITR2SchFAE_Sheet1.Cells(i, 3).Text)
                ReportToPreview = rptobj
                rptobj = ReportToPreview
                SetCrText(rptobj, "txtScheduleFAE" & CStr(i + 1) & "6", sprITR2SchFAE_Sheet1.Cells(i, 4).Text)
                ReportToPreview = rptobj
                rptobj = ReportToPreview
                SetCrText(rptobj, "txtScheduleFAE" & CStr(i + 1) & "7", sprITR2SchFAE_Sheet1.Cells(i, 5).Text)
                ReportToPreview = rptobj
                rptobj = ReportToPreview
                SetCrText(rptobj, "txtScheduleFAE" & CStr(i + 1) & "8", sprITR2SchFAE_Sheet1.Cells(i, 6).Text)
                ReportToPreview = rptobj
                rptobj = ReportToPreview
                SetCrText(rptobj, "txtScheduleFAE" & CStr(i + 1) & "9", sprITR2SchFAE_Sheet1.Cells(i, 7).Text)
                ReportToPreview = rptobj
                rptobj = ReportToPreview
                SetCrText(rptobj, "txtScheduleFAE" & CStr(i + 1) & "10", sprITR2SchFAE_Sheet1.Cells(i, 8).Text)
                ReportToPreview = rptobj
                rptobj = ReportToPreview
                SetCrText(rptobj, "txtScheduleFAE" & CStr(i + 1) & "11", sprITR2SchFAE_Sheet1.Cells(i, 9).Text)
                ReportToPreview = rptobj
            Next i
        Else
            ' Three or more rows show txtFAE and skip the per-row writes.
            ReportToPreview.ReportDefinition.ReportObjects.Item("txtFAE").ObjectFormat.EnableSuppress = False
        End If

        ' This is the widest sheet, reading columns 0 to 15. Slots 2 to 6 each join a pair of
        ' columns (0+1, 2+3, 4+5, 6+7, 8+9), and slots 7 to 12 take columns 10 to 15 singly.
        If sprITR2SchFAF_Sheet1.NonEmptyRowCount < 3 Then
            ReportToPreview.ReportDefinition.ReportObjects.Item("txtFAF").ObjectFormat.EnableSuppress = True
            For i = 0 To sprITR2SchFAF_Sheet1.NonEmptyRowCount - 1
                rptobj = ReportToPreview
                SetCrText(rptobj, "txtScheduleFAF" & CStr(i + 1) & "2", sprITR2SchFAF_Sheet1.Cells(i, 0).Text & " " & sprITR2SchFAF_Sheet1.Cells(i, 1).Text)
                ReportToPreview = rptobj
                rptobj = ReportToPreview
                SetCrText(rptobj, "txtScheduleFAF" & CStr(i + 1) & "3", sprITR2SchFAF_Sheet1.Cells(i, 2).Text & " " & sprITR2SchFAF_Sheet1.Cells(i, 3).Text)
                ReportToPreview = rptobj
                rptobj = ReportToPreview
                SetCrText(rptobj, "txtScheduleFAF" & CStr(i + 1) & "4", sprITR2SchFAF_Sheet1.Cells(i, 4).Text & " " & sprITR2SchFAF_Sheet1.Cells(i, 5).Text)
                ReportToPreview = rptobj
                rptobj = ReportToPreview
                SetCrText(rptobj, "txtScheduleFAF" & CStr(i + 1) & "5", sprITR2SchFAF_Sheet1.Cells(i, 6).Text & " " & sprITR2SchFAF_Sheet1.Cells(i, 7).Text)
                ReportToPreview = rptobj
                rptobj = ReportToPreview
                ' The last joined pair; after it, each slot maps to the column equal to the slot
                ' plus three.
                SetCrText(rptobj, "txtScheduleFAF" & CStr(i + 1) & "6", sprITR2SchFAF_Sheet1.Cells(i, 8).Text & " " & sprITR2SchFAF_Sheet1.Cells(i, 9).Text)
                ReportToPreview = rptobj
                rptobj = ReportToPreview
                ' Worked mapping: slot 7 reads column 10, and slot 12 later reads column 15.
                SetCrText(rptobj, "txtScheduleFAF" & CStr(i + 1) & "7", sprITR2SchFAF_Sheet1.Cells(i, 10).Text)
                ReportToPreview = rptobj
                rptobj = ReportToPreview
                SetCrText(rptobj, "txtScheduleFAF" & CStr(i + 1) & "8", sprITR2SchFAF_Sheet1.Cells(i, 11).Text)
                ReportToPreview = rptobj
                rptobj = ReportToPreview
                SetCrText(rptobj, "txtScheduleFAF" & CStr(i + 1) & "9", sprITR2SchFAF_Sheet1.Cells(i, 12).Text)
                ReportToPreview = rptobj
                rptobj = ReportToPreview
                SetCrText(rptobj, "txtScheduleFAF" & CStr(i + 1) & "10", sprITR2SchFAF_Sheet1.Cells(i, 13).Text)
                ReportToPreview = rptobj
                rptobj = ReportToPreview
                SetCrText(rptobj, "txtScheduleFAF" & CStr(i + 1) & "11", sprITR2SchFAF_Sheet1.Cells(i, 14).Text)
                ReportToPreview = rptobj
                rptobj = ReportToPreview
                SetCrText(rptobj, "txtScheduleFAF" & CStr(i + 1) & "12", sprITR2SchFAF_Sheet1.Cells(i, 15).Text)
                ReportToPreview = rptobj
            Next i
        Else
            ' Three or more rows show txtFAF and skip the per-row writes.
            ReportToPreview.ReportDefinition.ReportObjects.Item("txtFAF").ObjectFormat.EnableSuppress = False
        End If

        ' Slots 2 and 3 join columns 0+1 and 2+3, then slots 4 to 9 take columns 4 to 9 one to
        ' one. This block ends at slot 9, so it has the fewest fields per row.
        If sprITR2SchFAG_Sheet1.NonEmptyRowCount < 3 Then
            ReportToPreview.ReportDefinition.ReportObjects.Item("txtFAG").ObjectFormat.EnableSuppress = True
            For i = 0 To sprITR2SchFAG_Sheet1.NonEmptyRowCount - 1
                rptobj = ReportToPreview
                SetCrText(rptobj, "txtScheduleFAG" & CStr(i + 1) & "2", sprITR2SchFAG_Sheet1.Cells(i, 0).Text & " " & sprITR2SchFAG_Sheet1.Cells(i, 1).Text)
                ReportToPreview = rptobj
                rptobj = ReportToPreview
                SetCrText(rptobj, "txtScheduleFAG" & CStr(i + 1) & "3", sprITR2SchFAG_Sheet1.Cells(i, 2).Text & " " & sprITR2SchFAG_Sheet1.Cells(i, 3).Text)
                ReportToPreview = rptobj
                rptobj = ReportToPreview
                ' From here on, the column index equals the slot number again, e.g. row 2 slot 9
                ' writes column 9 into txtScheduleFAG29.
                SetCrText(rptobj, "txtScheduleFAG" & CStr(i + 1) & "4", sprITR2SchFAG_Sheet1.Cells(i, 4).Text)
                ReportToPreview = rptobj
                rptobj = ReportToPreview
                SetCrText(rptobj, "txtScheduleFAG" & CStr(i + 1) & "5", sprITR2SchFAG_Sheet1.Cells(i, 5).Text)
                ReportToPreview = rptobj
                rptobj = ReportToPreview
                SetCrText(rptobj, "txtScheduleFAG" & CStr(i + 1) & "6", sprITR2SchFAG_Sheet1.Cells(i, 6).Text)
                ReportToPreview = rptobj
                rptobj = ReportToPreview
                SetCrText(rptobj, "txtScheduleFAG" & CStr(i + 1) & "7", sprITR2SchFAG_Sheet1.Cells(i, 7).Text)
                ReportToPreview = rptobj
                rptobj = ReportToPreview
                SetCrText(rptobj, "txtScheduleFAG" & CStr(i + 1) & "8", sprITR2SchFAG_Sheet1.Cells(i, 8).Text)
                ReportToPreview = rptobj
                rptobj = ReportToPreview
                SetCrText(rptobj, "txtScheduleFAG" & CStr(i + 1) & "9", sprITR2SchFAG_Sheet1.Cells(i, 9).Text)
                ReportToPreview = rptobj
            Next i
        Else
            ' Three or more rows show txtFAG and skip the per-row writes. This is the last of the
            ' seven sheets, after which the method returns with the report changed in place.
            ReportToPreview.ReportDefinition.ReportObjects.Item("txtFAG").ObjectFormat.EnableSuppress = False
        End If

    End Sub

End Class
