' Copies values from the form's spreadsheet sheets and text boxes into named text objects of the
' Crystal Reports document in ReportToPreview, for the foreign-source income, tax relief and
' foreign asset schedules. It also keeps computed tax boxes in step while the user types. Each
' Preview method writes through SetCrText, so ReportToPreview must already hold the loaded report
' before any of them runs. On Error Resume Next makes each method carry on past a failing
' statement, such as a missing report object, instead of stopping the preview. The TextChanged
' handlers recompute the payable and refund amounts, and the rounding handlers write back into the
' same box they read.
Imports CrystalDecisions.CrystalReports.Engine
Partial Public Class frmITR6
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' With more than two sheet rows, only the attachment note is shown. Otherwise each row goes to
    ''' the head fields named in column 3. Its columns 4 to 8 are written to fields named prefix,
    ''' group number and column index, such as txtHP12 for group 1, column 5.
    ''' </summary>
    Private Sub PreviewScheduleFSI()
        On Error Resume Next
        Dim HRow As Short, HPVal As Short
        Dim HP1 As Double = 0, HP2 As Double = 0, HP3 As Double = 0, HP4 As Double = 0
        HRow = 1
        ' For example, three filled rows turn on txtFSIDetailsAttach1, and the per-row fields are
        ' left unwritten.
        If sprITR2SchdFSI_Sheet1.NonEmptyRowCount > 2 Then
            ReportToPreview.ReportDefinition.ReportObjects("txtFSIDetailsAttach1").ObjectFormat.EnableSuppress = False
        Else
            ' Rows 0 and 1, columns 1 and 2, fill the txtFSI1x and txtFSI2x fields directly,
            ' whatever their heads are.
            SetCrText(ReportToPreview, "txtFSI11", sprITR2SchdFSI_Sheet1.Cells(0, 1).Text)
            SetCrText(ReportToPreview, "txtFSI12", sprITR2SchdFSI_Sheet1.Cells(0, 2).Text)
            SetCrText(ReportToPreview, "txtFSI21", sprITR2SchdFSI_Sheet1.Cells(1, 1).Text)
            SetCrText(ReportToPreview, "txtFSI22", sprITR2SchdFSI_Sheet1.Cells(1, 2).Text)
            For HRow = 0 To sprITR2SchdFSI_Sheet1.NonEmptyRowCount - 1
                If HRow = 0 Then
                    HPVal = 1
                Else
                    ' The group number only rises when column 1 differs from the row above, so
                    ' only adjacent rows are merged. Column 1 values A, A give groups 1, 1, while
                    ' A, B give groups 1, 2.
                    If sprITR2SchdFSI_Sheet1.Cells(HRow, 1).Text = sprITR2SchdFSI_Sheet1.Cells(HRow - 1, 1).Text Then
                        'nothing like that
                    Else
                        HPVal = HPVal + 1
                        ' The running totals restart for each new group, so one group's amounts
                        ' never carry into the next.
                        HP1 = 0 : HP2 = 0 : HP3 = 0 : HP4 = 0
                    End If
                End If
                ' The head text must match one of these four exactly. Any other head writes no
                ' fields, but the total fields are still rewritten below with the unchanged sums.
                Select Case sprITR2SchdFSI_Sheet1.Cells(HRow, 3).Text
                    Case "House Property"
                        SetCrText(ReportToPreview, "txtHP" & HPVal & "1", sprITR2SchdFSI_Sheet1.Cells(HRow, 4).Text)
                        ' The amount in column 4 is summed as a number through Val, while its text
                        ' is shown as entered. Column 8 is shown but not added to any total.
                        HP1 += Val(sprITR2SchdFSI_Sheet1.Cells(HRow, 4).Value)
                        SetCrText(ReportToPreview, "txtHP" & HPVal & "2", sprITR2SchdFSI_Sheet1.Cells(HRow, 5).Text)
                        HP2 += Val(sprITR2SchdFSI_Sheet1.Cells(HRow, 5).Value)
                        SetCrText(ReportToPreview, "txtHP" & HPVal & "3", sprITR2SchdFSI_Sheet1.Cells(HRow, 6).Text)
                        HP3 += Val(sprITR2SchdFSI_Sheet1.Cells(HRow, 6).Value)
                        SetCrText(ReportToPreview, "txtHP" & HPVal & "4", sprITR2SchdFSI_Sheet1.Cells(HRow, 7).Text)
                        HP4 += Val(sprITR2SchdFSI_Sheet1.Cells(HRow, 7).Value)
                        SetCrText(ReportToPreview, "txtHP" & HPVal & "5", sprITR2SchdFSI_Sheet1.Cells(HRow, 8).Text)
                    Case "Business or Profession"
                        SetCrText(ReportToPreview, "txtBP" & HPVal & "1", sprITR2SchdFSI_Sheet1.Cells(HRow, 4).Text)
                        HP1 += Val(sprITR2SchdFSI_Sheet1.Cells(HRow, 4).Value)
                        SetCrText(ReportToPreview, "txtBP" & HPVal & "2", sprITR2SchdFSI_Sheet1.Cells(HRow, 5).Text)
                        HP2 += Val(sprITR2SchdFSI_Sheet1.Cells(HRow, 5).Value)
                        SetCrText(ReportToPreview, "txtBP" & HPVal & "3", sprITR2SchdFSI_Sheet1.Cells(HRow, 6).Text)
                        HP3 += Val(sprITR2SchdFSI_Sheet1.Cells(HRow, 6).Value)
                        SetCrText(ReportToPreview, "txtBP" & HPVal & "4", sprITR2SchdFSI_Sheet1.Cells(HRow, 7).Text)
                        HP4 += Val(sprITR2SchdFSI_Sheet1.Cells(HRow, 7).Value)
                        SetCrText(ReportToPreview, "txtBP" & HPVal & "5", sprITR2SchdFSI_Sheet1.Cells(HRow, 8).Text)
                    Case "Capital Gains"
                        SetCrText(ReportToPreview, "txtCG" & HPVal & "1", sprITR2SchdFSI_Sheet1.Cells(HRow, 4).Text)
                        HP1 += Val(sprITR2SchdFSI_Sheet1.Cells(HRow, 4).Value)
                        SetCrText(ReportToPreview, "txtCG" & HPVal & "2", sprITR2SchdFSI_Sheet1.Cells(HRow, 5).Text)
                        HP2 += Val(sprITR2SchdFSI_Sheet1.Cells(HRow, 5).Value)
                        SetCrText(ReportToPreview, "txtCG" & HPVal & "3", sprITR2SchdFSI_Sheet1.Cells(HRow, 6).Text)
                        HP3 += Val(sprITR2SchdFSI_Sheet1.Cells(HRow, 6).Value)
                        SetCrText(ReportToPreview, "txtCG" & HPVal & "4", sprITR2SchdFSI_Sheet1.Cells(HRow, 7).Text)
                        HP4 += Val(sprITR2SchdFSI_Sheet1.Cells(HRow, 7).Value)
                        SetCrText(ReportToPreview, "txtCG" & HPVal & "5", sprITR2SchdFSI_Sheet1.Cells(HRow, 8).Text)
                    Case "Other Sources"
                        SetCrText(ReportToPreview, "txtOS" & HPVal & "1", sprITR2SchdFSI_Sheet1.Cells(HRow, 4).Text)
                        HP1 += Val(sprITR2SchdFSI_Sheet1.Cells(HRow, 4).Value)
                        SetCrText(ReportToPreview, "txtOS" & HPVal & "2", sprITR2SchdFSI_Sheet1.Cells(HRow, 5).Text)
                        HP2 += Val(sprITR2SchdFSI_Sheet1.Cells(HRow, 5).Value)
                        SetCrText(ReportToPreview, "txtOS" & HPVal & "3", sprITR2SchdFSI_Sheet1.Cells(HRow, 6).Text)
                        HP3 += Val(sprITR2SchdFSI_Sheet1.Cells(HRow, 6).Value)
                        SetCrText(ReportToPreview, "txtOS" & HPVal & "4", sprITR2SchdFSI_Sheet1.Cells(HRow, 7).Text)
                        HP4 += Val(sprITR2SchdFSI_Sheet1.Cells(HRow, 7).Value)
                        SetCrText(ReportToPreview, "txtOS" & HPVal & "5", sprITR2SchdFSI_Sheet1.Cells(HRow, 8).Text)
                End Select
                ' Totals are rewritten after every row, so the group's last row leaves the full
                ' sum. Math.Round rounds halves to even, so 2.5 shows as 2.
                SetCrText(ReportToPreview, "txtTotal" & HPVal & "1", Math.Round(HP1).ToString)
                SetCrText(ReportToPreview, "txtTotal" & HPVal & "2", Math.Round(HP2).ToString)
                SetCrText(ReportToPreview, "txtTotal" & HPVal & "3", Math.Round(HP3).ToString)
                SetCrText(ReportToPreview, "txtTotal" & HPVal & "4", Math.Round(HP4).ToString)
            Next
        End If
    End Sub
    ''' <summary>
    ''' With fewer than five filled rows, the txtTR note is hidden and each row fills
    ''' txtTR{row}{column}. Four rows, for example, fill txtTR11 through txtTR45. With five or more
    ''' rows, only the note is shown. The totals and the yes/no mark below are written either way.
    ''' </summary>
    Private Sub PreviewScheduleTR()
        On Error Resume Next
        Dim i As Integer
        If sprITR2SchdTR_Sheet1.NonEmptyRowCount < 5 Then
            ReportToPreview.ReportDefinition.ReportObjects("txtTR").ObjectFormat.EnableSuppress = True
            For i = 0 To sprITR2SchdTR_Sheet1.NonEmptyRowCount - 1
                SetCrText(ReportToPreview, "txtTR" & (i + 1).ToString & "1", sprITR2SchdTR_Sheet1.Cells(i, 1).Text)
                SetCrText(ReportToPreview, "txtTR" & (i + 1).ToString & "2", sprITR2SchdTR_Sheet1.Cells(i, 2).Text)
                ' Columns 3 and 4 pass through Val, so a numeric field gets 0 rather than
                ' arbitrary text.
                SetCrText(ReportToPreview, "txtTR" & (i + 1).ToString & "3", Val(sprITR2SchdTR_Sheet1.Cells(i, 3).Value))
                SetCrText(ReportToPreview, "txtTR" & (i + 1).ToString & "4", Val(sprITR2SchdTR_Sheet1.Cells(i, 4).Value))
                SetCrText(ReportToPreview, "txtTR" & (i + 1).ToString & "5", sprITR2SchdTR_Sheet1.Cells(i, 5).Text)
            Next i
        Else
            'no need to prepare summary, print Details Attach
            ReportToPreview.ReportDefinition.ReportObjects("txtTR").ObjectFormat.EnableSuppress = False
        End If
        SetCrText(ReportToPreview, "txtTR3TotalTaxesPaid", Val(txtTotIncDTAAppl.Text))
        SetCrText(ReportToPreview, "txtTR4TotalTaxesPaid", Val(txtTotIncDTANotAppl.Text))
        ' The mark goes in at most one box. Any combo text other than "Yes" or "No" leaves both
        ' unmarked.
        If cboTR.Text = "Yes" Then
            SetCrText(ReportToPreview, "chk4Yes", "ü")
        ElseIf cboTR.Text = "No" Then
            SetCrText(ReportToPreview, "chk4No", "ü")
        End If
        SetCrText(ReportToPreview, "txtTRTotal1", Val(txtTotTaxOnFSI.Text))
        SetCrText(ReportToPreview, "txtTRTotal2", Val(txtTxReliefUS90A.Text))
        SetCrText(ReportToPreview, "txtAmtTaxRefunded", Val(txtTotalTaxRefund.Text))
        SetCrText(ReportToPreview, "txtTRAY", txtTaxReliefAY.Text)
    End Sub
    ''' <summary>
    ''' The sheets are only tested for being empty and no row data is copied. Each of the seven FA
    ''' fields gets either "Not Applicable" or "Details As Attached".
    ''' </summary>
    Private Sub PreviewScheduleFA()
        On Error Resume Next
        If sprSchITR2FAA_Sheet1.NonEmptyRowCount < 1 Then
            SetCrText(ReportToPreview, "txtFAA", "Not Applicable")
        Else
            SetCrText(ReportToPreview, "txtFAA", "Details As Attached")
        End If
        If sprITR2SchFAB_Sheet1.NonEmptyRowCount < 1 Then
            SetCrText(ReportToPreview, "txtFAB", "Not Applicable")
        Else
            SetCrText(ReportToPreview, "txtFAB", "Details As Attached")
        End If
        If sprITR2SchFAC_Sheet1.NonEmptyRowCount < 1 Then
            SetCrText(ReportToPreview, "txtFAC", "Not Applicable")
        Else
            SetCrText(ReportToPreview, "txtFAC", "Details As Attached")
        End If
        If sprITR2SchFAD_Sheet1.NonEmptyRowCount < 1 Then
            SetCrText(ReportToPreview, "txtFAD", "Not Applicable")
        Else
            SetCrText(ReportToPreview, "txtFAD", "Details As Attached")
        End If
        If sprITR2SchFAE_Sheet1.NonEmptyRowCount < 1 Then
            SetCrText(ReportToPreview, "txtFAE", "Not Applicable")
        Else
            SetCrText(ReportToPreview, "txtFAE", "Details As Attached")
        End If
        If sprITR2SchFAF_Sheet1.NonEmptyRowCount < 1 Then
            SetCrText(ReportToPreview, "txtFAF", "Not Applicable")
        Else
            SetCrText(ReportToPreview, "txtFAF", "Details As Attached")
        End If
        If sprITR2SchFAG_Sheet1.NonEmptyRowCount < 1 Then
            SetCrText(ReportToPreview, "txtFAG", "Not Applicable")
        Else
            SetCrText(ReportToPreview, "txtFAG", "Details As Attached")
        End If
    End Sub

    ''' <summary>
    ''' Payable is gross minus paid, and it is not floored at zero. Gross 1000 and paid 300 give
    ''' 700, while gross 300 and paid 1000 give -700. The same formula is in the next handler, so an
    ''' edit to either input refreshes it.
    ''' </summary>
    Private Sub txtGrossTaxPayable_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtGrossTaxPayable.TextChanged
        txtTaxPayable115JD.Text = Val(txtGrossTaxPayable.Text) - Val(txtTaxPaid115JD.Text)
    End Sub

    Private Sub txtTaxPaid115JD_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtTaxPaid115JD.TextChanged
        txtTaxPayable115JD.Text = Val(txtGrossTaxPayable.Text) - Val(txtTaxPaid115JD.Text)
    End Sub

    ''' <summary>
    ''' The difference goes into exactly one of payable or refund, and both are 0 when the two are
    ''' equal. Liability 5000 and paid 3200 give payable 1800 and refund 0. IIf evaluates both
    ''' branches, but both are plain arithmetic here.
    ''' </summary>
    Private Sub txtAggregateLiability_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtAggregateLiability.TextChanged
        txtTaxPayable.Text = IIf(Val(txtAggregateLiability.Text) > Val(txtTotalTaxesPaid.Text), Val(txtAggregateLiability.Text) - Val(txtTotalTaxesPaid.Text), 0)
        txtRefund.Text = IIf(Val(txtAggregateLiability.Text) < Val(txtTotalTaxesPaid.Text), Val(txtTotalTaxesPaid.Text) - Val(txtAggregateLiability.Text), 0)
    End Sub

    ''' <summary>
    ''' This is the same pair of formulas as the liability handler, so the result follows whichever
    ''' input the user changes.
    ''' </summary>
    Private Sub txtTotalTaxesPaid_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtTotalTaxesPaid.TextChanged
        txtTaxPayable.Text = IIf(Val(txtAggregateLiability.Text) > Val(txtTotalTaxesPaid.Text), Val(txtAggregateLiability.Text) - Val(txtTotalTaxesPaid.Text), 0)
        txtRefund.Text = IIf(Val(txtAggregateLiability.Text) < Val(txtTotalTaxesPaid.Text), Val(txtTotalTaxesPaid.Text) - Val(txtAggregateLiability.Text), 0)
    End Sub
    Private Sub txtTaxPayable_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtTaxPayable.TextChanged
        ' The rounded value is written back into this same box, which raises TextChanged again and
        ' runs this handler on the already rounded text.
        txtTaxPayable.Text = Math.Round(RoundNumberToNearest10(Val(txtTaxPayable.Text)))
    End Sub

    Private Sub txtRefund_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtRefund.TextChanged
        ' This rounds the refund the same way as the payable amount, and it also re-enters when it
        ' writes back its own text.
        txtRefund.Text = Math.Round(RoundNumberToNearest10(Val(txtRefund.Text)))
    End Sub

End Class
