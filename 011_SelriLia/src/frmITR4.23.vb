' Builds a side-by-side check of the income and tax computation on frmComputationDetails. Column 2
' of its report grid takes the figures currently on this form, falling back to set-off and
' schedule spreadsheet cells where a text box holds zero. Column 1 takes the stored figures from
' the first row of dtTaxDetails, plus a TCS total queried from TDSDetails. Rows whose two columns
' disagree are then painted red, with small tolerances on the payable, refund and balance-total
' rows. The header label finally shows the assessee's full name.
Imports System.Data.OleDb
Imports CrystalDecisions.Shared
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win
Partial Public Class frmITR4
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Column 1 must be written before the comparison loop reads it, and the tolerance adjustments
    ''' on rows 27 and 28 must run after both columns are filled, so the order of the blocks below
    ''' matters.
    ''' </summary>
    Private Sub ComputationDetails()
        ' The default instance is shown and brought forward first, so the cells written below land
        ' on the visible form.
        frmComputationDetails.Show()
        frmComputationDetails.BringToFront()
        ' Every column-2 value goes through Val, so text that does not start with a number becomes
        ' 0 rather than raising an error.
        frmComputationDetails.sprComputationReport_Sheet1.Cells(0, 2).Value = Val(txtSalIncome.Text)
        ' A zero in the primary text box is treated as "not filled". The value then comes from an
        ' alternative control, so a genuine zero and a blank entry take the same path.
        If Val(txtHPIncome.Text) = 0 Then
            frmComputationDetails.sprComputationReport_Sheet1.Cells(1, 2).Value = Val(txtHousePropIncome.Text)
        Else
            frmComputationDetails.sprComputationReport_Sheet1.Cells(1, 2).Value = Val(txtHPIncome.Text)
        End If
        If Val(txtPGFromBusiness.Text) = 0 Then
            ' The set-off sheet holds this figure with the opposite sign, so it is multiplied by
            ' -1. For example, a cell value of -25000 is written as 25000.
            frmComputationDetails.sprComputationReport_Sheet1.Cells(2, 2).Value = Val(sprBPSetOff_Sheet1.Cells(7, 3).Value) * -1
        Else
            frmComputationDetails.sprComputationReport_Sheet1.Cells(2, 2).Value = Val(txtPGFromBusiness.Text)
        End If
        ' There are three cases when the speculative text box is zero. A positive business figure
        ' takes the schedule cell. A zero set-off cell with a negative schedule cell also takes
        ' the schedule cell, keeping the loss. Otherwise the set-off cell is used.
        If Val(txtPFFromSpeculativeBusiness.Text) = 0 Then
            If Val(txtPGFromBusiness.Text) > 0 Then
                frmComputationDetails.sprComputationReport_Sheet1.Cells(3, 2).Value = Val(sprSchBP_Sheet1.Cells(68, 5).Value)
            ElseIf Val(sprBPSetOff_Sheet1.Cells(4, 4).Value) = 0 And Val(sprSchBP_Sheet1.Cells(68, 5).Value) < 0 Then
                frmComputationDetails.sprComputationReport_Sheet1.Cells(3, 2).Value = Val(sprSchBP_Sheet1.Cells(68, 5).Value)
            Else
                frmComputationDetails.sprComputationReport_Sheet1.Cells(3, 2).Value = Val(sprBPSetOff_Sheet1.Cells(4, 4).Value)
            End If
        Else
            frmComputationDetails.sprComputationReport_Sheet1.Cells(3, 2).Value = Val(txtPFFromSpeculativeBusiness.Text)
        End If
        If Val(txtPFFromSpecifiedBusiness.Text) = 0 Then
            frmComputationDetails.sprComputationReport_Sheet1.Cells(4, 2).Value = Val(sprSchBP_Sheet1.Cells(75, 5).Value)
        Else
            frmComputationDetails.sprComputationReport_Sheet1.Cells(4, 2).Value = Val(txtPFFromSpecifiedBusiness.Text)
        End If
        If Val(txtSTCG15Per.Text) = 0 Then
            ' Rows 5 to 9 follow one pattern: each reads row 7 of the capital-gains set-off sheet
            ' at columns 3 to 7 in turn, negated, when its own text box is zero.
            frmComputationDetails.sprComputationReport_Sheet1.Cells(5, 2).Value = Val(sprCGSetOffLOsses_Sheet1.Cells(7, 3).Value) * -1
        Else
            frmComputationDetails.sprComputationReport_Sheet1.Cells(5, 2).Value = Val(txtSTCG15Per.Text)
        End If
        If Val(txtSTCG30Per.Text) = 0 Then
            frmComputationDetails.sprComputationReport_Sheet1.Cells(6, 2).Value = Val(sprCGSetOffLOsses_Sheet1.Cells(7, 4).Value) * -1
        Else
            frmComputationDetails.sprComputationReport_Sheet1.Cells(6, 2).Value = Val(txtSTCG30Per.Text)
        End If
        If Val(txtSTCGAppRate.Text) = 0 Then
            frmComputationDetails.sprComputationReport_Sheet1.Cells(7, 2).Value = Val(sprCGSetOffLOsses_Sheet1.Cells(7, 5).Value) * -1
        Else
            frmComputationDetails.sprComputationReport_Sheet1.Cells(7, 2).Value = Val(txtSTCGAppRate.Text)
        End If
        If Val(txtLTCG10Per.Text) = 0 Then
            frmComputationDetails.sprComputationReport_Sheet1.Cells(8, 2).Value = Val(sprCGSetOffLOsses_Sheet1.Cells(7, 6).Value) * -1
        Else
            frmComputationDetails.sprComputationReport_Sheet1.Cells(8, 2).Value = Val(txtLTCG10Per.Text)
        End If
        If Val(txtLTCG20Per.Text) = 0 Then
            frmComputationDetails.sprComputationReport_Sheet1.Cells(9, 2).Value = Val(sprCGSetOffLOsses_Sheet1.Cells(7, 7).Value) * -1
        Else
            frmComputationDetails.sprComputationReport_Sheet1.Cells(9, 2).Value = Val(txtLTCG20Per.Text)
        End If
        If Val(txtOtherIncome.Text) = 0 Then
            frmComputationDetails.sprComputationReport_Sheet1.Cells(10, 2).Value = Val(txtIncomeFrmOthSrc.Text)
        Else
            frmComputationDetails.sprComputationReport_Sheet1.Cells(10, 2).Value = Val(txtOtherIncome.Text)
        End If
        ' Rows 11 to 28 are copied straight from their text boxes with no fallback; row 19 is
        ' never written in either column.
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

        ' Column 1 is filled only when a stored tax record exists. Without one it is not written
        ' here, but the tolerance checks and highlighting below still run against whatever it
        ' holds.
        If dtTaxDetails.Rows.Count > 0 Then
            Dim dSATaxPaid As Long = 0
            ' Each stored field is read through IsDBNull so that a null column becomes 0 instead
            ' of failing inside Val.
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
            ' Row 10 in column 1 is the sum of OthIncome and ClubbingIncome. The second line adds
            ' to the value the first line just wrote, so the two must stay in this order.
            frmComputationDetails.sprComputationReport_Sheet1.Cells(10, 1).Value = Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(10, 1).Value) + Val(IIf(IsDBNull(dtTaxDetails.Rows(0)("ClubbingIncome")), 0, dtTaxDetails.Rows(0)("ClubbingIncome")))
            frmComputationDetails.sprComputationReport_Sheet1.Cells(11, 1).Value = Val(IIf(IsDBNull(dtTaxDetails.Rows(0)("CasualIncome")), 0, dtTaxDetails.Rows(0)("CasualIncome")))
            frmComputationDetails.sprComputationReport_Sheet1.Cells(12, 1).Value = Val(IIf(IsDBNull(dtTaxDetails.Rows(0)("RaceHorsesProfit")), 0, dtTaxDetails.Rows(0)("RaceHorsesProfit")))

            frmComputationDetails.sprComputationReport_Sheet1.Cells(16, 1).Value = Val(IIf(IsDBNull(dtTaxDetails.Rows(0)("DeductibleAmtTotal")), 0, dtTaxDetails.Rows(0)("DeductibleAmtTotal")))

            ' Row 17 adds IncomeAfterSetOff and LTCGAfterSetOff, read through ToString and Val
            ' rather than the IsDBNull guard used elsewhere.
            frmComputationDetails.sprComputationReport_Sheet1.Cells(17, 1).Value = Val(dtTaxDetails.Rows(0)("IncomeAfterSetOff").ToString()) + Val(dtTaxDetails.Rows(0)("LTCGAfterSetOff").ToString())
            frmComputationDetails.sprComputationReport_Sheet1.Cells(18, 1).Value = Val(IIf(IsDBNull(dtTaxDetails.Rows(0)("AgriIncome")), 0, dtTaxDetails.Rows(0)("AgriIncome")))
            ' Row 20 in column 1 is copied from the same text box as column 2, so that row can
            ' never be flagged as different.
            frmComputationDetails.sprComputationReport_Sheet1.Cells(20, 1).Value = Val(txtLossesOfCrYear.Text)
            frmComputationDetails.sprComputationReport_Sheet1.Cells(21, 1).Value = Val(IIf(IsDBNull(dtTaxDetails.Rows(0)("TaxAftRelief")), 0, dtTaxDetails.Rows(0)("TaxAftRelief")))
            'instead of TDS amount given in form, only TDS for Interest and Others should be shown, 
            'so we get all TDS and TCS amount and then again all TCS only and then subtract from TDS plus TCS total to remain only TDS
            Dim dTCS As Long = 0
            ' The assessment-year text has single quotes doubled before it is embedded in the SQL
            ' literal; the assessee number is numeric text.
            strsql = "Select sum(AmountClaimed) From TDSDetails Where AssesseeNo=" & intAssesseeNo.ToString() & " And AY='" & Replace(strAY, "'", "''") & "' and TDSTCS='TCS'"
            dTCS = IIf(IsDBNull(Connect.Getsqlvalue(strsql, Nothing)), 0, Val(Connect.Getsqlvalue(strsql, Nothing)))
            ' The stored TDSTCS total minus the queried TCS leaves TDS alone. For example, TDSTCS
            ' 5000 with TCS 1200 gives 3800 in row 22 and 1200 in row 23.
            frmComputationDetails.sprComputationReport_Sheet1.Cells(22, 1).Value = Val(IIf(IsDBNull(dtTaxDetails.Rows(0)("TDSTCS")), 0, dtTaxDetails.Rows(0)("TDSTCS"))) - dTCS
            frmComputationDetails.sprComputationReport_Sheet1.Cells(23, 1).Value = dTCS
            frmComputationDetails.sprComputationReport_Sheet1.Cells(24, 1).Value = Val(IIf(IsDBNull(dtTaxDetails.Rows(0)("AdvTaxPaid")), 0, dtTaxDetails.Rows(0)("AdvTaxPaid")))

            dSATaxPaid = Val(IIf(IsDBNull(dtTaxDetails.Rows(0)("SAPaid")), 0, dtTaxDetails.Rows(0)("SAPaid")))
            ' Tax paid before self-assessment is folded into the self-assessment figure, so row 25
            ' holds SAPaid plus TaxPaidBeforeSA.
            dSATaxPaid = dSATaxPaid + IIf(IsDBNull(dtTaxDetails.Rows(0)("TaxPaidBeforeSA").ToString()), 0, Val(dtTaxDetails.Rows(0)("TaxPaidBeforeSA").ToString()))
            frmComputationDetails.sprComputationReport_Sheet1.Cells(25, 1).Value = dSATaxPaid
            Dim dRefund As Double = 0
            dRefund = Val(IIf(IsDBNull(dtTaxDetails.Rows(0)("TaxOrRefund")), 0, dtTaxDetails.Rows(0)("TaxOrRefund")))
            ' TaxOrRefund is split by sign. A positive value goes to row 27 and a negative one to
            ' row 28, keeping its minus sign; the other row gets 0. For example, -1500 gives row
            ' 27 = 0 and row 28 = -1500, while 0 puts 0 in both rows.
            frmComputationDetails.sprComputationReport_Sheet1.Cells(27, 1).Value = IIf(dRefund >= 0, dRefund, 0)
            frmComputationDetails.sprComputationReport_Sheet1.Cells(28, 1).Value = IIf(dRefund <= 0, dRefund, 0)

        End If
        ' When the stored value minus the entered value is below 10, column 1 is copied over
        ' column 2, so the row then matches and is not painted red. For example, stored 4005
        ' against entered 4000 gives a difference of 5, so column 2 becomes 4005. Entered 4200
        ' gives -195, which is also below 10 and is overwritten the same way.
        If Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(27, 1).Value) - Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(27, 2).Value) < 10 Then
            frmComputationDetails.sprComputationReport_Sheet1.Cells(27, 2).Value = Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(27, 1).Value)
        End If
        ' This is the same one-sided rule for row 28, applied after row 27 so each row is judged
        ' on its own two cells.
        If Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(28, 1).Value) - Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(28, 2).Value) < 10 Then
            frmComputationDetails.sprComputationReport_Sheet1.Cells(28, 2).Value = Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(28, 1).Value)
        End If
        Dim iRow As Short
        Dim bColor As Boolean = False
        ' The loop runs over NonEmptyRowCount, so rows past the last non-empty one are never
        ' compared.
        For iRow = 0 To frmComputationDetails.sprComputationReport_Sheet1.NonEmptyRowCount - 1
            ' Row 17 is flagged only when the two columns differ by more than 20 in either
            ' direction. For example, 100020 against 100000 stays unflagged, while 100021 is
            ' painted red.
            If iRow = 17 Then
                If Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(17, 2).Value) - Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(17, 1).Value) > 20 Then
                    frmComputationDetails.sprComputationReport_Sheet1.Rows(iRow).BackColor = System.Drawing.Color.Red
                    bColor = True
                ElseIf Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(17, 1).Value) - Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(17, 2).Value) > 20 Then
                    frmComputationDetails.sprComputationReport_Sheet1.Rows(iRow).BackColor = System.Drawing.Color.Red
                    bColor = True
                End If
            Else
                ' Every other row is flagged on any difference after Val, with no tolerance apart
                ' from the earlier adjustments to rows 27 and 28.
                If Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(iRow, 1).Value) <> Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(iRow, 2).Value) Then
                    frmComputationDetails.sprComputationReport_Sheet1.Rows(iRow).BackColor = System.Drawing.Color.Red
                    bColor = True
                End If
            End If

        Next
        ' Trim removes only leading and trailing spaces, so the single-space separators between
        ' the three name parts remain inside the label text.
        frmComputationDetails.lblName.Text = Trim(txtFirstName.Text & " " & txtMiddleName.Text & " " & txtLastName.Text)
    End Sub
End Class
