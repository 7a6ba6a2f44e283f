' Loads a taxpayer's saved return figures from the database into this form, and opens a comparison
' sheet that sets the form's current figures against the stored ones. FillTaxDetails reads the
' first row of the shared dtTaxDetails table, relief rows and interest rows into the text boxes.
' ComputationDetails puts the text-box values in column 2 and the stored or queried values in
' column 1 of frmComputationDetails, then paints mismatched rows red. Both methods use the shared
' strsql, dt1, intAssesseeNo and strAY, so dtTaxDetails must be loaded before either runs.
Partial Public Class frmITR1U_20
    Inherits System.Windows.Forms.Form

    Private Sub FillTaxDetails()
        ' Any runtime error jumps to L1, which logs and reports it and then leaves the method, so
        ' boxes filled before the failure keep their values.
        On Error GoTo L1

        If dtTaxDetails.Rows.Count > 0 Then
            ' Val(...ToString) turns a DBNull column into 0, because DBNull gives an empty string
            ' and Val of an empty string is 0.
            txtTaxPayableIncome.Text = Val(dtTaxDetails.Rows(0)("TaxOnTotalIncome").ToString)
            txt87A.Text = Val(dtTaxDetails.Rows(0)("Rebate88E").ToString)

            txtAdvTaxPaid.Text = Val(dtTaxDetails.Rows(0)("AdvTaxPaid").ToString)
            txtSATaxPaid.Text = Val(dtTaxDetails.Rows(0)("SAPaid").ToString)
            ' The self-assessment box holds SAPaid plus TaxPaidBeforeSA, e.g. 3000 + 500 shows
            ' 3500. ComputationDetails compares this sum with the same stored columns.
            txtSATaxPaid.Text = Val(txtSATaxPaid.Text) + Val(dtTaxDetails.Rows(0)("TaxPaidBeforeSA").ToString)
            ' Relief rows are only queried when the stored Relief total is positive. Only Section
            ' "89" rows are used, and if several exist the last one read sets txtRelief89.
            If Val(dtTaxDetails.Rows(0)("Relief").ToString) > 0 Then
                strsql = "Select Section,Amount from ReliefDetails where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.ToString.Replace("'", "''") & "'"
                dt1 = New DataTable
                dt1 = Connect.GetTable(strsql)
                If dt1.Rows.Count > 0 Then
                    For intM = 0 To dt1.Rows.Count - 1
                        If dt1.Rows(intM)("Section").ToString = "89" Then
                            txtRelief89.Text = Val(dt1.Rows(intM)("Amount").ToString)
                        End If
                    Next
                End If
            End If
        End If

        ' This interest query runs even when dtTaxDetails is empty, and it reuses dt1.
        strsql = "Select * FROM InterestDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY.Replace("'", "''") & "' ;"
        dt1 = New DataTable
        dt1 = Connect.GetTable(strsql)
        If dt1.Rows.Count > 0 Then
            ' Each interest head uses the user-entered amount when its tick column reads 1 or
            ' more, and the system amount otherwise. An empty or null tick gives Val 0, so the
            ' system value is used.
            If Val(dt1.Rows(0)("Int234ATic").ToString) >= 1 Then
                txtInterest234A.Text = dt1.Rows(0)("Int234AUser").ToString
            Else
                txtInterest234A.Text = dt1.Rows(0)("Int234ASystem").ToString
            End If
            If Val(dt1.Rows(0)("Int234BTic").ToString) >= 1 Then
                txtInterest234B.Text = dt1.Rows(0)("Int234BUser").ToString
            Else
                txtInterest234B.Text = dt1.Rows(0)("Int234BSystem").ToString
            End If
            If Val(dt1.Rows(0)("Int234CTic").ToString) >= 1 Then
                txtInterest234C.Text = dt1.Rows(0)("Int234CUser").ToString
            Else
                txtInterest234C.Text = dt1.Rows(0)("Int234CSystem").ToString
            End If
            If Val(dt1.Rows(0)("Int234FTic").ToString) >= 1 Then
                txtInterest234F.Text = dt1.Rows(0)("Int234FUser").ToString
            Else
                txtInterest234F.Text = dt1.Rows(0)("Int234FSystem").ToString
            End If

            ' strVerDate and the return-code choice are set only when an InterestDetails row
            ' exists for this assessee and AY.
            strVerDate = dt1.Rows(0)("ReturnFileOn").ToString
            cboReturnCode.SelectedIndex = 9
        End If
