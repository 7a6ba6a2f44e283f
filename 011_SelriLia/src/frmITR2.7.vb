' Serializes parts of a Windows form's tax return data into XML through a shared XmlTextWriter,
' one schedule per method. Each method opens its schedule element, reads text boxes and
' spreadsheet grid cells on the form, converts amounts with Val, and closes every element it
' opened. The caller must therefore have the writer positioned inside the parent element, and each
' method leaves it at the same depth. STRVAR is prepended to every element name, so the caller
' controls the prefix text on every tag. The methods share no state and can be called in any
' order; that order decides the schedules' order in the document.
Imports System.Xml
Partial Public Class frmITR2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes ScheduleOS. IncOthThanOwnRaceHorse wraps gross items, special-rate income, deductions
    ''' and a balance. The remaining totals and the race-horse block follow as siblings inside
    ''' ScheduleOS. Val returns a Double that is converted to text, and a blank text box gives 0, so
    ''' every amount element is written even when the field is empty.
    ''' </summary>
    Private Sub GenerateScheduleOS(ByRef textWriter As XmlTextWriter, STRVAR As String)
        Dim i As Int32
        Dim j As Int16
        Dim bOthCodExist5BB As Boolean

        textWriter.WriteStartElement(STRVAR & "ScheduleOS")
        textWriter.WriteStartElement(STRVAR & "IncOthThanOwnRaceHorse")
        textWriter.WriteElementString(STRVAR & "DividendGross", Val(Me.txtDividendsIncome.Text))
        textWriter.WriteElementString(STRVAR & "InterestGross", Val(Me.txtInterestIncome.Text))
        textWriter.WriteElementString(STRVAR & "RentFromMachPlantBldgs", Val(Me.txtRentalIncome.Text))
        ' The first pass writes only the first grid row whose mapped code is 5BB and then exits.
        ' This puts the 5BB entry ahead of all other OthersGrossDtls entries, with at most one
        ' from the grid.
        bOthCodExist5BB = False
        For i = 0 To sprOSOther_Sheet1.NonEmptyRowCount - 1
            If GetOSSectionCode(sprOSOther_Sheet1.Cells(i, 0).Text) = "5BB" Then
                textWriter.WriteStartElement(STRVAR & "OthersGrossDtls")
                textWriter.WriteElementString(STRVAR & "SourceDescription", GetOSSectionCode(sprOSOther_Sheet1.Cells(i, 0).Text))
                textWriter.WriteElementString(STRVAR & "SourceAmount", Val(sprOSOther_Sheet1.Cells(i, 1).Value))
                textWriter.WriteEndElement()
                bOthCodExist5BB = True
                Exit For
            End If
        Next i
        ' When no row maps to 5BB, a zero-amount 5BB entry is written instead, so the output
        ' always contains exactly one 5BB entry.
        If bOthCodExist5BB = False Then
            textWriter.WriteStartElement(STRVAR & "OthersGrossDtls")
            textWriter.WriteElementString(STRVAR & "SourceDescription", "5BB")
            textWriter.WriteElementString(STRVAR & "SourceAmount", "0")
            textWriter.WriteEndElement()
        End If
        ' The second pass writes all non-5BB rows in grid order. Because the first loop stops at
        ' the first 5BB row and this loop skips every 5BB row, any further 5BB rows do not appear
        ' in the output.
        For i = 0 To sprOSOther_Sheet1.NonEmptyRowCount - 1
            If GetOSSectionCode(sprOSOther_Sheet1.Cells(i, 0).Text) <> "5BB" Then
                textWriter.WriteStartElement(STRVAR & "OthersGrossDtls")
                textWriter.WriteElementString(STRVAR & "SourceDescription", GetOSSectionCode(sprOSOther_Sheet1.Cells(i, 0).Text))
                ' This test uses the raw cell text, not the mapped code. OtherSourceDesc is added
                ' only for rows labelled Others that have a non-blank description in column 2, and
                ' it is placed before SourceAmount.
                If sprOSOther_Sheet1.Cells(i, 0).Text = "Others" Then
                    If sprOSOther_Sheet1.Cells(i, 2).Text <> "" Then
                        textWriter.WriteElementString(STRVAR & "OtherSourceDesc", sprOSOther_Sheet1.Cells(i, 2).Text)
                    End If
                End If
                textWriter.WriteElementString(STRVAR & "SourceAmount", Val(sprOSOther_Sheet1.Cells(i, 1).Value))
                textWriter.WriteEndElement()
            End If
        Next i
        ' These totals are taken from the form's text boxes as they stand. They are not summed
        ' from the grid rows written above.
        textWriter.WriteElementString(STRVAR & "OthersGross", Val(Me.txtOtherGrossIncome.Text))
        textWriter.WriteElementString(STRVAR & "TotalOSGross", Val(Me.txtTotalOtherSourcesIncome.Text))
        ' The special-rate block stays open until the close after TotalOSGrossChargblSplRate, so
        ' the lottery, XIIA and DTAA entries all nest inside it.
        textWriter.WriteStartElement(STRVAR & "IncChargblSplRateOS")
        textWriter.WriteElementString(STRVAR & "WinningFrmLotteries", Val(Me.txtWinningFromLotteries.Text))
        textWriter.WriteElementString(STRVAR & "SecXIIOth", Val(Me.txtOthIncomeUndXIIA.Text))
        ' The test requires NonEmptyRowCount - 1 > 0, meaning at least two non-empty rows. For
        ' example, a single DTAA row gives 0 > 0, which is false, so NRIOsDTAA is not written and
        ' only the DTAA total below appears.
        If sprOS2_Sheet1.NonEmptyRowCount - 1 > 0 Then
            textWriter.WriteStartElement(STRVAR & "NRIOsDTAA")
            ' Columns 0 to 5 are copied as text and column 6 goes through Val. j is Int16, so the
            ' row count must stay within 32767.
            For j = 0 To sprOS2_Sheet1.NonEmptyRowCount - 1
                textWriter.WriteStartElement(STRVAR & "NRIDTAADtlsSchOS")
                textWriter.WriteElementString(STRVAR & "CountryName", sprOS2_Sheet1.Cells(j, 0).Text)
                textWriter.WriteElementString(STRVAR & "CountryCode", sprOS2_Sheet1.Cells(j, 1).Text)
                textWriter.WriteElementString(STRVAR & "DTAAarticle", sprOS2_Sheet1.Cells(j, 2).Text)
                textWriter.WriteElementString(STRVAR & "RateUsDTAA", sprOS2_Sheet1.Cells(j, 3).Text)
                textWriter.WriteElementString(STRVAR & "TaxRescertifiedFlag", sprOS2_Sheet1.Cells(j, 4).Text)
                textWriter.WriteElementString(STRVAR & "ItemNoincl", sprOS2_Sheet1.Cells(j, 5).Text)
                textWriter.WriteElementString(STRVAR & "DTAAamt", Val(sprOS2_Sheet1.Cells(j, 6).Value))
                textWriter.WriteEndElement()
            Next j
            textWriter.WriteEndElement()
        End If
        ' This total is written whether or not the NRIOsDTAA block was emitted.
        textWriter.WriteElementString(STRVAR & "TotalAmtTaxUsDTAASchOs", Val(Me.txtDTAA.Text))
        textWriter.WriteElementString(STRVAR & "TotalOSGrossChargblSplRate", Val(Me.txtIncChrgAtSpecialRate.Text))
        ' Closes IncChargblSplRateOS. GrossAmtChargblNormalRate and Deductions are still inside
        ' IncOthThanOwnRaceHorse.
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR & "GrossAmtChargblNormalRate", Val(Me.txtBalanceOtherSources.Text))
        textWriter.WriteStartElement(STRVAR & "Deductions")
        textWriter.WriteElementString(STRVAR & "Expenses", Val(Me.txtExpensesSec57.Text))
        textWriter.WriteElementString(STRVAR & "Depreciation", Val(Me.txtDepreciationSec57.Text))
        textWriter.WriteElementString(STRVAR & "TotDeductions", Val(Me.txtTotalSec57.Text))
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR & "BalanceNoRaceHorse", Val(Me.txtIncomeFrmOthSrc.Text))
        ' Closes IncOthThanOwnRaceHorse. The elements that follow sit directly under ScheduleOS.
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR & "TotOthSrcNoRaceHorse", Val(Me.txtOtherIncomeOthSource.Text))
        textWriter.WriteStartElement(STRVAR & "IncFromOwnHorse")
        textWriter.WriteElementString(STRVAR & "Receipts", Val(Me.txtReceiptRaceHorse.Text))
        textWriter.WriteElementString(STRVAR & "DeductSec57", Val(Me.txtDeductionSec57RaceHorse.Text))
        textWriter.WriteElementString(STRVAR & "BalanceOwnRaceHorse", Val(Me.txtBalanceRaceHorseIncome.Text))
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR & "IncChargeable", Val(Me.txtOtherSourceIncome.Text))
        ' Closes ScheduleOS.
        textWriter.WriteEndElement()
    End Sub
    ''' <summary>
    ''' Writes ScheduleCFL from one grid. Rows 0 to 7 hold per-year losses, oldest year first, and
    ''' rows 8 to 11 hold summary lines. Columns 2 to 5 carry the four loss heads in every row.
    ''' </summary>
    Private Sub GenerateScheduleCFL(ByRef textWriter As XmlTextWriter, STRVAR As String)
        Dim i As Int32
        Dim j As Int16
        'now lets generate schedule CFL - Carry forward of losses
        Dim strRow As String
        textWriter.WriteStartElement(STRVAR & "ScheduleCFL")
        For i = 0 To 7
            ' A year row is written only when its column 6 value is greater than zero. Years with
            ' no positive value there are omitted entirely, including their filing date.
            If sprBfCfLosses_Sheet1.Cells(i, 6).Value > 0 Then
                ' Maps the row index to the element name. For example, row 0 becomes the 8th
                ' previous year, row 6 the 2nd, and row 7 the year immediately before.
                Select Case i
                    Case 0
                        strRow = "LossCFFromPrev8thYearFromAY"
                    Case 1
                        strRow = "LossCFFromPrev7thYearFromAY"
                    Case 2
                        strRow = "LossCFFromPrev6thYearFromAY"
                    Case 3
                        strRow = "LossCFFromPrev5thYearFromAY"
                    Case 4
                        strRow = "LossCFFromPrev4thYearFromAY"
                    Case 5
                        strRow = "LossCFFromPrev3rdYearFromAY"
                    Case 6
                        strRow = "LossCFFromPrev2ndYearFromAY"
                    Case 7
                        strRow = "LossCFFromPrevYrToAY"
                End Select
                textWriter.WriteStartElement(STRVAR & strRow)
                textWriter.WriteStartElement(STRVAR & "CarryFwdLossDetail")
                ' DateOfFiling is emitted only when column 1 parses as a date. CDate parses it
                ' under the current culture, and Format rewrites it as yyyy-MM-dd, so text that
                ' does not parse simply drops the element.
                If IsDate(sprBfCfLosses_Sheet1.Cells(i, 1).Text) Then
                    textWriter.WriteElementString(STRVAR & "DateOfFiling", Format(CDate(sprBfCfLosses_Sheet1.Cells(i, 1).Text), "yyyy-MM-dd"))
                End If
                textWriter.WriteElementString(STRVAR & "HPLossCF", Val(sprBfCfLosses_Sheet1.Cells(i, 2).Value))
                textWriter.WriteElementString(STRVAR & "STCGLossCF", Val(sprBfCfLosses_Sheet1.Cells(i, 3).Value))
                textWriter.WriteElementString(STRVAR & "LTCGLossCF", Val(sprBfCfLosses_Sheet1.Cells(i, 4).Value))
                textWriter.WriteElementString(STRVAR & "OthSrcLossRaceHorseCF", Val(sprBfCfLosses_Sheet1.Cells(i, 5).Value))
                textWriter.WriteEndElement()
                textWriter.WriteEndElement()
            End If
        Next i
        ' The four summary rows are always written, even when every amount is zero, because there
        ' is no value test here unlike the year rows.
        For j = 8 To 11
            Select Case j
                Case 8
                    strRow = "TotalOfBFLossesEarlierYrs"
                Case 9
                    strRow = "AdjTotBFLossInBFLA"
                Case 10
                    strRow = "CurrentAYloss"
                Case 11
                    strRow = "TotalLossCFSummary"
            End Select
            textWriter.WriteStartElement(STRVAR & strRow)
            textWriter.WriteStartElement(STRVAR & "LossSummaryDetail")
            textWriter.WriteElementString(STRVAR & "HPLossCF", Val(sprBfCfLosses_Sheet1.Cells(j, 2).Value))
            textWriter.WriteElementString(STRVAR & "STCGLossCF", Val(sprBfCfLosses_Sheet1.Cells(j, 3).Value))
            textWriter.WriteElementString(STRVAR & "LTCGLossCF", Val(sprBfCfLosses_Sheet1.Cells(j, 4).Value))
            textWriter.WriteElementString(STRVAR & "OthSrcLossRaceHorseCF", Val(sprBfCfLosses_Sheet1.Cells(j, 5).Value))
            textWriter.WriteEndElement()
            textWriter.WriteEndElement()
        Next j
        ' Closes ScheduleCFL.
        textWriter.WriteEndElement()
    End Sub

    ''' <summary>
    ''' Writes Schedule80G from four donation grids that share one column layout. Column 0 is the
    ''' name, 1 the address, 2 the city, 3 the state, 4 the pin, 5 the PAN, 6 the donation and 7 the
    ''' eligible amount. Each category block is written only when its grid has rows. Its totals come
    ''' from that category's text boxes.
    ''' </summary>
    Private Sub GenerateSchedule80G(ByRef textWriter As XmlTextWriter, STRVAR As String)
        Dim i As Int32
        'now write 80G
        textWriter.WriteStartElement(STRVAR & "Schedule80G")
        ' An empty grid produces no Don100Percent element at all, not an empty one.
        If spr80GA_Sheet1.NonEmptyRowCount > 0 Then
            textWriter.WriteStartElement(STRVAR & "Don100Percent")
            For i = 0 To spr80GA_Sheet1.NonEmptyRowCount - 1
                ' Output order is name, PAN, address, amounts, which differs from the grid's
                ' column order. PAN is read from column 5 ahead of the address columns.
                textWriter.WriteStartElement(STRVAR & "DoneeWithPan")
                textWriter.WriteElementString(STRVAR & "DoneeWithPanName", spr80GA_Sheet1.Cells(i, 0).Text)
                textWriter.WriteElementString(STRVAR & "DoneePAN", spr80GA_Sheet1.Cells(i, 5).Text)
                textWriter.WriteStartElement(STRVAR & "AddressDetail")
                textWriter.WriteElementString(STRVAR & "AddrDetail", spr80GA_Sheet1.Cells(i, 1).Text)
                textWriter.WriteElementString(STRVAR & "CityOrTownOrDistrict", spr80GA_Sheet1.Cells(i, 2).Text)
                ' The state cell's displayed text is passed through EncodeState before it is
                ' written, rather than copied as typed.
                textWriter.WriteElementString(STRVAR & "StateCode", EncodeState(spr80GA_Sheet1.Cells(i, 3).Text))
                textWriter.WriteElementString(STRVAR & "PinCode", spr80GA_Sheet1.Cells(i, 4).Text)
                textWriter.WriteEndElement()
                textWriter.WriteElementString(STRVAR & "DonationAmt", Val(spr80GA_Sheet1.Cells(i, 6).Value))
                textWriter.WriteElementString(STRVAR & "EligibleDonationAmt", Val(spr80GA_Sheet1.Cells(i, 7).Value))
                textWriter.WriteEndElement()
            Next i
            ' Both totals are read from the form's text boxes, not summed from the rows just
            ' written.
            textWriter.WriteElementString(STRVAR & "TotEligibleDon100Percent", Val(txtElgAmtTotal80GA.Text))
            textWriter.WriteElementString(STRVAR & "TotDon100Percent", Val(txtTotal80GA.Text))
            textWriter.WriteEndElement()
        End If
        ' Same layout as the block above, for the second grid, with its own element and total
        ' names.
        If spr80GB_Sheet1.NonEmptyRowCount > 0 Then
            textWriter.WriteStartElement(STRVAR & "Don50PercentNoApprReqd")
            For i = 0 To spr80GB_Sheet1.NonEmptyRowCount - 1
                textWriter.WriteStartElement(STRVAR & "DoneeWithPan")
                textWriter.WriteElementString(STRVAR & "DoneeWithPanName", spr80GB_Sheet1.Cells(i, 0).Text)
                textWriter.WriteElementString(STRVAR & "DoneePAN", spr80GB_Sheet1.Cells(i, 5).Text)
                textWriter.WriteStartElement(STRVAR & "AddressDetail")
                textWriter.WriteElementString(STRVAR & "AddrDetail", spr80GB_Sheet1.Cells(i, 1).Text)
                textWriter.WriteElementString(STRVAR & "CityOrTownOrDistrict", spr80GB_Sheet1.Cells(i, 2).Text)
                textWriter.WriteElementString(STRVAR & "StateCode", EncodeState(spr80GB_Sheet1.Cells(i, 3).Text))
                textWriter.WriteElementString(STRVAR & "PinCode", spr80GB_Sheet1.Cells(i, 4).Text)
                textWriter.WriteEndElement()
                textWriter.WriteElementString(STRVAR & "DonationAmt", Val(spr80GB_Sheet1.Cells(i, 6).Value))
                textWriter.WriteElementString(STRVAR & "EligibleDonationAmt", Val(spr80GB_Sheet1.Cells(i, 7).Value))
                textWriter.WriteEndElement()
            Next i
            textWriter.WriteElementString(STRVAR & "TotEligibleDon50Percent", Val(txtElgAmtTotal80GB.Text))
            textWriter.WriteElementString(STRVAR & "TotDon50PercentNoApprReqd", Val(txtTotal80GB.Text))
            textWriter.WriteEndElement()
        End If
        ' Third category, same column layout and the same omit-when-empty rule.
        If spr80GC_Sheet1.NonEmptyRowCount > 0 Then
            textWriter.WriteStartElement(STRVAR & "Don100PercentApprReqd")
            For i = 0 To spr80GC_Sheet1.NonEmptyRowCount - 1
                textWriter.WriteStartElement(STRVAR & "DoneeWithPan")
                textWriter.WriteElementString(STRVAR & "DoneeWithPanName", spr80GC_Sheet1.Cells(i, 0).Text)
                textWriter.WriteElementString(STRVAR & "DoneePAN", spr80GC_Sheet1.Cells(i, 5).Text)
                textWriter.WriteStartElement(STRVAR & "AddressDetail")
                textWriter.WriteElementString(STRVAR & "AddrDetail", spr80GC_Sheet1.Cells(i, 1).Text)
                textWriter.WriteElementString(STRVAR & "CityOrTownOrDistrict", spr80GC_Sheet1.Cells(i, 2).Text)
                textWriter.WriteElementString(STRVAR & "StateCode", EncodeState(spr80GC_Sheet1.Cells(i, 3).Text))
                textWriter.WriteElementString(STRVAR & "PinCode", spr80GC_Sheet1.Cells(i, 4).Text)
                textWriter.WriteEndElement()
                textWriter.WriteElementString(STRVAR & "DonationAmt", Val(spr80GC_Sheet1.Cells(i, 6).Value))
                textWriter.WriteElementString(STRVAR & "EligibleDonationAmt", Val(spr80GC_Sheet1.Cells(i, 7).Value))
                textWriter.WriteEndElement()
            Next i
            textWriter.WriteElementString(STRVAR & "TotEligibleDon100PercentApprReqd", Val(txtElgAmtTotal80GC.Text))
            textWriter.WriteElementString(STRVAR & "TotDon100PercentApprReqd", Val(txtTotal80GC.Text))
            textWriter.WriteEndElement()
        End If
        ' Fourth category, same column layout and the same omit-when-empty rule.
        If spr80GD_Sheet1.NonEmptyRowCount > 0 Then
            textWriter.WriteStartElement(STRVAR & "Don50PercentApprReqd")
            For i = 0 To spr80GD_Sheet1.NonEmptyRowCount - 1
                textWriter.WriteStartElement(STRVAR & "DoneeWithPan")
                textWriter.WriteElementString(STRVAR & "DoneeWithPanName", spr80GD_Sheet1.Cells(i, 0).Text)
                textWriter.WriteElementString(STRVAR & "DoneePAN", spr80GD_Sheet1.Cells(i, 5).Text)
                textWriter.WriteStartElement(STRVAR & "AddressDetail")
                textWriter.WriteElementString(STRVAR & "AddrDetail", spr80GD_Sheet1.Cells(i, 1).Text)
                textWriter.WriteElementString(STRVAR & "CityOrTownOrDistrict", spr80GD_Sheet1.Cells(i, 2).Text)
                textWriter.WriteElementString(STRVAR & "StateCode", EncodeState(spr80GD_Sheet1.Cells(i, 3).Text))
                textWriter.WriteElementString(STRVAR & "PinCode", spr80GD_Sheet1.Cells(i, 4).Text)
                textWriter.WriteEndElement()
                textWriter.WriteElementString(STRVAR & "DonationAmt", Val(spr80GD_Sheet1.Cells(i, 6).Value))
                textWriter.WriteElementString(STRVAR & "EligibleDonationAmt", Val(spr80GD_Sheet1.Cells(i, 7).Value))
                textWriter.WriteEndElement()
            Next i
            textWriter.WriteElementString(STRVAR & "TotEligibleDon50PercentApprReqd", Val(txtElgAmtTotal80GD.Text))
            textWriter.WriteElementString(STRVAR & "TotDon50PercentApprReqd", Val(txtTotal80GD.Text))
            textWriter.WriteEndElement()
        End If
        ' Grand totals are written even when all four category blocks were omitted, giving zeros
        ' if the text boxes are blank.
        textWriter.WriteElementString(STRVAR & "TotalEligibleDonationsUs80G", Val(txtTotalElgDonation.Text))
        textWriter.WriteElementString(STRVAR & "TotalDonationsUs80G", Val(txtTotalDonations.Text))
        ' Closes Schedule80G.
        textWriter.WriteEndElement()
    End Sub
End Class
