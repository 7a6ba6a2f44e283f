' Builds a side-by-side check of the total income computation on the separate
' frmComputationDetails form. Column 2 of its report sheet gets the figures on this form. Each is
' read from a text box, or, when that box reads zero, from a second text box or from a cell of the
' business or capital gains schedule and set-off sheets. Column 1 gets the saved figures from the
' first row of dtTaxDetails, plus a TCS total queried from TDSDetails. Small gaps in the tax
' payable and refund rows are then absorbed, and rows where the two columns still disagree are
' coloured red.
#Region "Imports"

Imports System.Math
Imports System.Security.Cryptography
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Drawing.Bitmap

Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports FarPoint.Win.Spread.CellType
Imports System.Drawing
Imports Microsoft.Office.Interop
Imports System.Runtime.InteropServices
Imports Microsoft.Office.Interop.Word


#End Region

Partial Public Class frmITR416
    Inherits System.Windows.Forms.Form

#Region "Computation of Total income"

    ''' <summary>
    ''' Rows 0 to 28 of the report sheet are fixed slots, one per income or tax head, and both
    ''' columns use the same row for a head; row 19 is not written by this method.
    ''' </summary>
    Private Sub ComputationDetails()
        ' Trim only removes outer spaces, so a blank middle name still leaves two spaces between
        ' the first and last names.
        frmComputationDetails.lblName.Text = Trim(txtFirstName.Text + " " + txtMiddleName.Text + " " + txtLastName.Text)
        frmComputationDetails.Show()
        frmComputationDetails.BringToFront()
        frmComputationDetails.sprComputationReport_Sheet1.Cells(0, 2).Value = Val(txtSalIncome.Text)
        ' Most heads follow one pattern: the text box is used when Val reads it as non-zero, and a
        ' zero or non-numeric entry falls back to a second source.
        If Val(txtHPIncome.Text) = 0 Then
            frmComputationDetails.sprComputationReport_Sheet1.Cells(1, 2).Value = Val(txtHousePropIncome.Text)
        Else
            frmComputationDetails.sprComputationReport_Sheet1.Cells(1, 2).Value = Val(txtHPIncome.Text)
        End If
        If Val(txtPGFromBusiness.Text) = 0 Then
            ' The fallback set-off cell is negated; a value of 5000 in row 7, column 3 is written
            ' here as -5000.
            frmComputationDetails.sprComputationReport_Sheet1.Cells(2, 2).Value = Val(sprBPSetOff_Sheet1.Cells(7, 3).Value) * -1
        Else
            frmComputationDetails.sprComputationReport_Sheet1.Cells(2, 2).Value = Val(txtPGFromBusiness.Text)
        End If
        If Val(txtPFFromSpeculativeBusiness.Text) = 0 Then
            ' With no speculative entry, a positive business figure takes schedule row 69, column
            ' 5 as it is. Otherwise the set-off sheet value is used, unless that value is zero and
            ' the schedule value is negative. For example, set-off 0 with schedule -3000 gives
            ' -3000, but set-off 0 with schedule 2000 gives 0.
            If Val(txtPGFromBusiness.Text) > 0 Then
                frmComputationDetails.sprComputationReport_Sheet1.Cells(3, 2).Value = Val(sprSchBP_Sheet1.Cells(69, 5).Value)
            Else
                If Val(sprBPSetOff_Sheet1.Cells(4, 4).Value) = 0 And Val(sprSchBP_Sheet1.Cells(69, 5).Value) < 0 Then
                    frmComputationDetails.sprComputationReport_Sheet1.Cells(3, 2).Value = Val(sprSchBP_Sheet1.Cells(69, 5).Value)
                Else
                    frmComputationDetails.sprComputationReport_Sheet1.Cells(3, 2).Value = Val(sprBPSetOff_Sheet1.Cells(4, 4).Value)
                End If
            End If
        Else
            frmComputationDetails.sprComputationReport_Sheet1.Cells(3, 2).Value = Val(txtPFFromSpeculativeBusiness.Text)
        End If
        If Val(txtPFFromSpecifiedBusiness.Text) = 0 Then
            ' Specified business profit falls back to schedule row 76, column 5, with no sign
            ' change.
            frmComputationDetails.sprComputationReport_Sheet1.Cells(4, 2).Value = Val(sprSchBP_Sheet1.Cells(76, 5).Value)
        Else
            frmComputationDetails.sprComputationReport_Sheet1.Cells(4, 2).Value = Val(txtPFFromSpecifiedBusiness.Text)
        End If
        If Val(txtSTCG15Per.Text) = 0 Then
            ' The capital gains heads in rows 5 to 9 fall back to row 7 of the capital gains
            ' set-off sheet, columns 3 to 7 in the same order, and each one is negated.
            frmComputationDetails.sprComputationReport_Sheet1.Cells(5, 2).Value = -Val(sprCGSetOffLOsses_Sheet1.Cells(7, 3).Value)
        Else
            frmComputationDetails.sprComputationReport_Sheet1.Cells(5, 2).Value = Val(txtSTCG15Per.Text)
        End If
        If Val(txtSTCG30Per.Text) = 0 Then
            frmComputationDetails.sprComputationReport_Sheet1.Cells(6, 2).Value = -Val(sprCGSetOffLOsses_Sheet1.Cells(7, 4).Value)
        Else
            frmComputationDetails.sprComputationReport_Sheet1.Cells(6, 2).Value = Val(txtSTCG30Per.Text)
        End If
        If Val(txtSTCGAppRate.Text) = 0 Then
            frmComputationDetails.sprComputationReport_Sheet1.Cells(7, 2).Value = -Val(sprCGSetOffLOsses_Sheet1.Cells(7, 5).Value)
        Else
            frmComputationDetails.sprComputationReport_Sheet1.Cells(7, 2).Value = Val(txtSTCGAppRate.Text)
        End If
        If Val(txtLTCG10Per.Text) = 0 Then
            frmComputationDetails.sprComputationReport_Sheet1.Cells(8, 2).Value = -Val(sprCGSetOffLOsses_Sheet1.Cells(7, 6).Value)
        Else
            frmComputationDetails.sprComputationReport_Sheet1.Cells(8, 2).Value = Val(txtLTCG10Per.Text)
        End If
        If Val(txtLTCG20Per.Text) = 0 Then
            frmComputationDetails.sprComputationReport_Sheet1.Cells(9, 2).Value = -Val(sprCGSetOffLOsses_Sheet1.Cells(7, 7).Value)
        Else
            frmComputationDetails.sprComputationReport_Sheet1.Cells(9, 2).Value = Val(txtLTCG20Per.Text)
        End If

        If Val(txtOtherIncome.Text) = 0 Then
            ' Other income falls back to the income-from-other-sources box rather than a sheet
            ' cell.
            frmComputationDetails.sprComputationReport_Sheet1.Cells(10, 2).Value = Val(txtIncomeFrmOthSrc.Text)
        Else
            frmComputationDetails.sprComputationReport_Sheet1.Cells(10, 2).Value = Val(txtOtherIncome.Text)

        End If
        ' From here on, the column 2 rows copy their text boxes directly, with no fallback.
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

        ' Column 1 is filled only when saved details exist, and only from row 0. IsDBNull checks
        ' turn missing fields into 0 before Val is applied.
        If dtTaxDetails.Rows.Count > 0 Then
            Dim lngOther As Long = 0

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
            ' Row 10 in column 1 holds OthIncome plus ClubbingIncome, so it compares their sum
            ' against the single other-income figure in column 2.
            frmComputationDetails.sprComputationReport_Sheet1.Cells(10, 1).Value = Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(10, 1).Value) + Val(IIf(IsDBNull(dtTaxDetails.Rows(0).Item("ClubbingIncome")), 0, dtTaxDetails.Rows(0).Item("ClubbingIncome")))
            frmComputationDetails.sprComputationReport_Sheet1.Cells(11, 1).Value = Val(IIf(IsDBNull(dtTaxDetails.Rows(0).Item("CasualIncome")), 0, dtTaxDetails.Rows(0).Item("CasualIncome")))
            frmComputationDetails.sprComputationReport_Sheet1.Cells(12, 1).Value = Val(IIf(IsDBNull(dtTaxDetails.Rows(0).Item("RaceHorsesProfit")), 0, dtTaxDetails.Rows(0).Item("RaceHorsesProfit")))
            frmComputationDetails.sprComputationReport_Sheet1.Cells(16, 1).Value = Val(IIf(IsDBNull(dtTaxDetails.Rows(0).Item("DeductibleAmtTotal")), 0, dtTaxDetails.Rows(0).Item("DeductibleAmtTotal")))
            ' The balance total income row in column 1 is the sum of the income after set-off and
            ' the LTCG after set-off.
            frmComputationDetails.sprComputationReport_Sheet1.Cells(17, 1).Value = Val(dtTaxDetails.Rows(0).Item("IncomeAfterSetOff").ToString) + Val(dtTaxDetails.Rows(0).Item("LTCGAfterSetOff").ToString)
            frmComputationDetails.sprComputationReport_Sheet1.Cells(18, 1).Value = Val(IIf(IsDBNull(dtTaxDetails.Rows(0).Item("AgriIncome")), 0, dtTaxDetails.Rows(0).Item("AgriIncome")))
            ' This reads the same text box as column 2 of row 20, so that row always matches.
            frmComputationDetails.sprComputationReport_Sheet1.Cells(20, 1).Value = Val(txtLossesOfCrYear.Text)
            frmComputationDetails.sprComputationReport_Sheet1.Cells(21, 1).Value = Val(IIf(IsDBNull(dtTaxDetails.Rows(0).Item("TaxAftRelief")), 0, dtTaxDetails.Rows(0).Item("TaxAftRelief")))
            Dim lngTDS As Long = 0
            ' The assessment year is escaped for backslashes and quotes before being placed in the
            ' SQL text. Only rows marked TCS are summed.
            strsql = "Select sum(AmountClaimed) From TDSDetails Where AssesseeNo=" & intAssesseeNo & " And AY='" & strAY.Replace("\", "\\").Replace("'", "''") & "' and TDSTCS='TCS'"
            lngTDS = IIf(IsDBNull(Getsqlvalue(strsql, Nothing)), 0, Val(Getsqlvalue(strsql, Nothing)))
            ' The saved TDSTCS figure combines both kinds of tax, so the TCS sum is subtracted to
            ' leave TDS alone. For example, TDSTCS 12000 with a TCS sum of 2000 gives 10000 in row
            ' 22 and 2000 in row 23.
            frmComputationDetails.sprComputationReport_Sheet1.Cells(22, 1).Value = Val(IIf(IsDBNull(dtTaxDetails.Rows(0).Item("TDSTCS")), 0, dtTaxDetails.Rows(0).Item("TDSTCS"))) - lngTDS
            frmComputationDetails.sprComputationReport_Sheet1.Cells(23, 1).Value = lngTDS
            frmComputationDetails.sprComputationReport_Sheet1.Cells(24, 1).Value = Val(IIf(IsDBNull(dtTaxDetails.Rows(0).Item("AdvTaxPaid")), 0, dtTaxDetails.Rows(0).Item("AdvTaxPaid")))
            ' Row 25 in column 1 is the self-assessment tax paid plus the tax paid before
            ' self-assessment.
            lngOther = Val(IIf(IsDBNull(dtTaxDetails.Rows(0).Item("SAPaid")), 0, dtTaxDetails.Rows(0).Item("SAPaid")))
            lngOther = lngOther + IIf(IsDBNull(dtTaxDetails.Rows(0).Item("TaxPaidBeforeSA").ToString), 0, Val(dtTaxDetails.Rows(0).Item("TaxPaidBeforeSA").ToString))
            frmComputationDetails.sprComputationReport_Sheet1.Cells(25, 1).Value = lngOther
            Dim dblTOR As Double = 0
            ' A single signed figure is split across two rows. For example, 750 puts 750 in row 27
            ' and 0 in row 28; -1200 puts 0 in row 27 and -1200 in row 28, which stays negative; 0
            ' puts 0 in both rows.
            dblTOR = Val(IIf(IsDBNull(dtTaxDetails.Rows(0).Item("TaxOrRefund")), 0, dtTaxDetails.Rows(0).Item("TaxOrRefund")))
            frmComputationDetails.sprComputationReport_Sheet1.Cells(27, 1).Value = IIf(dblTOR >= 0, dblTOR, 0)
            frmComputationDetails.sprComputationReport_Sheet1.Cells(28, 1).Value = IIf(dblTOR <= 0, dblTOR, 0)
        End If
        ' Whenever column 1 minus column 2 is below 10, column 2 is overwritten with column 1, so
        ' the row cannot be flagged. For example, saved 1005 against shown 1000 gives a difference
        ' of 5, so 1005 is copied. Only a saved figure at least 10 above the shown one survives to
        ' the comparison.
        If Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(27, 1).Value) - _
        Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(27, 2).Value) < 10 Then
            frmComputationDetails.sprComputationReport_Sheet1.Cells(27, 2).Value = Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(27, 1).Value)
        End If
        ' The same rule applies to the refund row. For example, a saved -1200 against a shown 1200
        ' gives -2400, which is below 10, so column 2 becomes -1200.
        If Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(28, 1).Value) - _
        Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(28, 2).Value) < 10 Then
            frmComputationDetails.sprComputationReport_Sheet1.Cells(28, 2).Value = Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(28, 1).Value)
        End If
        Dim b As Int16
        ' Set to True whenever a row is coloured red.
        Dim blnChk As Boolean = False
        ' Every non-empty row is compared by its Val values. Any inequality turns the row red,
        ' except row 17, which allows a difference of up to 20 either way. For example, 1000
        ' against 1015 is not flagged, while 1000 against 1025 is. This loop only sets rows to
        ' red; it does not change the colour of rows that match.
        For b = 0 To frmComputationDetails.sprComputationReport_Sheet1.NonEmptyRowCount - 1
            If b = 17 Then
                If Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(17, 2).Value) - _
                Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(17, 1).Value) > 20 Then
                    frmComputationDetails.sprComputationReport_Sheet1.Rows(b).BackColor = Color.Red
                    blnChk = True
                ElseIf Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(17, 1).Value) - _
                Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(17, 2).Value) > 20 Then
                    frmComputationDetails.sprComputationReport_Sheet1.Rows(b).BackColor = Color.Red
                    blnChk = True
                End If
            Else
                If Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(b, 1).Value) <> _
                Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(b, 2).Value) Then
                    frmComputationDetails.sprComputationReport_Sheet1.Rows(b).BackColor = Color.Red
                    blnChk = True
                End If
            End If
        Next
        ' The name label is set again after the sheet is filled, with the same text as at the
        ' start.
        frmComputationDetails.lblName.Text = Trim(txtFirstName.Text + " " + txtMiddleName.Text + " " + txtLastName.Text)
    End Sub

#End Region


End Class
