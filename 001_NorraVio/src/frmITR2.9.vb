' Keeps derived totals on this form in step as the user types, and fills a two-column comparison
' grid on frmComputationDetails. The TextChanged handlers add up fields and clamp negatives to
' zero. Some of their outputs are themselves watched text boxes, so one edit can run through a
' chain of handlers: txtIncomeFrmOthSrc sets txtOtherIncomeOthSource, which in turn sets
' txtOtherSourceIncome. ComputationDetails writes this form's figures into column 2, and the first
' row of dtTaxDetails plus a TDSDetails query into column 1. It then paints rows red where the two
' columns disagree, reading and writing grid rows by fixed index.
#Region "Import Directives"
Imports System.Math
Imports System.Data.OleDb
Imports System.Data.Odbc
Imports DITFileUtilityLib
Imports DITFileUtilityLib.DITFileUtility
Imports DITGstPayLib.DITGstPayClass
Imports DITCalculationLib.DITCalculations
Imports System.Data.SqlClient

#End Region
Partial Public Class frmITR2
    Inherits System.Windows.Forms.Form

#Region "ChangeEvents"

    ''' <summary>
    ''' Val returns 0 for empty or non-numeric text, so a blank box takes the Else branch. A
    ''' positive amount is copied to txtOtherIncome and the set-off cell is cleared. A zero or
    ''' negative amount makes txtOtherIncome 0 and puts the amount's magnitude in cell (0,3): -3000
    ''' becomes 3000.
    ''' </summary>
    Private Sub txtIncomeFrmOthSrc_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtIncomeFrmOthSrc.TextChanged
        If Val(txtIncomeFrmOthSrc.Text) > 0 Then
            txtOtherIncome.Text = Val(txtIncomeFrmOthSrc.Text)
            sprCurrYearSetoff_Sheet1.Cells(0, 3).Text = ""
        Else
            txtOtherIncome.Text = 0
            sprCurrYearSetoff_Sheet1.Cells(0, 3).Text = -Val(txtIncomeFrmOthSrc.Text)
        End If
        ' Only the non-negative part is added to the special-rate income. With special rate 5000
        ' and other income -3000 the result is 5000; with +3000 it is 8000. Setting this box
        ' raises txtOtherIncomeOthSource_TextChanged.
        txtOtherIncomeOthSource.Text = Val(txtIncChrgAtSpecialRate.Text) + IIf(Val(txtIncomeFrmOthSrc.Text) < 0, 0, Val(txtIncomeFrmOthSrc.Text))
    End Sub

    ''' <summary>
    ''' Shares one handler across four boxes, so editing any of them recomputes the balance. For
    ''' example, receipt 10000, Sec57 2000, Ded58 500 and Ded59 0 give 10000 - 2000 + 500 + 0 =
    ''' 8500. The result feeds the next handler.
    ''' </summary>
    Private Sub txtReceiptRaceHorse_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtDeductionSec57RaceHorse.TextChanged, txtReceiptRaceHorse.TextChanged, txtOSDed59RaceHor.TextChanged, txtOSDed58RaceHor.TextChanged
        txtBalanceRaceHorseIncome.Text = Val(txtReceiptRaceHorse.Text) - Val(txtDeductionSec57RaceHorse.Text) + Val(txtOSDed58RaceHor.Text) + Val(txtOSDed59RaceHor.Text)
    End Sub

    ''' <summary>
    ''' Runs when either the race-horse balance or the other-source subtotal changes. A negative
    ''' balance is shown as 0 here and is left out of txtOtherSourceIncome. A balance of -1200 with
    ''' subtotal 5000 gives race-horse income 0 and other-source income 5000.
    ''' </summary>
    Private Sub txtOtherIncomeOthSource_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtBalanceRaceHorseIncome.TextChanged, txtOtherIncomeOthSource.TextChanged
        txtRaceHorseIncome.Text = IIf(Val(txtBalanceRaceHorseIncome.Text) < 0, 0, Val(txtBalanceRaceHorseIncome.Text))
        txtOtherSourceIncome.Text = Val(txtOtherIncomeOthSource.Text) + IIf(Val(txtBalanceRaceHorseIncome.Text) > 0, Val(txtBalanceRaceHorseIncome.Text), 0)
    End Sub

    ''' <summary>
    ''' Plain sum of the four eligible amounts, recomputed whenever any one of them changes.
    ''' </summary>
    Private Sub txtElgAmtTotal80GA_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtElgAmtTotal80GA.TextChanged, txtElgAmtTotal80GD.TextChanged, txtElgAmtTotal80GC.TextChanged, txtElgAmtTotal80GB.TextChanged
        txtTotalElgDonation.Text = Val(txtElgAmtTotal80GA.Text) + Val(txtElgAmtTotal80GB.Text) + Val(txtElgAmtTotal80GC.Text) + Val(txtElgAmtTotal80GD.Text)
    End Sub


    ''' <summary>
    ''' txtAgriIncome is floored at zero. The five-part total below adds the raw txtGrossAgri value,
    ''' so a negative gross figure lowers txtISchEITotal but not txtAgriIncome.
    ''' </summary>
    Private Sub txtGrossAgri_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtOtherExemptIncome.TextChanged, txtGrossAgri.TextChanged, txtLTCGExmptIncome.TextChanged, txtDividendExmptIncome.TextChanged, txtInterestExmptIncome.TextChanged
        txtAgriIncome.Text = IIf(Val(txtGrossAgri.Text) < 0, 0, Val(txtGrossAgri.Text))
        txtISchEITotal.Text = Val(txtInterestExmptIncome.Text) + Val(txtDividendExmptIncome.Text) + Val(txtLTCGExmptIncome.Text) + Val(txtGrossAgri.Text) + Val(txtOtherExemptIncome.Text)
    End Sub

#End Region

#Region "Computation Details Part-A"

    ''' <summary>
    ''' Column 2 of the report grid holds this form's current figures and column 1 holds the stored
    ''' figures from dtTaxDetails. Rows 13 to 15 are never written here.
    ''' </summary>
    Private Sub ComputationDetails()
        ' Trim only strips the outer spaces left by an empty first or last name; an empty middle
        ' name still leaves two spaces between the other names.
        frmComputationDetails.lblName.Text = Trim(txtFirstName.Text & " " & txtMiddleName.Text & " " & txtLastName.Text)
        frmComputationDetails.Show()
        frmComputationDetails.BringToFront()

        frmComputationDetails.sprComputationReport_Sheet1.Cells(0, 2).Value = Val(txtSalIncome.Text)
        ' Where the primary box is zero, an alternative box is shown instead; the same fallback
        ' pattern is used for rows 10 and 12.
        If Val(txtHPIncome.Text) = 0 Then
            frmComputationDetails.sprComputationReport_Sheet1.Cells(1, 2).Value = Val(txtHousePropIncome.Text)
        Else
            frmComputationDetails.sprComputationReport_Sheet1.Cells(1, 2).Value = Val(txtHPIncome.Text)
        End If

        ' Rows 3 and 4 of column 2 are blanked. Val("") is 0, so they count as a mismatch whenever
        ' column 1 holds a non-zero value.
        frmComputationDetails.sprComputationReport_Sheet1.Cells(3, 2).Value = ""
        frmComputationDetails.sprComputationReport_Sheet1.Cells(4, 2).Value = ""


        ' When the box is zero, the row shows the negated figure from row 7 of sprCGSetOffLOsses,
        ' using columns 3 to 7 for grid rows 5 to 9. A cell value of 4000 is shown as -4000.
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
            frmComputationDetails.sprComputationReport_Sheet1.Cells(10, 2).Value = Val(txtIncomeFrmOthSrc.Text)
        Else
            frmComputationDetails.sprComputationReport_Sheet1.Cells(10, 2).Value = Val(txtOtherIncome.Text)
        End If

        frmComputationDetails.sprComputationReport_Sheet1.Cells(11, 2).Value = Val(txtIncSplRate.Text)

        If Val(txtRaceHorseIncome.Text) = 0 Then
            frmComputationDetails.sprComputationReport_Sheet1.Cells(12, 2).Value = Val(txtBalanceRaceHorseIncome.Text)
        Else
            frmComputationDetails.sprComputationReport_Sheet1.Cells(12, 2).Value = Val(txtRaceHorseIncome.Text)
        End If

        frmComputationDetails.sprComputationReport_Sheet1.Cells(16, 2).Value = Val(txtDeductionChapVIA.Text)
        frmComputationDetails.sprComputationReport_Sheet1.Cells(17, 2).Value = Val(txtBalanceTotalIncome.Text)
        frmComputationDetails.sprComputationReport_Sheet1.Cells(18, 2).Value = Val(txtAgriIncome.Text)
        frmComputationDetails.sprComputationReport_Sheet1.Cells(19, 2).Value = ""
        frmComputationDetails.sprComputationReport_Sheet1.Cells(20, 2).Value = Val(txtLossesOfCrYear.Text)
        frmComputationDetails.sprComputationReport_Sheet1.Cells(21, 2).Value = Val(txtNetTaxLiability.Text)
        frmComputationDetails.sprComputationReport_Sheet1.Cells(22, 2).Value = Val(txtTDSPaid.Text)
        frmComputationDetails.sprComputationReport_Sheet1.Cells(23, 2).Value = Val(txtTCSPaid.Text)
        frmComputationDetails.sprComputationReport_Sheet1.Cells(24, 2).Value = Val(txtAdvTaxPaid.Text)
        frmComputationDetails.sprComputationReport_Sheet1.Cells(25, 2).Value = Val(txtSATaxPaid.Text)
        frmComputationDetails.sprComputationReport_Sheet1.Cells(26, 2).Value = Val(txtTotalTaxesPaid.Text)
        frmComputationDetails.sprComputationReport_Sheet1.Cells(27, 2).Value = Val(txtTaxPayable.Text)
        frmComputationDetails.sprComputationReport_Sheet1.Cells(28, 2).Value = Val(txtRefund.Text)

        ' TDSAmt is reused for three values in turn: the TCS sum, the self-assessment total, and
        ' the tax-or-refund figure. Val returns a Double, which is rounded when stored in this
        ' Long.
        Dim I As Short
        Dim TDSAmt As Long
        ' Column 1 is filled only when dtTaxDetails has at least one row, and only that first row
        ' is read.
        If dtTaxDetails.Rows.Count > 0 Then
            frmComputationDetails.sprComputationReport_Sheet1.Cells(0, 1).Value = Val(dtTaxDetails.Rows(0).Item("SalIncome").ToString)
            frmComputationDetails.sprComputationReport_Sheet1.Cells(1, 1).Value = Val(dtTaxDetails.Rows(0).Item("HPIncome").ToString)
            frmComputationDetails.sprComputationReport_Sheet1.Cells(2, 1).Value = Val(dtTaxDetails.Rows(0).Item("BussIncome").ToString)
            frmComputationDetails.sprComputationReport_Sheet1.Cells(3, 1).Value = Val(dtTaxDetails.Rows(0).Item("SpeculationProfit").ToString)
            frmComputationDetails.sprComputationReport_Sheet1.Cells(4, 1).Value = Val(dtTaxDetails.Rows(0).Item("SpecifiedProfit").ToString)
            frmComputationDetails.sprComputationReport_Sheet1.Cells(5, 1).Value = Val(dtTaxDetails.Rows(0).Item("STCG111A").ToString)
            frmComputationDetails.sprComputationReport_Sheet1.Cells(6, 1).Value = Val(dtTaxDetails.Rows(0).Item("STCG30").ToString)
            frmComputationDetails.sprComputationReport_Sheet1.Cells(7, 1).Value = Val(dtTaxDetails.Rows(0).Item("STCGOther").ToString)
            frmComputationDetails.sprComputationReport_Sheet1.Cells(8, 1).Value = Val(dtTaxDetails.Rows(0).Item("LTCG10").ToString)
            frmComputationDetails.sprComputationReport_Sheet1.Cells(9, 1).Value = Val(dtTaxDetails.Rows(0).Item("LTCG20").ToString)
            frmComputationDetails.sprComputationReport_Sheet1.Cells(10, 1).Value = Val(dtTaxDetails.Rows(0).Item("OthIncome").ToString)
            ' Reads back the cell just written so that ClubbingIncome is added on top of
            ' OthIncome.
            frmComputationDetails.sprComputationReport_Sheet1.Cells(10, 1).Value = Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(10, 1).Value) + Val(dtTaxDetails.Rows(0).Item("ClubbingIncome").ToString)
            frmComputationDetails.sprComputationReport_Sheet1.Cells(11, 1).Value = Val(dtTaxDetails.Rows(0).Item("CasualIncome").ToString) + Val(dtTaxDetails.Rows(0).Item("TaxableDividend").ToString)
            frmComputationDetails.sprComputationReport_Sheet1.Cells(12, 1).Value = Val(dtTaxDetails.Rows(0).Item("RaceHorsesProfit").ToString)
            frmComputationDetails.sprComputationReport_Sheet1.Cells(16, 1).Value = Val(dtTaxDetails.Rows(0).Item("DeductibleAmtTotal").ToString)
            frmComputationDetails.sprComputationReport_Sheet1.Cells(17, 1).Value = Val(dtTaxDetails.Rows(0).Item("IncomeAfterSetOff").ToString) + Val(dtTaxDetails.Rows(0).Item("LTCGAfterSetOff").ToString)
            frmComputationDetails.sprComputationReport_Sheet1.Cells(18, 1).Value = Val(dtTaxDetails.Rows(0).Item("AgriIncome").ToString)
            ' Column 1 of row 20 uses the same text box as column 2, so this row always matches in
            ' the comparison.
            frmComputationDetails.sprComputationReport_Sheet1.Cells(20, 1).Value = Val(txtLossesOfCrYear.Text)
            frmComputationDetails.sprComputationReport_Sheet1.Cells(21, 1).Value = Val(dtTaxDetails.Rows(0).Item("TaxAftRelief").ToString)
            ' Apostrophes in strAY are doubled so the assessment year fits inside the quoted SQL
            ' literal.
            strsql = "Select sum(AmountClaimed) From TDSDetails Where AssesseeNo=" & intAssesseeNo.ToString & " And AY='" & Replace(strAY, "'", "''") & "' and TDSTCS='TCS'"
            TDSAmt = Val(Getsqlvalue(strsql, Nothing).ToString)
            ' The stored TDSTCS figure is split into its two parts. For example, TDSTCS 12000 and
            ' a TCS sum of 2000 put 10000 in row 22 and 2000 in row 23.
            frmComputationDetails.sprComputationReport_Sheet1.Cells(22, 1).Value = Val(dtTaxDetails.Rows(0).Item("TDSTCS").ToString) - TDSAmt
            frmComputationDetails.sprComputationReport_Sheet1.Cells(23, 1).Value = TDSAmt
            frmComputationDetails.sprComputationReport_Sheet1.Cells(24, 1).Value = Val(dtTaxDetails.Rows(0).Item("AdvTaxPaid").ToString)
            TDSAmt = 0
            TDSAmt = Val(dtTaxDetails.Rows(0).Item("SAPaid").ToString)
            TDSAmt = TDSAmt + Val(dtTaxDetails.Rows(0).Item("TaxPaidBeforeSA").ToString)
            frmComputationDetails.sprComputationReport_Sheet1.Cells(25, 1).Value = TDSAmt
            ' The sign of TaxOrRefund decides the row: 700 puts 700 in row 27 and 0 in row 28;
            ' -500 puts 0 in row 27 and 500 in row 28; zero puts 0 in both.
            TDSAmt = Val(dtTaxDetails.Rows(0).Item("TaxOrRefund").ToString)
            frmComputationDetails.sprComputationReport_Sheet1.Cells(27, 1).Value = IIf(TDSAmt >= 0, TDSAmt, 0)
            frmComputationDetails.sprComputationReport_Sheet1.Cells(28, 1).Value = IIf(TDSAmt <= 0, TDSAmt * -1, 0)
        End If
        ' Runs before the comparison loop, so small gaps in rows 27 and 28 are aligned and not
        ' painted red. Column 1 = 1005 and column 2 = 1000 gives a difference of 5, so column 2
        ' becomes 1005. A column 2 value larger than column 1 gives a negative difference and is
        ' also replaced.
        If Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(27, 1).Value) - Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(27, 2).Value) < 10 Then
            frmComputationDetails.sprComputationReport_Sheet1.Cells(27, 2).Value = Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(27, 1).Value)
        End If
        If Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(28, 1).Value) - Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(28, 2).Value) < 10 Then
            frmComputationDetails.sprComputationReport_Sheet1.Cells(28, 2).Value = Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(28, 1).Value)
        End If

        Dim blnMsgShow As Boolean
        blnMsgShow = False
        ' Only rows up to NonEmptyRowCount - 1 are checked. Values are compared after Val, so text
        ' and number forms of the same amount match.
        For I = 0 To frmComputationDetails.sprComputationReport_Sheet1.NonEmptyRowCount - 1
            ' Row 17 accepts a gap of up to 20 in either direction. Column 1 = 1000 with column 2
            ' = 1015 is not flagged, while 1025 is flagged.
            If I = 17 Then
                If Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(17, 2).Value) - Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(17, 1).Value) > 20 Then
                    frmComputationDetails.sprComputationReport_Sheet1.Rows(I).BackColor = Color.Red
                    blnMsgShow = True
                ElseIf Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(17, 1).Value) - Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(17, 2).Value) > 20 Then
                    frmComputationDetails.sprComputationReport_Sheet1.Rows(I).BackColor = Color.Red
                    blnMsgShow = True
                End If
            Else
                ' Every other row must match exactly.
                If Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(I, 1).Value) <> Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(I, 2).Value) Then
                    frmComputationDetails.sprComputationReport_Sheet1.Rows(I).BackColor = Color.Red
                    blnMsgShow = True
                End If
            End If
        Next
        ' The exempt-income note is shown only for a positive total.
        If Val(txtISchEITotal.Text) > 0 Then
            frmComputationDetails.lblOthMsg.Text = "#. Total Exempt Income is Rs." & Val(txtISchEITotal.Text).ToString & vbCrLf
        End If
        If Val(txtRelief90.Text) + Val(txtRelief91.Text) > 0 Then
            frmComputationDetails.lblOthMsg.Text = "#. Claimed Relief u/s 90/91 don't forget to furnishing of Form 67 online."
        End If
    End Sub

#End Region

End Class