L0:
        Exit Sub
L1:
        ClsError.LogError("frmITR-1 - FillTaxDetails()")
        ClsError.ReportErrors()
        ' Resume L0 clears the error state and exits through the normal Exit Sub.
        Resume L0
    End Sub
    Private Sub ComputationDetails()
        ' Trim removes only outer spaces, so a blank middle name leaves a double space between
        ' first and last name.
        frmComputationDetails.lblName.Text = Trim(txtFirstName.Text + " " + txtMiddleName.Text + " " + txtLastName.Text)
        frmComputationDetails.Show()
        frmComputationDetails.BringToFront()
        ' Column 2 takes the form's current values. Rows 2 to 9, 11 to 13, 15 and 18 to 20 are
        ' forced to 0, and row 14 is not written.
        frmComputationDetails.sprComputationReport_Sheet1.Cells(0, 2).Value = Val(txtSalIncome.Text)
        frmComputationDetails.sprComputationReport_Sheet1.Cells(1, 2).Value = Val(txtHouseIncome.Text)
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
        ' Row 25 adds the ITR-U section 140B tax to self-assessment tax, and row 26 adds it to
        ' total tax paid.
        frmComputationDetails.sprComputationReport_Sheet1.Cells(25, 2).Value = Val(txtSATaxPaid.Text) + Val(txtITRUTax140B.Text)
        frmComputationDetails.sprComputationReport_Sheet1.Cells(26, 2).Value = Val(txtTotalTaxPaid.Text) + Val(txtITRUTax140B.Text)
        frmComputationDetails.sprComputationReport_Sheet1.Cells(27, 2).Value = Val(txtITRUTaxDue.Text)
        frmComputationDetails.sprComputationReport_Sheet1.Cells(28, 2).Value = Val(txtRefund.Text)

        Dim b As Boolean, lngTax As Long, k As Short, lngTCSPaid As Long

        If dtTaxDetails.Rows.Count > 0 Then
            lngTax = 0
            ' Column 1 is filled only when a stored tax row exists. Otherwise it keeps whatever
            ' the sheet already held.
            frmComputationDetails.sprComputationReport_Sheet1.Cells(0, 1).Value = Val(IIf(IsDBNull(dtTaxDetails.Rows(0)("SalIncome")), 0, dtTaxDetails.Rows(0)("SalIncome")))
            frmComputationDetails.sprComputationReport_Sheet1.Cells(1, 1).Value = Val(IIf(IsDBNull(dtTaxDetails.Rows(0)("HPIncome")), 0, dtTaxDetails.Rows(0)("HPIncome")))
            frmComputationDetails.sprComputationReport_Sheet1.Cells(2, 1).Value = Val(IIf(IsDBNull(dtTaxDetails.Rows(0)("BussIncome")), 0, dtTaxDetails.Rows(0)("BussIncome")))
            frmComputationDetails.sprComputationReport_Sheet1.Cells(3, 1).Value = Val(IIf(IsDBNull(dtTaxDetails.Rows(0)("SpeculationProfit")), 0, dtTaxDetails.Rows(0)("SpeculationProfit")))
            frmComputationDetails.sprComputationReport_Sheet1.Cells(4, 1).Value = Val(IIf(IsDBNull(dtTaxDetails.Rows(0)("SpecifiedProfit")), 0, dtTaxDetails.Rows(0)("SpecifiedProfit")))
            frmComputationDetails.sprComputationReport_Sheet1.Cells(5, 1).Value = Val(IIf(IsDBNull(dtTaxDetails.Rows(0)("STCG111A")), 0, dtTaxDetails.Rows(0)("STCG111A")))
            frmComputationDetails.sprComputationReport_Sheet1.Cells(6, 1).Value = Val(IIf(IsDBNull(dtTaxDetails.Rows(0)("STCG30")), 0, dtTaxDetails.Rows(0)("STCG30")))
            frmComputationDetails.sprComputationReport_Sheet1.Cells(7, 1).Value = Val(IIf(IsDBNull(dtTaxDetails.Rows(0)("STCGOther")), 0, dtTaxDetails.Rows(0)("STCGOther")))
            frmComputationDetails.sprComputationReport_Sheet1.Cells(8, 1).Value = Val(IIf(IsDBNull(dtTaxDetails.Rows(0)("LTCG10")), 0, dtTaxDetails.Rows(0)("LTCG10")))
            frmComputationDetails.sprComputationReport_Sheet1.Cells(9, 1).Value = Val(IIf(IsDBNull(dtTaxDetails.Rows(0)("LTCG20")), 0, dtTaxDetails.Rows(0)("LTCG20")))
            frmComputationDetails.sprComputationReport_Sheet1.Cells(10, 1).Value = Val(IIf(IsDBNull(dtTaxDetails.Rows(0)("OthIncome")), 0, dtTaxDetails.Rows(0)("OthIncome")))
            ' Stored other income includes clubbed income, e.g. OthIncome 4000 plus ClubbingIncome
            ' 1000 gives 5000, while column 2 takes txtOtherIncome alone.
            frmComputationDetails.sprComputationReport_Sheet1.Cells(10, 1).Value = Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(10, 1).Value) + Val(IIf(IsDBNull(dtTaxDetails.Rows(0)("ClubbingIncome")), 0, dtTaxDetails.Rows(0)("ClubbingIncome")))
            frmComputationDetails.sprComputationReport_Sheet1.Cells(11, 1).Value = Val(dtTaxDetails.Rows(0)("CasualIncome").ToString)
            frmComputationDetails.sprComputationReport_Sheet1.Cells(12, 1).Value = Val(IIf(IsDBNull(dtTaxDetails.Rows(0)("RaceHorsesProfit")), 0, dtTaxDetails.Rows(0)("RaceHorsesProfit")))
            frmComputationDetails.sprComputationReport_Sheet1.Cells(16, 1).Value = Val(IIf(IsDBNull(dtTaxDetails.Rows(0)("DeductibleAmtTotal")), 0, dtTaxDetails.Rows(0)("DeductibleAmtTotal")))
            frmComputationDetails.sprComputationReport_Sheet1.Cells(21, 1).Value = Val(IIf(IsDBNull(dtTaxDetails.Rows(0)("TaxPlusCess")), 0, dtTaxDetails.Rows(0)("TaxPlusCess")))
            ' Stored total income is IncomeAfterSetOff plus LTCGAfterSetOff.
            frmComputationDetails.sprComputationReport_Sheet1.Cells(17, 1).Value = Val(dtTaxDetails.Rows(0)("IncomeAfterSetOff").ToString) + Val(dtTaxDetails.Rows(0)("LTCGAfterSetOff").ToString)
            lngTCSPaid = 0
            ' AY strings of the form "YYYY-YY" compare character by character, so "2020-21" passes
            ' and "2015-16" does not. For earlier years lngTCSPaid stays 0.
            If strAY >= "2016-17" Then
                strsql = "Select sum(AmountClaimed) From TDSDetails Where AssesseeNo=" + intAssesseeNo.ToString + " And AY='" + strAY.Replace("'", "''") + "' and TDSTCS='TCS'"
                lngTCSPaid = Val(Connect.Getsqlvalue(strsql, Nothing).ToString)
            End If
            ' The stored TDSTCS total is split into TDS and TCS, e.g. TDSTCS 15000 with TCS claims
            ' of 2000 gives TDS 13000 and TCS 2000.
            frmComputationDetails.sprComputationReport_Sheet1.Cells(22, 1).Value = Val(dtTaxDetails.Rows(0)("TDSTCS").ToString) - lngTCSPaid
            frmComputationDetails.sprComputationReport_Sheet1.Cells(23, 1).Value = lngTCSPaid
            frmComputationDetails.sprComputationReport_Sheet1.Cells(24, 1).Value = Val(dtTaxDetails.Rows(0)("AdvTaxPaid").ToString)
            ' Stored self-assessment tax is SAPaid plus the ITRUTaxDetails Amt sum plus
            ' TaxPaidBeforeSA, which mirrors column 2 of row 25. Each addition is rounded into the
            ' Long.
            lngTax = Val(dtTaxDetails.Rows(0)("SAPaid").ToString)
            strsql = "Select sum(Amt) from ITRUTaxDetails where AssesseeNo=" + intAssesseeNo.ToString + " and AY='" + strAY.Replace("'", "''") + "'"
            lngTax = lngTax + Val(Connect.Getsqlvalue(strsql, Nothing).ToString)
            lngTax = lngTax + Val(dtTaxDetails.Rows(0)("TaxPaidBeforeSA").ToString)
            frmComputationDetails.sprComputationReport_Sheet1.Cells(25, 1).Value = lngTax
            strsql = "Select Taxdue from ITRU where AssesseeNo=" + intAssesseeNo.ToString + " And AY='" + strAY.Replace("'", "''") + "'"
            ' Row 27 column 1 takes the tax due stored in the ITRU table for this assessee and AY.
            frmComputationDetails.sprComputationReport_Sheet1.Cells(27, 1).Value = Val(Connect.Getsqlvalue(strsql, Nothing).ToString)
        End If

        ' When column 1 minus column 2 is under 20, column 2 is overwritten with column 1, so the
        ' loop below no longer flags that row. E.g. 1000 against 990 gives 10, and column 2
        ' becomes 1000. A negative difference also qualifies, e.g. 500 against 900 gives -400, and
        ' column 2 becomes 500.
        If Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(27, 1).Value) - Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(27, 2).Value) < 20 Then frmComputationDetails.sprComputationReport_Sheet1.Cells(27, 2).Value = Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(27, 1).Value)
        ' Column 1 of row 28 is not written in this method, so this test uses whatever that cell
        ' already holds.
        If Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(28, 1).Value) - Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(28, 2).Value) < 20 Then frmComputationDetails.sprComputationReport_Sheet1.Cells(28, 2).Value = Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(28, 1).Value)

        b = False
        ' Only rows up to NonEmptyRowCount are checked, and a matching row's colour is left
        ' unchanged.
        For k = 0 To frmComputationDetails.sprComputationReport_Sheet1.NonEmptyRowCount - 1
            ' Total income (row 17) gets a tolerance of 20 either way, so a difference of exactly
            ' 20 is not flagged. Every other row is flagged on any inequality.
            If k = 17 Then
                If Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(17, 2).Value) - Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(17, 1).Value) > 20 Then
                    frmComputationDetails.sprComputationReport_Sheet1.Rows(k).BackColor = Color.Red
                    b = True
                ElseIf Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(17, 1).Value) - Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(17, 2).Value) > 20 Then
                    frmComputationDetails.sprComputationReport_Sheet1.Rows(k).BackColor = Color.Red
                    b = True
                End If
            Else
                If Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(k, 1).Value) <> Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(k, 2).Value) Then
                    frmComputationDetails.sprComputationReport_Sheet1.Rows(k).BackColor = Color.Red
                    b = True
                End If
            End If
        Next
        ' The message always states exempt income. It adds the Form 10E reminder only when
        ' txtRelief89, which FillTaxDetails fills, is positive.
        frmComputationDetails.lblOthMsg.Text = "Total Exempt Income Rs. " & Val(txtExemptOth.Text).ToString & vbCrLf
        If Val(txtRelief89.Text) > 0 Then
            frmComputationDetails.lblOthMsg.Text = frmComputationDetails.lblOthMsg.Text & "The assessee has claimed relief u/s 89(1), so don't forget to furnishing the Form 10E online."
        End If
    End Sub
End Class
