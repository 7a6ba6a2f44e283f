' Computes advance-tax interest for the tax detail form and builds the arrears relief report.
' Calculate234CInterest reads income, tax, rebate and instalment figures from this form's grids
' and text boxes, and per-quarter capital gains from frmCGAdvanceTax. It passes them to
' DradaRio.Tools.GetInterest234CDetail and writes the returned percentages, shortfalls, interest
' and liability back into sprAdvanceTax, then refreshes the sheet totals. STIncomeRelief89
' replaces the stored Sec 103 report rows for the current assessee and AY with lines built from
' form-level figures, then saves them. Two button handlers open the AOP/BOI form and toggle a
' control group.
Option Explicit On

Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports System.Data.OleDb
Partial Public Class frmTaxDetail
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs in a fixed order: build the request, call the calculator, fill columns 4 to 8 of rows 0
    ''' to 4 in sprAdvanceTax. Any exception only shows its message. Either way
    ''' CalculateAdvTaxSheetTotal runs afterwards, so totals are recomputed even after a failed
    ''' calculation.
    ''' </summary>
    Public Sub Calculate234CInterest()
        Try

            Dim objDetail As New DradaRio.IncomeDetails
            objDetail.TotalIncomeChargeableAtNormalRate = Val(dblRegularIncome)
            ' Normal-rate tax is cell (4,2) of the tax grid less the rebate in cell (0,1). For
            ' example, 120000 less 12500 gives 107500. Val turns an empty or non-numeric cell into
            ' 0, so a blank rebate leaves the tax unchanged.
            objDetail.TaxOnTotalIncomeChargeableAtNormalRate = (Val(sprTaxDetails_Sheet1.Cells(4, 2).Value) - Val(sprRebate_Sheet1.Cells(0, 1).Value))
            objDetail.TaxOnTotalIncome = txtTaxOnReturnedIncome.Text
            objDetail.SurchargeOnTaxOnTotalIncome = (txtSC.Text)
            objDetail.TotalTDSDeducted = Val(txtTDS.Text)
            ' Instalments paid come from column 3 of sprAdvanceTax, rows 0 to 3, one per cut-off
            ' date. The same cells are added back into column 8 at the end.
            objDetail.AdvTaxPaidDetails = New DradaRio.AdvTaxDetail()
            objDetail.AdvTaxPaidDetails.IncomeName = DradaRio.IncomeNameTypes.NA
            objDetail.AdvTaxPaidDetails.Quarter = DradaRio.QuarterType.ALL
            objDetail.AdvTaxPaidDetails.Upto15Jun = Val(sprAdvanceTax_Sheet1.Cells(0, 3).Value)
            objDetail.AdvTaxPaidDetails.Upto15Sep = Val(sprAdvanceTax_Sheet1.Cells(1, 3).Value)
            objDetail.AdvTaxPaidDetails.Upto15Dec = Val(sprAdvanceTax_Sheet1.Cells(2, 3).Value)
            objDetail.AdvTaxPaidDetails.Upto15Mar = Val(sprAdvanceTax_Sheet1.Cells(3, 3).Value)
            ' Each Income_Detail below is one income type. The capital gain types read rows 1 to 5
            ' of a single column of frmCGAdvanceTax's breakup grid, one row per period, ending
            ' with 16 to 31 March. Row 0 is never read.
            objDetail.IncomeBreakup = New List(Of DradaRio.Income_Detail)


            ' Regular income has no quarterly split. Only its total is set, taken from the same
            ' dblRegularIncome as the header figure.
            Dim IncomeNormal As New DradaRio.Income_Detail
            IncomeNormal.IncomeName = DradaRio.IncomeNameTypes.RegularIncome
            IncomeNormal.dblRegularIncome = Val(dblRegularIncome)
            objDetail.IncomeBreakup.Add(IncomeNormal)

            Dim IncomeCGFullValueNOS As New DradaRio.Income_Detail
            IncomeCGFullValueNOS.IncomeName = DradaRio.IncomeNameTypes.STCGOtherAppRate
            ' Reads the default instance of frmCGAdvanceTax, so the values are whatever that
            ' form's grid holds at the time of the call, or its initial contents if it has not
            ' been filled.
            IncomeCGFullValueNOS.IncomeQ1Upto15Jun = Val(WindowsApplication1.frmCGAdvanceTax.sprCapitalGainBreakUp_Sheet1.Cells(1, 4).Value)
            IncomeCGFullValueNOS.IncomeQ2Upto15Sep = Val(WindowsApplication1.frmCGAdvanceTax.sprCapitalGainBreakUp_Sheet1.Cells(2, 4).Value)
            IncomeCGFullValueNOS.IncomeQ3Upto15Dec = Val(WindowsApplication1.frmCGAdvanceTax.sprCapitalGainBreakUp_Sheet1.Cells(3, 4).Value)
            IncomeCGFullValueNOS.IncomeQ4Upto15Mar = Val(WindowsApplication1.frmCGAdvanceTax.sprCapitalGainBreakUp_Sheet1.Cells(4, 4).Value)
            IncomeCGFullValueNOS.IncomeQ4From16To31Mar = Val(WindowsApplication1.frmCGAdvanceTax.sprCapitalGainBreakUp_Sheet1.Cells(5, 4).Value)
            objDetail.IncomeBreakup.Add(IncomeCGFullValueNOS)

            Dim IncomeCGFullValueOAS As New DradaRio.Income_Detail
            IncomeCGFullValueOAS.IncomeName = DradaRio.IncomeNameTypes.STCG20Percent
            IncomeCGFullValueOAS.IncomeQ1Upto15Jun = Val(WindowsApplication1.frmCGAdvanceTax.sprCapitalGainBreakUp_Sheet1.Cells(1, 15).Value)
            IncomeCGFullValueOAS.IncomeQ2Upto15Sep = Val(WindowsApplication1.frmCGAdvanceTax.sprCapitalGainBreakUp_Sheet1.Cells(2, 15).Value)
            IncomeCGFullValueOAS.IncomeQ3Upto15Dec = Val(WindowsApplication1.frmCGAdvanceTax.sprCapitalGainBreakUp_Sheet1.Cells(3, 15).Value)
            IncomeCGFullValueOAS.IncomeQ4Upto15Mar = Val(WindowsApplication1.frmCGAdvanceTax.sprCapitalGainBreakUp_Sheet1.Cells(4, 15).Value)
            IncomeCGFullValueOAS.IncomeQ4From16To31Mar = Val(WindowsApplication1.frmCGAdvanceTax.sprCapitalGainBreakUp_Sheet1.Cells(5, 15).Value)
            objDetail.IncomeBreakup.Add(IncomeCGFullValueOAS)


            Dim IncomeCG111A As New DradaRio.Income_Detail
            IncomeCG111A.IncomeName = DradaRio.IncomeNameTypes.LTCG20Percent
            IncomeCG111A.IncomeQ1Upto15Jun = Val(WindowsApplication1.frmCGAdvanceTax.sprCapitalGainBreakUp_Sheet1.Cells(1, 2).Value)
            IncomeCG111A.IncomeQ2Upto15Sep = Val(WindowsApplication1.frmCGAdvanceTax.sprCapitalGainBreakUp_Sheet1.Cells(2, 2).Value)
            IncomeCG111A.IncomeQ3Upto15Dec = Val(WindowsApplication1.frmCGAdvanceTax.sprCapitalGainBreakUp_Sheet1.Cells(3, 2).Value)
            IncomeCG111A.IncomeQ4Upto15Mar = Val(WindowsApplication1.frmCGAdvanceTax.sprCapitalGainBreakUp_Sheet1.Cells(4, 2).Value)
            IncomeCG111A.IncomeQ4From16To31Mar = Val(WindowsApplication1.frmCGAdvanceTax.sprCapitalGainBreakUp_Sheet1.Cells(5, 2).Value)
            objDetail.IncomeBreakup.Add(IncomeCG111A)

            Dim IncomeCG112 As New DradaRio.Income_Detail
            IncomeCG112.IncomeName = DradaRio.IncomeNameTypes.STCG15Perent
            IncomeCG112.IncomeQ1Upto15Jun = Val(WindowsApplication1.frmCGAdvanceTax.sprCapitalGainBreakUp_Sheet1.Cells(1, 3).Value)
            IncomeCG112.IncomeQ2Upto15Sep = Val(WindowsApplication1.frmCGAdvanceTax.sprCapitalGainBreakUp_Sheet1.Cells(2, 3).Value)
            IncomeCG112.IncomeQ3Upto15Dec = Val(WindowsApplication1.frmCGAdvanceTax.sprCapitalGainBreakUp_Sheet1.Cells(3, 3).Value)
            IncomeCG112.IncomeQ4Upto15Mar = Val(WindowsApplication1.frmCGAdvanceTax.sprCapitalGainBreakUp_Sheet1.Cells(4, 3).Value)
            IncomeCG112.IncomeQ4From16To31Mar = Val(WindowsApplication1.frmCGAdvanceTax.sprCapitalGainBreakUp_Sheet1.Cells(5, 3).Value)
            objDetail.IncomeBreakup.Add(IncomeCG112)

            Dim IncomeCG115AD_1_iiA As New DradaRio.Income_Detail
            IncomeCG115AD_1_iiA.IncomeName = DradaRio.IncomeNameTypes.LTCG112A12Point5Percent
            IncomeCG115AD_1_iiA.IncomeQ1Upto15Jun = Val(WindowsApplication1.frmCGAdvanceTax.sprCapitalGainBreakUp_Sheet1.Cells(1, 16).Value)
            IncomeCG115AD_1_iiA.IncomeQ2Upto15Sep = Val(WindowsApplication1.frmCGAdvanceTax.sprCapitalGainBreakUp_Sheet1.Cells(2, 16).Value)
            IncomeCG115AD_1_iiA.IncomeQ3Upto15Dec = Val(WindowsApplication1.frmCGAdvanceTax.sprCapitalGainBreakUp_Sheet1.Cells(3, 16).Value)
            IncomeCG115AD_1_iiA.IncomeQ4Upto15Mar = Val(WindowsApplication1.frmCGAdvanceTax.sprCapitalGainBreakUp_Sheet1.Cells(4, 16).Value)
            IncomeCG115AD_1_iiA.IncomeQ4From16To31Mar = Val(WindowsApplication1.frmCGAdvanceTax.sprCapitalGainBreakUp_Sheet1.Cells(5, 16).Value)
            objDetail.IncomeBreakup.Add(IncomeCG115AD_1_iiA)

            Dim IncomeCG115AD_1_iiD As New DradaRio.Income_Detail
            IncomeCG115AD_1_iiD.IncomeName = DradaRio.IncomeNameTypes.LTCG112A10Percent
            IncomeCG115AD_1_iiD.IncomeQ1Upto15Jun = Val(WindowsApplication1.frmCGAdvanceTax.sprCapitalGainBreakUp_Sheet1.Cells(1, 1).Value)
            IncomeCG115AD_1_iiD.IncomeQ2Upto15Sep = Val(WindowsApplication1.frmCGAdvanceTax.sprCapitalGainBreakUp_Sheet1.Cells(2, 1).Value)
            IncomeCG115AD_1_iiD.IncomeQ3Upto15Dec = Val(WindowsApplication1.frmCGAdvanceTax.sprCapitalGainBreakUp_Sheet1.Cells(3, 1).Value)
            IncomeCG115AD_1_iiD.IncomeQ4Upto15Mar = Val(WindowsApplication1.frmCGAdvanceTax.sprCapitalGainBreakUp_Sheet1.Cells(4, 1).Value)
            IncomeCG115AD_1_iiD.IncomeQ4From16To31Mar = Val(WindowsApplication1.frmCGAdvanceTax.sprCapitalGainBreakUp_Sheet1.Cells(5, 1).Value)
            objDetail.IncomeBreakup.Add(IncomeCG115AD_1_iiD)


            ' Only the first four characters of the global AY go to the calculator. For example,
            ' "2019-20" becomes "2019". The local strAY hides the form-level one inside this
            ' method.
            Dim strAY As String = BriteRexMain.strAY.Substring(0, 4)
            Dim SlabRate As Double = GetRegularIncomeSlabrate()
            ' The slab rate is scaled to a whole percentage before the call. For example, 0.3
            ' becomes 30.
            SlabRate = SlabRate * 100
            Dim objResult As DradaRio.Interest234CDetailResponse = DradaRio.Tools.GetInterest234CDetail(strAY, objDetail, SlabRate)
            ' Returned percentages are divided by 100 before being stored. For example, 45 becomes
            ' 0.45.
            sprAdvanceTax_Sheet1.Cells(0, 4).Value = Val(objResult.AdvTaxPaidPercentage.Upto15Jun) / 100
            ' A division inside the calculator can yield NaN, which shows up in the cell text. The
            ' cell is then reset to 0 so later totals stay numeric. The same check follows each of
            ' the five rows.
            If sprAdvanceTax_Sheet1.Cells(0, 4).Text.Contains("NaN") Then
                sprAdvanceTax_Sheet1.Cells(0, 4).Value = 0
            End If
            sprAdvanceTax_Sheet1.Cells(1, 4).Value = Val(objResult.AdvTaxPaidPercentage.Upto15Sep) / 100
            If sprAdvanceTax_Sheet1.Cells(1, 4).Text.Contains("NaN") Then
                sprAdvanceTax_Sheet1.Cells(1, 4).Value = 0
            End If
            sprAdvanceTax_Sheet1.Cells(2, 4).Value = Val(objResult.AdvTaxPaidPercentage.Upto15Dec) / 100
            If sprAdvanceTax_Sheet1.Cells(2, 4).Text.Contains("NaN") Then
                sprAdvanceTax_Sheet1.Cells(2, 4).Value = 0
            End If
            sprAdvanceTax_Sheet1.Cells(3, 4).Value = Val(objResult.AdvTaxPaidPercentage.Upto15Mar) / 100
            If sprAdvanceTax_Sheet1.Cells(3, 4).Text.Contains("NaN") Then
                sprAdvanceTax_Sheet1.Cells(3, 4).Value = 0
            End If
            sprAdvanceTax_Sheet1.Cells(4, 4).Value = Val(objResult.AdvTaxPaidPercentage.From16To31Mar) / 100
            If sprAdvanceTax_Sheet1.Cells(4, 4).Text.Contains("NaN") Then
                sprAdvanceTax_Sheet1.Cells(4, 4).Value = 0
            End If
            ' Shortfall (column 5) and interest (column 6) are copied unchanged for all five
            ' periods.
            sprAdvanceTax_Sheet1.Cells(0, 5).Value = objResult.AdvTaxShortfall.Upto15Jun
            sprAdvanceTax_Sheet1.Cells(1, 5).Value = objResult.AdvTaxShortfall.Upto15Sep
            sprAdvanceTax_Sheet1.Cells(2, 5).Value = objResult.AdvTaxShortfall.Upto15Dec
            sprAdvanceTax_Sheet1.Cells(3, 5).Value = objResult.AdvTaxShortfall.Upto15Mar
            sprAdvanceTax_Sheet1.Cells(4, 5).Value = objResult.AdvTaxShortfall.From16To31Mar
            sprAdvanceTax_Sheet1.Cells(0, 6).Value = objResult.Interest234C.Upto15Jun
            sprAdvanceTax_Sheet1.Cells(1, 6).Value = objResult.Interest234C.Upto15Sep
            sprAdvanceTax_Sheet1.Cells(2, 6).Value = objResult.Interest234C.Upto15Dec
            sprAdvanceTax_Sheet1.Cells(3, 6).Value = objResult.Interest234C.Upto15Mar
            sprAdvanceTax_Sheet1.Cells(4, 6).Value = objResult.Interest234C.From16To31Mar
            ' The first three liability figures are rescaled by 15, 45 and 75 respectively, times
            ' 100. For example, a returned 30 in the June row becomes 30 / 15 * 100 = 200. The
            ' March and late-March rows are stored as returned.
            sprAdvanceTax_Sheet1.Cells(0, 7).Value = objResult.TotalAdvTaxLiability.Upto15Jun / 15 * 100
            sprAdvanceTax_Sheet1.Cells(1, 7).Value = objResult.TotalAdvTaxLiability.Upto15Sep / 45 * 100
            sprAdvanceTax_Sheet1.Cells(2, 7).Value = objResult.TotalAdvTaxLiability.Upto15Dec / 75 * 100
            sprAdvanceTax_Sheet1.Cells(3, 7).Value = objResult.TotalAdvTaxLiability.Upto15Mar
            sprAdvanceTax_Sheet1.Cells(4, 7).Value = objResult.TotalAdvTaxLiability.From16To31Mar
            ' Column 8 is shortfall plus tax already paid for the same row. For example, a
            ' shortfall of 2000 and 8000 paid gives 10000. Row 4 adds column 3 of row 4, which is
            ' not among the paid cells read at the start.
            sprAdvanceTax_Sheet1.Cells(0, 8).Value = sprAdvanceTax_Sheet1.Cells(0, 5).Value + sprAdvanceTax_Sheet1.Cells(0, 3).Value
            sprAdvanceTax_Sheet1.Cells(1, 8).Value = sprAdvanceTax_Sheet1.Cells(1, 5).Value + sprAdvanceTax_Sheet1.Cells(1, 3).Value
            sprAdvanceTax_Sheet1.Cells(2, 8).Value = sprAdvanceTax_Sheet1.Cells(2, 5).Value + sprAdvanceTax_Sheet1.Cells(2, 3).Value
            sprAdvanceTax_Sheet1.Cells(3, 8).Value = sprAdvanceTax_Sheet1.Cells(3, 5).Value + sprAdvanceTax_Sheet1.Cells(3, 3).Value
            sprAdvanceTax_Sheet1.Cells(4, 8).Value = sprAdvanceTax_Sheet1.Cells(4, 5).Value + sprAdvanceTax_Sheet1.Cells(4, 3).Value
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        CalculateAdvTaxSheetTotal()
    End Sub

    Private Sub btnAOPBOI_Click(sender As Object, e As EventArgs) Handles btnAOPBOI.Click
        ' Uses the default form instance, so repeated clicks show and raise the same window rather
        ' than opening new ones.
        frmAOP_BOI.Show()
        frmAOP_BOI.BringToFront()
    End Sub

    Private Sub picNext_Click(sender As Object, e As EventArgs) Handles picNext.Click
        ' Toggles the group's visibility. When showing it, the size is reset to 955 by 42 each
        ' time.
        If grbCrtl.Visible = True Then
            grbCrtl.Visible = False
        Else
            grbCrtl.Visible = True
            grbCrtl.Size = New Point(955, 42)
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the relief report rows. Old rows are deleted first, then the query for Sec 103 rows
    ''' is loaded into dtReport, rows are appended through AddRow, and UpdateDataSet writes the
    ''' table back with the same query. Changing the Sec or the filters in one query without the
    ''' others would save rows that the next run neither deletes nor reloads.
    ''' </summary>
    Private Sub STIncomeRelief89()
        Dim StrRelief = "SELECT * FROM " & strReportTable & " WHERE Sec = 103 AND AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "';"
        Dim TotalIncome As Double = 0
        ' Sec is set before any AddRow call.
        clsSTIncome.Sec = 103
        StrSql = "DELETE FROM " & strReportTable & " WHERE Sec = 105 or Sec = 103 AND AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "';"
        Connect.RunSql(StrSql)
        StrRelief = "SELECT * FROM " & strReportTable & " WHERE Sec = 103 AND AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "';"
        ' The old table is cleared before being replaced by the freshly loaded one.
        clsSTIncome.dtReport.Clear()
        clsSTIncome.dtReport = Connect.GetTable(StrRelief)
        ' StrReliefExclCG is compared as text, and only the exact string "True" selects the
        ' capital-gain-excluded tax. It also zeroes other-head income further down, so both parts
        ' of the report follow the same choice.
        If StrReliefExclCG = "True" Then
            clsSTIncome.AddRow("a. Tax on Income for A.Y." & strAY.ToString & " including arrears -", dblTaxPlusCessIncludingArrears, "", "", "", "", "", "")
            clsSTIncome.AddRow("Note: Tax Exculding Capital Gain Income's Tax", "", "", "", "", "", "", "")
        Else
            clsSTIncome.AddRow("a. Tax on Income for A.Y." & strAY.ToString & " including arrears -", txtTaxPlusCess.Text, "", "", "", "", "", "")
            clsSTIncome.AddRow("Note: Tax Including Capital Gain Income's Tax", "", "", "", "", "", "", "")
        End If
        ' The fifth AddRow argument carries clsSTIncome.Line on rows that sit just above a
        ' difference or subtotal, and is empty on the others.
        clsSTIncome.AddRow("b. Tax on Income for A.Y. " & strAY.ToString & " excluding arrears** -", Math.Round(dblTaxPlusCessExcludingArrears), "", "", clsSTIncome.Line, "", "", "")
        clsSTIncome.AddRow("c. Difference (a-b)", Math.Round(dblDiffInTaxForRelief), "", "", "", "", "", "")
        clsSTIncome.AddRow("d. Tax difference as per 'Table A' enclosed -", Math.Round(dblDiffArrears), "", "", clsSTIncome.Line, "", "", "")
        clsSTIncome.AddRow("e. Relief u/s 89 (c-d)", Math.Round(dblReliefForArrears), "", "", "", "", "", "")
        clsSTIncome.AddRow("", "", "", "", "", "", "", "")
        clsSTIncome.AddRow("**Calculation of Tax Excluding Arrears", "", "", "", "", "", "", "")
        clsSTIncome.AddRow("", "", "", "", "", "", "", "")
        clsSTIncome.AddRow("Salary Including Arrears", Math.Round(dblSalaryBefStdDed), "", "", "", "", "", "")
        clsSTIncome.AddRow("Less: Arrears Received", Math.Round(dblArrears), "", "", clsSTIncome.Line, "", "", "")
        ' The unlabelled row is salary net of arrears. For example, 900000 less 100000 gives
        ' 800000.
        clsSTIncome.AddRow("", Math.Round(dblSalaryBefStdDed - dblArrears), "", "", "", "", "", "")
        clsSTIncome.AddRow("Less: Standard Deduction", Math.Round(dblSalStdDeduction), "", "", "", "", "", "")
        ' Both deductions get rows only when both are non-zero, with the line marker on the
        ' second. When only professional tax is non-zero it gets the marker itself. An
        ' entertainment row appears only alongside a non-zero professional tax.
        If dblPT <> 0 And dblEnter <> 0 Then
            clsSTIncome.AddRow("         Professional Tax", Math.Round(dblPT), "", "", "", "", "", "")
            clsSTIncome.AddRow("         Entertainment Allowance", Math.Round(dblEnter), "", "", clsSTIncome.Line, "", "", "")
        Else
            If dblPT <> 0 Then
                clsSTIncome.AddRow("        Professional Tax", Math.Round(dblPT), "", "", clsSTIncome.Line, "", "", "")
            End If
        End If
        ' For example, salary 900000, arrears 100000, professional tax 2500, entertainment 0 and
        ' standard deduction 50000 give 747500. The inputs are not rounded before subtracting.
        clsSTIncome.AddRow("Salary excluding arrears", Math.Round(dblSalaryBefStdDed - dblArrears - dblPT - dblEnter - dblSalStdDeduction), "", "", "", "", "", "")

        ' Other-head income is total income before deductions less salary plus long-term gains
        ' after set-off, rounded once. For example, 1000000 - 900000 + 20000 = 120000.
        TotalIncome = Math.Round(dblIncomeBefDed - dblSalaryIncome + dblLTCGAftSetoff)
        If StrReliefExclCG = "True" Then
            TotalIncome = 0
        End If
        ' The row is printed only for a non-zero amount, but the value still feeds the total on
        ' the next income line.
        If TotalIncome <> 0 Then
            clsSTIncome.AddRow("Add: Income from any other heads", TotalIncome, "", "", "", "", "", "")
        End If

        clsSTIncome.AddRow("Less: Deductions under chapter VI-A", Math.Round(dblDeduction), "", "", clsSTIncome.Line, "", "", "")
        clsSTIncome.AddRow("Income excluding arrears", Math.Round(dblSalaryBefStdDed - dblArrears - dblPT - dblEnter - dblSalStdDeduction + TotalIncome - dblDeduction), "", "", clsSTIncome.Line, "", "", "")
        clsSTIncome.AddRow("", "", "", "", "", "", "", "")
        clsSTIncome.AddRow("Tax", Math.Round(dblTaxExcludingArrears), "", "", clsSTIncome.Line, "", "", "")
        ' The rebate row appears only when its rounded value is positive.
        If Math.Round(dblRebate87AExculdingArrears) > 0 Then
            clsSTIncome.AddRow("Less: Rebate", Math.Round(dblRebate87AExculdingArrears), "", "", "", "", "", "")
        End If
        ' The Balance and Surcharge rows are printed only when the rounded surcharge is positive.
        ' With no surcharge, the tax goes straight to cess.
        If Math.Round(dblSCExcludingArrearsAftRebate) > 0 Then
            clsSTIncome.AddRow("Balance", Math.Round(dblTaxExcludingArrearsAftRebate), "", "", "", "", "", "")
            clsSTIncome.AddRow("Add: Surcharge " & strSCRateArrears.ToString, Math.Round(dblSCExcludingArrearsAftRebate), "", "", "", "", "", "")
        End If
        ' Compares AY strings as text. This orders correctly only while each AY uses the same
        ' "YYYY-YY" shape, for example "2020-21" >= "2019-20". Only the label changes; the amount
        ' is dblCessExcludingArrears in both branches.
        If strAY >= "2019-20" Then
            clsSTIncome.AddRow("Add: Education Cess @ 4%", Math.Round(dblCessExcludingArrears), "", "", clsSTIncome.Line, "", "", "")
        Else
            clsSTIncome.AddRow("Add: Education Cess @ 3%", Math.Round(dblCessExcludingArrears), "", "", clsSTIncome.Line, "", "", "")
        End If
        clsSTIncome.AddRow("Tax excluding Arrears", Math.Round(dblTaxPlusCessExcludingArrears), "", "", clsSTIncome.Line, "", "", "")

        ' Saves the appended rows through the same Sec 103 query that loaded the table.
        Connect.UpdateDataSet(StrRelief, clsSTIncome.dtReport)
    End Sub

End Class
