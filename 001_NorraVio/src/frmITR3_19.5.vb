' Writes the "other sources" income schedule into an XML stream from this form's text boxes and
' grid sheets. Every element name is prefixed with the string passed in, and amounts go through
' Val, so blank or non-numeric text is written as 0 instead of being left out. Optional blocks
' appear only when their grid has rows or their amounts are not both zero. The caller supplies a
' writer positioned inside an open parent element, and each start element here is matched by an
' end element, so nesting stays balanced.
Imports System.Xml
Partial Public Class frmITR3_19
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the schedule in a fixed element order by prefixing STRVAR to each name, so a prefix
    ''' of "p:" turns "ScheduleOS" into "p:ScheduleOS".
    ''' </summary>
    Private Sub GenerateScheduleOS(ByRef textWriter As XmlTextWriter, ByVal STRVAR As String)
        Dim RowIndex As Short
        Dim ColIndex As Short

        ' ScheduleOS stays open until the final WriteEndElement; IncOthThanOwnRaceHorse, opened
        ' next, is closed after BalanceNoRaceHorse.
        textWriter.WriteStartElement(STRVAR & "ScheduleOS")
        textWriter.WriteStartElement(STRVAR & "IncOthThanOwnRaceHorse")
        ' Val reads the leading number in the text, so "1500" gives 1500, "12abc" gives 12 and an
        ' empty box gives 0; the Double is then written as its string form.
        textWriter.WriteElementString(STRVAR & "GrossIncChrgblTaxAtAppRate", Val(txtOtherGrossIncome.Text))
        textWriter.WriteElementString(STRVAR & "DividendGross", Val(txtDividendsIncome.Text))
        textWriter.WriteElementString(STRVAR & "InterestGross", Val(txtInterestIncome.Text))
        textWriter.WriteElementString(STRVAR & "IntrstFrmSavingBank", Val(txtOSbnksaving.Text))
        textWriter.WriteElementString(STRVAR & "IntrstFrmTermDeposit", Val(txtOSTermDeposit.Text))
        textWriter.WriteElementString(STRVAR & "IntrstFrmIncmTaxRefund", Val(txtOSTaxRefund.Text))
        textWriter.WriteElementString(STRVAR & "NatofPassThrghIncome", Val(txtOSPassInc.Text))
        textWriter.WriteElementString(STRVAR & "IntrstFrmOthers", Val(txtOSotherinterest.Text))

        textWriter.WriteElementString(STRVAR & "RentFromMachPlantBldgs", Val(txtRentalIncome.Text))
        textWriter.WriteElementString(STRVAR & "Tot562x", Val(txtTot562x.Text))
        textWriter.WriteElementString(STRVAR & "Aggrtvaluewithoutcons562x", Val(txtOSaggrtvaluewithoutcons562x.Text))
        textWriter.WriteElementString(STRVAR & "Immovpropwithoutcons562x", Val(txtimmovpropwithoutcons562x.Text))
        textWriter.WriteElementString(STRVAR & "Immovpropinadeqcons562x", Val(txtimmovpropinadeqcons562x.Text))
        textWriter.WriteElementString(STRVAR & "Anyotherpropwithoutcons562x", Val(txtanyotherpropwithoutcons562x.Text))
        textWriter.WriteElementString(STRVAR & "Anyotherpropinadeqcons562x", Val(txtanyotherpropinadeqcons562x.Text))

        textWriter.WriteElementString(STRVAR & "FamilyPension", Val(txtFamilyPension.Text))
        textWriter.WriteElementString(STRVAR & "AnyOtherIncome", Val(txtOSOthers.Text))

        ' The wrapper is written only when the grid has rows; the loop counter is named ColIndex
        ' but it steps through rows 0 to NonEmptyRowCount - 1, with column 0 as the description
        ' and column 1 as the amount.
        If sprOSOther_Sheet1.NonEmptyRowCount > 0 Then
            textWriter.WriteStartElement(STRVAR & "OthersInc")
            For ColIndex = 0 To sprOSOther_Sheet1.NonEmptyRowCount - 1
                textWriter.WriteStartElement(STRVAR & "OthersIncDtls")
                ' The description is written as the raw cell value with no Val, so text is kept as
                ' entered.
                textWriter.WriteElementString(STRVAR & "OthNatOfInc", sprOSOther_Sheet1.Cells(ColIndex, 0).Value)
                textWriter.WriteElementString(STRVAR & "OthAmount", Val(sprOSOther_Sheet1.Cells(ColIndex, 1).Value))
                textWriter.WriteEndElement()
            Next
            textWriter.WriteEndElement()
        End If

        textWriter.WriteElementString(STRVAR & "IncChargeableSpecialRates", Val(txtOSTotSI.Text))
        textWriter.WriteElementString(STRVAR & "LtryPzzlChrgblUs115BB", Val(txtWinningFromLotteries.Text))
        textWriter.WriteElementString(STRVAR & "IncChrgblUs115BBE", Val(txtOSTot115BBE.Text))
        textWriter.WriteElementString(STRVAR & "CashCreditsUs68", Val(txtOS68.Text))
        textWriter.WriteElementString(STRVAR & "UnExplndInvstmntsUs69", Val(txtOS69.Text))
        textWriter.WriteElementString(STRVAR & "UnExplndMoneyUs69A", Val(txtOS69A.Text))
        textWriter.WriteElementString(STRVAR & "UnDsclsdInvstmntsUs69B", Val(txtOS69B.Text))
        textWriter.WriteElementString(STRVAR & "UnExplndExpndtrUs69C", Val(txtOS69C.Text))
        textWriter.WriteElementString(STRVAR & "AmtBrwdRepaidOnHundiUs69D", Val(txtOS69D.Text))

        ' The provident fund block is skipped only when both tax and income are zero; income 5000
        ' with tax 0 still writes it.
        If Not (Val(txtOSPFTax.Text) = 0 And Val(txtOSPFIncome.Text) = 0) Then
            textWriter.WriteStartElement(STRVAR & "TaxAccumulatedBalRecPF")
            textWriter.WriteStartElement(STRVAR & "TaxAccmltdBalRecPFDtls")
            textWriter.WriteElementString(STRVAR & "AssessmentYear", txtOSPFAY.Text)
            textWriter.WriteElementString(STRVAR & "IncomeBenefit", Val(txtOSPFIncome.Text))
            textWriter.WriteElementString(STRVAR & "TaxBenefit", Val(txtOSPFTax.Text))
            textWriter.WriteEndElement()
            ' Only one detail row is written, so each total repeats the value of its single detail
            ' entry.
            textWriter.WriteElementString(STRVAR & "TotalIncomeBenefit", Val(txtOSPFIncome.Text))
            textWriter.WriteElementString(STRVAR & "TotalTaxBenefit", Val(txtOSPFTax.Text))
            textWriter.WriteEndElement()
        End If

        textWriter.WriteElementString(STRVAR & "OthersGross", Val(txtIncChrgAtSpecialRate.Text))

        ' Detail rows sit directly under IncOthThanOwnRaceHorse with no wrapper element; an empty
        ' sheet gives the range 0 To -1, so nothing is written.
        For RowIndex = 0 To sprOSSI_Sheet1.NonEmptyRowCount - 1
            textWriter.WriteStartElement(STRVAR & "OthersGrossDtls")
            textWriter.WriteElementString(STRVAR & "SourceDescription", sprOSSI_Sheet1.Cells(RowIndex, 0).Value)
            textWriter.WriteElementString(STRVAR & "SourceAmount", Val(sprOSSI_Sheet1.Cells(RowIndex, 1).Value))
            textWriter.WriteEndElement()
        Next
        textWriter.WriteElementString(STRVAR & "PassThrIncOSChrgblSplRate", Val(txtOS_SI_PassIncome.Text))

        ' The DTAA block is written only when the treaty grid has rows; it opens two levels here,
        ' closed in turn after the loop.
        If sprOS2_Sheet1.NonEmptyRowCount > 0 Then

            textWriter.WriteStartElement(STRVAR & "IncChargblSplRateOS")
            textWriter.WriteElementString(STRVAR & "TotalAmtTaxUsDTAASchOs", Val(txtDTAA.Text))
            textWriter.WriteStartElement(STRVAR & "NRIOsDTAA")
            For RowIndex = 0 To sprOS2_Sheet1.NonEmptyRowCount - 1
                textWriter.WriteStartElement(STRVAR & "NRIDTAADtlsSchOS")
                textWriter.WriteElementString(STRVAR & "DTAAamt", Val(sprOS2_Sheet1.Cells(RowIndex, 0).Value))
                ' Nature of income is trimmed, while country name, code and article are written as
                ' the cell text shows them.
                textWriter.WriteElementString(STRVAR & "NatureOfIncome", sprOS2_Sheet1.Cells(RowIndex, 1).Text.Trim)
                textWriter.WriteElementString(STRVAR & "CountryName", sprOS2_Sheet1.Cells(RowIndex, 2).Text)
                textWriter.WriteElementString(STRVAR & "CountryCode", sprOS2_Sheet1.Cells(RowIndex, 3).Text)
                textWriter.WriteElementString(STRVAR & "DTAAarticle", sprOS2_Sheet1.Cells(RowIndex, 4).Text)
                ' Treaty rates are rounded to two decimals, so 10.126 is written as 10.13; the
                ' same rounding applies to the two rates at the end of the row.
                textWriter.WriteElementString(STRVAR & "RateAsPerTreaty", Math.Round(Val(sprOS2_Sheet1.Cells(RowIndex, 5).Value), 2))
                If sprOS2_Sheet1.Cells(RowIndex, 6).Text <> "" Then
                    ' Only the first character of the flag cell is kept, so "Yes" becomes "Y"; a
                    ' blank cell still writes an empty element so the element is always present.
                    textWriter.WriteElementString(STRVAR & "TaxRescertifiedFlag", Strings.Left(sprOS2_Sheet1.Cells(RowIndex, 6).Text, 1))
                Else
                    textWriter.WriteElementString(STRVAR & "TaxRescertifiedFlag", "")
                End If
                If sprOS2_Sheet1.Cells(RowIndex, 7).Text <> "" Then
                    ' The item number is written from the cell value when its text is non-empty,
                    ' otherwise as an empty element.
                    textWriter.WriteElementString(STRVAR & "ItemNoincl", sprOS2_Sheet1.Cells(RowIndex, 7).Value)
                Else
                    textWriter.WriteElementString(STRVAR & "ItemNoincl", "")
                End If
                textWriter.WriteElementString(STRVAR & "RateAsPerITAct", Math.Round(Val(sprOS2_Sheet1.Cells(RowIndex, 8).Value), 2))
                textWriter.WriteElementString(STRVAR & "ApplicableRate", Math.Round(Val(sprOS2_Sheet1.Cells(RowIndex, 9).Value), 2))
                textWriter.WriteEndElement()
            Next
            ' Closes NRIOsDTAA first, then IncChargblSplRateOS on the next line; swapping them is
            ' impossible since XmlTextWriter closes the innermost open element.
            textWriter.WriteEndElement()
            textWriter.WriteEndElement()
        End If

        ' Deduction amounts are copied as shown in their boxes; TotDeductions is not recomputed
        ' here from the three lines above it.
        textWriter.WriteStartElement(STRVAR & "Deductions")
        textWriter.WriteElementString(STRVAR & "Expenses", Val(txtExpensesSec57.Text))
        textWriter.WriteElementString(STRVAR & "DeductionUs57iia", Val(txtDeductionUs57iia.Text))
        textWriter.WriteElementString(STRVAR & "Depreciation", Val(txtDepreciationSec57.Text))
        textWriter.WriteElementString(STRVAR & "TotDeductions", Val(txtTotalSec57.Text))
        textWriter.WriteEndElement()

        textWriter.WriteElementString(STRVAR & "AmtNotDeductibleUs58", Val(txtOSDed58.Text))
        textWriter.WriteElementString(STRVAR & "ProfitChargTaxUs59", Val(txtOSDed59.Text))
        textWriter.WriteElementString(STRVAR & "BalanceNoRaceHorse", Val(txtIncomeFrmOthSrc.Text))

        ' Closes IncOthThanOwnRaceHorse, so TotOthSrcNoRaceHorse is written beside it directly
        ' inside ScheduleOS.
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR & "TotOthSrcNoRaceHorse", Val(txtOtherIncomeOthSource.Text))

        ' Race-horse income uses the same deduction element names as the block above, but inside
        ' its own parent, so the names do not clash.
        textWriter.WriteStartElement(STRVAR & "IncFromOwnHorse")
        textWriter.WriteElementString(STRVAR & "Receipts", Val(txtReceiptRaceHorse.Text))
        textWriter.WriteElementString(STRVAR & "DeductSec57", Val(txtDeductionSec57RaceHorse.Text))
        textWriter.WriteElementString(STRVAR & "AmtNotDeductibleUs58", Val(txtOSDed58RaceHor.Text))
        textWriter.WriteElementString(STRVAR & "ProfitChargTaxUs59", Val(txtOSDed59RaceHor.Text))
        textWriter.WriteElementString(STRVAR & "BalanceOwnRaceHorse", Val(txtBalanceRaceHorseIncome.Text))

        textWriter.WriteEndElement()
        ' The chargeable total is read from its own box and written after the race-horse block is
        ' closed, as a direct child of ScheduleOS.
        textWriter.WriteElementString(STRVAR & "IncChargeable", Val(txtOtherSourceIncome.Text))

        ' The dividend accrual split comes from row 0 of the accrual grid, columns 1 to 5 in
        ' period order; column 0 is not read.
        textWriter.WriteStartElement(STRVAR & "DividendIncUs115BBDA")
        textWriter.WriteStartElement(STRVAR & "DateRange")
        textWriter.WriteElementString(STRVAR & "Upto15Of6", Val(sprOSAccruDtls_Sheet1.Cells(0, 1).Value))
        textWriter.WriteElementString(STRVAR & "Up16Of6To15Of9", Val(sprOSAccruDtls_Sheet1.Cells(0, 2).Value))
        textWriter.WriteElementString(STRVAR & "Up16Of9To15Of12", Val(sprOSAccruDtls_Sheet1.Cells(0, 3).Value))
        textWriter.WriteElementString(STRVAR & "Up16Of12To15Of3", Val(sprOSAccruDtls_Sheet1.Cells(0, 4).Value))
        textWriter.WriteElementString(STRVAR & "Up16Of3To31Of3", Val(sprOSAccruDtls_Sheet1.Cells(0, 5).Value))

        textWriter.WriteEndElement()
        textWriter.WriteEndElement()

        ' The lottery accrual split comes from row 1 of the same grid with the same column layout,
        ' so the grid is read at rows 0 and 1 whether or not they hold data.
        textWriter.WriteStartElement(STRVAR & "IncFrmLottery")
        textWriter.WriteStartElement(STRVAR & "DateRange")
        textWriter.WriteElementString(STRVAR & "Upto15Of6", Val(sprOSAccruDtls_Sheet1.Cells(1, 1).Value))
        textWriter.WriteElementString(STRVAR & "Up16Of6To15Of9", Val(sprOSAccruDtls_Sheet1.Cells(1, 2).Value))
        textWriter.WriteElementString(STRVAR & "Up16Of9To15Of12", Val(sprOSAccruDtls_Sheet1.Cells(1, 3).Value))
        textWriter.WriteElementString(STRVAR & "Up16Of12To15Of3", Val(sprOSAccruDtls_Sheet1.Cells(1, 4).Value))
        textWriter.WriteElementString(STRVAR & "Up16Of3To31Of3", Val(sprOSAccruDtls_Sheet1.Cells(1, 5).Value))
        textWriter.WriteEndElement()
        textWriter.WriteEndElement()

        ' Closes ScheduleOS, returning the writer to the parent element the caller had open.
        textWriter.WriteEndElement()

    End Sub

End Class
