' Recomputes one column of a capital-gain spreadsheet grid (a FarPoint Spread sheet) whenever a
' cell in that column changes. Row 0 names the asset type, and that text alone decides the path.
' Fixed-rate types apply a direct formula. Every other type first works out a long- or short-term
' holding period from the transfer date in row 8 and the acquisition date in row 12, then applies
' indexation or grandfathered cost, the row 18 multiplier and deductions. Results land in rows 10,
' 13, 15, 17, 19, 21, 22 and 23, and unless an Excel import is running the method finishes with
' the breakup, total and set-off routines in a fixed order. Form-level state such as strAssetType,
' blnLongTerm, the two cost-index fields and blnImportExcel is shared with the rest of the form.
Imports System.Math
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread
Partial Public Class frmCapitalGain19
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Recalculates column IntCol after an edit in row intRow; intRow only matters for types
    ''' outside the fixed-rate cases, where edits to rows other than 0, 3 to 14 and 18 leave the
    ''' computed rows untouched. Assessment-year checks compare BriteRexMain.strAY as text, so they
    ''' only order correctly while every year label keeps the same fixed-width format.
    ''' </summary>
    Private Sub CapitalGainCalculation(ByVal intRow As Integer, ByVal IntCol As Integer)
        Dim dblSalePrice As Double, dblFMV As Double, dblExpenses As Double, dblPurchasePrice As Double, dblReceivable1 As Double, dblAmtOfStampDuty As Double
        Dim dtDateOfTransfer As Date, dtDateOfAcquisition As Date
        Dim dblTotalSaleValue As Double, dblCostOfImprovement As Double, dblApproved As Double, dblIndexedCost As Double
        Dim dblDeductionsU_S_By17 As Double, dblDeductionsU_S_54G As Double
        Dim dblIndexedAmount As Double
        ' Holds the number of decimal digits passed to Math.Round, not an amount.
        Dim dblRoundOf As Short
        ' A single button cell type instance, reused whenever row 20 is turned into the
        ' "Investment Details" button further down.
        Dim UtilityType As New FarPoint.Win.Spread.CellType.ButtonCellType

        ' The asset type is the text of header row 0; it is stored in the form-level strAssetType,
        ' which later steps and other form methods read.
        strAssetType = sprCapitalGain_Sheet1.Cells(0, IntCol).Text
        ' Defaults to 4 decimal places and drops to 2 when the checkbox is ticked; this only
        ' affects the calls that pass dblRoundOf, since several rows are rounded to whole numbers
        ' instead.
        dblRoundOf = 4
        If chk4Decimal.Checked = True Then
            dblRoundOf = 2
        End If

        ' Column 0 is never computed; for it, control goes straight to the closing recalculation
        ' calls.
        If IntCol >= 1 Then
            If IntCol >= 1 And strAssetType = "" Then
                ' Returning here also skips the closing breakup, total and set-off calls, so
                ' totals keep their previous values until a type is chosen.
                BriteRexMain.ShowErrorMessage("Please select Type of Asset in Column No. " & IntCol.ToString)
                Exit Sub
            End If

            strAssetType = sprCapitalGain_Sheet1.Cells(0, IntCol).Text
            ' Only puts an explanatory note on the transfer-date cell in row 8; the holding-period
            ' thresholds themselves are applied separately in the Case Else branch below.
            If strAssetType = "Unlisted Shares and Securities" And BriteRexMain.strAY >= "2017-18" Then
                sprCapitalGain_Sheet1.Cells(8, IntCol).Note = "Assets will become Long Term Capital Assets only if period of holding is more than 24 months.as per amendment to sec.2(42A)"
            ElseIf strAssetType = "Unlisted Shares and Securities" Then
                sprCapitalGain_Sheet1.Cells(8, IntCol).Note = "If transfer takes place after 10 July 2014, then these Assets will become Long Term Capital Assets only if period of holding is more than 36 Months.as per amendment to sec.2(42A)"
            Else
                sprCapitalGain_Sheet1.Cells(8, IntCol).Note = ""
            End If
            ' For the three listed-equity types, when row 7 holds the -1 flag and rows 3 and 4 are
            ' positive, row 6 becomes row 3 times row 4 and row 9 becomes row 3 times row 5. For
            ' example, 100 × 250 gives 25000 in row 6.
            If BriteRexMain.strAY >= "2019-20" And Val(sprCapitalGain_Sheet1.Cells(3, IntCol).Value) > 0 And Val(sprCapitalGain_Sheet1.Cells(4, IntCol).Value) > 0 And Val(sprCapitalGain_Sheet1.Cells(7, IntCol).Value) = -1 And (strAssetType = "Listed Shares and Securities" Or strAssetType = "Units of UTI or Equity Oriented Mutual Fund" Or strAssetType = "Listed Securities/Units") Then
                sprCapitalGain_Sheet1.Cells(6, IntCol).Value = Math.Round(Val(sprCapitalGain_Sheet1.Cells(3, IntCol).Value) * Val(sprCapitalGain_Sheet1.Cells(4, IntCol).Value), dblRoundOf)
                sprCapitalGain_Sheet1.Cells(9, IntCol).Value = Math.Round(Val(sprCapitalGain_Sheet1.Cells(3, IntCol).Value) * Val(sprCapitalGain_Sheet1.Cells(5, IntCol).Value), dblRoundOf)
            End If

            ' Row 6 can carry a button cell type whose caption holds the amount; any non-null cell
            ' type there must be a ButtonCellType, or the CType cast throws.
            If Not sprCapitalGain_Sheet1.Cells(6, IntCol).CellType Is Nothing Then
                dblSalePrice = Val(CType(sprCapitalGain_Sheet1.Cells(6, IntCol).CellType, FarPoint.Win.Spread.CellType.ButtonCellType).Text)
            Else
                dblSalePrice = Val(sprCapitalGain_Sheet1.Cells(6, IntCol).Value)
            End If
            ' A row 7 value of -1 is a flag used by the listed-equity logic, not an amount, so it
            ' is zeroed before being used as a fair market value.
            dblFMV = Val(sprCapitalGain_Sheet1.Cells(7, IntCol).Value)
            If dblFMV = -1 Then dblFMV = 0

            ' For land and building types, a fair market value is kept only when it exceeds the
            ' sale price plus 5% (rounded). For example, with sale 1000000 and FMV 1040000, the
            ' limit is 1050000, so the FMV is dropped. With FMV 1100000 it survives, and the later
            ' IIf calls then use it in place of the sale price.
            If (BriteRexMain.strAY >= "2019-20" And dblFMV > 0) Then

                Dim blnLandAndBuilding As Boolean = False
                Select Case UCase(sprCapitalGain_Sheet1.Cells(0, IntCol).Text)
                    Case "AGRICULTURAL LAND"
                        blnLandAndBuilding = True
                    Case "LAND"
                        blnLandAndBuilding = True
                    Case "PLOT"
                        blnLandAndBuilding = True
                    Case "RESIDENTIAL PROPERTY"
                        blnLandAndBuilding = True
                    Case "BUILDING"
                        blnLandAndBuilding = True
                    Case "SHOP"
                        blnLandAndBuilding = True
                End Select
                If blnLandAndBuilding = True Then
                    If Round(dblSalePrice * 0.05 + dblSalePrice) > dblFMV Then
                        dblFMV = 0
                    End If
                End If
            End If

            ' Dates are only taken when the cell parses as a date and is not the zero-date text.
            ' Otherwise the local stays at Date's default value, and the year arithmetic below
            ' runs on that default.
            If IsDate(sprCapitalGain_Sheet1.Cells(8, IntCol).Text) And sprCapitalGain_Sheet1.Cells(8, IntCol).Text <> "30/12/1899" Then
                ' The round trip through Format and DateValue keeps only the date part of the
                ' parsed value.
                dtDateOfTransfer = DateValue(Format(Convert.ToDateTime(sprCapitalGain_Sheet1.Cells(8, IntCol).Text), "dd/MM/yyyy"))
            End If
            dblExpenses = Val(sprCapitalGain_Sheet1.Cells(11, IntCol).Value)
            If IsDate(sprCapitalGain_Sheet1.Cells(12, IntCol).Text) And sprCapitalGain_Sheet1.Cells(12, IntCol).Text <> "30/12/1899" Then
                dtDateOfAcquisition = DateValue(Format(Convert.ToDateTime(sprCapitalGain_Sheet1.Cells(12, IntCol).Text), "dd/MM/yyyy"))
            End If

            ' The row 11 amount is the starting cost; the listed-equity grandfathering step below
            ' may replace it with a higher figure.
            dblPurchasePrice = dblExpenses

            dblCostOfImprovement = Val(sprCapitalGain_Sheet1.Cells(14, IntCol).Value)
            ' Like row 6, rows 16 and 20 hold their amounts in a button caption. Val returns 0 for
            ' a non-numeric caption such as "Investment Details", so no deduction is taken until a
            ' number replaces it.
            If Not sprCapitalGain_Sheet1.Cells(16, IntCol).CellType Is Nothing Then
                dblReceivable1 = Val(CType(sprCapitalGain_Sheet1.Cells(16, IntCol).CellType, FarPoint.Win.Spread.CellType.ButtonCellType).Text)
            End If
            ' A blank or zero multiplier in row 18 means 1, so the full gain carries into row 19.
            ' A value of 0.5 on a gain of 200000 gives 100000.
            If Val(sprCapitalGain_Sheet1.Cells(18, IntCol).Value) = 0 Then
                dblApproved = 1
            Else
                dblApproved = CDbl(sprCapitalGain_Sheet1.Cells(18, IntCol).Value)
            End If
            If Not sprCapitalGain_Sheet1.Cells(20, IntCol).CellType Is Nothing Then
                dblDeductionsU_S_54G = Val(CType(sprCapitalGain_Sheet1.Cells(20, IntCol).CellType, FarPoint.Win.Spread.CellType.ButtonCellType).Text)
            End If

            ' This is the inverse of the step near the top: the per-unit figure in row 4 is
            ' derived as row 6 divided by row 3. For example, 25000 / 100 gives 250. It only runs
            ' when the auto-sale-price box is ticked and row 3 is positive, so the division never
            ' divides by zero.
            If BriteRexMain.strAY >= "2020-21" And chkAutoSalePrice.Checked = True And Val(sprCapitalGain_Sheet1.Cells(3, IntCol).Value) > 0 Then

                sprCapitalGain_Sheet1.Cells(4, IntCol).Text = CStr(Math.Round(Val(sprCapitalGain_Sheet1.Cells(6, IntCol).Value) / Val(sprCapitalGain_Sheet1.Cells(3, IntCol).Value), dblRoundOf))

            End If

            ' Fixed-rate types come first and skip any holding-period test, because the term is
            ' implied by the type itself.
            Select Case strAssetType
                Case "LTCG @ 10% (Specify)", "Asset under proviso to section 112(1)(Without Indexation)", "Pass Through Income in the nature of LTCG @ 10%", "Pass Through Income in the nature of LTCG 112A"
                    blnLongTerm = True
                    ' Gain = sale − cost − improvement − row 16 amount. For example, 500000 −
                    ' 300000 − 50000 − 0 gives 150000 in row 17. With a multiplier of 1, row 19 is
                    ' 150000 rounded to a whole number, and row 21 is 150000 less the row 20
                    ' deduction.
                    dblTotalSaleValue = dblSalePrice - dblPurchasePrice - dblCostOfImprovement - dblReceivable1
                    sprCapitalGain_Sheet1.Cells(17, IntCol).Value = dblTotalSaleValue

                    dblIndexedAmount = dblTotalSaleValue * dblApproved
                    sprCapitalGain_Sheet1.Cells(19, IntCol).Value = Math.Round(dblIndexedAmount)
                    ' The stamp-duty local is subtracted only from a positive amount; a loss keeps
                    ' only the row 20 deduction subtracted.
                    If dblIndexedAmount > 0 Then
                        sprCapitalGain_Sheet1.Cells(21, IntCol).Value = dblIndexedAmount - dblAmtOfStampDuty - dblDeductionsU_S_54G
                    Else
                        sprCapitalGain_Sheet1.Cells(21, IntCol).Value = dblIndexedAmount - dblDeductionsU_S_54G
                    End If
                    sprCapitalGain_Sheet1.Cells(15, IntCol).Value = 0
                    sprCapitalGain_Sheet1.Cells(22, IntCol).Value = 0
                    sprCapitalGain_Sheet1.Cells(23, IntCol).Text = "LTCG"
                    sprCapitalGain_Sheet1.Cells(15, IntCol).Tag = ""
                Case "LTCG @ 20% (Specify)", "Pass Through Income in the nature of LTCG @ 20%"
                    blnLongTerm = True
                    ' This variant also subtracts row 13 from the gain, which the 10% group above
                    ' does not do.
                    dblTotalSaleValue = dblSalePrice - dblPurchasePrice - dblCostOfImprovement - dblReceivable1 - Val(sprCapitalGain_Sheet1.Cells(13, IntCol).Value)
                    sprCapitalGain_Sheet1.Cells(17, IntCol).Value = dblTotalSaleValue

                    dblIndexedAmount = dblTotalSaleValue * dblApproved
                    sprCapitalGain_Sheet1.Cells(19, IntCol).Value = Math.Round(dblIndexedAmount)
                    If dblIndexedAmount > 0 Then
                        sprCapitalGain_Sheet1.Cells(21, IntCol).Value = dblIndexedAmount - dblAmtOfStampDuty - dblDeductionsU_S_54G
                    Else
                        sprCapitalGain_Sheet1.Cells(21, IntCol).Value = dblIndexedAmount - dblDeductionsU_S_54G
                    End If
                    sprCapitalGain_Sheet1.Cells(22, IntCol).Value = 0
                    sprCapitalGain_Sheet1.Cells(23, IntCol).Text = "LTCG"
                    sprCapitalGain_Sheet1.Cells(15, IntCol).Tag = ""
                ' Short-term fixed-rate types put the rounded amount in row 22 and zero row 21; no
                ' row 20 deduction is subtracted on these paths.
                Case "STCG111A @ 15% (Specify)", "Pass Through Income in the nature of STCG @ 15%"
                    blnLongTerm = False
                    dblTotalSaleValue = dblSalePrice - dblPurchasePrice - dblCostOfImprovement - dblReceivable1
                    sprCapitalGain_Sheet1.Cells(17, IntCol).Value = dblTotalSaleValue
                    dblIndexedAmount = dblTotalSaleValue * dblApproved
                    sprCapitalGain_Sheet1.Cells(19, IntCol).Value = Math.Round(dblIndexedAmount, dblRoundOf)
                    sprCapitalGain_Sheet1.Cells(21, IntCol).Value = 0
                    sprCapitalGain_Sheet1.Cells(22, IntCol).Value = Math.Round(dblIndexedAmount, dblRoundOf)
                    sprCapitalGain_Sheet1.Cells(23, IntCol).Text = "STCG"
                    sprCapitalGain_Sheet1.Cells(15, IntCol).Value = 0
                    sprCapitalGain_Sheet1.Cells(15, IntCol).Tag = ""
                Case "STCG @ Applicable Rate (Specify)", "Pass Through Income in the nature of STCG @ applicable rates"
                    blnLongTerm = False
                    dblTotalSaleValue = dblSalePrice - dblPurchasePrice - dblCostOfImprovement - dblReceivable1
                    sprCapitalGain_Sheet1.Cells(17, IntCol).Value = dblTotalSaleValue
                    dblIndexedAmount = dblTotalSaleValue * dblApproved
                    sprCapitalGain_Sheet1.Cells(19, IntCol).Value = Math.Round(dblIndexedAmount, dblRoundOf)
                    sprCapitalGain_Sheet1.Cells(21, IntCol).Value = 0
                    sprCapitalGain_Sheet1.Cells(22, IntCol).Value = Math.Round(dblIndexedAmount, dblRoundOf)
                    sprCapitalGain_Sheet1.Cells(23, IntCol).Text = "STCG"
                    ' Only this short-term group also clears row 24.
                    sprCapitalGain_Sheet1.Cells(24, IntCol).Text = ""
                    sprCapitalGain_Sheet1.Cells(15, IntCol).Tag = ""
                    sprCapitalGain_Sheet1.Cells(15, IntCol).Value = 0

                Case "STCG @ 30% on Securities sold by FII (Foreign Institutional Investor)"
                    blnLongTerm = False
                    dblTotalSaleValue = dblSalePrice - dblPurchasePrice - dblCostOfImprovement - dblReceivable1
                    sprCapitalGain_Sheet1.Cells(17, IntCol).Value = dblTotalSaleValue
                    dblIndexedAmount = dblTotalSaleValue * dblApproved
                    sprCapitalGain_Sheet1.Cells(19, IntCol).Value = Math.Round(dblIndexedAmount, dblRoundOf)
                    sprCapitalGain_Sheet1.Cells(21, IntCol).Value = 0
                    sprCapitalGain_Sheet1.Cells(22, IntCol).Value = Math.Round(dblIndexedAmount, dblRoundOf)
                    sprCapitalGain_Sheet1.Cells(23, IntCol).Text = "STCG"
                    sprCapitalGain_Sheet1.Cells(15, IntCol).Value = 0
                    sprCapitalGain_Sheet1.Cells(15, IntCol).Tag = ""
                Case Else

                    ' The term starts as short and is upgraded to long only when the type's
                    ' holding test passes.
                    If intRow = 0 Or intRow = 3 Or intRow = 4 Or intRow = 5 Or intRow = 6 Or intRow = 7 Or intRow = 8 Or intRow = 9 Or intRow = 10 _
                        Or intRow = 11 Or intRow = 12 Or intRow = 13 Or intRow = 14 Or intRow = 18 Then
                        'This Case statement is used for all other type of assets term/year calculation is same these assets.

                        blnLongTerm = False
                        Select Case strAssetType
                            Case "Zero Coupon Bonds / Mutual Fund Not listed / Asset Without Indexation", "Listed Securities/Units", "Other Securities", "Bonus Issue on Listed Shares", "Right Entitlement", "Zero Coupon Bonds", "Listed Shares and Securities", "Units of UTI or Equity Oriented Mutual Fund", "Transation in Foreign Currency on a Recognised Stock Exchange", "Redemption of Sovereign Gold Bond", "Transfer of Sovereign Gold Bond"
                                ' The holding test is counted in whole calendar years, then
                                ' months, then days; reaching the same day in the later year
                                ' counts. For example, acquired on day 15 of month 6 in year Y:
                                ' transfer on day 15 of month 6 in Y+1 is long-term, while day 14
                                ' stays short-term. This group needs at least one year.
                                If Year(dtDateOfTransfer) - Year(dtDateOfAcquisition) > 1 Then
                                    blnLongTerm = True
                                ElseIf Year(dtDateOfTransfer) - Year(dtDateOfAcquisition) = 1 Then
                                    If Month(dtDateOfTransfer) > Month(dtDateOfAcquisition) Then
                                        blnLongTerm = True
                                    ElseIf Month(dtDateOfTransfer) = Month(dtDateOfAcquisition) Then
                                        If dtDateOfTransfer.Day >= dtDateOfAcquisition.Day Then
                                            blnLongTerm = True
                                        End If
                                    End If
                                End If
                            Case "Unlisted Shares and Securities", "Units of Debts Oriented Mutual Fund", "Bonus Issue on Unlisted Shares"
                                ' If row 8 is not a date, this group stays short-term. From the
                                ' year threshold onward, unlisted shares and their bonus issues
                                ' need two years. Otherwise, transfers on or after the cutoff in
                                ' the literal need three years, and earlier transfers need one.
                                If IsDate(sprCapitalGain_Sheet1.Cells(8, IntCol).Text) Then
                                    If BriteRexMain.strAY >= "2017-18" And (strAssetType = "Unlisted Shares and Securities" Or strAssetType = "Bonus Issue on Unlisted Shares") Then
                                        If Year(dtDateOfTransfer) - Year(dtDateOfAcquisition) > 2 Then
                                            blnLongTerm = True
                                        ElseIf Year(dtDateOfTransfer) - Year(dtDateOfAcquisition) = 2 Then
                                            If Month(dtDateOfTransfer) > Month(dtDateOfAcquisition) Then
                                                blnLongTerm = True
                                            ElseIf Month(dtDateOfTransfer) = Month(dtDateOfAcquisition) Then
                                                If dtDateOfTransfer.Day >= dtDateOfAcquisition.Day Then
                                                    blnLongTerm = True
                                                End If
                                            End If
                                        End If
                                    ElseIf CDate(sprCapitalGain_Sheet1.Cells(8, IntCol).Text) >= CDate("10/07/2014") Then
                                        If Year(dtDateOfTransfer) - Year(dtDateOfAcquisition) > 3 Then
                                            blnLongTerm = True
                                        ElseIf Year(dtDateOfTransfer) - Year(dtDateOfAcquisition) = 3 Then
                                            If Month(dtDateOfTransfer) > Month(dtDateOfAcquisition) Then
                                                blnLongTerm = True
                                            ElseIf Month(dtDateOfTransfer) = Month(dtDateOfAcquisition) Then
                                                If dtDateOfTransfer.Day >= dtDateOfAcquisition.Day Then
                                                    blnLongTerm = True
                                                End If
                                            End If
                                        End If
                                    Else
                                        If Year(dtDateOfTransfer) - Year(dtDateOfAcquisition) > 1 Then
                                            blnLongTerm = True
                                        ElseIf Year(dtDateOfTransfer) - Year(dtDateOfAcquisition) = 1 Then
                                            If Month(dtDateOfTransfer) > Month(dtDateOfAcquisition) Then
                                                blnLongTerm = True
                                            ElseIf Month(dtDateOfTransfer) = Month(dtDateOfAcquisition) Then
                                                If dtDateOfTransfer.Day >= dtDateOfAcquisition.Day Then
                                                    blnLongTerm = True
                                                End If
                                            End If
                                        End If
                                    End If
                                End If

                            Case "Depreciable Asset"
                                blnLongTerm = False
                            Case "LTCG bonds or debenture(other than capital indexed bond issued by Government)"
                                blnLongTerm = True
                            Case "Goodwill", "Trade mark or Brand Name", "Rights or Permits"
                                ' For these types, a missing or non-date acquisition in row 12
                                ' makes the gain long-term, and any valid date makes it
                                ' short-term.
                                If IsDate(sprCapitalGain_Sheet1.Cells(12, IntCol).Text) = False Then
                                    blnLongTerm = True
                                Else
                                    blnLongTerm = False
                                End If


                            Case "Agricultural Land", "Land", "Plot", "Residential Property", "Building", "Shop"
                                ' Land and building types need two years from the year threshold
                                ' onward and three years before it; Case Is >= compares the labels
                                ' as text.
                                Select Case BriteRexMain.strAY
                                    Case Is >= "2018-19"
                                        If Year(dtDateOfTransfer) - Year(dtDateOfAcquisition) > 2 Then
                                            blnLongTerm = True
                                        ElseIf Year(dtDateOfTransfer) - Year(dtDateOfAcquisition) = 2 Then
                                            If Month(dtDateOfTransfer) > Month(dtDateOfAcquisition) Then
                                                blnLongTerm = True
                                            ElseIf Month(dtDateOfTransfer) = Month(dtDateOfAcquisition) Then
                                                If dtDateOfTransfer.Day >= dtDateOfAcquisition.Day Then
                                                    blnLongTerm = True
                                                End If
                                            End If
                                        End If
                                    Case Else
                                        If Year(dtDateOfTransfer) - Year(dtDateOfAcquisition) > 3 Then
                                            blnLongTerm = True
                                        ElseIf Year(dtDateOfTransfer) - Year(dtDateOfAcquisition) = 3 Then
                                            If Month(dtDateOfTransfer) > Month(dtDateOfAcquisition) Then
                                                blnLongTerm = True
                                            ElseIf Month(dtDateOfTransfer) = Month(dtDateOfAcquisition) Then
                                                If dtDateOfTransfer.Day >= dtDateOfAcquisition.Day Then
                                                    blnLongTerm = True
                                                End If
                                            End If
                                        End If
                                End Select

                            ' Any type not named above falls back to the three-year test.
                            Case Else
                                If Year(dtDateOfTransfer) - Year(dtDateOfAcquisition) > 3 Then
                                    blnLongTerm = True
                                ElseIf Year(dtDateOfTransfer) - Year(dtDateOfAcquisition) = 3 Then
                                    If Month(dtDateOfTransfer) > Month(dtDateOfAcquisition) Then
                                        blnLongTerm = True
                                    ElseIf Month(dtDateOfTransfer) = Month(dtDateOfAcquisition) Then
                                        If dtDateOfTransfer.Day >= dtDateOfAcquisition.Day Then
                                            blnLongTerm = True
                                        End If
                                    End If
                                End If
                        End Select
                        ' Clears the index text in the row 15 tag; it is refilled only when a
                        ' positive purchase index is found below.
                        sprCapitalGain_Sheet1.Cells(15, IntCol).Tag = ""
                        sprCapitalGain_Sheet1.Cells(11, IntCol).Tag = ""

                        ' Stays 0 unless the listed-equity grandfathering step runs; row 10 is
                        ' written from it at the end either way.
                        Dim dblIndexationAmount As Double = 0


                        If blnLongTerm Then
                            ' Grandfathered cost for the three listed-equity types, which applies
                            ' only when row 7 holds the -1 flag.
                            If BriteRexMain.strAY >= "2019-20" And Val(sprCapitalGain_Sheet1.Cells(7, IntCol).Value) = -1 And (strAssetType = "Listed Shares and Securities" Or strAssetType = "Units of UTI or Equity Oriented Mutual Fund" Or strAssetType = "Listed Securities/Units") Then

                                Dim dblFMVAtTransfer As Double
                                Dim dblFMVNos As Double
                                dblFMVAtTransfer = Val(sprCapitalGain_Sheet1.Cells(9, IntCol).Value)
                                dblFMVNos = dblSalePrice
                                If BriteRexMain.strAY >= "2020-21" Then
                                    If IsDate(sprCapitalGain_Sheet1.Cells(12, IntCol).Text) Then
                                        ' Newer years: for an acquisition on or before the cutoff
                                        ' in the literal, row 13 is the lower of row 6 and row 9;
                                        ' later acquisitions zero rows 13 and 5. Cost is then the
                                        ' higher of row 11 and row 13. For example, with row 11 at
                                        ' 50000, row 6 at 90000 and row 9 at 80000, row 13 becomes
                                        ' 80000 and the cost becomes 80000.
                                        If CDate(sprCapitalGain_Sheet1.Cells(12, IntCol).Text) <= CDate("01/02/2018") Then
                                            If Val(sprCapitalGain_Sheet1.Cells(6, IntCol).Value) < Val(sprCapitalGain_Sheet1.Cells(9, IntCol).Value) Then
                                                sprCapitalGain_Sheet1.Cells(13, IntCol).Value = Val(sprCapitalGain_Sheet1.Cells(6, IntCol).Value)
                                            Else
                                                sprCapitalGain_Sheet1.Cells(13, IntCol).Value = Val(sprCapitalGain_Sheet1.Cells(9, IntCol).Value)
                                            End If
                                        Else
                                            sprCapitalGain_Sheet1.Cells(13, IntCol).Value = 0
                                            sprCapitalGain_Sheet1.Cells(5, IntCol).Value = 0

                                        End If
                                    Else
                                        sprCapitalGain_Sheet1.Cells(13, IntCol).Value = 0
                                    End If
                                    If Val(sprCapitalGain_Sheet1.Cells(11, IntCol).Value) > Val(sprCapitalGain_Sheet1.Cells(13, IntCol).Value) Then
                                        dblIndexationAmount = Val(sprCapitalGain_Sheet1.Cells(11, IntCol).Value)
                                    Else
                                        dblIndexationAmount = Val(sprCapitalGain_Sheet1.Cells(13, IntCol).Value)
                                    End If
                                    dblPurchasePrice = dblIndexationAmount
                                Else
                                    ' Older years: take the lower of the row 9 value and the sale
                                    ' price, then the higher of that and row 11, and write it to
                                    ' row 10.
                                    If dblFMVAtTransfer <= dblSalePrice Then
                                        dblFMVNos = dblFMVAtTransfer
                                    End If
                                    If dblFMVNos >= dblExpenses Then
                                        dblIndexationAmount = dblFMVNos
                                    Else
                                        dblIndexationAmount = dblExpenses
                                    End If
                                    dblPurchasePrice = dblIndexationAmount
                                    sprCapitalGain_Sheet1.Cells(10, IntCol).Value = dblIndexationAmount
                                End If
                            End If

                            ' Listed, zero-coupon, slump-sale, foreign-exchange and bond types use
                            ' cost without indexation, so row 15 is zeroed.
                            If strAssetType = "Zero Coupon Bonds / Mutual Fund Not listed / Asset Without Indexation" Or strAssetType = "Zero Coupon Bonds" Or strAssetType = "Units of UTI or Equity Oriented Mutual Fund" Or strAssetType = "Slump Sale" Or strAssetType = "Foreign Exchange Assets" Or strAssetType = "Transation in Foreign Currency on a Recognised Stock Exchange" Or strAssetType = "Listed Shares and Securities" Or strAssetType = "Listed Securities/Units" Then
                                dblTotalSaleValue = dblSalePrice - dblPurchasePrice - dblCostOfImprovement - dblReceivable1
                                sprCapitalGain_Sheet1.Cells(17, IntCol).Value = dblTotalSaleValue
                                dblIndexedCost = 0

                                sprCapitalGain_Sheet1.Cells(15, IntCol).Value = 0
                            ElseIf strAssetType = "LTCG bonds or debenture(other than capital indexed bond issued by Government)" Then
                                dblTotalSaleValue = dblSalePrice - dblPurchasePrice - dblCostOfImprovement - dblReceivable1
                                sprCapitalGain_Sheet1.Cells(17, IntCol).Value = dblTotalSaleValue
                                dblIndexedCost = 0
                                sprCapitalGain_Sheet1.Cells(15, IntCol).Value = 0
                            Else
                                ' Cost indices are looked up through SearchCostIndex for the
                                ' financial years of both dates and kept in form-level fields.
                                intPurchaseIndex = SearchCostIndex(BriteRexMain.FYOfDate(dtDateOfAcquisition))
                                intSaleIndex = SearchCostIndex(BriteRexMain.FYOfDate(dtDateOfTransfer))

                                ' Indexed cost = round(cost / purchase index × sale index). For
                                ' example, 100000 / 200 × 300 gives 150000, and the tag reads "300
                                ' / 200". A purchase index of 0 leaves the indexed cost at 0.
                                If intPurchaseIndex > 0 Then
                                    dblIndexedCost = Math.Round((dblPurchasePrice / intPurchaseIndex * intSaleIndex))
                                    sprCapitalGain_Sheet1.Cells(15, IntCol).Tag = intSaleIndex.ToString & " / " & intPurchaseIndex.ToString

                                End If
                                sprCapitalGain_Sheet1.Cells(15, IntCol).Value = dblIndexedCost
                                ' Uses the larger of the sale price and the surviving fair market
                                ' value, minus indexed cost, improvement and the row 16 amount.
                                dblTotalSaleValue = IIf(dblSalePrice > dblFMV, dblSalePrice, dblFMV) - dblIndexedCost - dblCostOfImprovement - dblReceivable1
                                sprCapitalGain_Sheet1.Cells(17, IntCol).Value = dblTotalSaleValue
                            End If

                            ' A positive listed-equity gain transferred on or after the cutoff in
                            ' the literal is recomputed without the row 16 amount and without
                            ' indexation, and a note is attached to row 17. The cost here may
                            ' already be the grandfathered figure.
                            If (strAssetType = "Listed Securities/Units" Or strAssetType = "Units of UTI or Equity Oriented Mutual Fund" Or strAssetType = "Listed Shares and Securities") And dblTotalSaleValue > 0 And dtDateOfTransfer >= CDate("01/04/2018") Then
                                dblTotalSaleValue = dblSalePrice - dblPurchasePrice - dblCostOfImprovement
                                sprCapitalGain_Sheet1.Cells(17, IntCol).Value = dblTotalSaleValue

                                dblIndexedCost = 0
                                sprCapitalGain_Sheet1.Cells(17, IntCol).Note = "LTCG computed without indexation of cost, the rate of income tax will be 10% under proviso to sec. 112A"
                            Else

                                ' On every other long-term path, notes left over from a previous
                                ' calculation are removed.
                                sprCapitalGain_Sheet1.Cells(15, IntCol).Note = ""
                                sprCapitalGain_Sheet1.Cells(17, IntCol).Note = ""
                            End If
                        Else
                            ' Short-term gains are never indexed; the larger of the sale price and
                            ' the fair market value is reduced by the plain cost.
                            dblTotalSaleValue = IIf(dblSalePrice > dblFMV, dblSalePrice, dblFMV) - dblPurchasePrice - dblCostOfImprovement - dblReceivable1
                            sprCapitalGain_Sheet1.Cells(17, IntCol).Value = dblTotalSaleValue
                            dblIndexedCost = 0
                            sprCapitalGain_Sheet1.Cells(15, IntCol).Value = 0
                        End If

                        ' The row 18 multiplier is applied after the term-specific gain is fixed,
                        ' so it scales indexed and unindexed gains alike.
                        dblIndexedAmount = dblTotalSaleValue * dblApproved
                        sprCapitalGain_Sheet1.Cells(19, IntCol).Value = Math.Round(dblIndexedAmount, dblRoundOf)


                        ' The net amount goes to row 21 for long-term gains and to row 22 for
                        ' short-term ones; the other row is zeroed so a term change leaves no
                        ' stale figure behind.
                        If blnLongTerm Then
                            If dblIndexedAmount > 0 Then
                                dblDeductionsU_S_By17 = dblIndexedAmount - dblAmtOfStampDuty - dblDeductionsU_S_54G
                            Else
                                dblDeductionsU_S_By17 = dblIndexedAmount - dblDeductionsU_S_54G
                            End If
                            ' And binds tighter than Or, so the individual-status check attaches
                            ' only to the gold-bond condition. When the combined test holds and
                            ' the year label is at or below the threshold, row 21 becomes 0 and
                            ' row 24 is cleared.
                            If Val(sprCapitalGain_Sheet1.Cells(7, IntCol).Value) = -1 Or strAssetType = "Transation in Foreign Currency on a Recognised Stock Exchange" Or strAssetType = "Redemption of Sovereign Gold Bond" And BriteRexMain.strAssesseeStatus = "Individual" Then
                                If BriteRexMain.strAY <= "2018-19" Then
                                    dblDeductionsU_S_By17 = 0
                                    sprCapitalGain_Sheet1.Cells(24, IntCol).Value = ""
                                End If
                            End If

                            sprCapitalGain_Sheet1.Cells(21, IntCol).Value = Math.Round(dblDeductionsU_S_By17, dblRoundOf)
                            dblDeductionsU_S_By17 = 0
                            sprCapitalGain_Sheet1.Cells(22, IntCol).Value = 0
                        Else
                            If dblIndexedAmount > 0 Then
                                dblDeductionsU_S_By17 = dblIndexedAmount - dblAmtOfStampDuty - dblDeductionsU_S_54G
                            Else
                                dblDeductionsU_S_By17 = dblIndexedAmount - dblDeductionsU_S_54G
                            End If
                            ' Unlike row 21, the short-term amount in row 22 is written without
                            ' rounding.
                            sprCapitalGain_Sheet1.Cells(22, IntCol).Value = dblDeductionsU_S_By17
                            dblDeductionsU_S_By17 = 0
                            sprCapitalGain_Sheet1.Cells(21, IntCol).Value = 0
                        End If

                        ' A positive amount turns row 20 into an unlocked black "Investment
                        ' Details" button. For the listed property-like types, an existing
                        ' positive row 20 value is kept rather than replaced. A zero or negative
                        ' amount locks the button and colours it red.
                        If dblIndexedAmount > 0 Then

                            Select Case strAssetType
                                Case "Residential Property", "Land", "Plot", "Shop", "Jewellery", "Goodwill", "Trade mark or Brand Name", "Rights or Permits", "Slump Sale"
                                    If Val(sprCapitalGain_Sheet1.Cells(20, IntCol).Value) > 0 Then

                                    Else
                                        UtilityType.Text = "Investment Details"
                                        UtilityType.TextColor = Drawing.Color.Black
                                        Me.sprCapitalGain_Sheet1.Cells(20, IntCol).CellType = UtilityType
                                    End If
                                    Me.sprCapitalGain_Sheet1.Cells(20, IntCol).Locked = False

                                    If blnLongTerm = False And strAssetType = "Depreciable Asset" Then
                                        UtilityType.Text = "Investment Details"
                                        UtilityType.TextColor = Drawing.Color.Red
                                        Me.sprCapitalGain_Sheet1.Cells(20, IntCol).CellType = UtilityType
                                        Me.sprCapitalGain_Sheet1.Cells(20, IntCol).Locked = True
                                    End If
                                Case Else
                                    If Val(sprCapitalGain_Sheet1.Cells(20, IntCol).Value) = 0 Then
                                        UtilityType.Text = "Investment Details"
                                        UtilityType.TextColor = Drawing.Color.Black
                                        Me.sprCapitalGain_Sheet1.Cells(20, IntCol).CellType = UtilityType
                                    End If
                                    Me.sprCapitalGain_Sheet1.Cells(20, IntCol).Locked = False
                            End Select

                        Else
                            UtilityType.Text = "Investment Details"
                            UtilityType.TextColor = Drawing.Color.Red
                            Me.sprCapitalGain_Sheet1.Cells(20, IntCol).CellType = UtilityType
                            Me.sprCapitalGain_Sheet1.Cells(20, IntCol).Locked = True
                            sprCapitalGain_Sheet1.Cells(20, IntCol).ForeColor = Drawing.Color.Red
                        End If


                        ' Row 10 is rewritten on every run, so it shows 0 whenever no
                        ' grandfathered cost was computed.
                        sprCapitalGain_Sheet1.Cells(10, IntCol).Value = dblIndexationAmount

                        ' Row 23 takes its term label from blnLongTerm, matching whichever of rows
                        ' 21 and 22 was filled.
                        If blnLongTerm Then
                            ' For With Index cost's CG
                            sprCapitalGain_Sheet1.Cells(23, IntCol).Text = "LTCG"
                        Else
                            sprCapitalGain_Sheet1.Cells(23, IntCol).Text = "STCG"
                        End If
                    End If
            End Select
        End If
        ' During an Excel import the follow-up recalculations are skipped; otherwise the breakup,
        ' the totals and the set-off run in this order after each column change.
        If blnImportExcel = True Then Exit Sub
        CalculateCapitalGainBreakUp()
        CalculateTotal()

        CGInterHeadSetoff()
    End Sub

End Class
