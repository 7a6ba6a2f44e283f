' Loads a taxpayer's stored tax, relief and interest figures into this return form, then builds a
' side-by-side check of those stored figures against the values shown on the form. FillTaxDetails
' reads the first row of dtTaxDetails and the InterestDetails and ReliefDetails tables for
' intAssesseeNo and strAY, and writes them into textboxes. ComputationDetails reads several of
' those same textboxes, including txtAdvTaxPaid, txtSATaxPaid and txtRelief89. It puts the form
' values in column 2 and the stored values in column 1 of frmComputationDetails' sheet, and paints
' rows that disagree red. Both methods need dtTaxDetails loaded beforehand, and they share the
' strsql and dt1 fields as scratch space.
Partial Public Class frmITR1_20
    Inherits System.Windows.Forms.Form

    Private Sub FillTaxDetails()
        ' Any runtime error jumps to Err_Renamed, which logs it under this method's name, reports
        ' it and resumes at the exit, so textboxes already filled keep their values.
        On Error GoTo Err_Renamed
        If dtTaxDetails.Rows.Count > 0 Then
            ' Only the first row of dtTaxDetails is used. A DBNull field turns into an empty
            ' string through ToString, and Val turns that into 0, so missing figures show as 0.
            txtTaxPayableIncome.Text = Val(dtTaxDetails.Rows(0).Item("TaxOnTotalIncome").ToString)
            txt87A.Text = Val(dtTaxDetails.Rows(0).Item("Rebate88E").ToString)
            txtAdvTaxPaid.Text = Val(dtTaxDetails.Rows(0).Item("AdvTaxPaid").ToString)
            txtSATaxPaid.Text = Val(dtTaxDetails.Rows(0).Item("SAPaid").ToString)
            ' The self-assessment box shows SAPaid plus TaxPaidBeforeSA, for example 5000 + 1200 =
            ' 6200. ComputationDetails builds the same sum for row 25, column 1, so the two agree.
            txtSATaxPaid.Text = Val(txtSATaxPaid.Text) + (Val(dtTaxDetails.Rows(0).Item("TaxPaidBeforeSA").ToString))
            ' ReliefDetails is read only when the stored Relief is positive.
            If Val(dtTaxDetails.Rows(0).Item("Relief").ToString) > 0 Then
                strsql = "Select Section,Amount from ReliefDetails where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.ToString & "'"
                dt1 = New DataTable
                dt1 = Connect.GetTable(strsql)
                If dt1.Rows.Count > 0 Then
                    ' Only rows whose Section is exactly "89" set txtRelief89. If there are
                    ' several such rows, the last one wins.
                    For intM = 0 To dt1.Rows.Count - 1
                        If dt1.Rows(intM).Item("Section").ToString = "89" Then
                            txtRelief89.Text = Val(dt1.Rows(intM).Item("Amount").ToString)
                        End If
                    Next
                End If
            End If
        End If
        ' The interest lookup runs even when dtTaxDetails has no rows, and it reuses the dt1
        ' field.
        strsql = "Select * FROM InterestDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' ;"
        dt1 = New DataTable
        dt1 = Connect.GetTable(strsql)
        If dt1.Rows.Count > 0 Then
            ' The Tic flag chooses the source. If Val of the flag is 1 or more, the user-entered
            ' amount is used; if it is "0" or empty, the system amount is used. The amounts are
            ' copied as raw text without Val, so a DBNull amount leaves the box empty.
            If Val(dt1.Rows(0).Item("Int234ATic").ToString) >= 1 Then
                txtInterest234A.Text = dt1.Rows(0).Item("Int234AUser").ToString
            Else
                txtInterest234A.Text = dt1.Rows(0).Item("Int234ASystem").ToString
            End If
            If Val(dt1.Rows(0).Item("Int234BTic").ToString) >= 1 Then
                txtInterest234B.Text = dt1.Rows(0).Item("Int234BUser").ToString
            Else
                txtInterest234B.Text = dt1.Rows(0).Item("Int234BSystem").ToString
            End If
            If Val(dt1.Rows(0).Item("Int234CTic").ToString) >= 1 Then
                txtInterest234C.Text = dt1.Rows(0).Item("Int234CUser").ToString
            Else
                txtInterest234C.Text = dt1.Rows(0).Item("Int234CSystem").ToString
            End If
            If Val(dt1.Rows(0).Item("Int234FTic").ToString) >= 1 Then
                txtInterest234F.Text = dt1.Rows(0).Item("Int234FUser").ToString
            Else
                txtInterest234F.Text = dt1.Rows(0).Item("Int234FSystem").ToString
            End If
            ' strVerDate takes the filing value even when it is not a valid date.
            strVerDate = dt1.Rows(0).Item("ReturnFileOn").ToString
            ' Both values must parse as dates. Otherwise cboReturnCode keeps whatever selection it
            ' already had.
            If IsDate(dt1.Rows(0).Item("DueDate").ToString) And IsDate(dt1.Rows(0).Item("ReturnFileOn").ToString) Then
                ' Filing on or before the due date, including the same day, selects index 0.
                ' Filing even one day later selects index 1.
                If CDate(dt1.Rows(0).Item("DueDate").ToString) >= CDate(dt1.Rows(0).Item("ReturnFileOn").ToString) Then
                    cboReturnCode.SelectedIndex = 0
                Else
                    cboReturnCode.SelectedIndex = 1
                End If
            End If
        End If
