' Builds a comparison report on frmComputationDetails. Column 2 of its sheet gets the figures now
' on this form, taken from text boxes or, when a box evaluates to zero, from cells of the schedule
' and set-off grids. Column 1 gets the figures held in the first row of dtTaxDetails, plus a TCS
' total read from the TDSDetails table. Column 2 is filled first, column 1 next, and only then are
' the two compared, so the comparison sees this call's values. Rows whose columns differ are
' painted red, with tolerances for rows 17, 27 and 28.
Imports SelriLia.Connect
Imports SelriLia.TPITRMod1
Imports System.Data.OleDb
Imports System.Math
Imports System.Xml.XPath
Imports System.Xml.Serialization
Imports SelriLia.TPITRMod1.UtilFunc
Imports Microsoft.Office.Interop
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared


Partial Public Class frmITR6
    Inherits System.Windows.Forms.Form

#Region "Computation Details"
    ''' <summary>
    ''' Shows and raises the report form before writing into it. Cells are filled by fixed row
    ''' index, so row N of column 2 and row N of column 1 must describe the same figure for the red
    ''' highlighting to mean anything.
    ''' </summary>
    Private Sub ComputationDetails()
        frmComputationDetails.Show()
        frmComputationDetails.BringToFront()
        'To display housing property figure
        If Val(txtHPIncome.Text) = 0 Then
            frmComputationDetails.sprComputationReport_Sheet1.Cells(1, 2).Value = Val(txtHousePropIncome.Text)
        Else
            frmComputationDetails.sprComputationReport_Sheet1.Cells(1, 2).Value = Val(txtHPIncome.Text)
        End If
        'To display business figure
        If Val(txtPGFromBusiness.Text) = 0 Then
            ' With no business figure typed, the sign of schedule cell (62,5) picks the source. A
            ' non-negative value is shown as is, and a negative one is replaced by the negated
            ' set-off cell (7,3); e.g. a set-off value of 1500 shows as -1500.
            If Val(sprSchBP_Sheet1.Cells(62, 5).Value) >= 0 Then
                frmComputationDetails.sprComputationReport_Sheet1.Cells(2, 2).Value = Val(sprSchBP_Sheet1.Cells(62, 5).Value)
            Else
                frmComputationDetails.sprComputationReport_Sheet1.Cells(2, 2).Value = -Val(sprBPSetOff_Sheet1.Cells(7, 3).Value)
            End If
        Else
            frmComputationDetails.sprComputationReport_Sheet1.Cells(2, 2).Value = Val(txtPGFromBusiness.Text)
        End If
        'To display speculative business
        If Val(txtPFFromSpeculativeBusiness.Text) = 0 Then
            ' Uses the same sign test on schedule cell (62,5) as the business row. When it is
            ' negative, the speculative figure comes from set-off cell (4,4); otherwise it comes
            ' from schedule cell (67,5).
            If Val(sprSchBP_Sheet1.Cells(62, 5).Value) < 0 Then
                frmComputationDetails.sprComputationReport_Sheet1.Cells(3, 2).Value = Val(sprBPSetOff_Sheet1.Cells(4, 4).Value)
            Else
                frmComputationDetails.sprComputationReport_Sheet1.Cells(3, 2).Value = Val(sprSchBP_Sheet1.Cells(67, 5).Value)
            End If
        Else
            frmComputationDetails.sprComputationReport_Sheet1.Cells(3, 2).Value = Val(txtPFFromSpeculativeBusiness.Text)
        End If
        'To display Specified business
        If Val(txtPFFromSpecifiedBusiness.Text) = 0 Then
            ' Mirrors the speculative row: a negative (62,5) reads set-off cell (5,4), otherwise
            ' schedule cell (74,5).
            If Val(sprSchBP_Sheet1.Cells(62, 5).Value) < 0 Then
                frmComputationDetails.sprComputationReport_Sheet1.Cells(4, 2).Value = Val(sprBPSetOff_Sheet1.Cells(5, 4).Value)
            Else
                frmComputationDetails.sprComputationReport_Sheet1.Cells(4, 2).Value = Val(sprSchBP_Sheet1.Cells(74, 5).Value)
            End If
        Else
            frmComputationDetails.sprComputationReport_Sheet1.Cells(4, 2).Value = Val(txtPFFromSpecifiedBusiness.Text)
        End If
        'To display Short Term Capital Gain@15% 
        If Val(txtSTCG15Per.Text) = 0 Then
            ' Each capital gain row from 5 to 9 falls back to the negated value in row 7 of the
            ' capital gain set-off grid, moving one column right per report row (columns 3 to 7);
            ' e.g. 4000 in cell (7,3) shows as -4000 in report row 5.
            frmComputationDetails.sprComputationReport_Sheet1.Cells(5, 2).Value = -Val(sprCGSetOffLOsses_Sheet1.Cells(7, 3).Value)
        Else
            frmComputationDetails.sprComputationReport_Sheet1.Cells(5, 2).Value = Val(txtSTCG15Per.Text)
        End If
        'To display Short Term Capital Gain@30% 
        If Val(txtSTCG30Per.Text) = 0 Then
            frmComputationDetails.sprComputationReport_Sheet1.Cells(6, 2).Value = -Val(sprCGSetOffLOsses_Sheet1.Cells(7, 4).Value)
        Else
            frmComputationDetails.sprComputationReport_Sheet1.Cells(6, 2).Value = Val(txtSTCG30Per.Text)
        End If
        'To display Short Term Capital Gain as per Applicable Rate
        If Val(txtSTGCAppRate.Text) = 0 Then
            frmComputationDetails.sprComputationReport_Sheet1.Cells(7, 2).Value = -Val(sprCGSetOffLOsses_Sheet1.Cells(7, 5).Value)
        Else
            frmComputationDetails.sprComputationReport_Sheet1.Cells(7, 2).Value = Val(txtSTGCAppRate.Text)
        End If
        'To display Long Term Capital Gain@15% 
        If Val(txtLTCG15Per.Text) = 0 Then
            frmComputationDetails.sprComputationReport_Sheet1.Cells(8, 2).Value = -Val(sprCGSetOffLOsses_Sheet1.Cells(7, 6).Value)
        Else
            frmComputationDetails.sprComputationReport_Sheet1.Cells(8, 2).Value = Val(txtLTCG15Per.Text)
        End If
        'To display Long Term Capital Gain@20% 
        If Val(txtLTCG20Per.Text) = 0 Then
            frmComputationDetails.sprComputationReport_Sheet1.Cells(9, 2).Value = -Val(sprCGSetOffLOsses_Sheet1.Cells(7, 7).Value)
        Else
            frmComputationDetails.sprComputationReport_Sheet1.Cells(9, 2).Value = Val(txtLTCG20Per.Text)
        End If
        'To display Other Income 
        frmComputationDetails.sprComputationReport_Sheet1.Cells(10, 2).Value = Val(txtOtherIncome.Text)
        'To display Income chargeable at special rates
        frmComputationDetails.sprComputationReport_Sheet1.Cells(11, 2).Value = Val(txtIncSplRate.Text)
        'Income from race horse 
        frmComputationDetails.sprComputationReport_Sheet1.Cells(12, 2).Value = Val(txtRaceHorseIncome.Text)
        'To display set off of losses of current year with current year income
        frmComputationDetails.sprComputationReport_Sheet1.Cells(13, 2).Value = Val(txtLossesOfCurrentYear.Text)
        'To display Gross total income
        frmComputationDetails.sprComputationReport_Sheet1.Cells(14, 2).Value = Val(txtGrossTotalIncome.Text)
        'To display Multiple lottery, races and games
        frmComputationDetails.sprComputationReport_Sheet1.Cells(15, 2).Value = Val(txtSplIncome.Text)
        'To display Deduction under Chapter VI-A
        frmComputationDetails.sprComputationReport_Sheet1.Cells(16, 2).Value = Val(txtDeductionChapVIA.Text)
        'To display Balance total income
        frmComputationDetails.sprComputationReport_Sheet1.Cells(17, 2).Value = Val(txtBalanceTotalIncome.Text)
        'To display agriculture income
        frmComputationDetails.sprComputationReport_Sheet1.Cells(18, 2).Value = Val(txtAgriIncome.Text)
        'Losses of Current year carry forward
        frmComputationDetails.sprComputationReport_Sheet1.Cells(20, 2).Value = Val(txtLossesOfCrYear.Text)
        'To display Tax on total income
        frmComputationDetails.sprComputationReport_Sheet1.Cells(21, 2).Value = Val(txtNetTaxLiability.Text)
        'To display Tax TDS 
        frmComputationDetails.sprComputationReport_Sheet1.Cells(22, 2).Value = Val(txtTDSPaid.Text)
        'To display Tax TCS
        frmComputationDetails.sprComputationReport_Sheet1.Cells(23, 2).Value = Val(txtTCSPaid.Text)
        'To display Advance Tax
        frmComputationDetails.sprComputationReport_Sheet1.Cells(24, 2).Value = Val(txtAdvTaxPaid.Text)
        'To display SA Tax
        frmComputationDetails.sprComputationReport_Sheet1.Cells(25, 2).Value = Val(txtSATaxPaid.Text)
        'Total Taxes Paid
        frmComputationDetails.sprComputationReport_Sheet1.Cells(26, 2).Value = Val(txtTotalTaxesPaid.Text)
        'To display Tax Payable
        frmComputationDetails.sprComputationReport_Sheet1.Cells(27, 2).Value = Val(txtTaxPayable.Text)
        'To display Refund
        frmComputationDetails.sprComputationReport_Sheet1.Cells(28, 2).Value = Val(txtRefund.Text)

        Dim shtRowCount As Short
        Dim ColorCheck As Boolean
        ' Holds the self-assessment figure for report row 25, built as SAPaid plus
        ' TaxPaidBeforeSA; being a Long, the sum is rounded to a whole number on assignment.
        Dim lngITRSA As Long
        ' Holds the TCS total from TDSDetails, used to split the stored TDSTCS figure into
        ' separate TDS and TCS rows.
        Dim lngITTCS As Long
        ' Holds the stored TaxOrRefund value, whose sign decides whether it lands in the payable
        ' row or the refund row.
        Dim dblTaxDif As Double

        ' Column 1 is written only when dtTaxDetails has a row. Without one, column 1 keeps
        ' whatever the sheet already held, and the comparison below still runs against it.
        If dtTaxDetails.Rows.Count > 0 Then

            lngITRSA = 0
            ' Fields are read only from row 0 of dtTaxDetails, and each one guarded by IsDBNull
            ' shows as 0 when its column is null.
            frmComputationDetails.sprComputationReport_Sheet1.Cells(0, 1).Value = Val(IIf(IsDBNull(dtTaxDetails.Rows(0)("SalIncome")), 0, dtTaxDetails.Rows(0)("SalIncome")))
            frmComputationDetails.sprComputationReport_Sheet1.Cells(1, 1).Value = Val(IIf(IsDBNull(dtTaxDetails.Rows(0)("HPIncome")), 0, dtTaxDetails.Rows(0)("HPIncome")))
            ' A negative stored house property figure is clamped to 0 in column 1, while column 2
            ' keeps any sign, so a negative figure typed on this form makes the row differ.
            If Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(1, 1).Value) < 0 Then
                frmComputationDetails.sprComputationReport_Sheet1.Cells(1, 1).Value = 0
            End If
            frmComputationDetails.sprComputationReport_Sheet1.Cells(2, 1).Value = Val(IIf(IsDBNull(dtTaxDetails.Rows(0)("BussIncome")), 0, dtTaxDetails.Rows(0)("BussIncome")))
            frmComputationDetails.sprComputationReport_Sheet1.Cells(3, 1).Value = Val(IIf(IsDBNull(dtTaxDetails.Rows(0)("SpeculationProfit")), 0, dtTaxDetails.Rows(0)("SpeculationProfit")))
            frmComputationDetails.sprComputationReport_Sheet1.Cells(4, 1).Value = Val(IIf(IsDBNull(dtTaxDetails.Rows(0)("SpecifiedProfit")), 0, dtTaxDetails.Rows(0)("SpecifiedProfit")))
            frmComputationDetails.sprComputationReport_Sheet1.Cells(5, 1).Value = Val(IIf(IsDBNull(dtTaxDetails.Rows(0)("STCG111A")), 0, dtTaxDetails.Rows(0)("STCG111A")))
            frmComputationDetails.sprComputationReport_Sheet1.Cells(6, 1).Value = Val(IIf(IsDBNull(dtTaxDetails.Rows(0)("STCG30")), 0, dtTaxDetails.Rows(0)("STCG30")))
            frmComputationDetails.sprComputationReport_Sheet1.Cells(7, 1).Value = Val(IIf(IsDBNull(dtTaxDetails.Rows(0)("STCGOther")), 0, dtTaxDetails.Rows(0)("STCGOther")))
            frmComputationDetails.sprComputationReport_Sheet1.Cells(8, 1).Value = Val(IIf(IsDBNull(dtTaxDetails.Rows(0)("LTCG10")), 0, dtTaxDetails.Rows(0)("LTCG10")))
            frmComputationDetails.sprComputationReport_Sheet1.Cells(9, 1).Value = Val(IIf(IsDBNull(dtTaxDetails.Rows(0)("LTCG20")), 0, dtTaxDetails.Rows(0)("LTCG20")))
            frmComputationDetails.sprComputationReport_Sheet1.Cells(10, 1).Value = Val(IIf(IsDBNull(dtTaxDetails.Rows(0)("OthIncome")), 0, dtTaxDetails.Rows(0)("OthIncome")))
            ' Column 1's other-income row is the sum of OthIncome and ClubbingIncome; e.g. 8000
            ' and 2000 give 10000, which is compared against txtOtherIncome alone.
            frmComputationDetails.sprComputationReport_Sheet1.Cells(10, 1).Value = Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(10, 1).Value) + Val(IIf(IsDBNull(dtTaxDetails.Rows(0)("ClubbingIncome")), 0, dtTaxDetails.Rows(0)("ClubbingIncome")))
            frmComputationDetails.sprComputationReport_Sheet1.Cells(12, 1).Value = Val(IIf(IsDBNull(dtTaxDetails.Rows(0)("RaceHorsesProfit")), 0, dtTaxDetails.Rows(0)("RaceHorsesProfit")))
            frmComputationDetails.sprComputationReport_Sheet1.Cells(16, 1).Value = Val(IIf(IsDBNull(dtTaxDetails.Rows(0)("DeductibleAmtTotal")), 0, dtTaxDetails.Rows(0)("DeductibleAmtTotal")))
            ' Balance total income in column 1 adds IncomeAfterSetOff and LTCGAfterSetOff. This
            ' row is later compared with a tolerance of 20 instead of exact equality.
            frmComputationDetails.sprComputationReport_Sheet1.Cells(17, 1).Value = Val(dtTaxDetails.Rows(0)("IncomeAfterSetOff").ToString) + Val(dtTaxDetails.Rows(0)("LTCGAfterSetOff").ToString)
            frmComputationDetails.sprComputationReport_Sheet1.Cells(18, 1).Value = Val(IIf(IsDBNull(dtTaxDetails.Rows(0)("AgriIncome")), 0, dtTaxDetails.Rows(0)("AgriIncome")))
            ' Column 1 takes txtLossesOfCrYear, the same source as column 2, so row 20 always
            ' matches and is never flagged.
            frmComputationDetails.sprComputationReport_Sheet1.Cells(20, 1).Value = Val(txtLossesOfCrYear.Text)
            frmComputationDetails.sprComputationReport_Sheet1.Cells(21, 1).Value = Val(IIf(IsDBNull(dtTaxDetails.Rows(0)("TaxAftRelief")), 0, dtTaxDetails.Rows(0)("TaxAftRelief")))
            lngITTCS = 0
            ' Sums the claimed amounts of the TDSDetails rows marked TCS for the current assessee
            ' number and assessment year; the next line maps a null sum to 0.
            strsql = "Select sum(AmountClaimed) From TDSDetails Where AssesseeNo=" & intAssesseeNo.ToString & " And AY='" & strAY & "' and TDSTCS='TCS'"
            'Get the TCS amount claimed
            lngITTCS = IIf(IsDBNull(Getsqlvalue(strsql, Nothing)), 0, Val(Getsqlvalue(strsql, Nothing)))
            ' Stored TDSTCS holds TDS and TCS together, and subtracting the queried TCS leaves the
            ' TDS part; e.g. TDSTCS 12000 with TCS 2000 gives 10000 here and 2000 in row 23.
            frmComputationDetails.sprComputationReport_Sheet1.Cells(22, 1).Value = Val(IIf(IsDBNull(dtTaxDetails.Rows(0)("TDSTCS")), 0, dtTaxDetails.Rows(0)("TDSTCS"))) - lngITTCS
            frmComputationDetails.sprComputationReport_Sheet1.Cells(23, 1).Value = lngITTCS
            frmComputationDetails.sprComputationReport_Sheet1.Cells(24, 1).Value = Val(IIf(IsDBNull(dtTaxDetails.Rows(0)("AdvTaxPaid")), 0, dtTaxDetails.Rows(0)("AdvTaxPaid")))
            lngITRSA = Val(IIf(IsDBNull(dtTaxDetails.Rows(0)("SAPaid")), 0, dtTaxDetails.Rows(0)("SAPaid")))
            ' Adds tax paid before self-assessment to SAPaid, so row 25 shows the combined amount;
            ' e.g. 3000 plus 500 gives 3500.
            lngITRSA = lngITRSA + IIf(IsDBNull(dtTaxDetails.Rows(0)("TaxPaidBeforeSA").ToString), 0, Val(dtTaxDetails.Rows(0)("TaxPaidBeforeSA").ToString))
            frmComputationDetails.sprComputationReport_Sheet1.Cells(25, 1).Value = lngITRSA

            dblTaxDif = 0
            ' TaxOrRefund is split by sign: a positive value goes to payable row 27, and a
            ' negative one stays negative in refund row 28. Zero writes 0 to both; e.g. -500 gives
            ' 0 in row 27 and -500 in row 28.
            dblTaxDif = Val(IIf(IsDBNull(dtTaxDetails.Rows(0)("TaxOrRefund")), 0, dtTaxDetails.Rows(0)("TaxOrRefund")))
            frmComputationDetails.sprComputationReport_Sheet1.Cells(27, 1).Value = IIf(dblTaxDif >= 0, dblTaxDif, 0)
            frmComputationDetails.sprComputationReport_Sheet1.Cells(28, 1).Value = IIf(dblTaxDif <= 0, dblTaxDif, 0)

        End If
        ' When column 1 exceeds column 2 by less than 10, column 2 is overwritten with column 1 so
        ' the row compares equal. For example, stored 1005 against form 1000 is a difference of 5,
        ' so column 2 becomes 1005 and the row is not flagged. A negative difference, where column
        ' 2 is larger, is also below 10 and snaps the same way.
        If Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(27, 1).Value) - Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(27, 2).Value) < 10 Then
            frmComputationDetails.sprComputationReport_Sheet1.Cells(27, 2).Value = Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(27, 1).Value)
        End If
        ' Applies the same snapping rule to refund row 28, using the same column 1 minus column 2
        ' difference.
        If Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(28, 1).Value) - Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(28, 2).Value) < 10 Then
            frmComputationDetails.sprComputationReport_Sheet1.Cells(28, 2).Value = Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(28, 1).Value)
        End If
        ' Records whether any row was painted red in this pass.
        ColorCheck = False
        ' Only rows up to the last non-empty one are checked, and this loop only ever paints rows
        ' red; it never clears a colour.
        For shtRowCount = 0 To frmComputationDetails.sprComputationReport_Sheet1.NonEmptyRowCount - 1
            If shtRowCount = 17 Then
                ' Row 17 is flagged only when the two columns differ by more than 20 in either
                ' direction; e.g. 100050 against 100030 is a gap of exactly 20 and is not flagged.
                If Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(17, 2).Value) - Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(17, 1).Value) > 20 Then
                    frmComputationDetails.sprComputationReport_Sheet1.Rows(shtRowCount).BackColor = Color.Red
                    ColorCheck = True
                ElseIf Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(17, 1).Value) - Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(17, 2).Value) > 20 Then
                    frmComputationDetails.sprComputationReport_Sheet1.Rows(shtRowCount).BackColor = Color.Red
                    ColorCheck = True
                End If
            Else
                ' Every other row needs exact equality after Val, so any difference, even of 1,
                ' turns the row red.
                If Not Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(shtRowCount, 1).Value) =
                Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(shtRowCount, 2).Value) Then
                    frmComputationDetails.sprComputationReport_Sheet1.Rows(shtRowCount).BackColor = Color.Red
                    ColorCheck = True
                End If
            End If
        Next
        ' Copies the trimmed assessee name to the report heading once all figures and colours are
        ' set.
        frmComputationDetails.lblName.Text = Trim(txtAssesseeName.Text)
    End Sub


#End Region

End Class
