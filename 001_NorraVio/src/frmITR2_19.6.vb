' Serializes the "other sources" income part of the form into XML, as one ScheduleOS element built
' from textboxes and FarPoint Spread sheets. GenerateScheduleOS writes nested start and end
' elements in a fixed sequence, so each WriteEndElement closes whatever element was opened most
' recently. Numeric fields go through Val, so non-numeric or empty text becomes 0 instead of
' raising an error. Optional groups, such as the other-income rows, the PF block and the DTAA
' block, are written only when their source holds data.
Imports FarPoint.Win.Spread
Imports System.Xml
Partial Public Class frmITR2_19
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every element name is STRVAR prepended verbatim to a fixed local name. The caller must pass
    ''' a writer that can accept a child element, and the method returns with ScheduleOS fully
    ''' closed.
    ''' </summary>
    Private Sub GenerateScheduleOS(ByRef textWriter As XmlTextWriter, STRVAR As String)
        Dim otherRow As Short
        Dim grossRow As Short
        Dim dtaaRow As Short
        'ScheduleOS
        textWriter.WriteStartElement(STRVAR + "ScheduleOS")

        ' This group stays open until the Balance line below, so everything between is nested
        ' inside it.
        textWriter.WriteStartElement(STRVAR + "IncOthThanOwnRaceHorse")
        ' Val reads leading numeric text only, so "1,000" becomes 1 and "abc" becomes 0. The
        ' resulting Double is converted to text by WriteElementString.
        textWriter.WriteElementString(STRVAR + "GrossIncChrgblTaxAtAppRate", Val(txtOtherGrossIncome.Text))
        textWriter.WriteElementString(STRVAR + "DividendGross", Val(txtDividendsIncome.Text))
        textWriter.WriteElementString(STRVAR + "InterestGross", Val(txtInterestIncome.Text))
        textWriter.WriteElementString(STRVAR + "IntrstFrmSavingBank", Val(txtOSbnksaving.Text))
        textWriter.WriteElementString(STRVAR + "IntrstFrmTermDeposit", Val(txtOSTermDeposit.Text))
        textWriter.WriteElementString(STRVAR + "IntrstFrmIncmTaxRefund", Val(txtOSTaxRefund.Text))
        textWriter.WriteElementString(STRVAR + "NatofPassThrghIncome", Val(txtOSPassInc.Text))
        textWriter.WriteElementString(STRVAR + "IntrstFrmOthers", Val(txtOSotherinterest.Text))
        textWriter.WriteElementString(STRVAR + "RentFromMachPlantBldgs", Val(txtRentalIncome.Text))
        textWriter.WriteElementString(STRVAR + "Tot562x", Val(txtTot562x.Text))
        textWriter.WriteElementString(STRVAR + "Aggrtvaluewithoutcons562x", Val(txtOSaggrtvaluewithoutcons562x.Text))
        textWriter.WriteElementString(STRVAR + "Immovpropwithoutcons562x", Val(txtimmovpropwithoutcons562x.Text))
        textWriter.WriteElementString(STRVAR + "Immovpropinadeqcons562x", Val(txtimmovpropinadeqcons562x.Text))
        textWriter.WriteElementString(STRVAR + "Anyotherpropwithoutcons562x", Val(txtanyotherpropwithoutcons562x.Text))
        textWriter.WriteElementString(STRVAR + "Anyotherpropinadeqcons562x", Val(txtanyotherpropinadeqcons562x.Text))
        textWriter.WriteElementString(STRVAR + "FamilyPension", Val(txtFamilyPension.Text))
        textWriter.WriteElementString(STRVAR + "AnyOtherIncome", Val(txtOSOthers.Text))
        ' The OthersInc wrapper is left out entirely when the grid has no filled rows, instead of
        ' being written empty.
        If sprOSOther_Sheet1.NonEmptyRowCount > 0 Then
            textWriter.WriteStartElement(STRVAR + "OthersInc")
            ' Rows are read by index from 0 to NonEmptyRowCount - 1. Column 0 is the nature of the
            ' income (written as is) and column 1 is the amount (passed through Val).
            For otherRow = 0 To sprOSOther_Sheet1.NonEmptyRowCount - 1
                textWriter.WriteStartElement(STRVAR + "OthersIncDtls")
                textWriter.WriteElementString(STRVAR + "OthNatOfInc", sprOSOther_Sheet1.Cells(otherRow, 0).Value)
                textWriter.WriteElementString(STRVAR + "OthAmount", Val(sprOSOther_Sheet1.Cells(otherRow, 1).Value))
                textWriter.WriteEndElement()
            Next
            textWriter.WriteEndElement()
        End If
        textWriter.WriteElementString(STRVAR + "IncChargeableSpecialRates", Val(txtOSTotSI.Text))
        textWriter.WriteElementString(STRVAR + "LtryPzzlChrgblUs115BB", Val(txtWinningFromLotteries.Text))
        textWriter.WriteElementString(STRVAR + "IncChrgblUs115BBE", Val(txtOSTot115BBE.Text))
        textWriter.WriteElementString(STRVAR + "CashCreditsUs68", Val(txtOS68.Text))
        textWriter.WriteElementString(STRVAR + "UnExplndInvstmntsUs69", Val(txtOS69.Text))
        textWriter.WriteElementString(STRVAR + "UnExplndMoneyUs69A", Val(txtOS69A.Text))
        textWriter.WriteElementString(STRVAR + "UnDsclsdInvstmntsUs69B", Val(txtOS69B.Text))
        textWriter.WriteElementString(STRVAR + "UnExplndExpndtrUs69C", Val(txtOS69C.Text))
        textWriter.WriteElementString(STRVAR + "AmtBrwdRepaidOnHundiUs69D", Val(txtOS69D.Text))
        ' The block is emitted when either the tax or the income is nonzero, so a tax with zero
        ' income still produces it.
        If Val(txtOSPFTax.Text) <> 0 Or Val(txtOSPFIncome.Text) <> 0 Then
            textWriter.WriteStartElement(STRVAR + "TaxAccumulatedBalRecPF")
            textWriter.WriteStartElement(STRVAR + "TaxAccmltdBalRecPFDtls")
            ' The assessment year is copied as raw text, without Val.
            textWriter.WriteElementString(STRVAR + "AssessmentYear", txtOSPFAY.Text)
            textWriter.WriteElementString(STRVAR + "IncomeBenefit", Val(txtOSPFIncome.Text))
            textWriter.WriteElementString(STRVAR + "TaxBenefit", Val(txtOSPFTax.Text))
            textWriter.WriteEndElement()
            ' Only one detail entry exists, so the totals repeat its values. For example, income
            ' 5000 and tax 1500 give TotalIncomeBenefit 5000 and TotalTaxBenefit 1500.
            textWriter.WriteElementString(STRVAR + "TotalIncomeBenefit", Val(txtOSPFIncome.Text))
            textWriter.WriteElementString(STRVAR + "TotalTaxBenefit", Val(txtOSPFTax.Text))
            textWriter.WriteEndElement()
        End If
        textWriter.WriteElementString(STRVAR + "OthersGross", Val(txtIncChrgAtSpecialRate.Text))

        ' Unlike OthersInc, these rows have no wrapper element. With zero rows, the loop runs 0 To
        ' -1 and writes nothing.
        For grossRow = 0 To sprOSSI_Sheet1.NonEmptyRowCount - 1
            textWriter.WriteStartElement(STRVAR + "OthersGrossDtls")
            textWriter.WriteElementString(STRVAR + "SourceDescription", sprOSSI_Sheet1.Cells(grossRow, 0).Value)
            textWriter.WriteElementString(STRVAR + "SourceAmount", Val(sprOSSI_Sheet1.Cells(grossRow, 1).Value))
            textWriter.WriteEndElement()
        Next
        textWriter.WriteElementString(STRVAR + "PassThrIncOSChrgblSplRate", Val(txtOS_SI_PassIncome.Text))
        ' The whole DTAA section, including its total, is skipped when sprOS2 has no filled rows.
        If sprOS2_Sheet1.NonEmptyRowCount > 0 Then
            textWriter.WriteStartElement(STRVAR + "IncChargblSplRateOS")
            ' The total comes from the textbox and is not summed from the grid rows.
            textWriter.WriteElementString(STRVAR + "TotalAmtTaxUsDTAASchOs", Val(txtDTAA.Text))
            textWriter.WriteStartElement(STRVAR + "NRIOsDTAA")
            For dtaaRow = 0 To sprOS2_Sheet1.NonEmptyRowCount - 1
                textWriter.WriteStartElement(STRVAR + "NRIDTAADtlsSchOS")
                textWriter.WriteElementString(STRVAR + "DTAAamt", Val(sprOS2_Sheet1.Cells(dtaaRow, 0).Value))
                ' Only the nature-of-income column is trimmed. The country and article columns
                ' below are written untrimmed.
                textWriter.WriteElementString(STRVAR + "NatureOfIncome", sprOS2_Sheet1.Cells(dtaaRow, 1).Text.Trim)

                textWriter.WriteElementString(STRVAR + "CountryName", sprOS2_Sheet1.Cells(dtaaRow, 2).Text)
                textWriter.WriteElementString(STRVAR + "CountryCode", sprOS2_Sheet1.Cells(dtaaRow, 3).Text)
                textWriter.WriteElementString(STRVAR + "DTAAarticle", sprOS2_Sheet1.Cells(dtaaRow, 4).Text)
                ' The rate is rounded to two decimals, for example 15.678 becomes 15.68.
                ' Non-numeric cell content becomes 0.
                textWriter.WriteElementString(STRVAR + "RateAsPerTreaty", Math.Round(Val(sprOS2_Sheet1.Cells(dtaaRow, 5).Value), 2))
                ' Only the first character of the text is kept, so "Yes" becomes "Y". The element
                ' is always written, empty when the cell is blank.
                If sprOS2_Sheet1.Cells(dtaaRow, 6).Text <> "" Then
                    textWriter.WriteElementString(STRVAR + "TaxRescertifiedFlag", Strings.Left(sprOS2_Sheet1.Cells(dtaaRow, 6).Text, 1))
                Else
                    textWriter.WriteElementString(STRVAR + "TaxRescertifiedFlag", "")
                End If
                ' A non-empty cell writes its Value rather than its Text. A blank cell still
                ' yields an empty element, so every detail row has the same set of children.
                If sprOS2_Sheet1.Cells(dtaaRow, 7).Text <> "" Then
                    textWriter.WriteElementString(STRVAR + "ItemNoincl", sprOS2_Sheet1.Cells(dtaaRow, 7).Value)
                Else
                    textWriter.WriteElementString(STRVAR + "ItemNoincl", "")
                End If
                textWriter.WriteElementString(STRVAR + "RateAsPerITAct", Math.Round(Val(sprOS2_Sheet1.Cells(dtaaRow, 8).Value), 2))
                textWriter.WriteElementString(STRVAR + "ApplicableRate", Math.Round(Val(sprOS2_Sheet1.Cells(dtaaRow, 9).Value), 2))
                textWriter.WriteEndElement()
            Next
            ' The first call closes NRIOsDTAA and the second closes IncChargblSplRateOS. Their
            ' order mirrors the two start calls above.
            textWriter.WriteEndElement()
            textWriter.WriteEndElement()
        End If
        ' The total is taken from its own textbox rather than added up from the three fields
        ' before it.
        textWriter.WriteStartElement(STRVAR + "Deductions")
        textWriter.WriteElementString(STRVAR + "Expenses", Val(txtExpensesSec57.Text))
        textWriter.WriteElementString(STRVAR + "DeductionUs57iia", Val(txtDeductionUs57iia.Text))
        textWriter.WriteElementString(STRVAR + "Depreciation", Val(txtDepreciationSec57.Text))
        textWriter.WriteElementString(STRVAR + "TotDeductions", Val(txtTotalSec57.Text))
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR + "AmtNotDeductibleUs58", Val(txtOSDed58.Text))
        textWriter.WriteElementString(STRVAR + "ProfitChargTaxUs59", Val(txtOSDed59.Text))
        textWriter.WriteElementString(STRVAR + "BalanceNoRaceHorse", Val(txtIncomeFrmOthSrc.Text))
        ' This closes IncOthThanOwnRaceHorse, so the total that follows is a direct child of
        ' ScheduleOS.
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR + "TotOthSrcNoRaceHorse", Val(txtOtherIncomeOthSource.Text))
        ' The race-horse group reuses the element names AmtNotDeductibleUs58 and
        ' ProfitChargTaxUs59. They are distinguished only by this parent, and their values come
        ' from separate textboxes.
        textWriter.WriteStartElement(STRVAR + "IncFromOwnHorse")
        textWriter.WriteElementString(STRVAR + "Receipts", Val(txtReceiptRaceHorse.Text))
        textWriter.WriteElementString(STRVAR + "DeductSec57", Val(txtDeductionSec57RaceHorse.Text))
        textWriter.WriteElementString(STRVAR + "AmtNotDeductibleUs58", Val(txtOSDed58RaceHor.Text))
        textWriter.WriteElementString(STRVAR + "ProfitChargTaxUs59", Val(txtOSDed59RaceHor.Text))
        textWriter.WriteElementString(STRVAR + "BalanceOwnRaceHorse", Val(txtBalanceRaceHorseIncome.Text))
        textWriter.WriteEndElement()
        ' The chargeable amount is read directly from txtOtherSourceIncome and is not calculated
        ' here.
        textWriter.WriteElementString(STRVAR + "IncChargeable", Val(txtOtherSourceIncome.Text))
        ' This group is always written, even when every period value is 0.
        textWriter.WriteStartElement(STRVAR + "DividendIncUs115BBDA")
        textWriter.WriteStartElement(STRVAR + "DateRange")
        ' Row 0 of the accrual grid feeds the dividend periods, with columns 1 to 5 in period
        ' order and column 0 not read. The grid must therefore have at least two rows, because row
        ' 1 is read next.
        textWriter.WriteElementString(STRVAR + "Upto15Of6", Val(sprOSAccruDtls_Sheet1.Cells(0, 1).Value))
        textWriter.WriteElementString(STRVAR + "Upto15Of9", Val(sprOSAccruDtls_Sheet1.Cells(0, 2).Value))
        textWriter.WriteElementString(STRVAR + "Up16Of9To15Of12", Val(sprOSAccruDtls_Sheet1.Cells(0, 3).Value))
        textWriter.WriteElementString(STRVAR + "Up16Of12To15Of3", Val(sprOSAccruDtls_Sheet1.Cells(0, 4).Value))
        textWriter.WriteElementString(STRVAR + "Up16Of3To31Of3", Val(sprOSAccruDtls_Sheet1.Cells(0, 5).Value))
        textWriter.WriteEndElement()
        textWriter.WriteEndElement()

        ' Row 1 of the same grid fills this group, using the same five columns and DateRange
        ' layout as the dividend group.
        textWriter.WriteStartElement(STRVAR + "IncFrmLottery")
        textWriter.WriteStartElement(STRVAR + "DateRange")
        textWriter.WriteElementString(STRVAR + "Upto15Of6", Val(sprOSAccruDtls_Sheet1.Cells(1, 1).Value))
        textWriter.WriteElementString(STRVAR + "Upto15Of9", Val(sprOSAccruDtls_Sheet1.Cells(1, 2).Value))
        textWriter.WriteElementString(STRVAR + "Up16Of9To15Of12", Val(sprOSAccruDtls_Sheet1.Cells(1, 3).Value))
        textWriter.WriteElementString(STRVAR + "Up16Of12To15Of3", Val(sprOSAccruDtls_Sheet1.Cells(1, 4).Value))
        textWriter.WriteElementString(STRVAR + "Up16Of3To31Of3", Val(sprOSAccruDtls_Sheet1.Cells(1, 5).Value))
        textWriter.WriteEndElement()
        textWriter.WriteEndElement()

        ' This closes ScheduleOS, which was opened at the start, so the writer is back at the
        ' caller's nesting level.
        textWriter.WriteEndElement()
    End Sub

End Class
