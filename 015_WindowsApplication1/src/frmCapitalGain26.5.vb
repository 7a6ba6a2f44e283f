' Recomputes one row of the capital gain grid whenever a cell in it changes, and then refreshes
' the sheet-wide totals. Values are read from fixed column positions of the row: quantity, rates,
' sale value, an override amount, dates, cost, exemption, expenses and a multiplier. These are
' combined according to the asset type text in column 0 and the assessment year held in the main
' module. The results go back into the same row: gain in 19, computed amount in 21, long-term or
' short-term figure in 24 or 25, the label in 26, and the split columns 30 to 36. Form-level
' fields such as strAssetType, blnLongTerm and the index fields are overwritten on each call and
' carry state to the breakup, total and set-off routines called at the end.
Option Strict Off

Imports FarPoint.Win.Spread.CellType
Imports WindowsApplication1.clsTDSRAHla
Imports WindowsApplication1.clsTypeDeclaration
Imports FarPoint.Win
Imports FarPoint.Win.Spread
Imports System.Drawing.Printing
Imports System.Math

Partial Public Class frmCapitalGain26
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' intRow is the grid row to recompute; a negative value skips every row computation and only
    ''' refreshes totals. IntCol is the edited column and gates the Case Else work. IsEditing lets
    ''' an edit during an import or AIS fill still reach the totals at the end.
    ''' </summary>
    Private Sub CapitalGainCalculation(ByVal intRow As Integer, ByVal IntCol As Integer, Optional ByVal IsEditing As Boolean = False)
        Dim salesPrice, indexedCost, brokerage, DeprAlreadyClaimed As Double
        Dim dtSaleDate, dtPurchaseDate As Date
        Dim dblCostofacquisition, dblexemptamt, dblSaleExpences, dblIndexedCost, dblTaxablecapgain, dblTotIncomeTax, dblTotSurcharge, dblNetTax, dblDeprBlock, dblIndexedCostofImprov As Double
        Dim dblLTCGImprovement, dblDeprCostofImprov, dblCapitalGainImprovement As Double
        Dim intDigit As Short
        ' One button cell type is shared by every assignment to column 23 below, so each of those
        ' assignments configures the same object before handing it to the cell.
        Dim [ctype] As New ButtonCellType
        ' strAssetType is a form field, so the type text read here stays visible to the routines
        ' called at the end of this method.
        strAssetType = sprCapitalGain_Sheet1.Cells(intRow, 0).Text
        ' Number of decimal places used for the intermediate rounding of rate products and
        ' computed amounts.
        intDigit = 4
        ' The shared flag starts each call as true and is only cleared further down, when a sale
        ' falls on or after the later cutoff date, so a stale false value from a previous row
        ' never carries over.
        BriteRexMain.blnIndextCostImprovement = True
        ' A negative row has no cells to compute, so control goes straight to the totals refresh.
        If intRow < 0 Then
            GoTo RecalculateCopiedRow
        End If
        ' Clears the split results (30 to 35) and their highlight colours before any exit, so a
        ' row whose type was removed or that fails validation shows no stale split amounts.
        sprCapitalGain_Sheet1.Cells(intRow, 30).Value = 0
        sprCapitalGain_Sheet1.Cells(intRow, 31).Value = 0
        sprCapitalGain_Sheet1.Cells(intRow, 32).Value = 0
        sprCapitalGain_Sheet1.Cells(intRow, 33).Value = 0
        sprCapitalGain_Sheet1.Cells(intRow, 34).Value = 0
        sprCapitalGain_Sheet1.Cells(intRow, 35).Value = 0
        sprCapitalGain_Sheet1.Cells(intRow, 31).BackColor = Color.Transparent
        sprCapitalGain_Sheet1.Cells(intRow, 33).BackColor = Color.Transparent
        ' A row with no asset type stops here after the message, and the totals routines at the
        ' end are not run for it.
        If (intRow >= 0) And strAssetType = "" Then
            BriteRexMain.ShowErrorMessage("Please select Type of Asset in Row No. " & CStr(intRow))
            Exit Sub
        End If
        strAssetType = sprCapitalGain_Sheet1.Cells(intRow, 0).Text
        ' The tooltip on the sale date column only changes for unlisted shares. Its wording
        ' depends on whether the assessment year reaches the threshold. Year labels are compared
        ' as strings, which orders them correctly because they all share one width.
        If strAssetType = "Unlisted Shares and Securities" And (BriteRexMain.strAY >= "2017-18") Then
            sprCapitalGain_Sheet1.Cells(intRow, 9).Note = "Assets will become Long Term Capital Assets only if period of holding is more than 24 months.as per amendment to sec.2(42A)"
        ElseIf strAssetType = "Unlisted Shares and Securities" Then
            sprCapitalGain_Sheet1.Cells(intRow, 9).Note = "If transfer takes place after 10 July 2014, then these Assets will become Long Term Capital Assets only if period of holding is more than 36 Months.as per amendment to sec.2(42A)"
        Else
            sprCapitalGain_Sheet1.Cells(intRow, 9).Note = ""
        End If
        ' For listed equity-type rows with column 2 at -1 and both quantity and rate present, sale
        ' value (7) becomes quantity times rate (5) and column 10 becomes quantity times the rate
        ' in column 6, rounded to a whole number. Example: 10 units at 123.45 gives 1234.5 in
        ' column 7; the whole-number rounding that follows turns it into 1235.
        If BriteRexMain.strAY >= "2019-20" And Val(sprCapitalGain_Sheet1.Cells(intRow, 4).Value) > 0 And Val(sprCapitalGain_Sheet1.Cells(intRow, 5).Value) > 0 And Val(sprCapitalGain_Sheet1.Cells(intRow, 2).Value) = -1 And (strAssetType = "Listed Shares and Securities" Or strAssetType = "Units of UTI or Equity Oriented Mutual Fund" Or strAssetType = "Listed Securities/Units") Then
            sprCapitalGain_Sheet1.Cells(intRow, 7).Value = Math.Round(Val(sprCapitalGain_Sheet1.Cells(intRow, 4).Value) * Val(sprCapitalGain_Sheet1.Cells(intRow, 5).Value), intDigit)
            sprCapitalGain_Sheet1.Cells(intRow, 10).Value = Math.Round(Val(sprCapitalGain_Sheet1.Cells(intRow, 4).Value) * Val(sprCapitalGain_Sheet1.Cells(intRow, 6).Value), intDigit)
            sprCapitalGain_Sheet1.Cells(intRow, 10).Value = Math.Round(Val(sprCapitalGain_Sheet1.Cells(intRow, 10).Value), 0, MidpointRounding.AwayFromZero)
        End If
        If BriteRexMain.strAY >= "2020-21" And chkAutoSalePrice.Checked And Val(sprCapitalGain_Sheet1.Cells(intRow, 4).Value) > 0 Then
            sprCapitalGain_Sheet1.Cells(intRow, 5).Text = Math.Round(Val(sprCapitalGain_Sheet1.Cells(intRow, 7).Value) / Val(sprCapitalGain_Sheet1.Cells(intRow, 4).Value), intDigit)
        End If

        ' Sale value is stored back as a whole number, rounding halves away from zero, so every
        ' later subtraction works on the rounded amount.
        sprCapitalGain_Sheet1.Cells(intRow, 7).Value = Math.Round(Val(sprCapitalGain_Sheet1.Cells(intRow, 7).Value), 0, MidpointRounding.AwayFromZero)
        ' When column 7 carries a cell type, the sale price is taken from that button's caption
        ' text rather than the cell value. The cast assumes the cell type is a ButtonCellType.
        If sprCapitalGain_Sheet1.Cells(intRow, 7).CellType IsNot Nothing Then
            salesPrice = Val(CType(sprCapitalGain_Sheet1.Cells(intRow, 7).CellType, FarPoint.Win.Spread.CellType.ButtonCellType).Text)
        Else
            salesPrice = Val(sprCapitalGain_Sheet1.Cells(intRow, 7).Value)
        End If
        ' Column 8 holds an amount that, further down, replaces the sale price whenever it is
        ' larger. A value of -1 is treated as no entry.
        brokerage = Val(sprCapitalGain_Sheet1.Cells(intRow, 8).Value)
        If brokerage = -1 Then brokerage = 0
        ' For land and building types, the column 8 amount is dropped when it does not exceed the
        ' sale price by more than a tolerance: 5% before the later assessment-year threshold and
        ' 10% from it onwards. Example: sale 1000 at 5% gives a limit of Round(1050) = 1050, so
        ' 1040 is zeroed and 1060 is kept.
        If BriteRexMain.strAY >= "2019-20" And brokerage > 0 Then
            Dim fixedDeductionEligible As Boolean = False
            Select Case UCase(sprCapitalGain_Sheet1.Cells(intRow, 0).Text)
                Case "AGRICULTURAL LAND", "LAND", "PLOT", "RESIDENTIAL PROPERTY", "BUILDING", "SHOP"
                    fixedDeductionEligible = True
            End Select

            If fixedDeductionEligible Then
                If BriteRexMain.strAY < "2021-22" Then
                    If brokerage <= Math.Round((salesPrice * 0.05) + salesPrice) Then brokerage = 0
                Else
                    If brokerage <= Math.Round((salesPrice * 0.1) + salesPrice) Then brokerage = 0
                End If
            End If
        End If
        ' An unparsable date, or the placeholder text compared here, leaves dtSaleDate at the
        ' default Date value (year 1). Every year difference below is then computed against that
        ' default.
        If (IsDate(sprCapitalGain_Sheet1.Cells(intRow, 9).Text) = True) And sprCapitalGain_Sheet1.Cells(intRow, 9).Text <> "30/12/1899" Then
            ' The text is parsed, formatted as day-month-year and parsed again, so the stored date
            ' depends on the current culture reading that format consistently.
            dtSaleDate = DateValue(Format(Convert.ToDateTime(sprCapitalGain_Sheet1.Cells(intRow, 9).Text), "dd/MM/yyyy"))
        End If
        ' Cost in column 12 is rounded to a whole number and written back, so the grid and the
        ' calculation use the same figure.
        sprCapitalGain_Sheet1.Cells(intRow, 12).Value = Math.Round(Val(sprCapitalGain_Sheet1.Cells(intRow, 12).Value), 0, MidpointRounding.AwayFromZero)
        indexedCost = Val(sprCapitalGain_Sheet1.Cells(intRow, 12).Value)
        If (IsDate(sprCapitalGain_Sheet1.Cells(intRow, 13).Text) = True) And sprCapitalGain_Sheet1.Cells(intRow, 13).Text <> "30/12/1899" Then

            dtPurchaseDate = DateValue(Format(Convert.ToDateTime(sprCapitalGain_Sheet1.Cells(intRow, 13).Text), "dd/MM/yyyy"))
        End If
        ' The cost of acquisition starts as the rounded column 12 cost. The grandfathering branch
        ' further down may replace it.
        dblCostofacquisition = indexedCost
        dblexemptamt = Val(sprCapitalGain_Sheet1.Cells(intRow, 15).Value)
        dblSaleExpences = Val(sprCapitalGain_Sheet1.Cells(intRow, 17).Value)
        DeprAlreadyClaimed = Val(sprCapitalGain_Sheet1.Cells(intRow, 36).Value)
        ' Column 20 acts as a multiplier on every gain; zero or empty defaults to 1. Example: a
        ' gain of 50000 with column 20 empty gives 50000 in column 21.
        If Val(sprCapitalGain_Sheet1.Cells(intRow, 20).Value) = 0 Then
            dblIndexedCost = 1
        Else
            dblIndexedCost = CDbl(sprCapitalGain_Sheet1.Cells(intRow, 20).Value)
        End If
        ' The column 22 amount is subtracted from the long-term or short-term figure in 24 or 25,
        ' after the multiplier has been applied.
        dblDeprBlock = Val(sprCapitalGain_Sheet1.Cells(intRow, 22).Value)
        Select Case strAssetType
            ' Types with a fixed nature skip holding-period and indexation logic entirely. This
            ' group is always long-term: gain is sale minus cost, exemption and expenses, with no
            ' indexation, and the result goes to column 24 while 25 is zeroed.
            Case "LTCG @ 12.5% (Specify)", "Bonus Issue on Listed Shares", "Asset under proviso to section 112(1)(Without Indexation)", "Pass Through Income in the nature of LTCG 112A", "Pass Through Income in the nature of LTCG @ 12.5%"
SalePrice12Point5Percent:
                blnLongTerm = True
                dblTaxablecapgain = salesPrice - dblCostofacquisition - dblexemptamt - dblSaleExpences
                sprCapitalGain_Sheet1.Cells(intRow, 19).Value = dblTaxablecapgain
                dblTotIncomeTax = dblTaxablecapgain * dblIndexedCost
                sprCapitalGain_Sheet1.Cells(intRow, 21).Value = Math.Round(dblTotIncomeTax)
                If dblTotIncomeTax > 0 Then
                    sprCapitalGain_Sheet1.Cells(intRow, 24).Value = dblTotIncomeTax - dblTotSurcharge - dblDeprBlock
                Else
                    sprCapitalGain_Sheet1.Cells(intRow, 24).Value = dblTotIncomeTax - dblDeprBlock
                End If
                sprCapitalGain_Sheet1.Cells(intRow, 16).Value = 0
                sprCapitalGain_Sheet1.Cells(intRow, 25).Value = 0
                sprCapitalGain_Sheet1.Cells(intRow, 26).Text = "LTCG"
                sprCapitalGain_Sheet1.Cells(intRow, 16).Tag = ""
            ' These specified short-term types compute the same plain gain, but the figure goes to
            ' column 25, column 24 is zeroed, and the label is STCG.
            Case "STCG111A @ 20% (Specify)", "Pass Through Income in the nature of STCG @ 20%"
SalePrice20Percent:
                blnLongTerm = False
                dblTaxablecapgain = salesPrice - dblCostofacquisition - dblexemptamt - dblSaleExpences
                sprCapitalGain_Sheet1.Cells(intRow, 19).Value = dblTaxablecapgain
                dblTotIncomeTax = dblTaxablecapgain * dblIndexedCost
                sprCapitalGain_Sheet1.Cells(intRow, 21).Value = Math.Round(dblTotIncomeTax, intDigit)
                sprCapitalGain_Sheet1.Cells(intRow, 24).Value = 0
                sprCapitalGain_Sheet1.Cells(intRow, 25).Value = Math.Round(dblTotIncomeTax, intDigit)
                sprCapitalGain_Sheet1.Cells(intRow, 26).Text = "STCG"
                sprCapitalGain_Sheet1.Cells(intRow, 16).Value = 0
                sprCapitalGain_Sheet1.Cells(intRow, 16).Tag = ""
            ' Same computation as the case above, kept as a separate type label.
            Case "Pass Through Income in the nature of STCG @ 30%"
SalePrice30Percent:
                blnLongTerm = False
                dblTaxablecapgain = salesPrice - dblCostofacquisition - dblexemptamt - dblSaleExpences
                sprCapitalGain_Sheet1.Cells(intRow, 19).Value = dblTaxablecapgain
                dblTotIncomeTax = dblTaxablecapgain * dblIndexedCost
                sprCapitalGain_Sheet1.Cells(intRow, 21).Value = Math.Round(dblTotIncomeTax, intDigit)
                sprCapitalGain_Sheet1.Cells(intRow, 24).Value = 0
                sprCapitalGain_Sheet1.Cells(intRow, 25).Value = Math.Round(dblTotIncomeTax, intDigit)
                sprCapitalGain_Sheet1.Cells(intRow, 26).Text = "STCG"
                sprCapitalGain_Sheet1.Cells(intRow, 16).Value = 0
                sprCapitalGain_Sheet1.Cells(intRow, 16).Tag = ""

            ' Applicable-rate short-term types also set column 27 and clear the indexed cost
            ' column 16 along with its tag.
            Case "STCG @ Applicable Rate (Specify)", "Pass Through Income in the nature of STCG @ applicable rates", "Market linked debenture/Units of specified mutual fund-Sec.50AA", "Unlisted bonds and debentures", "Payments by companies for share buy-backs"
SalePriceSpcificRate:
                blnLongTerm = False
                dblTaxablecapgain = salesPrice - dblCostofacquisition - dblexemptamt - dblSaleExpences
                sprCapitalGain_Sheet1.Cells(intRow, 19).Value = dblTaxablecapgain
                dblTotIncomeTax = dblTaxablecapgain * dblIndexedCost
                sprCapitalGain_Sheet1.Cells(intRow, 21).Value = Math.Round(dblTotIncomeTax, intDigit)
                sprCapitalGain_Sheet1.Cells(intRow, 24).Value = 0
                sprCapitalGain_Sheet1.Cells(intRow, 25).Value = Math.Round(dblTotIncomeTax, intDigit)
                sprCapitalGain_Sheet1.Cells(intRow, 26).Text = "STCG"
                sprCapitalGain_Sheet1.Cells(intRow, 27).Value = -1
                sprCapitalGain_Sheet1.Cells(intRow, 27).Text = 0
                sprCapitalGain_Sheet1.Cells(intRow, 16).Tag = ""
                sprCapitalGain_Sheet1.Cells(intRow, 16).Value = 0
            ' FII short-term sales follow the plain short-term pattern without touching column 27.
            Case "STCG @ 30% on Securities sold by FII (Foreign Institutional Investor)"
                blnLongTerm = False

                dblTaxablecapgain = salesPrice - dblCostofacquisition - dblexemptamt - dblSaleExpences
                sprCapitalGain_Sheet1.Cells(intRow, 19).Value = dblTaxablecapgain
                dblTotIncomeTax = dblTaxablecapgain * dblIndexedCost
                sprCapitalGain_Sheet1.Cells(intRow, 21).Value = Math.Round(dblTotIncomeTax, intDigit)
                sprCapitalGain_Sheet1.Cells(intRow, 24).Value = 0
                sprCapitalGain_Sheet1.Cells(intRow, 25).Value = Math.Round(dblTotIncomeTax, intDigit)
                sprCapitalGain_Sheet1.Cells(intRow, 26).Text = "STCG"
                sprCapitalGain_Sheet1.Cells(intRow, 16).Value = 0
                sprCapitalGain_Sheet1.Cells(intRow, 16).Tag = ""
            ' Every other asset type needs a holding-period test and possibly indexation.
            Case Else
                ' The work only runs when the edited column is one of those inputs. Edits to
                ' columns 3, 16 to 19 or 21 onward leave the row's results as they were, but still
                ' refresh totals at the end.
                If IntCol = 0 Or IntCol = 1 Or IntCol = 2 Or IntCol = 4 Or IntCol = 5 Or IntCol = 6 Or IntCol = 7 Or IntCol = 8 Or IntCol = 9 Or IntCol = 10 Or IntCol = 11 Or IntCol = 12 Or IntCol = 13 Or IntCol = 14 Or IntCol = 15 Or IntCol = 20 Then
                    Dim dblSCGreat36months As Double
                    Dim dblSCLess36months As Double
                    Dim dblCostofinflat As Double
                    Dim indxr As Short
                    indxr = 0
                    blnLongTerm = False
                    Select Case strAssetType
                        ' Listed securities and similar types are long-term when the sale is at
                        ' least one calendar year after purchase, checked by year, then month,
                        ' then day. Example: bought on day 15 of month 3, sold on day 15 of month
                        ' 3 the next year, gives a year difference of 1, the same month, and a day
                        ' 15 that is not earlier, so the result is long-term.
                        Case "Zero Coupon Bonds / Mutual Fund Not listed / Asset Without Indexation", "Listed Securities/Units", "Other Securities", "Bonus Issue on Listed Shares", "Right Entitlement", "Zero Coupon Bonds", "Listed Shares and Securities", "Units of UTI or Equity Oriented Mutual Fund", "Transation in Foreign Currency on a Recognised Stock Exchange", "Redemption of Sovereign Gold Bond", "Transfer of Sovereign Gold Bond"
                            If Year(dtSaleDate) - Year(dtPurchaseDate) > 1 Then
                                blnLongTerm = True
                            ElseIf Year(dtSaleDate) - Year(dtPurchaseDate) = 1 Then
                                If Month(dtSaleDate) > Month(dtPurchaseDate) Then
                                    blnLongTerm = True
                                ElseIf Month(dtSaleDate) = Month(dtPurchaseDate) Then
                                    If dtSaleDate.Day >= dtPurchaseDate.Day Then blnLongTerm = True
                                End If
                            End If
                        ' Unlisted shares and debt funds use a threshold that depends on year and
                        ' sale date: two years from the assessment-year threshold for the two
                        ' share types, otherwise two, three or one year according to which cutoff
                        ' date the sale date reaches. The test only runs when the sale date text
                        ' is valid; otherwise blnLongTerm stays false.
                        Case "Unlisted Shares and Securities", "Units of Debts Oriented Mutual Fund", "Bonus Issue on Unlisted Shares"
                            If IsDate(sprCapitalGain_Sheet1.Cells(intRow, 9).Text) Then
                                If BriteRexMain.strAY >= "2017-18" And (strAssetType = "Unlisted Shares and Securities" Or strAssetType = "Bonus Issue on Unlisted Shares") Then
                                    If Year(dtSaleDate) - Year(dtPurchaseDate) > 2 Then
                                        blnLongTerm = True
                                    ElseIf Year(dtSaleDate) - Year(dtPurchaseDate) = 2 Then
                                        If Month(dtSaleDate) > Month(dtPurchaseDate) Then
                                            blnLongTerm = True
                                        ElseIf Month(dtSaleDate) = Month(dtPurchaseDate) Then
                                            If dtSaleDate.Day >= dtPurchaseDate.Day Then blnLongTerm = True
                                        End If
                                    End If
                                ElseIf CDate(sprCapitalGain_Sheet1.Cells(intRow, 9).Text) >= "23/07/2024" Then
                                    If Year(dtSaleDate) - Year(dtPurchaseDate) > 2 Then
                                        blnLongTerm = True
                                    ElseIf Year(dtSaleDate) - Year(dtPurchaseDate) = 2 Then
                                        If Month(dtSaleDate) > Month(dtPurchaseDate) Then
                                            blnLongTerm = True
                                        ElseIf Month(dtSaleDate) = Month(dtPurchaseDate) Then
                                            If dtSaleDate.Day >= dtPurchaseDate.Day Then blnLongTerm = True
                                        End If
                                    End If
                                ElseIf CDate(sprCapitalGain_Sheet1.Cells(intRow, 9).Text) >= "10/07/2014" Then
                                    If Year(dtSaleDate) - Year(dtPurchaseDate) > 3 Then
                                        blnLongTerm = True
                                    ElseIf Year(dtSaleDate) - Year(dtPurchaseDate) = 3 Then
                                        If Month(dtSaleDate) > Month(dtPurchaseDate) Then
                                            blnLongTerm = True
                                        ElseIf Month(dtSaleDate) = Month(dtPurchaseDate) Then
                                            If dtSaleDate.Day >= dtPurchaseDate.Day Then blnLongTerm = True
                                        End If
                                    End If
                                Else
                                    If Year(dtSaleDate) - Year(dtPurchaseDate) > 1 Then
                                        blnLongTerm = True
                                    ElseIf Year(dtSaleDate) - Year(dtPurchaseDate) = 1 Then
                                        If Month(dtSaleDate) > Month(dtPurchaseDate) Then
                                            blnLongTerm = True
                                        ElseIf Month(dtSaleDate) = Month(dtPurchaseDate) Then
                                            If dtSaleDate.Day >= dtPurchaseDate.Day Then blnLongTerm = True
                                        End If
                                    End If
                                End If
                            End If
                        ' Depreciable assets are always short-term, whatever the dates.
                        Case "Depreciable Asset"
                            blnLongTerm = False
                        Case "LTCG bonds or debenture(other than capital indexed bond issued by Government)"
                            blnLongTerm = True
                        ' Goodwill-type assets are long-term only when no valid purchase date is
                        ' entered.
                        Case "Goodwill", "Trade mark or Brand Name", "Rights or Permits"
                            If Not IsDate(sprCapitalGain_Sheet1.Cells(intRow, 13).Text) Then
                                blnLongTerm = True
                            Else
                                blnLongTerm = False
                            End If
                        ' Land and buildings need two full years from the threshold assessment
                        ' year onwards, and three years before it. The year, month and day test is
                        ' the same as above.
                        Case "Agricultural Land", "Land", "Plot", "Residential Property", "Building", "Shop"
                            Select Case BriteRexMain.strAY
                                Case Is >= "2018-19"
                                    If Year(dtSaleDate) - Year(dtPurchaseDate) > 2 Then
                                        blnLongTerm = True
                                    ElseIf Year(dtSaleDate) - Year(dtPurchaseDate) = 2 Then
                                        If Month(dtSaleDate) > Month(dtPurchaseDate) Then
                                            blnLongTerm = True
                                        ElseIf Month(dtSaleDate) = Month(dtPurchaseDate) Then
                                            If dtSaleDate.Day >= dtPurchaseDate.Day Then blnLongTerm = True
                                        End If
                                    End If
                                Case Else
                                    If Year(dtSaleDate) - Year(dtPurchaseDate) > 3 Then
                                        blnLongTerm = True
                                    ElseIf Year(dtSaleDate) - Year(dtPurchaseDate) = 3 Then
                                        If Month(dtSaleDate) > Month(dtPurchaseDate) Then
                                            blnLongTerm = True
                                        ElseIf Month(dtSaleDate) = Month(dtPurchaseDate) Then
                                            If dtSaleDate.Day >= dtPurchaseDate.Day Then blnLongTerm = True
                                        End If
                                    End If
                            End Select
                        Case "Convert to Stock in Trade"
                            Select Case BriteRexMain.strAY
                                Case Is >= "2018-19"
                                    If Year(dtSaleDate) - Year(dtPurchaseDate) > 2 Then
                                        blnLongTerm = True
                                    ElseIf Year(dtSaleDate) - Year(dtPurchaseDate) = 2 Then
                                        If Month(dtSaleDate) > Month(dtPurchaseDate) Then
                                            blnLongTerm = True
                                        ElseIf Month(dtSaleDate) = Month(dtPurchaseDate) Then
                                            If dtSaleDate.Day >= dtPurchaseDate.Day Then blnLongTerm = True
                                        End If
                                    End If
                                Case Else
                                    If Year(dtSaleDate) - Year(dtPurchaseDate) > 3 Then
                                        blnLongTerm = True
                                    ElseIf Year(dtSaleDate) - Year(dtPurchaseDate) = 3 Then
                                        If Month(dtSaleDate) > Month(dtPurchaseDate) Then
                                            blnLongTerm = True
                                        ElseIf Month(dtSaleDate) = Month(dtPurchaseDate) Then
                                            If dtSaleDate.Day >= dtPurchaseDate.Day Then blnLongTerm = True
                                        End If
                                    End If
                            End Select
                        ' Any type not listed falls back to three years before the latest
                        ' assessment-year threshold. From that year, it needs two years when the
                        ' sale date is on or after the later cutoff date or is not a valid date,
                        ' and three years otherwise.
                        Case Else
                            If BriteRexMain.strAY >= "2025-26" Then
                                If IsDate(sprCapitalGain_Sheet1.Cells(intRow, 9).Text) Then
                                    If CDate(sprCapitalGain_Sheet1.Cells(intRow, 9).Text) >= "23/07/2024" Then
                                        If Year(dtSaleDate) - Year(dtPurchaseDate) > 2 Then
                                            blnLongTerm = True
                                        ElseIf Year(dtSaleDate) - Year(dtPurchaseDate) = 2 Then
                                            If Month(dtSaleDate) > Month(dtPurchaseDate) Then
                                                blnLongTerm = True
                                            ElseIf Month(dtSaleDate) = Month(dtPurchaseDate) Then
                                                If dtSaleDate.Day >= dtPurchaseDate.Day Then blnLongTerm = True
                                            End If
                                        End If
                                    Else
                                        If Year(dtSaleDate) - Year(dtPurchaseDate) > 3 Then
                                            blnLongTerm = True
                                        ElseIf Year(dtSaleDate) - Year(dtPurchaseDate) = 3 Then
                                            If Month(dtSaleDate) > Month(dtPurchaseDate) Then
                                                blnLongTerm = True
                                            ElseIf Month(dtSaleDate) = Month(dtPurchaseDate) Then
                                                If dtSaleDate.Day >= dtPurchaseDate.Day Then blnLongTerm = True
                                            End If
                                        End If
                                    End If
                                Else
                                    If Year(dtSaleDate) - Year(dtPurchaseDate) > 2 Then
                                        blnLongTerm = True
                                    ElseIf Year(dtSaleDate) - Year(dtPurchaseDate) = 2 Then
                                        If Month(dtSaleDate) > Month(dtPurchaseDate) Then
                                            blnLongTerm = True
                                        ElseIf Month(dtSaleDate) = Month(dtPurchaseDate) Then
                                            If dtSaleDate.Day >= dtPurchaseDate.Day Then blnLongTerm = True
                                        End If
                                    End If
                                End If
                            Else
                                If Year(dtSaleDate) - Year(dtPurchaseDate) > 3 Then
                                    blnLongTerm = True
                                ElseIf Year(dtSaleDate) - Year(dtPurchaseDate) = 3 Then
                                    If Month(dtSaleDate) > Month(dtPurchaseDate) Then
                                        blnLongTerm = True
                                    ElseIf Month(dtSaleDate) = Month(dtPurchaseDate) Then
                                        If dtSaleDate.Day >= dtPurchaseDate.Day Then blnLongTerm = True
                                    End If
                                End If
                            End If
                    End Select
                    ' Clears the tags that later hold the index ratio text, so a row that no
                    ' longer gets indexation loses the stale ratio.
                    sprCapitalGain_Sheet1.Cells(intRow, 16).Tag = ""
                    sprCapitalGain_Sheet1.Cells(intRow, 12).Tag = ""

                    ' The grandfathered cost; it stays zero unless the listed-equity branch below
                    ' sets it. Column 11 is later filled from it.
                    Dim dblIndexationBenefit As Double = 0
                    If blnLongTerm Then
                        ' For long-term listed equity with column 2 at -1, cost is replaced by a
                        ' grandfathered figure before the gain is computed.
                        If (BriteRexMain.strAY >= "2019-20") And (Val(sprCapitalGain_Sheet1.Cells(intRow, 2).Value) = -1) And (strAssetType = "Listed Shares and Securities" Or strAssetType = "Units of UTI or Equity Oriented Mutual Fund" Or strAssetType = "Listed Securities/Units") Then
                            Dim dblSalePrice1, dblFMVAsset As Double
                            dblSalePrice1 = Val(sprCapitalGain_Sheet1.Cells(intRow, 10).Value)
                            dblFMVAsset = salesPrice
                            ' From the later threshold year: a purchase on or before the cutoff
                            ' puts the lower of sale value (7) and column 10 into column 14, and
                            ' the cost becomes the higher of column 12 and column 14. Example:
                            ' cost 80, sale 150, column 10 value 120 gives column 14 = 120, cost
                            ' 120 and gain 30.
                            If BriteRexMain.strAY >= "2020-21" Then
                                If (IsDate(sprCapitalGain_Sheet1.Cells(intRow, 13).Text) = True) Then
                                    If CDate(sprCapitalGain_Sheet1.Cells(intRow, 13).Text) <= "01/02/2018" Then
                                        If Val(sprCapitalGain_Sheet1.Cells(intRow, 7).Value) < Val(sprCapitalGain_Sheet1.Cells(intRow, 10).Value) Then
                                            sprCapitalGain_Sheet1.Cells(intRow, 14).Value = Val(sprCapitalGain_Sheet1.Cells(intRow, 7).Value)
                                        Else
                                            sprCapitalGain_Sheet1.Cells(intRow, 14).Value = Val(sprCapitalGain_Sheet1.Cells(intRow, 10).Value)
                                        End If
                                    Else
                                        ' A later purchase gets no grandfathering, so column 14
                                        ' and the column 6 rate are cleared. The maximum taken
                                        ' just below then leaves the cost at column 12.
                                        sprCapitalGain_Sheet1.Cells(intRow, 14).Value = 0
                                        sprCapitalGain_Sheet1.Cells(intRow, 6).Value = 0
                                        dblIndexationBenefit = indexedCost
                                    End If
                                Else
                                    sprCapitalGain_Sheet1.Cells(intRow, 14).Value = 0
                                End If
                                If Val(sprCapitalGain_Sheet1.Cells(intRow, 12).Value) > Val(sprCapitalGain_Sheet1.Cells(intRow, 14).Value) Then
                                    dblIndexationBenefit = Val(sprCapitalGain_Sheet1.Cells(intRow, 12).Value)
                                Else
                                    dblIndexationBenefit = Val(sprCapitalGain_Sheet1.Cells(intRow, 14).Value)
                                End If
                                dblCostofacquisition = Math.Round(dblIndexationBenefit)
                            Else
                                ' Before the later threshold year, column 10 is capped at the sale
                                ' price, and the higher of that capped value and the cost becomes
                                ' the cost, which is also shown in column 11.
                                If dblSalePrice1 <= salesPrice Then dblFMVAsset = dblSalePrice1
                                If dblFMVAsset >= indexedCost Then
                                    dblIndexationBenefit = dblFMVAsset
                                Else
                                    dblIndexationBenefit = indexedCost
                                End If
                                dblCostofacquisition = dblIndexationBenefit
                                sprCapitalGain_Sheet1.Cells(intRow, 11).Value = dblIndexationBenefit
                            End If
                        End If
                        ' These types are never indexed: gain is sale minus cost, exemption and
                        ' expenses, and column 16 is zeroed.
                        If strAssetType = "Zero Coupon Bonds / Mutual Fund Not listed / Asset Without Indexation" Or strAssetType = "Zero Coupon Bonds" Or strAssetType = "Units of UTI or Equity Oriented Mutual Fund" Or strAssetType = "Slump Sale" Or strAssetType = "Foreign Exchange Assets" Or strAssetType = "Transation in Foreign Currency on a Recognised Stock Exchange" Or strAssetType = "Listed Shares and Securities" Or strAssetType = "Listed Securities/Units" Then
                            dblTaxablecapgain = salesPrice - dblCostofacquisition - dblexemptamt - dblSaleExpences
                            sprCapitalGain_Sheet1.Cells(intRow, 19).Value = dblTaxablecapgain
                            dblIndexedCostofImprov = 0
                            sprCapitalGain_Sheet1.Cells(intRow, 16).Value = 0
                        ElseIf strAssetType = "LTCG bonds or debenture(other than capital indexed bond issued by Government)" Then
                            dblTaxablecapgain = salesPrice - dblCostofacquisition - dblexemptamt - dblSaleExpences
                            sprCapitalGain_Sheet1.Cells(intRow, 19).Value = dblTaxablecapgain
                            dblIndexedCostofImprov = 0
                            sprCapitalGain_Sheet1.Cells(intRow, 16).Value = 0
                        ElseIf strAssetType = "Virtual Digital Asset" Or strAssetType = "Virtual Digital Asset (Business/Profession)" Then
                            dblTaxablecapgain = salesPrice - dblCostofacquisition
                            If dblTaxablecapgain < 0 Then dblTaxablecapgain = 0
                            sprCapitalGain_Sheet1.Cells(intRow, 19).Value = dblTaxablecapgain
                            dblIndexedCostofImprov = 0
                            sprCapitalGain_Sheet1.Cells(intRow, 16).Value = 0
                        Else
                            ' intPurchaseIndex and intSaleIndex are form fields, so the last
                            ' looked-up pair remains available after this call.
                            intPurchaseIndex = SearchCostIndex(BriteRexMain.FYOfDate(dtPurchaseDate))
                            intSaleIndex = SearchCostIndex(BriteRexMain.FYOfDate(dtSaleDate))
                            If intPurchaseIndex > 0 Then
                                dblIndexedCostofImprov = Math.Round(dblCostofacquisition / intPurchaseIndex * intSaleIndex)
                                sprCapitalGain_Sheet1.Cells(intRow, 16).Tag = CStr(intSaleIndex) & " / " & CStr(intPurchaseIndex)
                            End If
                            sprCapitalGain_Sheet1.Cells(intRow, 16).Value = dblIndexedCostofImprov
                            ' Keeps the indexed cost for column 35 before it is possibly zeroed
                            ' below.
                            dblDeprCostofImprov = dblIndexedCostofImprov
                            ' The larger of the sale price and the retained column 8 amount is
                            ' used as consideration, so a column 8 value that survived the
                            ' tolerance check replaces the sale price.
                            dblTaxablecapgain = IIf(salesPrice > brokerage, salesPrice, brokerage) - dblIndexedCostofImprov - dblexemptamt - dblSaleExpences

                            ' dblLTCGImprovement keeps the indexed gain, for use in the split
                            ' comparison further down.
                            dblLTCGImprovement = dblTaxablecapgain
                            If (IsDate(sprCapitalGain_Sheet1.Cells(intRow, 9).Text) = True) Then
                                ' For sales on or after the later cutoff, the reported gain
                                ' switches to the unindexed one and is kept in dblCostofinflat.
                                ' The indexed gain is recomputed with column 36 deducted instead
                                ' of the sale expenses. Column 16 is then cleared, and the shared
                                ' flag records that indexation was not applied.
                                If (CDate((sprCapitalGain_Sheet1.Cells(intRow, 9).Text))) >= "23/07/2024" Then
                                    dblTaxablecapgain = IIf(salesPrice > brokerage, salesPrice, brokerage) - dblCostofacquisition - dblexemptamt - dblSaleExpences
                                    dblCostofinflat = dblTaxablecapgain
                                    dblLTCGImprovement = IIf(salesPrice > brokerage, salesPrice, brokerage) - dblIndexedCostofImprov - dblexemptamt - DeprAlreadyClaimed
                                    dblIndexedCostofImprov = 0
                                    sprCapitalGain_Sheet1.Cells(intRow, 16).Value = 0
                                    BriteRexMain.blnIndextCostImprovement = False
                                Else
                                    BriteRexMain.blnIndextCostImprovement = True
                                End If
                            End If
                            sprCapitalGain_Sheet1.Cells(intRow, 19).Value = dblTaxablecapgain
                        End If
                        ' Listed equity with a positive gain and a sale on or after the cutoff is
                        ' recomputed once more without the sale expenses. The cost used is
                        ' whichever cost the branches above left, and the cell note on column 19
                        ' states the basis used.
                        If ((Me.strAssetType = "Listed Securities/Units" Or strAssetType = "Units of UTI or Equity Oriented Mutual Fund" Or strAssetType = "Listed Shares and Securities") And dblTaxablecapgain > 0 And dtSaleDate >= "01/04/2018") Then
                            dblTaxablecapgain = salesPrice - dblCostofacquisition - dblexemptamt
                            sprCapitalGain_Sheet1.Cells(intRow, 19).Value = dblTaxablecapgain
                            dblIndexedCostofImprov = 0
                            sprCapitalGain_Sheet1.Cells(intRow, 19).Note = "LTCG computed without indexation of cost, the rate of income tax will be 12.5% under proviso to sec. 112A"
                        Else
                            sprCapitalGain_Sheet1.Cells(intRow, 16).Note = ""
                            sprCapitalGain_Sheet1.Cells(intRow, 19).Note = ""
                        End If
                    Else
                        ' Short-term gains never use indexation, but they do take the larger of
                        ' the sale price and the column 8 amount.
                        dblTaxablecapgain = IIf(salesPrice > brokerage, salesPrice, brokerage) - dblCostofacquisition - dblexemptamt - dblSaleExpences
                        sprCapitalGain_Sheet1.Cells(intRow, 19).Value = dblTaxablecapgain
                        dblIndexedCostofImprov = 0
                        sprCapitalGain_Sheet1.Cells(intRow, 16).Value = 0
                    End If
                    ' Short-term virtual digital assets follow the same floored, cost-only rule as
                    ' the long-term ones.
                    If blnLongTerm = False Then
                        If strAssetType = "Virtual Digital Asset" Or strAssetType = "Virtual Digital Asset (Business/Profession)" Then
                            dblTaxablecapgain = salesPrice - dblCostofacquisition
                            If dblTaxablecapgain < 0 Then dblTaxablecapgain = 0
                            sprCapitalGain_Sheet1.Cells(intRow, 19).Value = dblTaxablecapgain
                            dblIndexedCostofImprov = 0
                            sprCapitalGain_Sheet1.Cells(intRow, 16).Value = 0
                        End If
                    End If
                    ' The amount in column 21 is the gain times the column 20 multiplier, rounded
                    ' to a whole number.
                    dblTotIncomeTax = Math.Round(dblTaxablecapgain * dblIndexedCost)
                    sprCapitalGain_Sheet1.Cells(intRow, 21).Value = Math.Round(dblTotIncomeTax, intDigit)
                    If blnLongTerm Then
                        If BriteRexMain.strResStatus = "Resident" Or BriteRexMain.strResStatus = "R-NOR" Then
                            If BriteRexMain.strAssesseeStatus = "Individual" Or BriteRexMain.strAssesseeStatus = "HUF" Then
                                ' For resident individuals and HUFs selling land or buildings, the
                                ' result depends on where both dates fall relative to the later
                                ' cutoff date.
                                If strAssetType = "Agricultural Land" Or strAssetType = "Plot" Or strAssetType = "Land" Or strAssetType = "Building" Or strAssetType = "Residential Property" Or strAssetType = "Shop" Then
                                    If IsDate(sprCapitalGain_Sheet1.Cells(intRow, 9).Text) And IsDate(sprCapitalGain_Sheet1.Cells(intRow, 13).Text) Then
                                        ' Property bought before the cutoff and sold on or after
                                        ' it is computed both ways: the indexed gain (30) with 20%
                                        ' of it in 31, and the unindexed gain (32) with 12.5% of
                                        ' it in 33, each after the column 22 deduction and floored
                                        ' at zero. Example: 100000 indexed gives 20000 in column
                                        ' 31, and 200000 unindexed gives 25000 in column 33.
                                        If CDate(sprCapitalGain_Sheet1.Cells(intRow, 9).Text) >= "23/07/2024" And CDate(sprCapitalGain_Sheet1.Cells(intRow, 13).Text) < "23/07/2024" Then    'added on 03.09.2024
                                            BriteRexMain.blnIndextCostImprovement = False
                                            dblSCGreat36months = dblCostofinflat
                                            dblSCLess36months = dblLTCGImprovement
                                            sprCapitalGain_Sheet1.Cells(intRow, 30).Value = Math.Round(dblLTCGImprovement * dblIndexedCost) - dblDeprBlock
                                            ' Cell values are read back as Object and multiplied
                                            ' with late binding, which Option Strict Off permits.
                                            sprCapitalGain_Sheet1.Cells(intRow, 31).Value = Math.Round(sprCapitalGain_Sheet1.Cells(intRow, 30).Value * 0.2)
                                            sprCapitalGain_Sheet1.Cells(intRow, 32).Value = Math.Round(dblSCGreat36months * dblIndexedCost) - dblDeprBlock
                                            sprCapitalGain_Sheet1.Cells(intRow, 33).Value = Math.Round(sprCapitalGain_Sheet1.Cells(intRow, 32).Value * 0.125)
                                            sprCapitalGain_Sheet1.Cells(intRow, 35).Value = dblDeprCostofImprov
                                            sprCapitalGain_Sheet1.Cells(intRow, 36).Value = DeprAlreadyClaimed
                                            If sprCapitalGain_Sheet1.Cells(intRow, 31).Value < 0 Then sprCapitalGain_Sheet1.Cells(intRow, 31).Value = 0
                                            If sprCapitalGain_Sheet1.Cells(intRow, 33).Value < 0 Then sprCapitalGain_Sheet1.Cells(intRow, 33).Value = 0
                                            ' When the unindexed figure in 33 is the larger,
                                            ' columns 19 and 21 are set to the unindexed gain,
                                            ' column 31 is highlighted, and the excess goes to
                                            ' column 34; in the example that is 25000 - 20000 =
                                            ' 5000. Otherwise column 33 is highlighted, and the
                                            ' columns keep the values from the indexed branch
                                            ' above.
                                            If sprCapitalGain_Sheet1.Cells(intRow, 33).Value > sprCapitalGain_Sheet1.Cells(intRow, 31).Value Then
                                                sprCapitalGain_Sheet1.Cells(intRow, 19).Value = dblSCGreat36months
                                                dblTotIncomeTax = Math.Round(dblSCGreat36months * dblIndexedCost)
                                                sprCapitalGain_Sheet1.Cells(intRow, 21).Value = Math.Round(dblTotIncomeTax, intDigit)
                                                sprCapitalGain_Sheet1.Cells(intRow, 31).BackColor = Color.LightGreen
                                                sprCapitalGain_Sheet1.Cells(intRow, 34).Value = sprCapitalGain_Sheet1.Cells(intRow, 33).Value - sprCapitalGain_Sheet1.Cells(intRow, 31).Value
                                                If sprCapitalGain_Sheet1.Cells(intRow, 34).Value < 0 Then sprCapitalGain_Sheet1.Cells(intRow, 34).Value = 0
                                            Else
                                                sprCapitalGain_Sheet1.Cells(intRow, 33).BackColor = Color.LightGreen
                                            End If
                                        Else
                                            dblTaxablecapgain = IIf((salesPrice > brokerage), salesPrice, brokerage) - dblIndexedCostofImprov - dblexemptamt - dblSaleExpences
                                            sprCapitalGain_Sheet1.Cells(intRow, 19).Value = dblTaxablecapgain
                                            dblTotIncomeTax = Math.Round(dblTaxablecapgain * dblIndexedCost)
                                            sprCapitalGain_Sheet1.Cells(intRow, 21).Value = Math.Round(dblTotIncomeTax, intDigit)
                                        End If
                                    End If
                                Else
                                    ' Long-term non-property rows, and rows of non-individual or
                                    ' non-resident assessees, keep the plain product of gain and
                                    ' multiplier.
                                    dblTotIncomeTax = Math.Round(dblTaxablecapgain * dblIndexedCost)
                                    sprCapitalGain_Sheet1.Cells(intRow, 21).Value = Math.Round(dblTotIncomeTax, intDigit)
                                End If
                            End If
                        Else
                            dblTotIncomeTax = Math.Round(dblTaxablecapgain * dblIndexedCost)
                            sprCapitalGain_Sheet1.Cells(intRow, 21).Value = Math.Round(dblTotIncomeTax, intDigit)
                        End If
                    End If
                    ' A long-term result goes to column 24, less the column 22 amount, and column
                    ' 25 is zeroed. A short-term result goes to column 25 the same way, and column
                    ' 24 is zeroed.
                    If blnLongTerm Then
                        If dblTotIncomeTax > 0 Then
                            dblNetTax = dblTotIncomeTax - dblTotSurcharge - dblDeprBlock
                        Else
                            dblNetTax = dblTotIncomeTax - dblDeprBlock
                        End If
                        ' Because And binds tighter than Or, the Individual test applies only to
                        ' the gold bond redemption. The column 2 flag and the foreign currency
                        ' type qualify for any assessee.
                        If Val(sprCapitalGain_Sheet1.Cells(intRow, 2).Value) = -1 Or strAssetType = "Transation in Foreign Currency on a Recognised Stock Exchange" Or strAssetType = "Redemption of Sovereign Gold Bond" And BriteRexMain.strAssesseeStatus = "Individual" Then
                            ' Up to the threshold assessment year, those rows carry no long-term
                            ' figure, and column 27 is cleared.
                            If BriteRexMain.strAY <= "2018-19" Then
                                dblNetTax = 0
                                sprCapitalGain_Sheet1.Cells(intRow, 27).Value = ""
                            End If
                        End If
                        sprCapitalGain_Sheet1.Cells(intRow, 24).Value = Math.Round(dblNetTax, intDigit)
                        dblCapitalGainImprovement = 0
                        sprCapitalGain_Sheet1.Cells(intRow, 25).Value = 0
                    Else
                        If dblTotIncomeTax > 0 Then
                            dblCapitalGainImprovement = dblTotIncomeTax - dblTotSurcharge - dblDeprBlock
                        Else
                            dblCapitalGainImprovement = dblTotIncomeTax - dblDeprBlock
                        End If
                        sprCapitalGain_Sheet1.Cells(intRow, 25).Value = dblCapitalGainImprovement
                        dblNetTax = 0
                        sprCapitalGain_Sheet1.Cells(intRow, 24).Value = 0
                    End If
                    ' Column 23's button is enabled only when the computed amount in column 21 is
                    ' positive. A non-positive total always gets a red, locked button.
                    If dblTotIncomeTax > 0 Then
                        Select Case strAssetType
                            ' For property and goodwill-type assets, only the lock state changes;
                            ' no button is assigned here.
                            Case "Residential Property", "Land", "Plot", "Shop", "Jewellery", "Goodwill", "Trade mark or Brand Name", "Rights or Permits", "Slump Sale"
                                If Val(sprCapitalGain_Sheet1.Cells(intRow, 21).Value) > 0 Then
                                    sprCapitalGain_Sheet1.Cells(intRow, 23).Locked = False
                                Else
                                    sprCapitalGain_Sheet1.Cells(intRow, 23).Locked = True
                                End If

                                If blnLongTerm = False And strAssetType = "Depreciable Asset" Then
                                    [ctype].Text = "........"
                                    [ctype].TextColor = Color.Red
                                    sprCapitalGain_Sheet1.Cells(intRow, 23).CellType = [ctype]
                                    sprCapitalGain_Sheet1.Cells(intRow, 23).Locked = True
                                End If
                            Case Else
                                ' Other types get a black button in column 23 only when column 22
                                ' is still zero, so an existing column 22 amount keeps the cell's
                                ' current type.
                                If Val(sprCapitalGain_Sheet1.Cells(intRow, 22).Value) = 0 Then
                                    [ctype].Text = "........"
                                    [ctype].TextColor = Color.Black
                                    sprCapitalGain_Sheet1.Cells(intRow, 23).CellType = [ctype]
                                End If
                                If Val(sprCapitalGain_Sheet1.Cells(intRow, 21).Value) > 0 Then
                                    sprCapitalGain_Sheet1.Cells(intRow, 23).Locked = False
                                Else
                                    sprCapitalGain_Sheet1.Cells(intRow, 23).Locked = True
                                End If
                        End Select
                    Else
                        [ctype].Text = "........"
                        [ctype].TextColor = Color.Red
                        sprCapitalGain_Sheet1.Cells(intRow, 23).CellType = [ctype]
                        sprCapitalGain_Sheet1.Cells(intRow, 23).Locked = True
                        sprCapitalGain_Sheet1.Cells(intRow, 23).ForeColor = Color.Red
                    End If
                    ' A purchase on or after the grandfathering cutoff clears columns 11 and 14.
                    ' An earlier one shows the grandfathered cost, or 0 when none was computed.
                    If IsDate(sprCapitalGain_Sheet1.Cells(intRow, 13).Text) = True Then
                        If CDate(sprCapitalGain_Sheet1.Cells(intRow, 13).Text) >= "01/02/2018" Then
                            sprCapitalGain_Sheet1.Cells(intRow, 11).Value = 0
                            sprCapitalGain_Sheet1.Cells(intRow, 14).Value = 0
                        Else
                            sprCapitalGain_Sheet1.Cells(intRow, 11).Value = dblIndexationBenefit
                        End If
                    End If
                    ' The label in column 26 follows the final long-term decision for the row.
                    If blnLongTerm Then
                        sprCapitalGain_Sheet1.Cells(intRow, 26).Text = "LTCG"
                    Else
                        sprCapitalGain_Sheet1.Cells(intRow, 26).Text = "STCG"
                    End If
                End If
        End Select
' Reached after every row computation, and directly when the row index is negative.
RecalculateCopiedRow:
        ' During Excel import or AIS fill, per-row calls stop before the totals, unless the call
        ' comes from an edit; the sheet totals are then not refreshed by this call.
        If (blnImportExcel Or blnfillfromAIS) And Not IsEditing Then
            Exit Sub
        End If
        ' The breakup, the totals and the inter-head set-off run in this order, only after the
        ' row's columns have all been written.
        Call CalculateCapitalGainBreakUp()
        Call CalculateTotal()
        CGInterHeadSetoff()

    End Sub


End Class
