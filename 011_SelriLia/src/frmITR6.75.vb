' Copies schedule data from the form's spreadsheet grids and text boxes into named text objects of
' the report held in ReportToPreview, writing each value through SetCrText. The three preview
' methods share only that report and the form's controls, so they can run in any order, but each
' needs ReportToPreview to already hold a report that defines the field names built here. Field
' names are composed from a prefix plus grid row and column positions, so the report layout and
' the grid layout must stay in step.
Partial Public Class frmITR6
    Inherits System.Windows.Forms.Form

    Private Sub PreviewScheduleBBS()
        ' With errors resumed, a failed write, such as a field name the report lacks, is skipped
        ' and filling carries on with the next statement.
        On Error Resume Next
        Dim RowBBS As Integer
        Dim ClmBBS As Integer
        Dim RwCnt As Integer
        Dim I, ClmCnt, J As Integer
        For RowBBS = 0 To sprBBS_Sheet1.NonEmptyRowCount - 1
            ClmCnt = sprBBS_Sheet1.NonEmptyColumnCount - 1
            ' Columns before index 4 are not copied; column 4 maps to suffix 1, so row 0, column 5
            ' fills "txtBBS12". Blank cells are skipped, leaving the report's own text in place.
            For ClmBBS = 4 To ClmCnt
                If sprBBS_Sheet1.Cells(RowBBS, ClmBBS).Text <> "" Then
                    SetCrText(ReportToPreview, "txtBBS" & (RowBBS + 1).ToString & (ClmBBS - 3).ToString, sprBBS_Sheet1.Cells(RowBBS, ClmBBS).Text)
                End If
            Next
        Next

        ' Slot counters give each payment code its own block of report rows: code "1" starts at
        ' slot 1, "2" at slot 3 and "3" at slot 5.
        RwCnt = 1
        I = 3
        J = 5

        ' More than six detail rows exceed the six slots, so only a note is printed and no detail
        ' row is written.
        If sprBBSDetail_Sheet1.NonEmptyRowCount > 6 Then
            SetCrText(ReportToPreview, "txtBBSAttach", "Details as attached")
        Else
            For RowBBS = 0 To sprBBSDetail_Sheet1.NonEmptyRowCount - 1
                If sprBBSDetail_Sheet1.Cells(RowBBS, 0).Text = "1" Then
                    SetCrText(ReportToPreview, "txtBBSDate" & RwCnt.ToString & "1", sprBBSDetail_Sheet1.Cells(RowBBS, 1).Text)
                    ' Columns 2 and 3 are joined with no separator to form the name field.
                    SetCrText(ReportToPreview, "txtBBSName" & RwCnt.ToString & "1", sprBBSDetail_Sheet1.Cells(RowBBS, 2).Text & sprBBSDetail_Sheet1.Cells(RowBBS, 3).Text)
                    SetCrText(ReportToPreview, "txtBBSBSR" & RwCnt.ToString & "1", sprBBSDetail_Sheet1.Cells(RowBBS, 4).Text)
                    SetCrText(ReportToPreview, "txtBBSChallan" & RwCnt.ToString & "1", sprBBSDetail_Sheet1.Cells(RowBBS, 5).Text)
                    ' The amount goes to the report as a number through Val rather than as the
                    ' cell's display text.
                    SetCrText(ReportToPreview, "txtBBSAmount" & RwCnt.ToString & "1", Val(sprBBSDetail_Sheet1.Cells(RowBBS, 6).Value))
                    RwCnt += 1
                End If
            Next

            For RowBBS = 0 To sprBBSDetail_Sheet1.NonEmptyRowCount - 1
                If sprBBSDetail_Sheet1.Cells(RowBBS, 0).Text = "2" Then
                    ' The second code "2" row lands in slot 4, so its date goes to "txtBBSDate41".
                    SetCrText(ReportToPreview, "txtBBSDate" & I.ToString & "1", sprBBSDetail_Sheet1.Cells(RowBBS, 1).Text)
                    SetCrText(ReportToPreview, "txtBBSName" & I.ToString & "1", sprBBSDetail_Sheet1.Cells(RowBBS, 2).Text & sprBBSDetail_Sheet1.Cells(RowBBS, 3).Text)
                    SetCrText(ReportToPreview, "txtBBSBSR" & I.ToString & "1", sprBBSDetail_Sheet1.Cells(RowBBS, 4).Text)
                    SetCrText(ReportToPreview, "txtBBSChallan" & I.ToString & "1", sprBBSDetail_Sheet1.Cells(RowBBS, 5).Text)
                    SetCrText(ReportToPreview, "txtBBSAmount" & I.ToString & "1", Val(sprBBSDetail_Sheet1.Cells(RowBBS, 6).Value))
                    I += 1
                End If
            Next

            For RowBBS = 0 To sprBBSDetail_Sheet1.NonEmptyRowCount - 1
                If sprBBSDetail_Sheet1.Cells(RowBBS, 0).Text = "3" Then
                    SetCrText(ReportToPreview, "txtBBSDate" & J.ToString & "1", sprBBSDetail_Sheet1.Cells(RowBBS, 1).Text)
                    SetCrText(ReportToPreview, "txtBBSName" & J.ToString & "1", sprBBSDetail_Sheet1.Cells(RowBBS, 2).Text & sprBBSDetail_Sheet1.Cells(RowBBS, 3).Text)
                    SetCrText(ReportToPreview, "txtBBSBSR" & J.ToString & "1", sprBBSDetail_Sheet1.Cells(RowBBS, 4).Text)
                    SetCrText(ReportToPreview, "txtBBSChallan" & J.ToString & "1", sprBBSDetail_Sheet1.Cells(RowBBS, 5).Text)
                    SetCrText(ReportToPreview, "txtBBSAmount" & J.ToString & "1", Val(sprBBSDetail_Sheet1.Cells(RowBBS, 6).Value))
                    J += 1
                End If
            Next
        End If
    End Sub
    Private Sub PreviewScheduleEI()
        ' Val keeps only the leading numeric part of each box's text, so an empty box reports 0.
        SetCrText(ReportToPreview, "txtInterestExmptIncome", Val(txtInterestExmptIncome.Text))
        SetCrText(ReportToPreview, "txtDividendExmptIncome", Val(txtDividendExmptIncome.Text))
        SetCrText(ReportToPreview, "txtLTCGExmptIncome", Val(txtLTCGExmptIncome.Text))
        SetCrText(ReportToPreview, "txtGrossAgri", Val(txtGrossAgri.Text))
        SetCrText(ReportToPreview, "txtExpenditure", Val(txtExpenditureIncome.Text))
        SetCrText(ReportToPreview, "txtUnabsort", Val(txtUnabsorbedAgriIncome.Text))
        SetCrText(ReportToPreview, "txtNetAgri", Val(txtNetAgriIncome.Text))

        SetCrText(ReportToPreview, "txtEITotal", Val(txtShareProfitFirm.Text))
        ' With more than two share rows the txtEI object is shown and the PAN fields are left
        ' unfilled; otherwise txtEI is hidden and the first two grid rows supply the PAN pairs.
        If sprAOPShare_Sheet1.NonEmptyRowCount > 2 Then
            ReportToPreview.ReportDefinition.ReportObjects("txtEI").ObjectFormat.EnableSuppress = False
        Else
            ReportToPreview.ReportDefinition.ReportObjects("txtEI").ObjectFormat.EnableSuppress = True
            SetCrText(ReportToPreview, "txtEIPAN51", sprAOPShare_Sheet1.Cells(0, 0).Text)
            SetCrText(ReportToPreview, "txtEIPAN1", sprAOPShare_Sheet1.Cells(0, 1).Text)
            SetCrText(ReportToPreview, "txtEIPAN52", sprAOPShare_Sheet1.Cells(1, 0).Text)
            SetCrText(ReportToPreview, "txtEIPAN2", sprAOPShare_Sheet1.Cells(1, 1).Text)
        End If
        SetCrText(ReportToPreview, "txtEIOther", Val(txtOtherExemptIncome.Text))
        SetCrText(ReportToPreview, "txtEITotal2", Val(txtISchEITotal.Text))

    End Sub
    Private Sub PreviewScheduleSI()
        On Error Resume Next
        Dim i As Short
        ' Each non-empty row i fills fields numbered i+1, so row 0 writes "txtSecCode1" through
        ' "txtTaxThereon1".
        For i = 0 To sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1 Step +1
            SetCrText(ReportToPreview, "txtSecCode" & (i + 1).ToString, sprIncChargebleIT3_Sheet1.Cells(i, 0).Text)
            If sprIncChargebleIT3_Sheet1.Cells(i, 0).Text <> "" Then
                ' The tick mark is written only for rows that carry a section code.
                SetCrText(ReportToPreview, "txtTick" & (i + 1).ToString, "ü")
            End If
            SetCrText(ReportToPreview, "txtSrate" & (i + 1).ToString, sprIncChargebleIT3_Sheet1.Cells(i, 1).Text)
            SetCrText(ReportToPreview, "txtIncome" & (i + 1).ToString, sprIncChargebleIT3_Sheet1.Cells(i, 2).Text)
            SetCrText(ReportToPreview, "txtTaxThereon" & (i + 1).ToString, sprIncChargebleIT3_Sheet1.Cells(i, 3).Text)
        Next
        ' Totals are copied as raw text from their boxes, not passed through Val as in the other
        ' schedules.
        SetCrText(ReportToPreview, "txtIncom", txtSchdSITotal.Text)
        SetCrText(ReportToPreview, "txtScheduleSITax16", txtSITAXTotal.Text)

    End Sub
End Class
