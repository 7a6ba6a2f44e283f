' Fills the comparison sheet on frmComputationDetails and highlights rows where the figures
' entered on this form disagree with the tax figures stored for the assessee. Column 2 of each
' report row takes a value from this form's text boxes, or from one of its schedule grids when the
' box reads as zero. Column 1 takes the matching field from the first row of dtTaxDetails, plus a
' TCS total queried from TDSDetails. Payable and refund rows are then reconciled within a
' tolerance of 10. A final pass colours rows red where the two columns still differ. dtTaxDetails,
' strAY and intAssesseeNo must be loaded before ComputationDetails runs.
Imports System.Data.OleDb
Imports System.Windows.Forms.Application
Imports Microsoft.Office.Interop
Imports VB = Microsoft.VisualBasic

Partial Public Class frmITR517
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes into the default instance of frmComputationDetails. Each call overwrites the cells it
    ''' sets, and it leaves untouched any cell it does not set.
    ''' </summary>
    Private Sub ComputationDetails()
        frmComputationDetails.lblName.Text = Trim(txtOrgName.Text)
        frmComputationDetails.Show()
        frmComputationDetails.BringToFront()
        ' Val returns 0 for a blank or non-numeric box, so an empty box switches to the fallback
        ' source just as a typed 0 does.
        If Val(txtHPIncome.Text) = 0 Then
            frmComputationDetails.sprComputationReport_Sheet1.Cells(1, 2).Value = Val(txtHPTotal.Text)
        Else
            frmComputationDetails.sprComputationReport_Sheet1.Cells(1, 2).Value = Val(txtHPIncome.Text)
        End If
        If Val(txtPGFromBusiness.Text) = 0 Then
            ' The business fallbacks read column 5 of the schedule BP grid: row 68 here, then rows
            ' 73 and 80 for the next two report rows.
            frmComputationDetails.sprComputationReport_Sheet1.Cells(2, 2).Value = Val(sprSchBP_Sheet1.Cells(68, 5).Value)
        Else
            frmComputationDetails.sprComputationReport_Sheet1.Cells(2, 2).Value = Val(txtPGFromBusiness.Text)
        End If
        If Val(txtPFFromSpeculativeBusiness.Text) = 0 Then
            frmComputationDetails.sprComputationReport_Sheet1.Cells(3, 2).Value = Val(sprSchBP_Sheet1.Cells(73, 5).Value)
        Else
            frmComputationDetails.sprComputationReport_Sheet1.Cells(3, 2).Value = Val(txtPFFromSpeculativeBusiness.Text)
        End If
        If Val(txtPFFromSpecifiedBusiness.Text) = 0 Then
            frmComputationDetails.sprComputationReport_Sheet1.Cells(4, 2).Value = Val(sprSchBP_Sheet1.Cells(80, 5).Value)
        Else
            frmComputationDetails.sprComputationReport_Sheet1.Cells(4, 2).Value = Val(txtPFFromSpecifiedBusiness.Text)
        End If
        If Val(txtSTCG15Per.Text) = 0 Then
            ' The capital gains fallbacks read row 7 of the set-off grid, columns 3 to 7 in turn,
            ' with the sign flipped. For example, a cell holding 4000 becomes -4000 in the report.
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
        If Val(txtOtherIncome.Text) = 0 Then
            frmComputationDetails.sprComputationReport_Sheet1.Cells(10, 2).Value = Val(txtIncomeFrmOthSrc.Text)
        Else
            frmComputationDetails.sprComputationReport_Sheet1.Cells(10, 2).Value = Val(txtOtherIncome.Text)
        End If
        ' Rows 11 to 28 are copied straight from the boxes with no fallback. Row 19 is not written
        ' in either column by this method.
        frmComputationDetails.sprComputationReport_Sheet1.Cells(11, 2).Value = Val(txtIncSplRate.Text)
        frmComputationDetails.sprComputationReport_Sheet1.Cells(12, 2).Value = Val(txtRaceHorseIncome.Text) 'Winnings from Race
        frmComputationDetails.sprComputationReport_Sheet1.Cells(13, 2).Value = Val(txtLossesOfCurrentYear.Text) 'Losses of Current year
        frmComputationDetails.sprComputationReport_Sheet1.Cells(14, 2).Value = Val(txtGrossTotalIncome.Text)
        frmComputationDetails.sprComputationReport_Sheet1.Cells(15, 2).Value = Val(txtSplIncome.Text)
        frmComputationDetails.sprComputationReport_Sheet1.Cells(16, 2).Value = Val(txtDeductionChapVIA.Text) 'Total Deductions claimed
        frmComputationDetails.sprComputationReport_Sheet1.Cells(17, 2).Value = Val(txtBalanceTotalIncome.Text) 'Balance
        frmComputationDetails.sprComputationReport_Sheet1.Cells(18, 2).Value = Val(txtAgriIncome.Text) 'Agri Income
        frmComputationDetails.sprComputationReport_Sheet1.Cells(20, 2).Value = Val(txtLossesOfCrYear.Text) 'Losses of Current year
        frmComputationDetails.sprComputationReport_Sheet1.Cells(21, 2).Value = Val(txtNetTaxLiability.Text)
        frmComputationDetails.sprComputationReport_Sheet1.Cells(22, 2).Value = Val(txtTDSPaid.Text)
        frmComputationDetails.sprComputationReport_Sheet1.Cells(23, 2).Value = Val(txtTCSPaid.Text)
        frmComputationDetails.sprComputationReport_Sheet1.Cells(24, 2).Value = Val(txtAdvTaxPaid.Text)
        frmComputationDetails.sprComputationReport_Sheet1.Cells(25, 2).Value = Val(txtSATaxPaid.Text)
        frmComputationDetails.sprComputationReport_Sheet1.Cells(26, 2).Value = Val(txtTotalTaxesPaid.Text)
        frmComputationDetails.sprComputationReport_Sheet1.Cells(27, 2).Value = Val(txtTaxPayable.Text)
        frmComputationDetails.sprComputationReport_Sheet1.Cells(28, 2).Value = Val(txtRefund.Text)
        ' The stored-figures column is filled only when dtTaxDetails has at least one row. With no
        ' rows, column 1 keeps its earlier contents and the comparison below runs against them.
        If dtTaxDetails.Rows.Count > 0 Then
            Dim lngTCS, lngSAPaid As Long
            Dim douTaxOrRefundNew As Double
            lngSAPaid = 0
            lngTCS = 0
            ' Null database fields are read as 0 before Val, so a missing figure compares as zero.
            frmComputationDetails.sprComputationReport_Sheet1.Cells(0, 1).Value = Val(IIf(IsDBNull(dtTaxDetails.Rows(0)!SalIncome), 0, dtTaxDetails.Rows(0)!SalIncome))
            frmComputationDetails.sprComputationReport_Sheet1.Cells(1, 1).Value = Val(IIf(IsDBNull(dtTaxDetails.Rows(0)!HPIncome), 0, dtTaxDetails.Rows(0)!HPIncome))
            frmComputationDetails.sprComputationReport_Sheet1.Cells(2, 1).Value = Val(IIf(IsDBNull(dtTaxDetails.Rows(0)!BussIncome), 0, dtTaxDetails.Rows(0)!BussIncome))
            frmComputationDetails.sprComputationReport_Sheet1.Cells(3, 1).Value = Val(IIf(IsDBNull(dtTaxDetails.Rows(0)!SpeculationProfit), 0, dtTaxDetails.Rows(0)!SpeculationProfit))
            frmComputationDetails.sprComputationReport_Sheet1.Cells(4, 1).Value = Val(IIf(IsDBNull(dtTaxDetails.Rows(0)!SpecifiedProfit), 0, dtTaxDetails.Rows(0)!SpecifiedProfit))
            frmComputationDetails.sprComputationReport_Sheet1.Cells(5, 1).Value = Val(IIf(IsDBNull(dtTaxDetails.Rows(0)!STCG111A), 0, dtTaxDetails.Rows(0)!STCG111A))
            frmComputationDetails.sprComputationReport_Sheet1.Cells(6, 1).Value = Val(IIf(IsDBNull(dtTaxDetails.Rows(0)!STCG30), 0, dtTaxDetails.Rows(0)!STCG30))
            frmComputationDetails.sprComputationReport_Sheet1.Cells(7, 1).Value = Val(IIf(IsDBNull(dtTaxDetails.Rows(0)!STCGOther), 0, dtTaxDetails.Rows(0)!STCGOther))
            frmComputationDetails.sprComputationReport_Sheet1.Cells(8, 1).Value = Val(IIf(IsDBNull(dtTaxDetails.Rows(0)!LTCG10), 0, dtTaxDetails.Rows(0)!LTCG10))
            frmComputationDetails.sprComputationReport_Sheet1.Cells(9, 1).Value = Val(IIf(IsDBNull(dtTaxDetails.Rows(0)!LTCG20), 0, dtTaxDetails.Rows(0)!LTCG20))
            frmComputationDetails.sprComputationReport_Sheet1.Cells(10, 1).Value = Val(IIf(IsDBNull(dtTaxDetails.Rows(0)!OthIncome), 0, dtTaxDetails.Rows(0)!OthIncome))
            ' Report row 10 holds OthIncome plus ClubbingIncome, adding the second field to the
            ' value just written into the cell.
            frmComputationDetails.sprComputationReport_Sheet1.Cells(10, 1).Value = Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(10, 1).Value) + Val(IIf(IsDBNull(dtTaxDetails.Rows(0)!ClubbingIncome), 0, dtTaxDetails.Rows(0)!ClubbingIncome))
            frmComputationDetails.sprComputationReport_Sheet1.Cells(12, 1).Value = Val(IIf(IsDBNull(dtTaxDetails.Rows(0)!RaceHorsesProfit), 0, dtTaxDetails.Rows(0)!RaceHorsesProfit))
            frmComputationDetails.sprComputationReport_Sheet1.Cells(16, 1).Value = Val(IIf(IsDBNull(dtTaxDetails.Rows(0)!DeductibleAmtTotal), 0, dtTaxDetails.Rows(0)!DeductibleAmtTotal))
            ' ToString turns a null field into an empty string, which Val reads as 0, so no
            ' IsDBNull guard is needed for these two fields.
            frmComputationDetails.sprComputationReport_Sheet1.Cells(17, 1).Value = Val(dtTaxDetails.Rows(0)("IncomeAfterSetOff").ToString) + Val(dtTaxDetails.Rows(0)("LTCGAfterSetOff").ToString)
            frmComputationDetails.sprComputationReport_Sheet1.Cells(18, 1).Value = Val(IIf(IsDBNull(dtTaxDetails.Rows(0)!AgriIncome), 0, dtTaxDetails.Rows(0)!AgriIncome))
            ' Row 20 takes the same text box in both columns, so the final pass never finds a
            ' difference there.
            frmComputationDetails.sprComputationReport_Sheet1.Cells(20, 1).Value = Val(txtLossesOfCrYear.Text)
            frmComputationDetails.sprComputationReport_Sheet1.Cells(21, 1).Value = Val(IIf(IsDBNull(dtTaxDetails.Rows(0)!TaxAftRelief), 0, dtTaxDetails.Rows(0)!TaxAftRelief))
            ' Sums only the TCS entries for this assessee and assessment year, building the query
            ' by string concatenation.
            strSql = "Select sum(AmountClaimed) From TDSDetails Where AssesseeNo=" & intAssesseeNo.ToString & " And AY='" & strAY & "' and TDSTCS='TCS'"
            ' Getsqlvalue runs twice, once for the null test and once for the value. A sum over no
            ' matching rows comes back null and is stored as 0.
            lngTCS = IIf(IsDBNull(Getsqlvalue(strSql, Nothing)), 0, Val(Getsqlvalue(strSql, Nothing)))
            ' The TDSTCS field holds TDS and TCS combined, so the TCS total is taken out to give
            ' TDS alone. For example, 5000 combined with 1200 TCS gives 3800 in row 22 and 1200 in
            ' row 23.
            frmComputationDetails.sprComputationReport_Sheet1.Cells(22, 1).Value = Val(IIf(IsDBNull(dtTaxDetails.Rows(0)!TDSTCS), 0, dtTaxDetails.Rows(0)!TDSTCS)) - lngTCS
            frmComputationDetails.sprComputationReport_Sheet1.Cells(23, 1).Value = lngTCS
            frmComputationDetails.sprComputationReport_Sheet1.Cells(24, 1).Value = Val(IIf(IsDBNull(dtTaxDetails.Rows(0)!AdvTaxPaid), 0, dtTaxDetails.Rows(0)!AdvTaxPaid))
            lngSAPaid = Val(IIf(IsDBNull(dtTaxDetails.Rows(0)!SAPaid), 0, dtTaxDetails.Rows(0)!SAPaid))
            ' Self-assessment tax is SAPaid plus TaxPaidBeforeSA, for example 3000 + 500 = 3500. A
            ' null TaxPaidBeforeSA becomes an empty string through ToString and is read as 0 by
            ' Val.
            lngSAPaid = lngSAPaid + IIf(IsDBNull(dtTaxDetails.Rows(0)("TaxPaidBeforeSA").ToString), 0, Val(dtTaxDetails.Rows(0)("TaxPaidBeforeSA").ToString))
            frmComputationDetails.sprComputationReport_Sheet1.Cells(25, 1).Value = lngSAPaid
            douTaxOrRefundNew = 0
            ' TaxOrRefund is signed: a positive value is tax payable and a negative value is a
            ' refund.
            douTaxOrRefundNew = Val(dtTaxDetails.Rows(0)("TaxOrRefund").ToString)
            ' The signed value is split into two non-negative rows. For example, -2500 gives 0
            ' payable in row 27 and 2500 refund in row 28, and 0 gives 0 in both.
            frmComputationDetails.sprComputationReport_Sheet1.Cells(27, 1).Value = IIf(douTaxOrRefundNew >= 0, douTaxOrRefundNew, 0)
            frmComputationDetails.sprComputationReport_Sheet1.Cells(28, 1).Value = IIf(douTaxOrRefundNew <= 0, -douTaxOrRefundNew, 0)
        End If
        ' The test is one-sided. Whenever column 1 exceeds column 2 by less than 10, or column 2
        ' is larger by any amount, column 2 takes column 1's value, so the final pass does not
        ' flag row 27.
        If Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(27, 1).Value) - Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(27, 2).Value) < 10 Then
            frmComputationDetails.sprComputationReport_Sheet1.Cells(27, 2).Value = Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(27, 1).Value)
        End If
        ' The refund tolerance works in both directions, and the smaller figure is raised to the
        ' larger. For example, 105 stored against 100 entered sets column 2 to 105, and 100 stored
        ' against 108 entered sets column 1 to 108.
        If Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(28, 1).Value) > Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(28, 2).Value) And _
          Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(28, 1).Value) - Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(28, 2).Value) < 10 Then
            frmComputationDetails.sprComputationReport_Sheet1.Cells(28, 2).Value = Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(28, 1).Value)
        Else
            If Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(28, 2).Value) > Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(28, 1).Value) And _
          Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(28, 2).Value) - Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(28, 1).Value) < 10 Then
                frmComputationDetails.sprComputationReport_Sheet1.Cells(28, 1).Value = Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(28, 2).Value)
            End If
        End If
        ' Set to True whenever any row is coloured red.
        Dim blnCheck As Boolean = False

        ' Checks rows 0 to NonEmptyRowCount - 1; any rows after the last non-empty one are not
        ' compared.
        For i As Short = 0 To frmComputationDetails.sprComputationReport_Sheet1.NonEmptyRowCount - 1
            If i = 17 Then
                ' Row 17 allows a gap of up to 20 in either direction. For example, 1000 against
                ' 1015 is not flagged, but 1000 against 1025 is.
                If Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(17, 2).Value) - Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(17, 1).Value) > 20 Then
                    frmComputationDetails.sprComputationReport_Sheet1.Rows(i).BackColor = Color.Red
                    blnCheck = True
                ElseIf Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(17, 1).Value) - Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(17, 2).Value) > 20 Then
                    frmComputationDetails.sprComputationReport_Sheet1.Rows(i).BackColor = Color.Red
                    blnCheck = True
                End If
            Else
                ' Every other row must match exactly after Val. The text "100" and the number 100
                ' count as equal, but a difference of 1 colours the row.
                If Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(i, 1).Value) <> Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(i, 2).Value) Then
                    frmComputationDetails.sprComputationReport_Sheet1.Rows(i).BackColor = Color.Red
                    blnCheck = True
                End If
            End If
        Next
    End Sub
End Class
