' Copies what the user entered in the form's donation grids, deduction schedule grids and total
' boxes into named fields of the Crystal Reports document held in ReportToPreview, one method per
' printed page. Each value goes to SetCrText along with the report and a field name, so every name
' here must match a field in the report definition exactly. Both methods run under On Error Resume
' Next, so a missing field, an absent cell or an unloaded report is skipped instead of raised.
' Neither method loads the report or relies on the other, so they can run in either order once
' ReportToPreview is set.
Imports CrystalDecisions.Windows.Forms
Imports CrystalDecisions.Shared
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.CrystalReports.Engine
Partial Public Class frmITR4
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the four donation tables 80GA, 80GB, 80GC and 80GD. With fewer than three filled grid
    ''' rows, each row is printed and the as-attached note is hidden. With three or more, no rows
    ''' are printed and the note is shown instead. Totals are written in both cases.
    ''' </summary>
    Private Sub PreviewPage15()
        ' Any failing statement, such as an object name not in the report definition, is skipped
        ' and the next one runs, so the page can end up only partly filled.
        On Error Resume Next
        Dim intRow As Integer
        Dim sTemp As String
        ' Below 3 means at most grid rows 0 and 1 are copied. With zero rows the loop does not
        ' run, but the note is still hidden.
        If spr80GA_Sheet1.NonEmptyRowCount < 3 Then
            ReportToPreview.ReportDefinition.ReportObjects.Item("txt80GAAsAttached").ObjectFormat.EnableSuppress = True
            For intRow = 0 To spr80GA_Sheet1.NonEmptyRowCount - 1
                sTemp = ""
                ' Cells 0 to 4 make the first printed column. Cell 1 is joined with a hyphen and
                ' cells 2 to 4 with a space, and empty cells are left out so no separator doubles
                ' up. For example, "A","B","","C","" gives "A-B C". An empty cell 0 with a filled
                ' cell 1 gives a leading hyphen.
                sTemp = spr80GA_Sheet1.Cells(intRow, 0).Text
                If spr80GA_Sheet1.Cells(intRow, 1).Text <> "" Then
                    sTemp = sTemp & "-" & spr80GA_Sheet1.Cells(intRow, 1).Text
                End If
                If spr80GA_Sheet1.Cells(intRow, 2).Text <> "" Then
                    sTemp = sTemp & " " & spr80GA_Sheet1.Cells(intRow, 2).Text
                End If
                If spr80GA_Sheet1.Cells(intRow, 3).Text <> "" Then
                    sTemp = sTemp & " " & spr80GA_Sheet1.Cells(intRow, 3).Text
                End If
                If spr80GA_Sheet1.Cells(intRow, 4).Text <> "" Then
                    sTemp = sTemp & " " & spr80GA_Sheet1.Cells(intRow, 4).Text
                End If
                ' Each field name is the prefix, then the row number counted from 1, then the
                ' column 1 to 4. Grid row 0 fills spr80GA11 to spr80GA14, and row 1 fills
                ' spr80GA21 to spr80GA24.
                SetCrText(ReportToPreview, "spr80GA" & CStr(intRow + 1) & "1", sTemp)
                SetCrText(ReportToPreview, "spr80GA" & CStr(intRow + 1) & "2", spr80GA_Sheet1.Cells(intRow, 5).Text)
                ' Cells 6 and 7 pass through Val, so an empty or non-numeric cell prints as 0 and
                ' "150abc" prints as 150.
                SetCrText(ReportToPreview, "spr80GA" & CStr(intRow + 1) & "3", Val(spr80GA_Sheet1.Cells(intRow, 6).Value))
                SetCrText(ReportToPreview, "spr80GA" & CStr(intRow + 1) & "4", Val(spr80GA_Sheet1.Cells(intRow, 7).Value))
            Next
        Else
            ' With three or more rows, the row fields are not written or cleared here, so they
            ' keep whatever the report already holds.
            ReportToPreview.ReportDefinition.ReportObjects.Item("txt80GAAsAttached").ObjectFormat.EnableSuppress = False
        End If
        ' Totals are read from the text boxes rather than summed from the grid, and are written
        ' whether or not the rows were printed. Val turns an empty box into 0.
        SetCrText(ReportToPreview, "spr80GA63", Val(txtTotal80GA.Text))
        SetCrText(ReportToPreview, "spr80GA64", Val(txtElgAmtTotal80GA.Text))
        If spr80GB_Sheet1.NonEmptyRowCount < 3 Then
            ReportToPreview.ReportDefinition.ReportObjects.Item("txt80GBAsAttached").ObjectFormat.EnableSuppress = True
            For intRow = 0 To spr80GB_Sheet1.NonEmptyRowCount - 1
                sTemp = ""
                sTemp = spr80GB_Sheet1.Cells(intRow, 0).Text
                If spr80GB_Sheet1.Cells(intRow, 1).Text <> "" Then
                    ' Unlike the 80GA block, cell 1 is joined with a space here and in the 80GC
                    ' and 80GD blocks.
                    sTemp = sTemp & " " & spr80GB_Sheet1.Cells(intRow, 1).Text
                End If
                If spr80GB_Sheet1.Cells(intRow, 2).Text <> "" Then
                    sTemp = sTemp & " " & spr80GB_Sheet1.Cells(intRow, 2).Text
                End If
                If spr80GB_Sheet1.Cells(intRow, 3).Text <> "" Then
                    sTemp = sTemp & " " & spr80GB_Sheet1.Cells(intRow, 3).Text
                End If
                If spr80GB_Sheet1.Cells(intRow, 4).Text <> "" Then
                    sTemp = sTemp & " " & spr80GB_Sheet1.Cells(intRow, 4).Text
                End If

                SetCrText(ReportToPreview, "spr80GB" & CStr(intRow + 1) & "1", sTemp)
                SetCrText(ReportToPreview, "spr80GB" & CStr(intRow + 1) & "2", spr80GB_Sheet1.Cells(intRow, 5).Text)
                SetCrText(ReportToPreview, "spr80GB" & CStr(intRow + 1) & "3", Val(spr80GB_Sheet1.Cells(intRow, 6).Value))
                SetCrText(ReportToPreview, "spr80GB" & CStr(intRow + 1) & "4", Val(spr80GB_Sheet1.Cells(intRow, 7).Value))
            Next
        Else
            ReportToPreview.ReportDefinition.ReportObjects.Item("txt80GBAsAttached").ObjectFormat.EnableSuppress = False
        End If
        SetCrText(ReportToPreview, "spr80GB63", Val(txtTotal80GB.Text))
        SetCrText(ReportToPreview, "spr80GB64", Val(txtElgAmtTotal80GB.Text))

        If spr80GC_Sheet1.NonEmptyRowCount < 3 Then
            ReportToPreview.ReportDefinition.ReportObjects.Item("txt80GCAsAttached").ObjectFormat.EnableSuppress = True
            For intRow = 0 To spr80GC_Sheet1.NonEmptyRowCount - 1
                sTemp = ""
                sTemp = spr80GC_Sheet1.Cells(intRow, 0).Text
                If spr80GC_Sheet1.Cells(intRow, 1).Text <> "" Then
                    sTemp = sTemp & " " & spr80GC_Sheet1.Cells(intRow, 1).Text
                End If
                If spr80GC_Sheet1.Cells(intRow, 2).Text <> "" Then
                    sTemp = sTemp & " " & spr80GC_Sheet1.Cells(intRow, 2).Text
                End If
                If spr80GC_Sheet1.Cells(intRow, 3).Text <> "" Then
                    sTemp = sTemp & " " & spr80GC_Sheet1.Cells(intRow, 3).Text
                End If
                If spr80GC_Sheet1.Cells(intRow, 4).Text <> "" Then
                    sTemp = sTemp & " " & spr80GC_Sheet1.Cells(intRow, 4).Text
                End If

                SetCrText(ReportToPreview, "spr80GC" & CStr(intRow + 1) & "1", sTemp)
                SetCrText(ReportToPreview, "spr80GC" & CStr(intRow + 1) & "2", spr80GC_Sheet1.Cells(intRow, 5).Text)
                SetCrText(ReportToPreview, "spr80GC" & CStr(intRow + 1) & "3", Val(spr80GC_Sheet1.Cells(intRow, 6).Value))
                SetCrText(ReportToPreview, "spr80GC" & CStr(intRow + 1) & "4", Val(spr80GC_Sheet1.Cells(intRow, 7).Value))
            Next
        Else
            ReportToPreview.ReportDefinition.ReportObjects.Item("txt80GCAsAttached").ObjectFormat.EnableSuppress = False
        End If
        ' The 80GC and 80GD totals go to objects with TextNNNN names instead of the spr80Gx63/64
        ' pattern, so these names must be kept in step with the report by hand.
        SetCrText(ReportToPreview, "Text3950", Val(txtTotal80GC.Text))
        SetCrText(ReportToPreview, "Text3957", Val(txtElgAmtTotal80GC.Text))
        If spr80GD_Sheet1.NonEmptyRowCount < 3 Then
            ReportToPreview.ReportDefinition.ReportObjects.Item("txt80GDAsAttached").ObjectFormat.EnableSuppress = True
            For intRow = 0 To spr80GD_Sheet1.NonEmptyRowCount - 1
                sTemp = ""
                sTemp = spr80GD_Sheet1.Cells(intRow, 0).Text
                If spr80GD_Sheet1.Cells(intRow, 1).Text <> "" Then
                    sTemp = sTemp & " " & spr80GD_Sheet1.Cells(intRow, 1).Text
                End If
                If spr80GD_Sheet1.Cells(intRow, 2).Text <> "" Then
                    sTemp = sTemp & " " & spr80GD_Sheet1.Cells(intRow, 2).Text
                End If
                If spr80GD_Sheet1.Cells(intRow, 3).Text <> "" Then
                    sTemp = sTemp & " " & spr80GD_Sheet1.Cells(intRow, 3).Text
                End If
                If spr80GD_Sheet1.Cells(intRow, 4).Text <> "" Then
                    sTemp = sTemp & " " & spr80GD_Sheet1.Cells(intRow, 4).Text
                End If

                SetCrText(ReportToPreview, "spr80GD" & CStr(intRow + 1) & "1", sTemp)
                SetCrText(ReportToPreview, "spr80GD" & CStr(intRow + 1) & "2", spr80GD_Sheet1.Cells(intRow, 5).Text)
                SetCrText(ReportToPreview, "spr80GD" & CStr(intRow + 1) & "3", Val(spr80GD_Sheet1.Cells(intRow, 6).Value))
                SetCrText(ReportToPreview, "spr80GD" & CStr(intRow + 1) & "4", Val(spr80GD_Sheet1.Cells(intRow, 7).Value))
            Next
        Else
            ReportToPreview.ReportDefinition.ReportObjects.Item("txt80GDAsAttached").ObjectFormat.EnableSuppress = False
        End If
        SetCrText(ReportToPreview, "Text3975", Val(txtTotal80GD.Text))
        SetCrText(ReportToPreview, "Text3974", Val(txtElgAmtTotal80GD.Text))
        ' Grand totals for all four tables, taken from their own text boxes and not added up here.
        SetCrText(ReportToPreview, "Text594", Val(txtTotalDonations.Text))
        SetCrText(ReportToPreview, "Text3979", Val(txtTotalElgDonation.Text))
    End Sub

    ''' <summary>
    ''' Fills the deduction schedule page from fixed cells: column 2 of sprSch80IA rows 0 to 4,
    ''' column 2 of sprSch80IB rows 0 to 12, and column 3 of spr80ICIE. Values are passed as the
    ''' cell text with no Val, so blanks print blank rather than 0.
    ''' </summary>
    Private Sub PreviewPage16()
        On Error Resume Next
        'Page 16 Starts 
        SetCrText(ReportToPreview, "Text3993", sprSch80IA_Sheet1.Cells(0, 2).Text)    'Text3993
        SetCrText(ReportToPreview, "Text3995", sprSch80IA_Sheet1.Cells(1, 2).Text)    'Text3995
        SetCrText(ReportToPreview, "Text3997", sprSch80IA_Sheet1.Cells(2, 2).Text)    'Text3997
        ' Rows 3 and 4 go to fields named sprDeductionSec80IA44 and sprDeductionSec80IA64 instead
        ' of TextNNNN names.
        SetCrText(ReportToPreview, "sprDeductionSec80IA44", sprSch80IA_Sheet1.Cells(3, 2).Text)
        SetCrText(ReportToPreview, "sprDeductionSec80IA64", sprSch80IA_Sheet1.Cells(4, 2).Text)
        SetCrText(ReportToPreview, "Text4019", sprSch80IB_Sheet1.Cells(0, 2).Text)    'Text4019
        SetCrText(ReportToPreview, "Text4021", sprSch80IB_Sheet1.Cells(1, 2).Text)    'Text4021
        SetCrText(ReportToPreview, "Text4023", sprSch80IB_Sheet1.Cells(2, 2).Text)    'Text4023
        SetCrText(ReportToPreview, "Text4033", sprSch80IB_Sheet1.Cells(3, 2).Text)    'Text4033

        SetCrText(ReportToPreview, "Text4045", sprSch80IB_Sheet1.Cells(4, 2).Text)    'Text4045
        SetCrText(ReportToPreview, "Text4047", sprSch80IB_Sheet1.Cells(5, 2).Text)    'Text4047
        SetCrText(ReportToPreview, "Text4049", sprSch80IB_Sheet1.Cells(6, 2).Text)    'Text4049

        SetCrText(ReportToPreview, "Text4058", sprSch80IB_Sheet1.Cells(7, 2).Text)    'Text4058

        SetCrText(ReportToPreview, "Text4078", sprSch80IB_Sheet1.Cells(8, 2).Text)    'Text4078

        SetCrText(ReportToPreview, "Text4080", sprSch80IB_Sheet1.Cells(9, 2).Text)    'Text4080
        SetCrText(ReportToPreview, "Text4082", sprSch80IB_Sheet1.Cells(10, 2).Text)    'Text4082

        SetCrText(ReportToPreview, "Text4091", sprSch80IB_Sheet1.Cells(11, 2).Text)    'Text4091

        SetCrText(ReportToPreview, "Text4093", sprSch80IB_Sheet1.Cells(12, 2).Text)    'Text4093

        'Start Preview Schedule 80IE
        SetCrText(ReportToPreview, "Text4104", spr80ICIE_Sheet1.Cells(0, 3).Text)    'Text4104
        SetCrText(ReportToPreview, "Text4106", spr80ICIE_Sheet1.Cells(1, 3).Text)    'Text4106

        SetCrText(ReportToPreview, "Text4108", spr80ICIE_Sheet1.Cells(2, 3).Text)    'Text4108

        ' Row 3 of spr80ICIE is not copied, so rows 2 and 4 map to Text4108 and Text4120 with
        ' nothing in between.
        SetCrText(ReportToPreview, "Text4120", spr80ICIE_Sheet1.Cells(4, 3).Text)    'Text4120
        SetCrText(ReportToPreview, "Text4131", spr80ICIE_Sheet1.Cells(5, 3).Text)    'Text4131

        SetCrText(ReportToPreview, "Text4133", spr80ICIE_Sheet1.Cells(6, 3).Text)    'Text4133

        SetCrText(ReportToPreview, "Text4142", spr80ICIE_Sheet1.Cells(7, 3).Text)    'Text4142


        SetCrText(ReportToPreview, "Text4154", spr80ICIE_Sheet1.Cells(8, 3).Text)    'Text4154

        SetCrText(ReportToPreview, "Text4156", spr80ICIE_Sheet1.Cells(9, 3).Text)    'Text4156


        SetCrText(ReportToPreview, "Text4158", spr80ICIE_Sheet1.Cells(10, 3).Text)    'Text4158


        SetCrText(ReportToPreview, "Text4172", spr80ICIE_Sheet1.Cells(11, 3).Text)    'Text4172

        ' Object names do not follow row order here: row 11 goes to Text4172 and row 12 to
        ' Text4171.
        SetCrText(ReportToPreview, "Text4171", spr80ICIE_Sheet1.Cells(12, 3).Text)    'Text4171

    End Sub


End Class
