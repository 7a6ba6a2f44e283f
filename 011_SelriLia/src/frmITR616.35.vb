' Fills a two-column comparison sheet on frmComputationDetails. Column 2 takes the figures
' computed on this form, with fallbacks to the business and capital-gain set-off grids when a text
' box reads zero. Column 1 takes the figures stored in the first row of dtTaxDetails, plus a TCS
' total queried from TDSDetails. After both columns are filled, small gaps in the payable and
' refund rows are closed, and rows where the columns still disagree are painted red.
Imports System.Math
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread.Model
Imports FarPoint.Win
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Word
Imports System.Drawing.Printing
Imports OpenQA.Selenium.Firefox
Imports OpenQA.Selenium.Chrome

Partial Public Class frmITR616
    Inherits Form

    ''' <summary>
    ''' Column index 2 holds this form's values and column index 1 holds the stored values. Sheet
    ''' rows are fixed slots: row 1 house property, rows 2 to 4 business, rows 5 to 9 capital gains,
    ''' and rows 10 to 28 the remaining totals and tax figures. Row 19 is never written.
    ''' </summary>
    Private Sub ComputationDetails()
        frmComputationDetails.lblName.Text = Trim(txtAssesseeName.Text)
        frmComputationDetails.Show()
        frmComputationDetails.BringToFront()

        ' Val returns 0 for empty or non-numeric text, so a blank txtHPIncome falls back to
        ' txtHousePropIncome.
        If Val(txtHPIncome.Text) = 0 Then
            frmComputationDetails.sprComputationReport_Sheet1.Cells(1, 2).Value = Val(txtHousePropIncome.Text)
        Else
            frmComputationDetails.sprComputationReport_Sheet1.Cells(1, 2).Value = Val(txtHPIncome.Text)
        End If

        'Profit and gains from business
        If Val(txtPGFromBusiness.Text) = 0 Then
            ' Row 65, column 5 of the business schedule decides the source. When it is zero or
            ' more it is used directly. When it is negative, the set-off grid's row 7, column 3 is
            ' negated instead, so a set-off cell of 5000 gives -5000 in row 2.
            If Val(sprSchBP_Sheet1.Cells(65, 5).Value) >= 0 Then
                frmComputationDetails.sprComputationReport_Sheet1.Cells(2, 2).Value = Val(sprSchBP_Sheet1.Cells(65, 5).Value)
            Else
                frmComputationDetails.sprComputationReport_Sheet1.Cells(2, 2).Value = -Val(sprBPSetOff_Sheet1.Cells(7, 3).Value)
            End If
        Else
            frmComputationDetails.sprComputationReport_Sheet1.Cells(2, 2).Value = Val(txtPGFromBusiness.Text)
        End If
        'Profit from speculative business
        If Val(txtPFFromSpeculativeBusiness.Text) = 0 Then
            ' The sign of the same business-schedule cell also selects the speculative figure. A
            ' negative business result takes the set-off grid's row 4, column 4; otherwise it
            ' takes the schedule's row 70, column 5.
            If Val(sprSchBP_Sheet1.Cells(65, 5).Value) < 0 Then
                frmComputationDetails.sprComputationReport_Sheet1.Cells(3, 2).Value = Val(sprBPSetOff_Sheet1.Cells(4, 4).Value)
            Else
                frmComputationDetails.sprComputationReport_Sheet1.Cells(3, 2).Value = Val(sprSchBP_Sheet1.Cells(70, 5).Value)
            End If
        Else
            frmComputationDetails.sprComputationReport_Sheet1.Cells(3, 2).Value = Val(txtPFFromSpeculativeBusiness.Text)
        End If
        'Profit from specified business
        If Val(txtPFFromSpecifiedBusiness.Text) = 0 Then
            ' Specified business follows the same rule, using set-off row 5, column 4 or schedule
            ' row 77, column 5.
            If Val(sprSchBP_Sheet1.Cells(65, 5).Value) < 0 Then
                frmComputationDetails.sprComputationReport_Sheet1.Cells(4, 2).Value = Val(sprBPSetOff_Sheet1.Cells(5, 4).Value)
            Else
                frmComputationDetails.sprComputationReport_Sheet1.Cells(4, 2).Value = Val(sprSchBP_Sheet1.Cells(77, 5).Value)
            End If
        Else
            frmComputationDetails.sprComputationReport_Sheet1.Cells(4, 2).Value = Val(txtPFFromSpecifiedBusiness.Text)
        End If


        ' Rows 5 to 9 each fall back to the negated value in row 7 of the capital-gain set-off
        ' grid, with columns 3 to 7 matching sheet rows 5 to 9 in order.
        If Val(txtSTCG15Per.Text) = 0 Then
            frmComputationDetails.sprComputationReport_Sheet1.Cells(5, 2).Value = -Val(sprCGSetOffLOsses_Sheet1.Cells(7, 3).Value)
        Else
            frmComputationDetails.sprComputationReport_Sheet1.Cells(5, 2).Value = Val(txtSTCG15Per.Text)
        End If

        If Val(txtSTCG30Per.Text) = 0 Then
            frmComputationDetails.sprComputationReport_Sheet1.Cells(6, 2).Value = -Val(sprCGSetOffLOsses_Sheet1.Cells(7, 4).Value)
        Else
            frmComputationDetails.sprComputationReport_Sheet1.Cells(6, 2).Value = Val(txtSTCG30Per.Text)
        End If

        If Val(txtSTGCAppRate.Text) = 0 Then
            frmComputationDetails.sprComputationReport_Sheet1.Cells(7, 2).Value = -Val(sprCGSetOffLOsses_Sheet1.Cells(7, 5).Value)
        Else
            frmComputationDetails.sprComputationReport_Sheet1.Cells(7, 2).Value = Val(txtSTGCAppRate.Text)
        End If

        If Val(txtLTCG15Per.Text) = 0 Then
            frmComputationDetails.sprComputationReport_Sheet1.Cells(8, 2).Value = -Val(sprCGSetOffLOsses_Sheet1.Cells(7, 6).Value)
        Else
            frmComputationDetails.sprComputationReport_Sheet1.Cells(8, 2).Value = Val(txtLTCG15Per.Text)
        End If
        If Val(txtLTCG20Per.Text) = 0 Then
            frmComputationDetails.sprComputationReport_Sheet1.Cells(9, 2).Value = -Val(sprCGSetOffLOsses_Sheet1.Cells(7, 7).Value)
        Else
            frmComputationDetails.sprComputationReport_Sheet1.Cells(9, 2).Value = Val(txtLTCG20Per.Text)
        End If

        ' Rows 10 to 28 (except 19) copy the computed text boxes with no fallback, so a blank box
        ' shows as 0.
        frmComputationDetails.sprComputationReport_Sheet1.Cells(10, 2).Value = Val(txtOtherIncome.Text)
        frmComputationDetails.sprComputationReport_Sheet1.Cells(11, 2).Value = Val(txtIncSplRate.Text)
        frmComputationDetails.sprComputationReport_Sheet1.Cells(12, 2).Value = Val(txtRaceHorseIncome.Text)
        frmComputationDetails.sprComputationReport_Sheet1.Cells(13, 2).Value = Val(txtLossesOfCurrentYear.Text)
        frmComputationDetails.sprComputationReport_Sheet1.Cells(14, 2).Value = Val(txtGrossTotalIncome.Text)
        frmComputationDetails.sprComputationReport_Sheet1.Cells(15, 2).Value = Val(txtSplIncome.Text)
        frmComputationDetails.sprComputationReport_Sheet1.Cells(16, 2).Value = Val(txtDeductionChapVIA.Text)
        frmComputationDetails.sprComputationReport_Sheet1.Cells(17, 2).Value = Val(txtBalanceTotalIncome.Text)
        frmComputationDetails.sprComputationReport_Sheet1.Cells(18, 2).Value = Val(txtAgriIncome.Text)
        frmComputationDetails.sprComputationReport_Sheet1.Cells(20, 2).Value = Val(txtLossesOfCrYear.Text)
        frmComputationDetails.sprComputationReport_Sheet1.Cells(21, 2).Value = Val(txtNetTaxLiability.Text)
        frmComputationDetails.sprComputationReport_Sheet1.Cells(22, 2).Value = Val(txtTDSPaid.Text)
        frmComputationDetails.sprComputationReport_Sheet1.Cells(23, 2).Value = Val(txtTCSPaid.Text)
        frmComputationDetails.sprComputationReport_Sheet1.Cells(24, 2).Value = Val(txtAdvTaxPaid.Text)

        frmComputationDetails.sprComputationReport_Sheet1.Cells(25, 2).Value = Val(txtSATaxPaid.Text)
        frmComputationDetails.sprComputationReport_Sheet1.Cells(26, 2).Value = Val(txtTotalTaxesPaid.Text)

        frmComputationDetails.sprComputationReport_Sheet1.Cells(27, 2).Value = Val(txtTaxPayable.Text)
        frmComputationDetails.sprComputationReport_Sheet1.Cells(28, 2).Value = Val(txtRefund.Text)

        ' Column 1 is only written when at least one stored row exists, and only the first row is
        ' read. Each DBNull field is turned into 0 before Val.
        If dtTaxDetails.Rows.Count > 0 Then
            Dim lngTotalTaxesPaid As Long = 0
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
            ' Row 10 is first set to OthIncome, and then ClubbingIncome is added to it, so the
            ' stored side compares other income and clubbing income together.
            frmComputationDetails.sprComputationReport_Sheet1.Cells(10, 1).Value = Val(IIf(IsDBNull(dtTaxDetails.Rows(0).Item("OthIncome")), 0, dtTaxDetails.Rows(0).Item("OthIncome")))
            'Clubbing Income
            frmComputationDetails.sprComputationReport_Sheet1.Cells(10, 1).Value = Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(10, 1).Value) + Val(IIf(IsDBNull(dtTaxDetails.Rows(0).Item("ClubbingIncome")), 0, dtTaxDetails.Rows(0).Item("ClubbingIncome")))
            ' Rows 11 and 20 take their stored-side values from this form's own text boxes, so
            ' those rows always match column 2.
            frmComputationDetails.sprComputationReport_Sheet1.Cells(11, 1).Value = Val(txtIncSplRate.Text)
            frmComputationDetails.sprComputationReport_Sheet1.Cells(12, 1).Value = Val(IIf(IsDBNull(dtTaxDetails.Rows(0).Item("RaceHorsesProfit")), 0, dtTaxDetails.Rows(0).Item("RaceHorsesProfit")))

            frmComputationDetails.sprComputationReport_Sheet1.Cells(16, 1).Value = Val(IIf(IsDBNull(dtTaxDetails.Rows(0).Item("DeductibleAmtTotal")), 0, dtTaxDetails.Rows(0).Item("DeductibleAmtTotal")))
            ' ToString turns a DBNull field into an empty string, which Val reads as 0. Row 17 is
            ' the sum of income and long-term gains after set-off.
            frmComputationDetails.sprComputationReport_Sheet1.Cells(17, 1).Value = Val(dtTaxDetails.Rows(0).Item("IncomeAfterSetOff").ToString) + Val(dtTaxDetails.Rows(0).Item("LTCGAfterSetOff").ToString)

            frmComputationDetails.sprComputationReport_Sheet1.Cells(18, 1).Value = Val(IIf(IsDBNull(dtTaxDetails.Rows(0).Item("AgriIncome")), 0, dtTaxDetails.Rows(0).Item("AgriIncome")))
            frmComputationDetails.sprComputationReport_Sheet1.Cells(20, 1).Value = Val(txtLossesOfCrYear.Text)
            frmComputationDetails.sprComputationReport_Sheet1.Cells(21, 1).Value = Val(IIf(IsDBNull(dtTaxDetails.Rows(0).Item("TaxAftRelief")), 0, dtTaxDetails.Rows(0).Item("TaxAftRelief")))
            Dim lngTCSPaid As Long = 0
            ' The assessee number is numeric, and the assessment year has backslashes and single
            ' quotes doubled before it is placed in the quoted literal. Only TCS entries are
            ' summed.
            strsql = "Select sum(AmountClaimed) From TDSDetails Where AssesseeNo=" & intAssesseeNo.ToString & " And AY='" & Replace(Replace(strAY, "\", "\\"), "'", "''") & "' and TDSTCS='TCS'"
            ' The query runs once for the DBNull test and again for the value. A SUM over no
            ' matching rows comes back as DBNull, which is turned into 0.
            lngTCSPaid = IIf(IsDBNull(Getsqlvalue(strsql, Nothing)) = True, 0, Val(Getsqlvalue(strsql, Nothing)))
            ' The stored TDSTCS figure combines both kinds, so the TCS part is moved to row 23.
            ' For example, TDSTCS 12000 with TCS 2000 gives row 22 = 10000 and row 23 = 2000.
            frmComputationDetails.sprComputationReport_Sheet1.Cells(22, 1).Value = Val(IIf(IsDBNull(dtTaxDetails.Rows(0).Item("TDSTCS")), 0, dtTaxDetails.Rows(0).Item("TDSTCS"))) - lngTCSPaid
            frmComputationDetails.sprComputationReport_Sheet1.Cells(23, 1).Value = lngTCSPaid
            frmComputationDetails.sprComputationReport_Sheet1.Cells(24, 1).Value = Val(IIf(IsDBNull(dtTaxDetails.Rows(0).Item("AdvTaxPaid")), 0, dtTaxDetails.Rows(0).Item("AdvTaxPaid")))
            ' Row 25 adds self-assessment tax to tax paid before self-assessment. The second value
            ' goes through ToString, so a missing value adds 0.
            lngTotalTaxesPaid = CLng(Val(IIf(IsDBNull(dtTaxDetails.Rows(0).Item("SAPaid")), 0, dtTaxDetails.Rows(0).Item("SAPaid"))))
            lngTotalTaxesPaid = lngTotalTaxesPaid + IIf(IsDBNull(dtTaxDetails.Rows(0).Item("TaxPaidBeforeSA").ToString), 0, Val(dtTaxDetails.Rows(0).Item("TaxPaidBeforeSA").ToString))
            frmComputationDetails.sprComputationReport_Sheet1.Cells(25, 1).Value = lngTotalTaxesPaid

            Dim dblTaxOrRefund As Double = 0
            ' The sign of TaxOrRefund decides which row gets it. For example, 4500 gives row 27 =
            ' 4500 and row 28 = 0. A value of -3500 gives row 27 = 0 and row 28 = -3500, keeping
            ' its sign. A value of 0 gives zero in both rows.
            dblTaxOrRefund = Val(IIf(IsDBNull(dtTaxDetails.Rows(0).Item("TaxOrRefund")), 0, dtTaxDetails.Rows(0).Item("TaxOrRefund")))

            frmComputationDetails.sprComputationReport_Sheet1.Cells(27, 1).Value = IIf(dblTaxOrRefund >= 0, dblTaxOrRefund, 0)
            frmComputationDetails.sprComputationReport_Sheet1.Cells(28, 1).Value = IIf(dblTaxOrRefund <= 0, dblTaxOrRefund, 0)

        End If

        ' Whenever stored minus computed is below 10, the computed payable is overwritten with the
        ' stored one. A negative difference also counts as below 10. So stored 4500 replaces both
        ' a computed 4495 (difference 5) and a computed 4600 (difference -100); only a computed
        ' value 10 or more below the stored one survives.
        If Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(27, 1).Value) - Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(27, 2).Value) < 10 Then
            frmComputationDetails.sprComputationReport_Sheet1.Cells(27, 2).Value = Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(27, 1).Value)
        End If

        ' The refund row uses the same rule. Here the stored refund is negative, so a stored -3500
        ' against a computed 3500 gives a difference of -7000, and -3500 is copied into column 2.
        If Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(28, 1).Value) - Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(28, 2).Value) < 10 Then
            frmComputationDetails.sprComputationReport_Sheet1.Cells(28, 2).Value = Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(28, 1).Value)
        End If

        Dim blnflag As Boolean = False
        ' Only rows up to NonEmptyRowCount are checked. This loop only ever sets rows to red; it
        ' never resets a row's color.
        For i As Int16 = 0 To frmComputationDetails.sprComputationReport_Sheet1.NonEmptyRowCount - 1
            ' Row 17 allows a gap of up to 20 in either direction. Stored 100000 against computed
            ' 100015 is not flagged, while 100025, or 99975, turns the row red.
            If i = 17 Then
                If Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(17, 2).Value) - Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(17, 1).Value) > 20 Then
                    frmComputationDetails.sprComputationReport_Sheet1.Rows(i).BackColor = Color.Red
                    blnflag = True
                ElseIf Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(17, 1).Value) - Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(17, 2).Value) > 20 Then
                    frmComputationDetails.sprComputationReport_Sheet1.Rows(i).BackColor = Color.Red
                    blnflag = True
                End If
            Else
                ' Every other row must match exactly after Val. Because Val reads an empty cell as
                ' 0, a blank cell and a zero cell count as equal.
                If Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(i, 1).Value) <> Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(i, 2).Value) Then
                    frmComputationDetails.sprComputationReport_Sheet1.Rows(i).BackColor = Color.Red
                    blnflag = True
                End If
            End If
        Next
    End Sub


End Class