Exit_Renamed:
        Exit Sub
' Error handler for the whole method. Resume returns control to the single exit point.
Err_Renamed:
        ClsError.LogError("frmITR-1 - FillTaxDetails()")
        ClsError.ReportErrors()
        Resume Exit_Renamed
    End Sub

    ''' <summary>
    ''' Column 2 gets the figures shown on this form and column 1 gets the stored figures. The two
    ''' columns are then compared row by row. Row 14 is written in neither column.
    ''' </summary>
    Private Sub ComputationDetails()
        ' Trim removes only the outer spaces, so an empty middle name leaves two spaces between
        ' the first and last names.
        frmComputationDetails.lblName.Text = Trim(txtFirstName.Text & " " & txtMiddleName.Text & " " & txtLastName.Text)
        ' The form is shown and brought forward before any cells are filled.
        frmComputationDetails.Show()
        frmComputationDetails.BringToFront()
        frmComputationDetails.sprComputationReport_Sheet1.Cells(0, 2).Value = Val(txtSalIncome.Text)
        frmComputationDetails.sprComputationReport_Sheet1.Cells(1, 2).Value = Val(txtHouseIncome.Text)
        ' Rows 2 to 9 always get 0 in column 2. Any nonzero stored value in column 1 of those rows
        ' is therefore flagged as a mismatch later.
        frmComputationDetails.sprComputationReport_Sheet1.Cells(2, 2).Value = 0
        frmComputationDetails.sprComputationReport_Sheet1.Cells(3, 2).Value = 0
        frmComputationDetails.sprComputationReport_Sheet1.Cells(4, 2).Value = 0
        frmComputationDetails.sprComputationReport_Sheet1.Cells(5, 2).Value = 0
        frmComputationDetails.sprComputationReport_Sheet1.Cells(6, 2).Value = 0
        frmComputationDetails.sprComputationReport_Sheet1.Cells(7, 2).Value = 0
        frmComputationDetails.sprComputationReport_Sheet1.Cells(8, 2).Value = 0
        frmComputationDetails.sprComputationReport_Sheet1.Cells(9, 2).Value = 0
        frmComputationDetails.sprComputationReport_Sheet1.Cells(10, 2).Value = Val(txtOtherIncome.Text)
        frmComputationDetails.sprComputationReport_Sheet1.Cells(11, 2).Value = 0
        frmComputationDetails.sprComputationReport_Sheet1.Cells(12, 2).Value = 0
        frmComputationDetails.sprComputationReport_Sheet1.Cells(13, 2).Value = 0
        frmComputationDetails.sprComputationReport_Sheet1.Cells(15, 2).Value = 0
        frmComputationDetails.sprComputationReport_Sheet1.Cells(16, 2).Value = Val(txtTotalDeduction.Text)
        frmComputationDetails.sprComputationReport_Sheet1.Cells(17, 2).Value = Val(txtTotalIncome.Text)
        frmComputationDetails.sprComputationReport_Sheet1.Cells(18, 2).Value = 0
        frmComputationDetails.sprComputationReport_Sheet1.Cells(19, 2).Value = 0
        frmComputationDetails.sprComputationReport_Sheet1.Cells(20, 2).Value = 0
        frmComputationDetails.sprComputationReport_Sheet1.Cells(21, 2).Value = Val(txtTaxPlusSCEduCess.Text)
        frmComputationDetails.sprComputationReport_Sheet1.Cells(22, 2).Value = Val(txtTDSPaid.Text)
        frmComputationDetails.sprComputationReport_Sheet1.Cells(23, 2).Value = Val(txtTCSPaid.Text)
        frmComputationDetails.sprComputationReport_Sheet1.Cells(24, 2).Value = Val(txtAdvTaxPaid.Text)
        frmComputationDetails.sprComputationReport_Sheet1.Cells(25, 2).Value = Val(txtSATaxPaid.Text)
        frmComputationDetails.sprComputationReport_Sheet1.Cells(26, 2).Value = Val(txtTotalTaxPaid.Text)
        frmComputationDetails.sprComputationReport_Sheet1.Cells(27, 2).Value = Val(txtTaxPayable.Text)
        frmComputationDetails.sprComputationReport_Sheet1.Cells(28, 2).Value = Val(txtRefund.Text)
        Dim blFlag As Boolean
        ' Val returns a Double, so values assigned to these Long variables are rounded to whole
        ' numbers.
        Dim lngTaxPaid, lngTCS As Long
        Dim dblRes As Double

        If dtTaxDetails.Rows.Count > 0 Then
            lngTaxPaid = 0
            ' IIf evaluates both branches, but a DBNull field yields 0 before Val is applied. The
            ' same pattern repeats for each income head below.
            frmComputationDetails.sprComputationReport_Sheet1.Cells(0, 1).Value = Val(IIf(IsDBNull(dtTaxDetails.Rows(0).Item("SalIncome")), 0, dtTaxDetails.Rows(0).Item("SalIncome")))
            frmComputationDetails.sprComputationReport_Sheet1.Cells(1, 1).Value = Val(IIf(IsDBNull(dtTaxDetails.Rows(0).Item("HPIncome")), 0, dtTaxDetails.Rows(0).Item("HPIncome")))
            frmComputationDetails.sprComputationReport_Sheet1.Cells(2, 1).Value = Val(IIf(IsDBNull(dtTaxDetails.Rows(0).Item("BussIncome")), 0, dtTaxDetails.Rows(0).Item("BussIncome")))
            frmComputationDetails.sprComputationReport_Sheet1.Cells(3, 1).Value = Val(IIf(IsDBNull(dtTaxDetails.Rows(0).Item("SpeculationProfit")), 0, dtTaxDetails.Rows(0).Item("SpeculationProfit")))
            frmComputationDetails.sprComputationReport_Sheet1.Cells(4, 1).Value = Val(IIf(IsDBNull(dtTaxDetails.Rows(0).Item("SpecifiedProfit")), 0, dtTaxDetails.Rows(0).Item("SpecifiedProfit")))
            frmComputationDetails.sprComputationReport_Sheet1.Cells(5, 1).Value = Val(IIf(IsDBNull(dtTaxDetails.Rows(0).Item("STCG111A")), 0, dtTaxDetails.Rows(0).Item("STCG111A")))
            frmComputationDetails.sprComputationReport_Sheet1.Cells(6, 1).Value = Val(IIf(IsDBNull(dtTaxDetails.Rows(0).Item("STCG30")), 0, dtTaxDetails.Rows(0).Item("STCG30")))
            frmComputationDetails.sprComputationReport_Sheet1.Cells(7, 1).Value = Val(IIf(IsDBNull(dtTaxDetails.Rows(0).Item("STCGOther")), 0, dtTaxDetails.Rows(0).Item("STCGOther")))
            frmComputationDetails.sprComputationReport_Sheet1.Cells(8, 1).Value = Val(IIf(IsDBNull(dtTaxDetails.Rows(0).Item("LTCG10")), 0, dtTaxDetails.Rows(0).Item("LTCG10")))
            frmComputationDetails.sprComputationReport_Sheet1.Cells(9, 1).Value = Val(IIf(IsDBNull(dtTaxDetails.Rows(0).Item("LTCG20")), 0, dtTaxDetails.Rows(0).Item("LTCG20")))
            frmComputationDetails.sprComputationReport_Sheet1.Cells(10, 1).Value = Val(IIf(IsDBNull(dtTaxDetails.Rows(0).Item("OthIncome")), 0, dtTaxDetails.Rows(0).Item("OthIncome")))
            ' Row 10, column 1 combines other income and clubbed income, for example 8000 + 2000 =
            ' 10000. That total is compared with txtOtherIncome alone.
            frmComputationDetails.sprComputationReport_Sheet1.Cells(10, 1).Value = Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(10, 1).Value) + Val(IIf(IsDBNull(dtTaxDetails.Rows(0).Item("ClubbingIncome")), 0, dtTaxDetails.Rows(0).Item("ClubbingIncome")))
            frmComputationDetails.sprComputationReport_Sheet1.Cells(11, 1).Value = Val(dtTaxDetails.Rows(0).Item("CasualIncome").ToString)
            frmComputationDetails.sprComputationReport_Sheet1.Cells(12, 1).Value = Val(IIf(IsDBNull(dtTaxDetails.Rows(0).Item("RaceHorsesProfit")), 0, dtTaxDetails.Rows(0).Item("RaceHorsesProfit")))
            frmComputationDetails.sprComputationReport_Sheet1.Cells(16, 1).Value = Val(IIf(IsDBNull(dtTaxDetails.Rows(0).Item("DeductibleAmtTotal")), 0, dtTaxDetails.Rows(0).Item("DeductibleAmtTotal")))
            frmComputationDetails.sprComputationReport_Sheet1.Cells(21, 1).Value = Val(IIf(IsDBNull(dtTaxDetails.Rows(0).Item("TaxPlusCess")), 0, dtTaxDetails.Rows(0).Item("TaxPlusCess")))
            ' Row 17's stored total is the income after set-off plus LTCG after set-off.
            frmComputationDetails.sprComputationReport_Sheet1.Cells(17, 1).Value = Val(dtTaxDetails.Rows(0).Item("IncomeAfterSetOff").ToString) + Val(dtTaxDetails.Rows(0).Item("LTCGAfterSetOff").ToString)
            lngTCS = 0
            ' Assessment years share the same fixed "yyyy-yy" shape, so string order matches year
            ' order: "2015-16" sorts below "2016-17" and skips the TCS split.
            If strAY >= "2016-17" Then
                strsql = "Select sum(AmountClaimed) From TDSDetails Where AssesseeNo=" & intAssesseeNo.ToString & " And AY='" & strAY & "' and TDSTCS='TCS'"
                lngTCS = Val(Connect.Getsqlvalue(strsql, Nothing).ToString)
            End If
            ' TDSTCS holds TDS and TCS together. For example, 15000 with 3000 of TCS gives 12000
            ' in row 22 and 3000 in row 23. Before 2016-17, lngTCS stays 0 and the whole amount
            ' lands in row 22.
            frmComputationDetails.sprComputationReport_Sheet1.Cells(22, 1).Value = Val(dtTaxDetails.Rows(0).Item("TDSTCS").ToString) - lngTCS
            frmComputationDetails.sprComputationReport_Sheet1.Cells(23, 1).Value = lngTCS
            frmComputationDetails.sprComputationReport_Sheet1.Cells(24, 1).Value = Val(dtTaxDetails.Rows(0).Item("AdvTaxPaid").ToString)

            lngTaxPaid = Val(dtTaxDetails.Rows(0).Item("SAPaid").ToString)
            lngTaxPaid = lngTaxPaid + (Val(dtTaxDetails.Rows(0).Item("TaxPaidBeforeSA").ToString))
            frmComputationDetails.sprComputationReport_Sheet1.Cells(25, 1).Value = lngTaxPaid

            dblRes = 0.0
            ' The sign of TaxOrRefund chooses the row. For example, -4500 puts 0 in row 27 and
            ' -4500 in row 28. A value of 0 puts 0 in both rows.
            dblRes = (Val(dtTaxDetails.Rows(0).Item("TaxOrRefund").ToString))
            frmComputationDetails.sprComputationReport_Sheet1.Cells(27, 1).Value = IIf(dblRes >= 0.0, dblRes, 0)
            frmComputationDetails.sprComputationReport_Sheet1.Cells(28, 1).Value = IIf(dblRes <= 0.0, dblRes, 0)
        End If
        ' The difference is signed, so column 2 is replaced by column 1 whenever the form value is
        ' more than the stored value minus 20. With a stored value of 5000, a form value of 4985
        ' becomes 5000, while 4970 is kept and then flagged.
        If Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(27, 1).Value) - Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(27, 2).Value) < 20 Then
            frmComputationDetails.sprComputationReport_Sheet1.Cells(27, 2).Value = Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(27, 1).Value)
        End If
        ' The refund row uses the same signed rule as the payable row above.
        If Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(28, 1).Value) - Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(28, 2).Value) < 20 Then
            frmComputationDetails.sprComputationReport_Sheet1.Cells(28, 2).Value = Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(28, 1).Value)
        End If
        blFlag = False
        ' Only the sheet's non-empty rows are checked. Row 17 allows a gap of up to 20 either way,
        ' so 250000 against 250020 passes. Every other row must match exactly after Val.
        For intM As Short = 0 To frmComputationDetails.sprComputationReport_Sheet1.NonEmptyRowCount - 1
            If intM = 17 Then
                If Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(17, 2).Value) - Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(17, 1).Value) > 20 Then
                    frmComputationDetails.sprComputationReport_Sheet1.Rows(intM).BackColor = Color.Red
                    blFlag = True
                ElseIf Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(17, 1).Value) - Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(17, 2).Value) > 20 Then
                    frmComputationDetails.sprComputationReport_Sheet1.Rows(intM).BackColor = Color.Red
                    blFlag = True
                End If
            Else
                If Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(intM, 1).Value) <> Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(intM, 2).Value) Then
                    frmComputationDetails.sprComputationReport_Sheet1.Rows(intM).BackColor = Color.Red
                    blFlag = True
                End If
            End If
        Next
        ' The message always starts with the exempt income line. The Form 10E note is added only
        ' when FillTaxDetails found a positive section 89 relief.
        frmComputationDetails.lblOthMsg.Text = "Total Exempt Income Rs. " & Val(txtExemptOth.Text).ToString & vbCrLf
        If Val(txtRelief89.Text) > 0 Then
            frmComputationDetails.lblOthMsg.Text = frmComputationDetails.lblOthMsg.Text & "The assessee has claimed relief u/s 89(1), so don't forget to furnishing the Form 10E online."
        End If
    End Sub
End Class
