' Fills page 8 of the report preview from the form's grids and total boxes. PreviewPage8 first
' writes each deduction row to a report field named after its code. Then, for each donation
' schedule and for the minor-income schedule, it either copies every grid row into numbered report
' fields or, when the grid has too many rows, shows a single report object in place of those rows.
' Every value is written through SetCrText onto the report held in ReportToPreview.
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Data.OleDb
Imports System.Math
Imports Microsoft.Office.Interop

Partial Public Class frmITR3
    Inherits System.Windows.Forms.Form

    Private Sub PreviewPage8()
        ' Any failing statement is skipped and the next one runs. A text object name the report
        ' lacks therefore leaves that one field unset and does not stop the rest of the page.
        On Error Resume Next
        Dim Cnt As Integer
        Dim TXTNAME As String
        Dim RowText As String
        With sprDeduction_Sheet1
            For Cnt = 0 To .NonEmptyRowCount - 1
                If .Cells(Cnt, 0).Text <> "" Then
                    TXTNAME = ""
                    ' Column 0 holds a deduction code that picks the target field. Two codes map
                    ' to fixed names; any other code becomes "txt" plus the trimmed code, so "80C"
                    ' writes to txt80C.
                    Select Case .Cells(Cnt, 0).Text
                        Case "80CCDEmployeeOrSE"
                            TXTNAME = "txt80CCD1"
                        Case "80CCDEmployer"
                            TXTNAME = "txt80CCD2"
                        Case Else
                            TXTNAME = "txt" & .Cells(Cnt, 0).Text.Trim
                    End Select
                    ' Val reads the leading number of the cell, so a blank or non-numeric amount
                    ' is written as 0.
                    SetCrText(ReportToPreview, TXTNAME, Val(.Cells(Cnt, 1).Value))
                End If
            Next Cnt
        End With
        SetCrText(ReportToPreview, "txtTotalDeduction_AY2009", Val(txtTotalDeduction.Text))
        ' Fewer than 5 non-empty rows fit the fixed row fields. The txt80GA object is hidden, and
        ' rows 0 to NonEmptyRowCount-1 are copied out one by one.
        If spr80GA_Sheet1.NonEmptyRowCount < 5 Then
            ReportToPreview.ReportDefinition.Sections("DetailSection8").ReportObjects("txt80GA").ObjectFormat.EnableSuppress = True
            For Cnt = 0 To spr80GA_Sheet1.NonEmptyRowCount - 1
                RowText = ""
                RowText = spr80GA_Sheet1.Cells(Cnt, 0).Text
                ' The donee text is built from columns 0 to 4, skipping empty cells. Column 1 is
                ' joined with a hyphen and the rest with spaces, so "A", "B", "", "C", "" gives
                ' "A-B C".
                If spr80GA_Sheet1.Cells(Cnt, 1).Text <> "" Then RowText = RowText & "-" & spr80GA_Sheet1.Cells(Cnt, 1).Text
                If spr80GA_Sheet1.Cells(Cnt, 2).Text <> "" Then RowText = RowText & " " & spr80GA_Sheet1.Cells(Cnt, 2).Text
                If spr80GA_Sheet1.Cells(Cnt, 3).Text <> "" Then RowText = RowText & " " & spr80GA_Sheet1.Cells(Cnt, 3).Text
                If spr80GA_Sheet1.Cells(Cnt, 4).Text <> "" Then RowText = RowText & " " & spr80GA_Sheet1.Cells(Cnt, 4).Text
                ' The field name is the schedule prefix, then the 1-based row number, then the
                ' column slot 1 to 4. Grid row index 2 fills txt80GA31 through txt80GA34.
                SetCrText(ReportToPreview, "txt80GA" & (Cnt + 1).ToString & "1", RowText)
                SetCrText(ReportToPreview, "txt80GA" & (Cnt + 1).ToString & "2", spr80GA_Sheet1.Cells(Cnt, 5).Text)
                SetCrText(ReportToPreview, "txt80GA" & (Cnt + 1).ToString & "3", Val(spr80GA_Sheet1.Cells(Cnt, 6).Value))
                SetCrText(ReportToPreview, "txt80GA" & (Cnt + 1).ToString & "4", Val(spr80GA_Sheet1.Cells(Cnt, 7).Value))
            Next Cnt
        Else
            ' With 5 or more rows, txt80GA is shown and the numbered row fields are not written
            ' here.
            ReportToPreview.ReportDefinition.Sections("DetailSection8").ReportObjects("txt80GA").ObjectFormat.EnableSuppress = False
        End If
        ' The report's txtAmount field receives the form's total box, and its txtTotal field
        ' receives the form's eligible-amount total.
        SetCrText(ReportToPreview, "txtAmount80GA", Val(txtTotal80GA.Text))
        SetCrText(ReportToPreview, "txtTotal80GA", Val(txtElgAmtTotal80GA.Text))
        If spr80GB_Sheet1.NonEmptyRowCount < 5 Then
            ReportToPreview.ReportDefinition.Sections("DetailSection8").ReportObjects("txt80GB").ObjectFormat.EnableSuppress = True
            For Cnt = 0 To spr80GB_Sheet1.NonEmptyRowCount - 1
                RowText = ""
                RowText = spr80GB_Sheet1.Cells(Cnt, 0).Text
                ' The 80GB, 80GC and 80GD blocks repeat the 80GA logic with their own grids and
                ' field prefixes. The only difference is that column 1 is joined with a space
                ' instead of a hyphen.
                If spr80GB_Sheet1.Cells(Cnt, 1).Text <> "" Then RowText = RowText & " " & spr80GB_Sheet1.Cells(Cnt, 1).Text
                If spr80GB_Sheet1.Cells(Cnt, 2).Text <> "" Then RowText = RowText & " " & spr80GB_Sheet1.Cells(Cnt, 2).Text
                If spr80GB_Sheet1.Cells(Cnt, 3).Text <> "" Then RowText = RowText & " " & spr80GB_Sheet1.Cells(Cnt, 3).Text
                If spr80GB_Sheet1.Cells(Cnt, 4).Text <> "" Then RowText = RowText & " " & spr80GB_Sheet1.Cells(Cnt, 4).Text
                SetCrText(ReportToPreview, "txt80GB" & (Cnt + 1).ToString & "1", RowText)
                SetCrText(ReportToPreview, "txt80GB" & (Cnt + 1).ToString & "2", spr80GB_Sheet1.Cells(Cnt, 5).Text)
                SetCrText(ReportToPreview, "txt80GB" & (Cnt + 1).ToString & "3", Val(spr80GB_Sheet1.Cells(Cnt, 6).Value))
                SetCrText(ReportToPreview, "txt80GB" & (Cnt + 1).ToString & "4", Val(spr80GB_Sheet1.Cells(Cnt, 7).Value))
            Next Cnt
        Else
            ReportToPreview.ReportDefinition.Sections("DetailSection8").ReportObjects("txt80GB").ObjectFormat.EnableSuppress = False
        End If
        SetCrText(ReportToPreview, "txtAmount80GB", Val(txtTotal80GB.Text))
        SetCrText(ReportToPreview, "txtTotal80GB", Val(txtElgAmtTotal80GB.Text))
        If spr80GC_Sheet1.NonEmptyRowCount < 5 Then
            ReportToPreview.ReportDefinition.Sections("DetailSection8").ReportObjects("txt80GC").ObjectFormat.EnableSuppress = True
            For Cnt = 0 To spr80GC_Sheet1.NonEmptyRowCount - 1
                RowText = ""
                RowText = spr80GC_Sheet1.Cells(Cnt, 0).Text
                If spr80GC_Sheet1.Cells(Cnt, 1).Text <> "" Then RowText = RowText & " " & spr80GC_Sheet1.Cells(Cnt, 1).Text
                If spr80GC_Sheet1.Cells(Cnt, 2).Text <> "" Then RowText = RowText & " " & spr80GC_Sheet1.Cells(Cnt, 2).Text
                If spr80GC_Sheet1.Cells(Cnt, 3).Text <> "" Then RowText = RowText & " " & spr80GC_Sheet1.Cells(Cnt, 3).Text
                If spr80GC_Sheet1.Cells(Cnt, 4).Text <> "" Then RowText = RowText & " " & spr80GC_Sheet1.Cells(Cnt, 4).Text
                SetCrText(ReportToPreview, "txt80GC" & (Cnt + 1).ToString & "1", RowText)
                SetCrText(ReportToPreview, "txt80GC" & (Cnt + 1).ToString & "2", spr80GC_Sheet1.Cells(Cnt, 5).Text)
                SetCrText(ReportToPreview, "txt80GC" & (Cnt + 1).ToString & "3", Val(spr80GC_Sheet1.Cells(Cnt, 6).Value))
                SetCrText(ReportToPreview, "txt80GC" & (Cnt + 1).ToString & "4", Val(spr80GC_Sheet1.Cells(Cnt, 7).Value))
            Next Cnt
        Else
            ReportToPreview.ReportDefinition.Sections("DetailSection8").ReportObjects("txt80GC").ObjectFormat.EnableSuppress = False
        End If
        SetCrText(ReportToPreview, "txtAmount80GC", Val(txtTotal80GC.Text))
        SetCrText(ReportToPreview, "txtTotal80GC", Val(txtElgAmtTotal80GC.Text))
        If spr80GD_Sheet1.NonEmptyRowCount < 5 Then
            ReportToPreview.ReportDefinition.Sections("DetailSection8").ReportObjects("txt80GD").ObjectFormat.EnableSuppress = True
            For Cnt = 0 To spr80GD_Sheet1.NonEmptyRowCount - 1
                RowText = ""
                RowText = spr80GD_Sheet1.Cells(Cnt, 0).Text
                If spr80GD_Sheet1.Cells(Cnt, 1).Text <> "" Then RowText = RowText & " " & spr80GD_Sheet1.Cells(Cnt, 1).Text
                If spr80GD_Sheet1.Cells(Cnt, 2).Text <> "" Then RowText = RowText & " " & spr80GD_Sheet1.Cells(Cnt, 2).Text
                If spr80GD_Sheet1.Cells(Cnt, 3).Text <> "" Then RowText = RowText & " " & spr80GD_Sheet1.Cells(Cnt, 3).Text
                If spr80GD_Sheet1.Cells(Cnt, 4).Text <> "" Then RowText = RowText & " " & spr80GD_Sheet1.Cells(Cnt, 4).Text
                SetCrText(ReportToPreview, "txt80GD" & (Cnt + 1).ToString & "1", RowText)
                SetCrText(ReportToPreview, "txt80GD" & (Cnt + 1).ToString & "2", spr80GD_Sheet1.Cells(Cnt, 5).Text)
                SetCrText(ReportToPreview, "txt80GD" & (Cnt + 1).ToString & "3", Val(spr80GD_Sheet1.Cells(Cnt, 6).Value))
                SetCrText(ReportToPreview, "txt80GD" & (Cnt + 1).ToString & "4", Val(spr80GD_Sheet1.Cells(Cnt, 7).Value))
            Next Cnt
        Else
            ReportToPreview.ReportDefinition.Sections("DetailSection8").ReportObjects("txt80GD").ObjectFormat.EnableSuppress = False
        End If
        SetCrText(ReportToPreview, "txtAmount80GD", Val(txtTotal80GD.Text))
        SetCrText(ReportToPreview, "txtTotal80GD", Val(txtElgAmtTotal80GD.Text))
        ' These are the grand totals across all four donation schedules. As with each schedule,
        ' the report's amount field takes the plain total and the report's donations field takes
        ' the eligible total.
        SetCrText(ReportToPreview, "txtTotalAmount", Val(txtTotalDonations.Text))
        SetCrText(ReportToPreview, "txtTotalDonations", Val(txtTotalElgDonation.Text))
        ' The minor-income schedule has room for only 3 rows, so the threshold here is 4 instead
        ' of 5.
        If sprMinorIncome_Sheet1.NonEmptyRowCount < 4 Then
            ReportToPreview.ReportDefinition.Sections("DetailSection8").ReportObjects("txtSPI").ObjectFormat.EnableSuppress = True
            For Cnt = 0 To sprMinorIncome_Sheet1.NonEmptyRowCount - 1
                ' Each row fills five fields named by column meaning plus the 1-based row number.
                ' Grid row 0 writes txtScheduleSPIName1 through txtScheduleSPIAmount1, and only
                ' the amount goes through Val.
                SetCrText(ReportToPreview, "txtScheduleSPIName" & (Cnt + 1).ToString, sprMinorIncome_Sheet1.Cells(Cnt, 0).Text)
                SetCrText(ReportToPreview, "txtScheduleSPIPAN" & (Cnt + 1).ToString, sprMinorIncome_Sheet1.Cells(Cnt, 1).Text)
                SetCrText(ReportToPreview, "txtScheduleSPIRelation" & (Cnt + 1).ToString, sprMinorIncome_Sheet1.Cells(Cnt, 2).Text)
                SetCrText(ReportToPreview, "txtScheduleSPINature" & (Cnt + 1).ToString, sprMinorIncome_Sheet1.Cells(Cnt, 3).Text)
                SetCrText(ReportToPreview, "txtScheduleSPIAmount" & (Cnt + 1).ToString, Val(sprMinorIncome_Sheet1.Cells(Cnt, 4).Value))
            Next Cnt
        Else
            ' With 4 or more rows, txtSPI is shown and the per-row schedule fields stay unwritten.
            ReportToPreview.ReportDefinition.Sections("DetailSection8").ReportObjects("txtSPI").ObjectFormat.EnableSuppress = False
        End If
    End Sub
End Class
