' Fills the computation report on frmComputationDetails with two sets of figures side by side and
' flags the rows where they differ. Column 2 of each row takes this form's values, read from its
' text boxes or, when a box is zero, from the business and capital-gains set-off spreads. Column 1
' takes the stored values from the first row of dtTaxDetails, plus a TCS total queried from
' TDSDetails. The payable and refund cells in column 2 are then aligned with column 1, every
' non-empty row is compared and mismatches are painted red, and a reminder text about forms to
' furnish is built for the report's message label. dtTaxDetails, intAssesseeNo and strAY are read
' here, so they must be set before the call.
Imports FarPoint.Win.Spread
Imports System.Drawing.Printing
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Core
Imports DITUtility.Connect
Imports System.Security.Cryptography

Partial Public Class frmITR3
    Inherits System.Windows.Forms.Form

    Private Sub ComputationDetails()

        ' Trim removes only leading and trailing spaces, so a blank middle name leaves a double
        ' space inside, for example "A", "" and "B" gives "A  B".
        frmComputationDetails.lblName.Text = Trim(txtFirstName.Text & " " & txtMiddleName.Text & " " & txtLastName.Text)

        ' The report form is shown first and its cells are filled afterwards, so it is already
        ' visible while the values change.
        frmComputationDetails.Show()
        frmComputationDetails.BringToFront()

        'Sheet1
        frmComputationDetails.sprComputationReport_Sheet1.Cells(0, 2).Value = Val(txtSalIncome.Text)
        ' When the first house-property box reads zero, the second house-property box is used
        ' instead.
        If Val(txtHPIncome.Text) = 0 Then
            frmComputationDetails.sprComputationReport_Sheet1.Cells(1, 2).Value = Val(txtHousePropIncome.Text)
        Else
            frmComputationDetails.sprComputationReport_Sheet1.Cells(1, 2).Value = Val(txtHPIncome.Text)
        End If

        ' With no business profit typed in, the figure comes from sprBPSetOff cell (7,3) with its
        ' sign flipped, so a cell holding 4000 is shown as -4000.
        If Val(txtPGFromBusiness.Text) = 0 Then
            If Not Val(sprBPSetOff_Sheet1.Cells(3, 3).Value) = 0 Then
                frmComputationDetails.sprComputationReport_Sheet1.Cells(2, 2).Value = Val(sprBPSetOff_Sheet1.Cells(7, 3).Value) * (-1)
            Else
                frmComputationDetails.sprComputationReport_Sheet1.Cells(2, 2).Value = Val(sprBPSetOff_Sheet1.Cells(7, 3).Value) * (-1)
            End If
        Else
            frmComputationDetails.sprComputationReport_Sheet1.Cells(2, 2).Value = Val(txtPGFromBusiness.Text)
        End If

        ' Speculative income falls back in order: the sprSchBP cell (72,5) when business profit is
        ' positive or when that cell is negative, otherwise the sprBPSetOff cell (4,4).
        If Val(txtPFFromSpeculativeBusiness.Text) = 0 Then
            If Val(txtPGFromBusiness.Text) > 0 Then
                frmComputationDetails.sprComputationReport_Sheet1.Cells(3, 2).Value = Val(sprSchBP_Sheet1.Cells(72, 5).Value)
            ElseIf Val(sprSchBP_Sheet1.Cells(72, 5).Value) < 0 Then
                frmComputationDetails.sprComputationReport_Sheet1.Cells(3, 2).Value = Val(sprSchBP_Sheet1.Cells(72, 5).Value)
            Else
                frmComputationDetails.sprComputationReport_Sheet1.Cells(3, 2).Value = Val(sprBPSetOff_Sheet1.Cells(4, 4).Value)
            End If
        Else
            frmComputationDetails.sprComputationReport_Sheet1.Cells(3, 2).Value = Val(txtPFFromSpeculativeBusiness.Text)
        End If


        If Val(txtPFFromSpecifiedBusiness.Text) = 0 Then
            frmComputationDetails.sprComputationReport_Sheet1.Cells(4, 2).Value = Val(sprSchBP_Sheet1.Cells(79, 5).Value)
        Else
            frmComputationDetails.sprComputationReport_Sheet1.Cells(4, 2).Value = Val(txtPFFromSpecifiedBusiness.Text)
        End If

        ' Each capital-gains row 5 to 9 falls back to row 7 of sprCGSetOffLOsses, using columns 3
        ' to 7 in the same order, with the sign flipped.
        If Val(txtSTCG15Per.Text) = 0 Then
            frmComputationDetails.sprComputationReport_Sheet1.Cells(5, 2).Value = Val(sprCGSetOffLOsses_Sheet1.Cells(7, 3).Value) * (-1)
        Else
            frmComputationDetails.sprComputationReport_Sheet1.Cells(5, 2).Value = Val(txtSTCG15Per.Text)
        End If

        If Val(txtSTCG30Per.Text) = 0 Then
            frmComputationDetails.sprComputationReport_Sheet1.Cells(6, 2).Value = Val(sprCGSetOffLOsses_Sheet1.Cells(7, 4).Value) * (-1)
        Else
            frmComputationDetails.sprComputationReport_Sheet1.Cells(6, 2).Value = Val(txtSTCG30Per.Text)
        End If

        If Val(txtSTCGAppRate.Text) = 0 Then
            frmComputationDetails.sprComputationReport_Sheet1.Cells(7, 2).Value = Val(sprCGSetOffLOsses_Sheet1.Cells(7, 5).Value) * (-1)
        Else
            frmComputationDetails.sprComputationReport_Sheet1.Cells(7, 2).Value = Val(txtSTCGAppRate.Text)
        End If

        If Val(txtLTCG10Per.Text) = 0 Then
            frmComputationDetails.sprComputationReport_Sheet1.Cells(8, 2).Value = Val(sprCGSetOffLOsses_Sheet1.Cells(7, 6).Value) * (-1)
        Else
            frmComputationDetails.sprComputationReport_Sheet1.Cells(8, 2).Value = Val(txtLTCG10Per.Text)
        End If

        If Val(txtLTCG20Per.Text) = 0 Then
            frmComputationDetails.sprComputationReport_Sheet1.Cells(9, 2).Value = Val(sprCGSetOffLOsses_Sheet1.Cells(7, 7).Value) * (-1)
        Else
            frmComputationDetails.sprComputationReport_Sheet1.Cells(9, 2).Value = Val(txtLTCG20Per.Text)
        End If

        If Val(txtOtherIncome.Text) = 0 Then
            frmComputationDetails.sprComputationReport_Sheet1.Cells(10, 2).Value = Val(txtIncomeFrmOthSrc.Text)
        Else
            frmComputationDetails.sprComputationReport_Sheet1.Cells(10, 2).Value = Val(txtOtherIncome.Text)
        End If

        ' The remaining rows are copied directly with no fallback; row 19 is not written in either
        ' column by this method.
        frmComputationDetails.sprComputationReport_Sheet1.Cells(11, 2).Value = Val(txtIncSplRate.Text)
        frmComputationDetails.sprComputationReport_Sheet1.Cells(12, 2).Value = Val(txtRaceHorseIncome.Text)
        frmComputationDetails.sprComputationReport_Sheet1.Cells(13, 2).Value = Val(txtLossesOfCurrentYear.Text)
        frmComputationDetails.sprComputationReport_Sheet1.Cells(14, 2).Value = Val(txtGrossTotalIncome.Text)
        frmComputationDetails.sprComputationReport_Sheet1.Cells(15, 2).Value = Val(txtSplIncome.Text)
        frmComputationDetails.sprComputationReport_Sheet1.Cells(16, 2).Value = Val(txtDeductionChapVIA.Text)
        frmComputationDetails.sprComputationReport_Sheet1.Cells(17, 2).Value = Val(txtBalanceTotalIncome.Text)
        frmComputationDetails.sprComputationReport_Sheet1.Cells(18, 2).Value = Val(txtAgriIncome.Text)
        frmComputationDetails.sprComputationReport_Sheet1.Cells(20, 2).Value = Val(txtLossesOfCrYear.Text)
        frmComputationDetails.sprComputationReport_Sheet1.Cells(21, 2).Value = Val(txtGrossTaxPayable.Text)
        frmComputationDetails.sprComputationReport_Sheet1.Cells(22, 2).Value = Val(txtTDSPaid.Text)
        frmComputationDetails.sprComputationReport_Sheet1.Cells(23, 2).Value = Val(txtTCSPaid.Text)
        frmComputationDetails.sprComputationReport_Sheet1.Cells(24, 2).Value = Val(txtAdvTaxPaid.Text)
        frmComputationDetails.sprComputationReport_Sheet1.Cells(25, 2).Value = Val(txtSATaxPaid.Text)
        frmComputationDetails.sprComputationReport_Sheet1.Cells(26, 2).Value = Val(txtTotalTaxesPaid.Text)
        frmComputationDetails.sprComputationReport_Sheet1.Cells(27, 2).Value = Val(txtTaxPayable.Text)
        frmComputationDetails.sprComputationReport_Sheet1.Cells(28, 2).Value = Val(txtRefund.Text)

        ' Column 1 is filled only when a stored row exists. With an empty table, column 1 keeps
        ' whatever it already held, and the comparison below runs against that.
        If dtTaxDetails.Rows.Count > 0 Then
            Dim lngSATaxPaid As Long = 0
            frmComputationDetails.sprComputationReport_Sheet1.Cells(0, 1).Value = Val(dtTaxDetails.Rows(0)("SalIncome").ToString)
            frmComputationDetails.sprComputationReport_Sheet1.Cells(1, 1).Value = Val(dtTaxDetails.Rows(0)("HPIncome").ToString)
            frmComputationDetails.sprComputationReport_Sheet1.Cells(2, 1).Value = Val(dtTaxDetails.Rows(0)("BussIncome").ToString)
            frmComputationDetails.sprComputationReport_Sheet1.Cells(3, 1).Value = Val(dtTaxDetails.Rows(0)("SpeculationProfit").ToString)
            frmComputationDetails.sprComputationReport_Sheet1.Cells(4, 1).Value = Val(dtTaxDetails.Rows(0)("SpecifiedProfit").ToString)
            frmComputationDetails.sprComputationReport_Sheet1.Cells(5, 1).Value = Val(dtTaxDetails.Rows(0)("STCG111A").ToString)
            frmComputationDetails.sprComputationReport_Sheet1.Cells(6, 1).Value = Val(dtTaxDetails.Rows(0)("STCG30").ToString)
            frmComputationDetails.sprComputationReport_Sheet1.Cells(7, 1).Value = Val(dtTaxDetails.Rows(0)("STCGOther").ToString)
            frmComputationDetails.sprComputationReport_Sheet1.Cells(8, 1).Value = Val(dtTaxDetails.Rows(0)("LTCG10").ToString)
            frmComputationDetails.sprComputationReport_Sheet1.Cells(9, 1).Value = Val(dtTaxDetails.Rows(0)("LTCG20").ToString)
            frmComputationDetails.sprComputationReport_Sheet1.Cells(10, 1).Value = Val(dtTaxDetails.Rows(0)("OthIncome").ToString)
            ' Row 10 adds clubbed income to other income, so 800 of other income and 200 of
            ' clubbed income gives 1000.
            frmComputationDetails.sprComputationReport_Sheet1.Cells(10, 1).Value = Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(10, 1).Value) + Val(dtTaxDetails.Rows(0)("ClubbingIncome").ToString)
            ' Rows 11 and 17 are also sums of two stored fields, casual income plus taxable
            ' dividend and income after set-off plus LTCG after set-off.
            frmComputationDetails.sprComputationReport_Sheet1.Cells(11, 1).Value = Val(dtTaxDetails.Rows(0)("CasualIncome").ToString) + Val(dtTaxDetails.Rows(0)("TaxableDividend").ToString)
            frmComputationDetails.sprComputationReport_Sheet1.Cells(12, 1).Value = Val(dtTaxDetails.Rows(0)("RaceHorsesProfit").ToString)
            frmComputationDetails.sprComputationReport_Sheet1.Cells(16, 1).Value = Val(dtTaxDetails.Rows(0)("DeductibleAmtTotal").ToString)
            frmComputationDetails.sprComputationReport_Sheet1.Cells(17, 1).Value = Val(dtTaxDetails.Rows(0)("IncomeAfterSetOff").ToString) + Val(dtTaxDetails.Rows(0)("LTCGAfterSetOff").ToString)
            frmComputationDetails.sprComputationReport_Sheet1.Cells(18, 1).Value = Val(dtTaxDetails.Rows(0)("AgriIncome").ToString)
            ' Row 20 takes the same text box as column 2, so this row always compares equal.
            frmComputationDetails.sprComputationReport_Sheet1.Cells(20, 1).Value = Val(txtLossesOfCrYear.Text)
            frmComputationDetails.sprComputationReport_Sheet1.Cells(21, 1).Value = Val(dtTaxDetails.Rows(0)("TaxAftRelief").ToString)


            Dim lngTDSTCS As Long = 0
            ' The query totals only TCS claims for this assessee and year, and single quotes in
            ' strAY are doubled to keep the SQL literal intact.
            strsql = "Select sum(AmountClaimed) From TDSDetails Where AssesseeNo=" & intAssesseeNo.ToString & " And AY='" & Replace(strAY, "'", "''") & "' and TDSTCS='TCS'"
            lngTDSTCS = IIf(IsDBNull(Getsqlvalue(strsql, Nothing)), 0, Val(Getsqlvalue(strsql, Nothing)))
            ' The stored TDSTCS figure holds both taxes together, so TDS is recovered by
            ' subtracting the TCS total. For example, 5000 stored and 1200 of TCS gives 3800 in
            ' row 22 and 1200 in row 23.
            frmComputationDetails.sprComputationReport_Sheet1.Cells(22, 1).Value = Val(IIf(IsDBNull(dtTaxDetails.Rows(0)("TDSTCS")), 0, dtTaxDetails.Rows(0)("TDSTCS"))) - lngTDSTCS
            frmComputationDetails.sprComputationReport_Sheet1.Cells(23, 1).Value = lngTDSTCS


            frmComputationDetails.sprComputationReport_Sheet1.Cells(24, 1).Value = Val((IIf(IsDBNull(dtTaxDetails.Rows(0)("AdvTaxPaid")), 0, dtTaxDetails.Rows(0)("AdvTaxPaid"))))
            ' Row 25 combines self-assessment tax with tax paid before self-assessment, and a null
            ' SAPaid counts as 0.
            lngSATaxPaid = Val((IIf(IsDBNull(dtTaxDetails.Rows(0)("SAPaid")), 0, dtTaxDetails.Rows(0)("SAPaid"))))
            lngSATaxPaid += IIf(IsDBNull(dtTaxDetails.Rows(0)("TaxPaidBeforeSA").ToString), 0, Val(dtTaxDetails.Rows(0)("TaxPaidBeforeSA").ToString))
            frmComputationDetails.sprComputationReport_Sheet1.Cells(25, 1).Value = lngSATaxPaid

            Dim lngTaxPayable As Double = 0
            ' One signed TaxOrRefund value is split across two rows. For example, 3000 puts 3000
            ' in row 27 and 0 in row 28, while -2500 puts 0 in row 27 and -2500 in row 28, and 0
            ' gives 0 in both.
            lngTaxPayable = Val(IIf(IsDBNull(dtTaxDetails.Rows(0)("TaxOrRefund")), 0, dtTaxDetails.Rows(0)("TaxOrRefund")))
            frmComputationDetails.sprComputationReport_Sheet1.Cells(27, 1).Value = IIf(lngTaxPayable >= 0, lngTaxPayable, 0)
            frmComputationDetails.sprComputationReport_Sheet1.Cells(28, 1).Value = IIf(lngTaxPayable <= 0, lngTaxPayable, 0)
        End If


        ' Whenever column 1 is less than 10 above column 2, column 2 is overwritten with column 1,
        ' so the row cannot be flagged. That includes column 2 being larger: stored 1000 against
        ' 995 or against 1500 both leave 1000 in column 2. Only a stored figure 10 or more above
        ' the form's figure survives to the comparison.
        If Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(27, 1).Value) - Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(27, 2).Value) < 10 Then
            frmComputationDetails.sprComputationReport_Sheet1.Cells(27, 2).Value = Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(27, 1).Value)
        End If

        ' The same rule is applied to the refund row. For example, a stored -2500 against a form
        ' value of 2500 gives a difference of -5000, so column 2 becomes -2500.
        If Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(28, 1).Value) - Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(28, 2).Value) < 10 Then
            frmComputationDetails.sprComputationReport_Sheet1.Cells(28, 2).Value = Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(28, 1).Value)
        End If

        Dim flag As Boolean = False
        ' Every non-empty row is compared. Rows whose values differ after Val get a red
        ' background, so empty cells and zero count as equal.
        For intRow As Int16 = 0 To frmComputationDetails.sprComputationReport_Sheet1.NonEmptyRowCount - 1

            ' Row 17 tolerates a gap of up to 20 in either direction. For example, 1000 against
            ' 1015 stays uncoloured, while 1000 against 1030 turns red.
            If intRow = 17 Then
                If Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(17, 2).Value) - Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(17, 1).Value) > 20 Then
                    frmComputationDetails.sprComputationReport_Sheet1.Rows(intRow).BackColor = Color.Red
                    flag = True
                ElseIf Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(17, 1).Value) - Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(17, 2).Value) > 20 Then
                    frmComputationDetails.sprComputationReport_Sheet1.Rows(intRow).BackColor = Color.Red
                    flag = True
                End If
            Else
                If Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(intRow, 1).Value) <> Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(intRow, 2).Value) Then
                    frmComputationDetails.sprComputationReport_Sheet1.Rows(intRow).BackColor = Color.Red
                    flag = True
                End If
            End If

        Next

        frmComputationDetails.lblName.Text = Trim(txtFirstName.Text & " " & txtMiddleName.Text & " " & txtLastName.Text)
        ' Each reminder is appended as its own line ending in vbCrLf, and the text stays empty
        ' when no condition holds.
        Dim strOthMsg As String = ""
        ' The Form 67 reminder is triggered by the sum of the two relief boxes, so relief under
        ' either section alone is enough.
        If Val(txtRelief90.Text) + Val(txtRelief91.Text) > 0 Then
            strOthMsg = "Claimed Relief u/s 90/91 so don't forget to furnishing of Form 67." & vbCrLf
        End If
        If Val(txtRelief89.Text) > 0 Then
            strOthMsg &= "Claimed Relief u/s 89 so don't forget to furnishing of Form 10E online." & vbCrLf
        End If

        ' The reminder is appended once for each matching deduction row, so two 80IA rows repeat
        ' the same line twice.
        For i = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(i, 0).Text = "80IA" Or sprDeduction_Sheet1.Cells(i, 0).Text = "80IB" Then
                strOthMsg &= "If Deduction u/s 80-I (7) or u/s 80-IA (7) or u/s 80-IB is claimed so don't forget to Fill Form 10CCB." & vbCrLf
            End If
            If sprDeduction_Sheet1.Cells(i, 0).Text = "80JJAA" Then
                strOthMsg &= "If Deduction u/s 80JJAA is claimed so don't forget to submit Form 10DA." & vbCrLf
            End If
        Next

        If Val(txtTotalSch10AA.Text) > 0 Then
            strOthMsg &= "If Deduction u/s 10A/10AA is claimed so don't forget to submit Form 56F." & vbCrLf
        End If

        If Val(txtOS115BBF.Text) > 0 Then
            strOthMsg &= "If Income showed under section 115BBF so don't forget to furnishing of Form 3CFA." & vbCrLf
        End If

        ' The label is overwritten, not appended to, so reminders from an earlier run do not carry
        ' over.
        frmComputationDetails.lblOthMsg.Text = strOthMsg
    End Sub

End Class
