' Fills the deduction schedules of a Crystal Reports preview from the form's spreadsheet grids and
' total text boxes. Each routine reads cells from one or more sheets and writes their text into
' named report text objects through SetCrText on the shared ReportToPreview document. Object names
' are built from a fixed prefix plus row and column numbers, so grid layout and report field names
' must stay in step. The routines share no state besides ReportToPreview and the form's controls,
' so their relative order does not matter.
Option Strict Off
Option Explicit On

Imports System.Math
Partial Public Class frmITR6
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Handles the four donation grids 80GA to 80GD the same way, then writes the overall donation
    ''' totals once all four are done.
    ''' </summary>
    Private Sub PreviewSchedule80G()
        ' With Resume Next, a report object name that does not exist makes only that statement
        ' fail silently, so the remaining fields are still filled.
        On Error Resume Next

        Dim I As Integer
Rem=====Schedule80G
        If spr80GA_Sheet1.NonEmptyRowCount > 5 Then
            CType(ReportToPreview, CrystalDecisions.CrystalReports.Engine.ReportDocument).ReportDefinition.Sections("DetailSection8").ReportObjects("txt80GAAttach").ObjectFormat.EnableSuppress = False
        Else
            CType(ReportToPreview, CrystalDecisions.CrystalReports.Engine.ReportDocument).ReportDefinition.Sections("DetailSection8").ReportObjects("txt80GAAttach").ObjectFormat.EnableSuppress = True
            ' Columns 0 to 4 of each row are joined with single spaces into one report field whose
            ' name ends in the row number followed by 1, e.g. row index 0 goes to txt80GA11.
            For I = 0 To spr80GA_Sheet1.NonEmptyRowCount - 1
                SetCrText(ReportToPreview, "txt80GA" & CStr(I + 1) & "1", spr80GA_Sheet1.Cells(I, 0).Text & " " & spr80GA_Sheet1.Cells(I, 1).Text & " " & spr80GA_Sheet1.Cells(I, 2).Text & " " & spr80GA_Sheet1.Cells(I, 3).Text & " " & spr80GA_Sheet1.Cells(I, 4).Text)
            Next

            For I = 0 To spr80GA_Sheet1.NonEmptyRowCount - 1
                ' Column C lands in the field suffixed C-3, so column 5 of row index 0 becomes
                ' txt80GA12 and column 6 becomes txt80GA13, continuing after the joined field
                ' ending in 1.
                For C As Integer = 5 To spr80GA_Sheet1.NonEmptyColumnCount - 1
                    SetCrText(ReportToPreview, "txt80GA" & CStr(I + 1) & (C - 3).ToString, spr80GA_Sheet1.Cells(I, C).Text)
                Next
            Next
            ' Val turns the text box contents into a number, yielding 0 for blank or non-numeric
            ' text, so the report gets a number rather than free text.
            SetCrText(ReportToPreview, "txtAmount80GA", Val(txtTotal80GA.Text))
            SetCrText(ReportToPreview, "txtTotal80GA", Val(txtElgAmtTotal80GA.Text))
        End If

        If spr80GB_Sheet1.NonEmptyRowCount > 5 Then
            CType(ReportToPreview, CrystalDecisions.CrystalReports.Engine.ReportDocument).ReportDefinition.Sections("DetailSection8").ReportObjects("txt80GBAttach").ObjectFormat.EnableSuppress = False
        Else
            CType(ReportToPreview, CrystalDecisions.CrystalReports.Engine.ReportDocument).ReportDefinition.Sections("DetailSection8").ReportObjects("txt80GBAttach").ObjectFormat.EnableSuppress = True
            For I = 0 To spr80GB_Sheet1.NonEmptyRowCount - 1
                SetCrText(ReportToPreview, "txt80GB" & CStr(I + 1) & "1", spr80GB_Sheet1.Cells(I, 0).Text & " " & spr80GB_Sheet1.Cells(I, 1).Text & " " & spr80GB_Sheet1.Cells(I, 2).Text & " " & spr80GB_Sheet1.Cells(I, 3).Text & " " & spr80GB_Sheet1.Cells(I, 4).Text)
            Next

            For I = 0 To spr80GB_Sheet1.NonEmptyRowCount - 1
                For C As Integer = 5 To spr80GB_Sheet1.NonEmptyColumnCount - 1
                    SetCrText(ReportToPreview, "txt80GB" & CStr(I + 1) & (C - 3).ToString, spr80GB_Sheet1.Cells(I, C).Text)
                Next
            Next
            SetCrText(ReportToPreview, "txtAmount80GB", Val(txtTotal80GB.Text))
            SetCrText(ReportToPreview, "txtTotal80GB", Val(txtElgAmtTotal80GB.Text))
        End If

        If spr80GC_Sheet1.NonEmptyRowCount > 5 Then
            CType(ReportToPreview, CrystalDecisions.CrystalReports.Engine.ReportDocument).ReportDefinition.Sections("DetailSection8").ReportObjects("txt80GCAttach").ObjectFormat.EnableSuppress = False
        Else
            CType(ReportToPreview, CrystalDecisions.CrystalReports.Engine.ReportDocument).ReportDefinition.Sections("DetailSection8").ReportObjects("txt80GCAttach").ObjectFormat.EnableSuppress = True
            For I = 0 To spr80GC_Sheet1.NonEmptyRowCount - 1
                SetCrText(ReportToPreview, "txt80GC" & CStr(I + 1) & "1", spr80GC_Sheet1.Cells(I, 0).Text & " " & spr80GC_Sheet1.Cells(I, 1).Text & " " & spr80GC_Sheet1.Cells(I, 2).Text & " " & spr80GC_Sheet1.Cells(I, 3).Text & " " & spr80GC_Sheet1.Cells(I, 4).Text)
            Next

            For I = 0 To spr80GC_Sheet1.NonEmptyRowCount - 1
                For C As Integer = 5 To spr80GC_Sheet1.NonEmptyColumnCount - 1
                    SetCrText(ReportToPreview, "txt80GC" & CStr(I + 1) & (C - 3).ToString, spr80GC_Sheet1.Cells(I, C).Text)
                Next
            Next
            SetCrText(ReportToPreview, "txtAmount80GC", Val(txtTotal80GC.Text))
            SetCrText(ReportToPreview, "txtTotal80GC", Val(txtElgAmtTotal80GC.Text))
        End If

        If spr80GD_Sheet1.NonEmptyRowCount > 5 Then
            CType(ReportToPreview, CrystalDecisions.CrystalReports.Engine.ReportDocument).ReportDefinition.Sections("DetailSection8").ReportObjects("txt80GDAttach").ObjectFormat.EnableSuppress = False

        Else
            CType(ReportToPreview, CrystalDecisions.CrystalReports.Engine.ReportDocument).ReportDefinition.Sections("DetailSection8").ReportObjects("txt80GDAttach").ObjectFormat.EnableSuppress = True
            For I = 0 To spr80GD_Sheet1.NonEmptyRowCount - 1
                SetCrText(ReportToPreview, "txt80GD" & CStr(I + 1) & "1", spr80GD_Sheet1.Cells(I, 0).Text & " " & spr80GD_Sheet1.Cells(I, 1).Text & " " & spr80GD_Sheet1.Cells(I, 2).Text & " " & spr80GD_Sheet1.Cells(I, 3).Text & " " & spr80GD_Sheet1.Cells(I, 4).Text)
            Next

            For I = 0 To spr80GD_Sheet1.NonEmptyRowCount - 1
                For C As Integer = 5 To spr80GD_Sheet1.NonEmptyColumnCount - 1
                    SetCrText(ReportToPreview, "txt80GD" & CStr(I + 1) & (C - 3).ToString, spr80GD_Sheet1.Cells(I, C).Text)
                Next
            Next
            SetCrText(ReportToPreview, "txtAmount80GD", Val(txtTotal80GD.Text))
            SetCrText(ReportToPreview, "txtTotal80GD", Val(txtElgAmtTotal80GD.Text))
        End If
        ' These grand totals are written whether or not any grid was sent to an attachment.
        SetCrText(ReportToPreview, "txtTotalDonations", Val(txtTotalDonations.Text))
        SetCrText(ReportToPreview, "txtTotalEligibleDonations", Val(txtTotalElgDonation.Text))
    End Sub
    Private Sub PreviewSchedule80IA()
        On Error Resume Next

        ' Rows 0 to 4 map to txt80IA1 to txt80IA5; blank cells are skipped so their report fields
        ' keep their previous text.
        For J As Integer = 0 To 4
            If sprSch80IA_Sheet1.Cells(J, 2).Text <> "" Then
                SetCrText(ReportToPreview, "txt80IA" & CStr(J + 1), sprSch80IA_Sheet1.Cells(J, 2).Text)
            End If
        Next
        ' Row 5 holds the total and is copied even when empty.
        SetCrText(ReportToPreview, "txt80IATotal", sprSch80IA_Sheet1.Cells(5, 2).Text)
    End Sub

    Private Sub PreviewSchedule80IB()
        On Error Resume Next

        ' Rows 0 to 12 map to txt80IB1 to txt80IB13, blanks skipped, with row 13 holding the
        ' total.
        For J As Integer = 0 To 12
            If sprSch80IB_Sheet1.Cells(J, 2).Text <> "" Then
                SetCrText(ReportToPreview, "txt80IB" & CStr(J + 1), sprSch80IB_Sheet1.Cells(J, 2).Text)
            End If
        Next
        SetCrText(ReportToPreview, "txt80IBTotal", sprSch80IB_Sheet1.Cells(13, 2).Text)
    End Sub
    Private Sub PreviewSchedule80IC()
        On Error Resume Next

        ' The first three rows are copied unconditionally, even when blank.
        SetCrText(ReportToPreview, "txt80IC1", spr80ICIE_Sheet1.Cells(0, 3).Text)
        SetCrText(ReportToPreview, "txt80IC2", spr80ICIE_Sheet1.Cells(1, 3).Text)
        SetCrText(ReportToPreview, "txt80IC3", spr80ICIE_Sheet1.Cells(2, 3).Text)

        ' Here the row index itself is the field suffix, so row 4 goes to txt80IC4 and row 11 to
        ' txt80IC11; row 3 is not copied.
        For i As Integer = 4 To 11
            If Not spr80ICIE_Sheet1.Cells(i, 3).Text = "" Then
                SetCrText(ReportToPreview, "txt80IC" & CStr(i), spr80ICIE_Sheet1.Cells(i, 3).Text)
            End If
        Next

        SetCrText(ReportToPreview, "txt80ICTotal", spr80ICIE_Sheet1.Cells(12, 3).Text)
    End Sub

    Private Sub PreviewScheduleVIA()
        On Error Resume Next

        Dim I As Integer
        Dim varSec As String

        ' Each non-blank section code in column 0 selects the report field txtSec plus that code,
        ' and column 1 supplies its amount.
        For I = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(I, 0).Text <> "" Then
                varSec = ""
                Select Case sprDeduction_Sheet1.Cells(I, 0).Text
                    Case "80G"
                        varSec = "txtSec80G"
                    Case "80GGA"
                        varSec = "txtSec80GGA"
                    Case "80GGB"
                        varSec = "txtSec80GGB"
                    Case "80GGC"
                        varSec = "txtSec80GGC"
                    Case Else
                        varSec = sprDeduction_Sheet1.Cells(I, 0).Text.Trim
                End Select
                ' The combined 80IC/80IE row cannot form a field name directly, so only the part
                ' before the slash is used, writing to txtSec80IC.
                If sprDeduction_Sheet1.Cells(I, 0).Text = "80IC/80IE" Then
                    SetCrText(ReportToPreview, "txtSec" & sprDeduction_Sheet1.Cells(I, 0).Text.ToString.Split("/").ElementAt(0), Val(sprDeduction_Sheet1.Cells(I, 1).Value))
                Else
                    ' Any other code is appended untrimmed, e.g. 80D goes to txtSec80D; a code
                    ' with no matching report object is skipped by Resume Next.
                    SetCrText(ReportToPreview, "txtSec" & sprDeduction_Sheet1.Cells(I, 0).Text, Val(sprDeduction_Sheet1.Cells(I, 1).Value))
                End If
            End If
        Next
        ' The three deduction totals come from text boxes, not from the grid, so they show
        ' whatever those boxes hold, converted with Val.
        SetCrText(ReportToPreview, "txtVIATotal", Val(txtDeductVIAI.Text))
        SetCrText(ReportToPreview, "txtTotalDeductionC", Val(txtDeductVIAII.Text))
        SetCrText(ReportToPreview, "txtTotalDeductionVIA", Val(txtTotalDeduction.Text))
    End Sub
End Class
