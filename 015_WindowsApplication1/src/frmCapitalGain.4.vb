' Recomputes one row of the capital-gain grid after a cell in that row changes.
' CapitalGainCalculation reads the sale value, sale and purchase dates, costs, expenses, exemption
' rate and deduction from fixed column positions. It classifies the row as long-term or short-term
' from the asset type text, the assessment-year string strAY and the holding period, then writes
' the gross gain, the rated gain, the long-term or short-term split, the LTCG/STCG label, cell
' notes and a button cell back into the same row. The form-level fields strAssetType, blnLongTerm,
' intPurchaseIndex and intSaleIndex are overwritten on every call. Unless blnImportExcel or
' blnfillfromAIS is set, the routine finishes by calling the form's breakup, total and set-off
' routines.
Imports Accounts
Imports System.Data.OleDb
Imports System.Windows.Forms
Imports System.Math
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread.Model


Imports FarPoint.Win
Imports FarPoint.Win.Spread.CellType.TextCellType
Imports Accounts.frmLedAcc

Partial Public Class frmCapitalGain
    Inherits System.Windows.Forms.Form

#Region "Capital Gain"

    ''' <summary>
    ''' intRow is the sheet row to recompute. IntCol is the edited column; it only matters for asset
    ''' types handled by the final Case Else, where it decides whether any recomputation happens at
    ''' all. Every strAY comparison below is a plain text comparison. This orders same-format
    ''' "YYYY-YY" strings by year, so "2019-20" &gt;= "2017-18" holds.
    ''' </summary>
    Private Sub CapitalGainCalculation(intRow As Integer, IntCol As Integer)
        Dim dblSaleValue As Double
        Dim dblQtySold As Double
        Dim dteSaleDate As Date
        Dim dblCostOfAcq As Double
        Dim dtePurchaseDate As Date
        Dim dblExpenses As Double
        Dim dblCostOther As Double
        Dim dblCostOfImp As Double
        Dim dblLongtermCapGain As Double
        Dim dblIndexedCostOfAcq As Double
        Dim dblIndexedValue As Double
        Dim dblGainBeforeExeRate As Double
        Dim dblCGain111 As Double
        Dim dblTaxExRate As Double
        Dim dblCapitalGain As Double
        Dim dblDeduction10AA As Double
        Dim dblStockDividendAmt As Double

        ' A new button cell type is built on each call and may be assigned to column 23 near the
        ' end, so no button instance is shared between rows or calls.
        Dim btnLtcg10Check As New FarPoint.Win.Spread.CellType.ButtonCellType
        Dim intRoundWeb As Short

        strAssetType = sprCapitalGain_Sheet1.Cells(intRow, 0).Text
        intRoundWeb = 4
        If intRow >= 0 Then
            ' A row with no asset type leaves the method here, before any cell is written and
            ' before the total routines at the end run.
            If intRow >= 0 And strAssetType = "" Then
                ShowErrorMessage("Please select Type of Asset in Row No. " & intRow.ToString)
                Exit Sub
            Else
                strAssetType = sprCapitalGain_Sheet1.Cells(intRow, 0).Text
                ' Column 9 holds the sale date. Its note changes with the asset type and year:
                ' unlisted shares get a holding-period note, and every other type has the note
                ' cleared.
                If strAssetType = "Unlisted Shares and Securities" And strAY >= "2017-18" Then
                    sprCapitalGain_Sheet1.Cells(intRow, 9).Note = "Assets will become Long Term Capital Assets only if period of holding is more than 24 months.as per amendment to sec.2(42A)"
                ElseIf strAssetType = "Unlisted Shares and Securities" Then
                    sprCapitalGain_Sheet1.Cells(intRow, 9).Note = "If transfer takes place after 10 July 2014, then these Assets will become Long Term Capital Assets only if period of holding is more than 36 Months.as per amendment to sec.2(42A)"
                Else
                    sprCapitalGain_Sheet1.Cells(intRow, 9).Note = ""
                End If
                ' For listed equity types in 2019-20 and later, when column 2 is -1 and both
                ' column 4 and column 5 are positive, column 7 becomes column 4 times column 5 and
                ' column 10 becomes column 4 times column 6, each rounded to 4 places. For
                ' example, 100 and 250.5 give 25,050 in column 7.
                If strAY >= "2019-20" And Val(sprCapitalGain_Sheet1.Cells(intRow, 4).Value) > 0 And Val(sprCapitalGain_Sheet1.Cells(intRow, 5).Value) > 0 And Val(sprCapitalGain_Sheet1.Cells(intRow, 2).Value) = -1 And (strAssetType = "Listed Shares and Securities" Or strAssetType = "Units of UTI or Equity Oriented Mutual Fund" Or strAssetType = "Listed Securities/Units") Then
                    sprCapitalGain_Sheet1.Cells(intRow, 7).Value = Math.Round(Val(sprCapitalGain_Sheet1.Cells(intRow, 4).Value) * Val(sprCapitalGain_Sheet1.Cells(intRow, 5).Value), intRoundWeb)
                    sprCapitalGain_Sheet1.Cells(intRow, 10).Value = Math.Round(Val(sprCapitalGain_Sheet1.Cells(intRow, 4).Value) * Val(sprCapitalGain_Sheet1.Cells(intRow, 6).Value), intRoundWeb)
                End If
                ' This runs after the product above, so column 5 is rebuilt from the column 7 just
                ' written. For example, 25,050 / 100 gives 250.5. Requiring column 4 to be
                ' positive avoids a division by zero.
                If strAY >= "2020-21" And chkAutoSalePrice.Checked And Val(sprCapitalGain_Sheet1.Cells(intRow, 4).Value) > 0 Then
                    sprCapitalGain_Sheet1.Cells(intRow, 5).Text = Math.Round(Val(sprCapitalGain_Sheet1.Cells(intRow, 7).Value) / Val(sprCapitalGain_Sheet1.Cells(intRow, 4).Value), intRoundWeb)
                End If
                ' When column 7 carries a custom cell type, the sale value is read from that
                ' type's Text, so the cast requires that type to be a ButtonCellType. Otherwise
                ' the plain cell value is used.
                If Not sprCapitalGain_Sheet1.Cells(intRow, 7).CellType Is Nothing Then
                    dblSaleValue = Val(CType(sprCapitalGain_Sheet1.Cells(intRow, 7).CellType, FarPoint.Win.Spread.CellType.ButtonCellType).Text)
                Else
                    dblSaleValue = Val(sprCapitalGain_Sheet1.Cells(intRow, 7).Value)
                End If
                dblIndexedValue = Val(sprCapitalGain_Sheet1.Cells(intRow, 8).Value)
                ' A column 8 value of -1 counts as no value, so later "larger of sale value and
                ' column 8" choices fall back to the sale value.
                If dblIndexedValue = -1 Then dblIndexedValue = 0
                ' For land and building types from 2019-20, a column 8 value within 5% of the sale
                ' value (10% from 2021-22) is dropped to 0. For example, with a sale value of
                ' 1,000,000 the limit is 1,050,000, so 1,040,000 is ignored and the sale value is
                ' used instead.
                If strAY >= "2019-20" And dblIndexedValue > 0 Then
                    Dim PropertyCG As Boolean = False

                    Select Case UCase(sprCapitalGain_Sheet1.Cells(intRow, 0).Text)
                        Case "AGRICULTURAL LAND" : PropertyCG = True
                        Case "LAND" : PropertyCG = True
                        Case "PLOT" : PropertyCG = True
                        Case "RESIDENTIAL PROPERTY" : PropertyCG = True
                        Case "BUILDING" : PropertyCG = True
                        Case "SHOP" : PropertyCG = True
                    End Select
                    If strAY < "2021-22" Then
                        If PropertyCG = True And dblIndexedValue <= Round((dblSaleValue * (5 / 100)) + dblSaleValue) Then
                            dblIndexedValue = 0
                        End If
                    Else
                        If PropertyCG = True And dblIndexedValue <= Round((dblSaleValue * (10 / 100)) + dblSaleValue) Then
                            dblIndexedValue = 0
                        End If
                    End If

                End If
                ' A sale date that is not a valid date, or that equals the excluded text, leaves
                ' dteSaleDate at the default Date. The same applies to the purchase date below.
                ' With a default purchase date, the year differences in the holding tests become
                ' very large, so the row classifies as long-term.
                If IsDate(sprCapitalGain_Sheet1.Cells(intRow, 9).Text) And sprCapitalGain_Sheet1.Cells(intRow, 9).Text <> "30/12/1899" Then dteSaleDate = DateValue(Format(Convert.ToDateTime(sprCapitalGain_Sheet1.Cells(intRow, 9).Text), "dd/MM/yyyy"))
                dblCostOfAcq = Val(sprCapitalGain_Sheet1.Cells(intRow, 12).Value)
                If IsDate(sprCapitalGain_Sheet1.Cells(intRow, 13).Text) And sprCapitalGain_Sheet1.Cells(intRow, 13).Text <> "30/12/1899" Then dtePurchaseDate = DateValue(Format(Convert.ToDateTime(sprCapitalGain_Sheet1.Cells(intRow, 13).Text), "dd/MM/yyyy"))
                ' From here on dblQtySold holds the amount deducted from the sale value. It starts
                ' as column 12's cost and is replaced later in the long-term listed-share path.
                dblQtySold = dblCostOfAcq
                dblExpenses = Val(sprCapitalGain_Sheet1.Cells(intRow, 15).Value)
                dblCostOther = Val(sprCapitalGain_Sheet1.Cells(intRow, 17).Value)
                ' A zero or empty column 20 means a factor of 1, so the whole gain counts. Any
                ' other value scales it; for example, a gain of 50,000 with 0.5 gives 25,000.
                If Val(sprCapitalGain_Sheet1.Cells(intRow, 20).Value) = 0 Then
                    dblTaxExRate = 1
                Else
                    dblTaxExRate = CType(sprCapitalGain_Sheet1.Cells(intRow, 20).Value, Double)
                End If
                dblDeduction10AA = Val(sprCapitalGain_Sheet1.Cells(intRow, 22).Value)

                Select Case strAssetType

                    ' These fixed-rate long-term types skip the holding-period test and
                    ' indexation. The gain is sale minus cost, expenses and other cost. Column 21
                    ' gets it rounded to a whole number, column 24 gets it after the column 22
                    ' deduction, and the short-term column 25 and indexed column 16 are zeroed.
                    Case "LTCG @ 10% (Specify)", "Asset under proviso to section 112(1)(Without Indexation)", "Pass Through Income in the nature of LTCG @ 10%", "Pass Through Income in the nature of LTCG 112A"
                        blnLongTerm = True

                        dblGainBeforeExeRate = dblSaleValue - dblQtySold - dblExpenses - dblCostOther
                        sprCapitalGain_Sheet1.Cells(intRow, 19).Value = dblGainBeforeExeRate
                        dblCapitalGain = dblGainBeforeExeRate * dblTaxExRate
                        sprCapitalGain_Sheet1.Cells(intRow, 21).Value = Round(dblCapitalGain)
                        If dblCapitalGain > 0 Then
                            sprCapitalGain_Sheet1.Cells(intRow, 24).Value = dblCapitalGain - dblCostOfImp - dblDeduction10AA
                        Else
                            sprCapitalGain_Sheet1.Cells(intRow, 24).Value = dblCapitalGain - dblDeduction10AA
                        End If
                        sprCapitalGain_Sheet1.Cells(intRow, 16).Value = 0
                        sprCapitalGain_Sheet1.Cells(intRow, 25).Value = 0
                        sprCapitalGain_Sheet1.Cells(intRow, 26).Text = "LTCG"
                        sprCapitalGain_Sheet1.Cells(intRow, 16).Tag = ""

                    ' For these types, cost is the larger of columns 16 and 12. For example,
                    ' 150,000 in column 16 and 100,000 in column 12 deducts 150,000. Column 16 is
                    ' left as entered rather than zeroed.
                    Case "LTCG @ 20% (Specify)", "Pass Through Income in the nature of LTCG @ 20%"
                        blnLongTerm = True

                        If Val(sprCapitalGain_Sheet1.Cells(intRow, 16).Value) > Val(sprCapitalGain_Sheet1.Cells(intRow, 12).Value) Then
                            dblCostOfAcq = Val(sprCapitalGain_Sheet1.Cells(intRow, 16).Value)
                            dblQtySold = Val(sprCapitalGain_Sheet1.Cells(intRow, 16).Value)
                        Else
                            dblQtySold = Val(sprCapitalGain_Sheet1.Cells(intRow, 12).Value)
                            dblCostOfAcq = Val(sprCapitalGain_Sheet1.Cells(intRow, 12).Value)
                        End If

                        dblGainBeforeExeRate = dblSaleValue - dblQtySold - dblExpenses - dblCostOther
                        sprCapitalGain_Sheet1.Cells(intRow, 19).Value = dblGainBeforeExeRate
                        dblCapitalGain = dblGainBeforeExeRate * dblTaxExRate
                        sprCapitalGain_Sheet1.Cells(intRow, 21).Value = Round(dblCapitalGain)
                        If dblCapitalGain > 0 Then
                            sprCapitalGain_Sheet1.Cells(intRow, 24).Value = dblCapitalGain - dblCostOfImp - dblDeduction10AA
                        Else
                            sprCapitalGain_Sheet1.Cells(intRow, 24).Value = dblCapitalGain - dblDeduction10AA
                        End If

                        sprCapitalGain_Sheet1.Cells(intRow, 25).Value = 0
                        sprCapitalGain_Sheet1.Cells(intRow, 26).Text = "LTCG"
                        sprCapitalGain_Sheet1.Cells(intRow, 28).Tag = ""
                    ' The short-term fixed-rate branches all compute the same gross gain. They
                    ' zero the long-term column 24 and put the rated gain, rounded to 4 places, in
                    ' column 25.
                    Case "STCG111A @ 15% (Specify)", "Pass Through Income in the nature of STCG @ 15%"
                        blnLongTerm = False

                        dblGainBeforeExeRate = dblSaleValue - dblQtySold - dblExpenses - dblCostOther
                        sprCapitalGain_Sheet1.Cells(intRow, 19).Value = dblGainBeforeExeRate
                        dblCapitalGain = dblGainBeforeExeRate * dblTaxExRate
                        sprCapitalGain_Sheet1.Cells(intRow, 21).Value = Math.Round(dblCapitalGain, intRoundWeb)
                        sprCapitalGain_Sheet1.Cells(intRow, 24).Value = 0
                        sprCapitalGain_Sheet1.Cells(intRow, 25).Value = Math.Round(dblCapitalGain, intRoundWeb)
                        sprCapitalGain_Sheet1.Cells(intRow, 26).Text = "STCG"
                        sprCapitalGain_Sheet1.Cells(intRow, 16).Value = 0
                        sprCapitalGain_Sheet1.Cells(intRow, 16).Tag = ""
                    Case "Pass Through Income in the nature of STCG @ 30%"
                        blnLongTerm = False

                        dblGainBeforeExeRate = dblSaleValue - dblQtySold - dblExpenses - dblCostOther
                        sprCapitalGain_Sheet1.Cells(intRow, 19).Value = dblGainBeforeExeRate
                        dblCapitalGain = dblGainBeforeExeRate * dblTaxExRate
                        sprCapitalGain_Sheet1.Cells(intRow, 21).Value = Math.Round(dblCapitalGain, intRoundWeb)
                        sprCapitalGain_Sheet1.Cells(intRow, 24).Value = 0
                        sprCapitalGain_Sheet1.Cells(intRow, 25).Value = Math.Round(dblCapitalGain, intRoundWeb)
                        sprCapitalGain_Sheet1.Cells(intRow, 26).Text = "STCG"
                        sprCapitalGain_Sheet1.Cells(intRow, 16).Value = 0
                        sprCapitalGain_Sheet1.Cells(intRow, 16).Tag = ""
                    ' Besides the short-term split, this branch sets column 27's value to -1 and
                    ' then its text to 0, in that order.
                    Case "STCG @ Applicable Rate (Specify)", "Pass Through Income in the nature of STCG @ applicable rates", "Market linked debenture/Units of specified mutual fund-Sec.50AA"
                        blnLongTerm = False

                        dblGainBeforeExeRate = dblSaleValue - dblQtySold - dblExpenses - dblCostOther
                        sprCapitalGain_Sheet1.Cells(intRow, 19).Value = dblGainBeforeExeRate
                        dblCapitalGain = dblGainBeforeExeRate * dblTaxExRate
                        sprCapitalGain_Sheet1.Cells(intRow, 21).Value = Math.Round(dblCapitalGain, intRoundWeb)
                        sprCapitalGain_Sheet1.Cells(intRow, 24).Value = 0
                        sprCapitalGain_Sheet1.Cells(intRow, 25).Value = Math.Round(dblCapitalGain, intRoundWeb)
                        sprCapitalGain_Sheet1.Cells(intRow, 26).Text = "STCG"
                        sprCapitalGain_Sheet1.Cells(intRow, 27).Value = -1
                        sprCapitalGain_Sheet1.Cells(intRow, 27).Text = 0
                        sprCapitalGain_Sheet1.Cells(intRow, 16).Tag = ""
                        sprCapitalGain_Sheet1.Cells(intRow, 16).Value = 0
                    Case "STCG @ 30% on Securities sold by FII (Foreign Institutional Investor)"
                        blnLongTerm = False

                        dblGainBeforeExeRate = dblSaleValue - dblQtySold - dblExpenses - dblCostOther
                        sprCapitalGain_Sheet1.Cells(intRow, 19).Value = dblGainBeforeExeRate
                        dblCapitalGain = dblGainBeforeExeRate * dblTaxExRate
                        sprCapitalGain_Sheet1.Cells(intRow, 21).Value = Math.Round(dblCapitalGain, intRoundWeb)
                        sprCapitalGain_Sheet1.Cells(intRow, 24).Value = 0
                        sprCapitalGain_Sheet1.Cells(intRow, 25).Value = Math.Round(dblCapitalGain, intRoundWeb)
                        sprCapitalGain_Sheet1.Cells(intRow, 26).Text = "STCG"
                        sprCapitalGain_Sheet1.Cells(intRow, 16).Value = 0
                        sprCapitalGain_Sheet1.Cells(intRow, 16).Tag = ""
                    Case Else
                        ' For all remaining asset types, recomputation happens only when the
                        ' edited column is in this list. An edit in any other column leaves the
                        ' row's figures as they were, but the total routines at the end still run.
                        If IntCol = 0 Or IntCol = 2 Or IntCol = 4 Or IntCol = 5 Or IntCol = 6 Or IntCol = 7 Or IntCol = 8 Or IntCol = 9 Or IntCol = 10 Or IntCol = 11 Or IntCol = 12 Or IntCol = 13 Or IntCol = 14 Or IntCol = 15 Or IntCol = 20 Then
                            Dim blnStatus As Short = 0
                            ' blnLongTerm starts as false. Each holding test below only ever sets
                            ' it to true, so a failed or skipped test means short-term.
                            blnLongTerm = False

                            Select Case strAssetType

                                ' Each holding test here has the same shape. The row is long-term
                                ' when the sale year exceeds the purchase year by more than N
                                ' years, or by exactly N with a later month, or the same month and
                                ' an equal or later day. For these types N is 1. For example,
                                ' 15/03/2021 to 15/03/2022 is long-term, while 15/03/2021 to
                                ' 14/03/2022 is not.
                                Case "Zero Coupon Bonds / Mutual Fund Not listed / Asset Without Indexation", "Listed Securities/Units", "Other Securities", "Bonus Issue on Listed Shares", "Right Entitlement", "Zero Coupon Bonds", "Listed Shares and Securities", "Units of UTI or Equity Oriented Mutual Fund", "Transation in Foreign Currency on a Recognised Stock Exchange", "Redemption of Sovereign Gold Bond", "Transfer of Sovereign Gold Bond"
                                    If Year(dteSaleDate) - Year(dtePurchaseDate) > 1 Then
                                        blnLongTerm = True
                                    ElseIf Year(dteSaleDate) - Year(dtePurchaseDate) = 1 Then
                                        If Month(dteSaleDate) > Month(dtePurchaseDate) Then
                                            blnLongTerm = True
                                        ElseIf Month(dteSaleDate) = Month(dtePurchaseDate) Then
                                            If dteSaleDate.Day >= dtePurchaseDate.Day Then
                                                blnLongTerm = True
                                            End If
                                        End If
                                    End If
                                Case "Unlisted Shares and Securities", "Units of Debts Oriented Mutual Fund", "Bonus Issue on Unlisted Shares"
                                    ' These types are tested only when column 9 holds a date.
                                    ' Unlisted shares and bonus issues on them use N = 2 from
                                    ' 2017-18. Otherwise N is 3 for sales on or after 10/07/2014
                                    ' and 1 for earlier sales.
                                    If IsDate(sprCapitalGain_Sheet1.Cells(intRow, 9).Text) Then
                                        If strAY >= "2017-18" And (strAssetType = "Unlisted Shares and Securities" Or strAssetType = "Bonus Issue on Unlisted Shares") Then
                                            If Year(dteSaleDate) - Year(dtePurchaseDate) > 2 Then
                                                blnLongTerm = True
                                            ElseIf Year(dteSaleDate) - Year(dtePurchaseDate) = 2 Then
                                                If Month(dteSaleDate) > Month(dtePurchaseDate) Then
                                                    blnLongTerm = True
                                                ElseIf Month(dteSaleDate) = Month(dtePurchaseDate) Then
                                                    If dteSaleDate.Day >= dtePurchaseDate.Day Then
                                                        blnLongTerm = True
                                                    End If
                                                End If
                                            End If
                                        Else
                                            If CDate(sprCapitalGain_Sheet1.Cells(intRow, 9).Text) >= CDate("10/07/2014") Then

                                                If Year(dteSaleDate) - Year(dtePurchaseDate) > 3 Then
                                                    blnLongTerm = True
                                                ElseIf Year(dteSaleDate) - Year(dtePurchaseDate) = 3 Then
                                                    If Month(dteSaleDate) > Month(dtePurchaseDate) Then
                                                        blnLongTerm = True
                                                    ElseIf Month(dteSaleDate) = Month(dtePurchaseDate) Then
                                                        If dteSaleDate.Day >= dtePurchaseDate.Day Then
                                                            blnLongTerm = True
                                                        End If
                                                    End If
                                                End If
                                            Else
                                                If Year(dteSaleDate) - Year(dtePurchaseDate) > 1 Then
                                                    blnLongTerm = True
                                                ElseIf Year(dteSaleDate) - Year(dtePurchaseDate) = 1 Then
                                                    If Month(dteSaleDate) > Month(dtePurchaseDate) Then
                                                        blnLongTerm = True
                                                    ElseIf Month(dteSaleDate) = Month(dtePurchaseDate) Then
                                                        If dteSaleDate.Day >= dtePurchaseDate.Day Then
                                                            blnLongTerm = True
                                                        End If
                                                    End If
                                                End If
                                            End If
                                        End If
                                    End If
                                Case "Depreciable Asset"
                                    blnLongTerm = False
                                Case "LTCG bonds or debenture(other than capital indexed bond issued by Government)"
                                    blnLongTerm = True
                                ' For these types the dates are not compared; the row is long-term
                                ' exactly when the purchase date cell does not hold a date.
                                Case "Goodwill", "Trade mark or Brand Name", "Rights or Permits"
                                    If Not IsDate(sprCapitalGain_Sheet1.Cells(intRow, 13).Text) Then
                                        blnLongTerm = True
                                    Else
                                        blnLongTerm = False
                                    End If
                                ' Land and building types use N = 3 before 2018-19 and N = 2 from
                                ' 2018-19 onward.
                                Case "Agricultural Land", "Land", "Plot", "Residential Property", "Building", "Shop"
                                    Select Case strAY
                                        Case Is < "2018-19"

                                            If (Year(dteSaleDate) - Year(dtePurchaseDate)) > 3 Then
                                                blnLongTerm = True
                                            ElseIf Year(dteSaleDate) - Year(dtePurchaseDate) = 3 Then
                                                If Month(dteSaleDate) > Month(dtePurchaseDate) Then
                                                    blnLongTerm = True
                                                ElseIf Month(dteSaleDate) = Month(dtePurchaseDate) Then
                                                    If dteSaleDate.Day >= dtePurchaseDate.Day Then
                                                        blnLongTerm = True
                                                    End If
                                                End If
                                            End If
                                        Case Else
                                            If (Year(dteSaleDate) - Year(dtePurchaseDate)) > 2 Then
                                                blnLongTerm = True
                                            ElseIf Year(dteSaleDate) - Year(dtePurchaseDate) = 2 Then
                                                If Month(dteSaleDate) > Month(dtePurchaseDate) Then
                                                    blnLongTerm = True
                                                ElseIf Month(dteSaleDate) = Month(dtePurchaseDate) Then
                                                    If dteSaleDate.Day >= dtePurchaseDate.Day Then
                                                        blnLongTerm = True
                                                    End If
                                                End If
                                            End If
                                    End Select
                                ' Same year rule as for land and buildings: N = 3 before 2018-19,
                                ' otherwise N = 2.
                                Case "Convert to Stock in Trade"
                                    Select Case strAY
                                        Case Is < "2018-19"

                                            If (Year(dteSaleDate) - Year(dtePurchaseDate)) > 3 Then
                                                blnLongTerm = True
                                            ElseIf Year(dteSaleDate) - Year(dtePurchaseDate) = 3 Then
                                                If Month(dteSaleDate) > Month(dtePurchaseDate) Then
                                                    blnLongTerm = True
                                                ElseIf Month(dteSaleDate) = Month(dtePurchaseDate) Then
                                                    If dteSaleDate.Day >= dtePurchaseDate.Day Then
                                                        blnLongTerm = True
                                                    End If
                                                End If
                                            End If
                                        Case Else
                                            If (Year(dteSaleDate) - Year(dtePurchaseDate)) > 2 Then
                                                blnLongTerm = True
                                            ElseIf Year(dteSaleDate) - Year(dtePurchaseDate) = 2 Then
                                                If Month(dteSaleDate) > Month(dtePurchaseDate) Then
                                                    blnLongTerm = True
                                                ElseIf Month(dteSaleDate) = Month(dtePurchaseDate) Then
                                                    If dteSaleDate.Day >= dtePurchaseDate.Day Then
                                                        blnLongTerm = True
                                                    End If
                                                End If
                                            End If
                                    End Select
                                ' Any asset type not named above uses N = 3.
                                Case Else
                                    If (Year(dteSaleDate) - Year(dtePurchaseDate)) > 3 Then
                                        blnLongTerm = True
                                    ElseIf Year(dteSaleDate) - Year(dtePurchaseDate) = 3 Then
                                        If Month(dteSaleDate) > Month(dtePurchaseDate) Then
                                            blnLongTerm = True
                                        ElseIf Month(dteSaleDate) = Month(dtePurchaseDate) Then
                                            If dteSaleDate.Day >= dtePurchaseDate.Day Then
                                                blnLongTerm = True
                                            End If
                                        End If
                                    End If

                            End Select

                            ' Index tags on columns 16 and 12 are cleared first, so a tag from an
                            ' earlier calculation cannot remain. Column 16's tag is set again only
                            ' when an indexed cost is actually computed.
                            sprCapitalGain_Sheet1.Cells(intRow, 16).Tag = ""
                            sprCapitalGain_Sheet1.Cells(intRow, 12).Tag = ""
                            dblStockDividendAmt = 0
                            If blnLongTerm = True Then
                                ' Long-term listed equity from 2019-20 with column 2 at -1
                                ' replaces the deducted amount. From 2020-21 on, it uses values
                                ' from columns 7, 10, 12 and 14 (first branch below). In 2019-20,
                                ' it uses a comparison with column 10 (second branch).
                                If strAY >= "2019-20" And Val(sprCapitalGain_Sheet1.Cells(intRow, 2).Value) = -1 And (strAssetType = "Listed Shares and Securities" Or strAssetType = "Units of UTI or Equity Oriented Mutual Fund" Or strAssetType = "Listed Securities/Units") Then
                                    Dim Ind29C As Double = 0, FMV As Double = 0
                                    Ind29C = Val(sprCapitalGain_Sheet1.Cells(intRow, 10).Value)
                                    FMV = dblSaleValue

                                    If Not strAY < "2020-21" Then
                                        If IsDate(sprCapitalGain_Sheet1.Cells(intRow, 13).Text) Then
                                            ' For purchases on or before 01/02/2018, column 14
                                            ' becomes the smaller of column 7 and column 10, and
                                            ' the larger of column 12 and column 14 is then
                                            ' deducted. For example, a cost of 80,000, column 7 at
                                            ' 120,000 and column 10 at 100,000 deduct 100,000.
                                            ' Later purchases zero columns 14 and 6.
                                            If CDate(sprCapitalGain_Sheet1.Cells(intRow, 13).Text) <= CDate("01/02/2018") Then
                                                If Val(sprCapitalGain_Sheet1.Cells(intRow, 7).Value) < Val(sprCapitalGain_Sheet1.Cells(intRow, 10).Value) Then
                                                    sprCapitalGain_Sheet1.Cells(intRow, 14).Value = Val(sprCapitalGain_Sheet1.Cells(intRow, 7).Value)
                                                Else
                                                    sprCapitalGain_Sheet1.Cells(intRow, 14).Value = Val(sprCapitalGain_Sheet1.Cells(intRow, 10).Value)
                                                End If
                                            Else
                                                sprCapitalGain_Sheet1.Cells(intRow, 14).Value = 0
                                                sprCapitalGain_Sheet1.Cells(intRow, 6).Value = 0
                                                dblStockDividendAmt = dblCostOfAcq
                                            End If
                                        Else
                                            sprCapitalGain_Sheet1.Cells(intRow, 14).Value = 0
                                        End If
                                        If Val(sprCapitalGain_Sheet1.Cells(intRow, 12).Value) > Val(sprCapitalGain_Sheet1.Cells(intRow, 14).Value) Then
                                            dblStockDividendAmt = Val(sprCapitalGain_Sheet1.Cells(intRow, 12).Value)
                                        Else
                                            dblStockDividendAmt = Val(sprCapitalGain_Sheet1.Cells(intRow, 14).Value)

                                        End If
                                        dblQtySold = Round(dblStockDividendAmt)
                                    Else
                                        ' Column 10 replaces the sale value when it is not above
                                        ' it, and the larger of that figure and the cost is
                                        ' deducted and shown in column 11. For example, a sale of
                                        ' 120,000, column 10 at 100,000 and a cost of 80,000
                                        ' deduct 100,000.
                                        If Ind29C <= dblSaleValue Then FMV = Ind29C
                                        If FMV >= dblCostOfAcq Then
                                            dblStockDividendAmt = FMV
                                        Else
                                            dblStockDividendAmt = dblCostOfAcq
                                        End If
                                        dblQtySold = dblStockDividendAmt
                                        sprCapitalGain_Sheet1.Cells(intRow, 11).Value = dblStockDividendAmt
                                    End If

                                End If
                                ' These types are never indexed. The gross gain is sale minus the
                                ' deducted amount, expenses and other cost, and column 16 is
                                ' zeroed.
                                If strAssetType = "Zero Coupon Bonds / Mutual Fund Not listed / Asset Without Indexation" Or strAssetType = "Zero Coupon Bonds" Or strAssetType = "Units of UTI or Equity Oriented Mutual Fund" Or strAssetType = "Slump Sale" Or strAssetType = "Foreign Exchange Assets" Or strAssetType = "Transation in Foreign Currency on a Recognised Stock Exchange" Or strAssetType = "Listed Shares and Securities" Or strAssetType = "Listed Securities/Units" Then
                                    dblGainBeforeExeRate = dblSaleValue - dblQtySold - dblExpenses - dblCostOther
                                    sprCapitalGain_Sheet1.Cells(intRow, 19).Value = dblGainBeforeExeRate
                                    dblIndexedCostOfAcq = 0
                                    sprCapitalGain_Sheet1.Cells(intRow, 16).Value = 0
                                ElseIf strAssetType = "LTCG bonds or debenture(other than capital indexed bond issued by Government)" Then
                                    dblGainBeforeExeRate = dblSaleValue - dblQtySold - dblExpenses - dblCostOther
                                    sprCapitalGain_Sheet1.Cells(intRow, 19).Value = dblGainBeforeExeRate
                                    dblIndexedCostOfAcq = 0
                                    sprCapitalGain_Sheet1.Cells(intRow, 16).Value = 0

                                ElseIf strAssetType = "Virtual Digital Asset" Or strAssetType = "Virtual Digital Asset (Business/Profession)" Then
                                    dblGainBeforeExeRate = dblSaleValue - dblQtySold
                                    If dblGainBeforeExeRate < 0 Then dblGainBeforeExeRate = 0
                                    sprCapitalGain_Sheet1.Cells(intRow, 19).Value = dblGainBeforeExeRate
                                    dblIndexedCostOfAcq = 0
                                    sprCapitalGain_Sheet1.Cells(intRow, 16).Value = 0

                                Else
                                    ' Indexed cost is the deducted amount divided by the
                                    ' purchase-year index and multiplied by the sale-year index,
                                    ' rounded. For example, 100,000 with indices 200 and 300 gives
                                    ' 150,000. If the purchase index is not positive, the indexed
                                    ' cost stays 0 and the full sale value counts as gain.
                                    intPurchaseIndex = SearchCostIndex(FYOfDate(dtePurchaseDate))
                                    intSaleIndex = SearchCostIndex(FYOfDate(dteSaleDate))
                                    If intPurchaseIndex > 0 Then
                                        dblIndexedCostOfAcq = Round((dblQtySold / intPurchaseIndex) * intSaleIndex)
                                        sprCapitalGain_Sheet1.Cells(intRow, 16).Tag = intSaleIndex.ToString & " / " & intPurchaseIndex.ToString
                                    End If
                                    sprCapitalGain_Sheet1.Cells(intRow, 16).Value = dblIndexedCostOfAcq
                                    ' The larger of the sale value and column 8 is used, so a
                                    ' column 8 value zeroed above leaves the sale value in use.
                                    dblGainBeforeExeRate = If(dblSaleValue > dblIndexedValue, dblSaleValue, dblIndexedValue) - dblIndexedCostOfAcq - dblExpenses - dblCostOther
                                    sprCapitalGain_Sheet1.Cells(intRow, 19).Value = dblGainBeforeExeRate
                                End If
                                ' For listed equity types with a positive gain and a sale on or
                                ' after 01/04/2018, the gain is recomputed as sale minus deducted
                                ' amount and expenses only. Other cost is not subtracted, and
                                ' column 19 gets an explanatory note.
                                If (strAssetType = "Listed Securities/Units" Or strAssetType = "Units of UTI or Equity Oriented Mutual Fund" Or strAssetType = "Listed Shares and Securities") And dblGainBeforeExeRate > 0 And dteSaleDate >= CDate("01/04/2018") Then
                                    dblGainBeforeExeRate = dblSaleValue - dblQtySold - dblExpenses
                                    sprCapitalGain_Sheet1.Cells(intRow, 19).Value = dblGainBeforeExeRate
                                    dblIndexedCostOfAcq = 0
                                    sprCapitalGain_Sheet1.Cells(intRow, 19).Note = "LTCG computed without indexation of cost, the rate of income tax will be 10% under proviso to sec. 112A"

                                Else
                                    sprCapitalGain_Sheet1.Cells(intRow, 16).Note = ""
                                    sprCapitalGain_Sheet1.Cells(intRow, 19).Note = ""
                                End If
                            Else
                                ' Short-term rows never index, but still use the larger of the
                                ' sale value and column 8 before subtracting cost, expenses and
                                ' other cost.
                                dblGainBeforeExeRate = If(dblSaleValue > dblIndexedValue, dblSaleValue, dblIndexedValue) - dblQtySold - dblExpenses - dblCostOther
                                sprCapitalGain_Sheet1.Cells(intRow, 19).Value = dblGainBeforeExeRate
                                dblIndexedCostOfAcq = 0
                                sprCapitalGain_Sheet1.Cells(intRow, 16).Value = 0
                            End If
                            If blnLongTerm = False Then


                                ' Short-term virtual digital assets are recomputed the same way as
                                ' their long-term branch: expenses are ignored and a loss is
                                ' raised to 0.
                                If strAssetType = "Virtual Digital Asset" Or strAssetType = "Virtual Digital Asset (Business/Profession)" Then
                                    dblGainBeforeExeRate = dblSaleValue - dblQtySold
                                    If dblGainBeforeExeRate < 0 Then dblGainBeforeExeRate = 0
                                    sprCapitalGain_Sheet1.Cells(intRow, 19).Value = dblGainBeforeExeRate
                                    dblIndexedCostOfAcq = 0
                                    sprCapitalGain_Sheet1.Cells(intRow, 16).Value = 0
                                End If
                            End If
                            ' The rated gain is rounded to a whole number here. This rounded value
                            ' is what feeds both the long-term and the short-term split below.
                            dblCapitalGain = Math.Round(dblGainBeforeExeRate * dblTaxExRate)
                            sprCapitalGain_Sheet1.Cells(intRow, 21).Value = Math.Round(dblCapitalGain, intRoundWeb)
                            If blnLongTerm = True Then
                                ' The column 22 deduction is subtracted whether the gain is
                                ' positive or not, so a loss grows by that amount.
                                If dblCapitalGain > 0 Then
                                    dblLongtermCapGain = dblCapitalGain - dblCostOfImp - dblDeduction10AA
                                Else
                                    dblLongtermCapGain = dblCapitalGain - dblDeduction10AA
                                End If
                                ' Because And binds before Or, the Individual status check applies
                                ' only together with the Sovereign Gold Bond redemption type. The
                                ' other two conditions on their own are enough. A match with strAY
                                ' up to 2018-19 zeroes the long-term gain and clears column 27.
                                If Val(sprCapitalGain_Sheet1.Cells(intRow, 2).Value) = -1 Or strAssetType = "Transation in Foreign Currency on a Recognised Stock Exchange" Or strAssetType = "Redemption of Sovereign Gold Bond" And strAssesseeStatus = "Individual" Then
                                    If strAY <= "2018-19" Then
                                        dblLongtermCapGain = 0
                                        sprCapitalGain_Sheet1.Cells(intRow, 27).Value = ""
                                    End If
                                End If
                                sprCapitalGain_Sheet1.Cells(intRow, 24).Value = Math.Round(dblLongtermCapGain, intRoundWeb)
                                dblCGain111 = 0
                                sprCapitalGain_Sheet1.Cells(intRow, 25).Value = 0
                            Else
                                ' Short-term rows write the adjusted gain to column 25 without
                                ' further rounding and zero column 24, mirroring the long-term
                                ' branch.
                                If dblCapitalGain > 0 Then
                                    dblCGain111 = dblCapitalGain - dblCostOfImp - dblDeduction10AA
                                Else
                                    dblCGain111 = dblCapitalGain - dblDeduction10AA
                                End If
                                sprCapitalGain_Sheet1.Cells(intRow, 25).Value = dblCGain111
                                dblLongtermCapGain = 0
                                sprCapitalGain_Sheet1.Cells(intRow, 24).Value = 0
                            End If
                            ' Column 23's state follows the gain. For a positive gain on the
                            ' listed property-like types it is simply unlocked. Other types with a
                            ' positive gain get a black button when column 22 is zero and are
                            ' unlocked. A zero or negative gain gets a locked red button.
                            If dblCapitalGain > 0 Then
                                Select Case CStr(strAssetType)
                                    Case "Residential Property", "Land", "Jewellery", "Goodwill", "Trade mark or Brand Name", "Rights or Permits", "Slump Sale", "Plot", "Shop"
                                        sprCapitalGain_Sheet1.Cells(intRow, 23).Locked = False
                                        If blnLongTerm = False And strAssetType = "Depreciable Asset" Then
                                            btnLtcg10Check.Text = "........"
                                            btnLtcg10Check.TextColor = Color.Red
                                            sprCapitalGain_Sheet1.Cells(intRow, 23).CellType = btnLtcg10Check
                                            sprCapitalGain_Sheet1.Cells(intRow, 23).Locked = True

                                        End If
                                    Case Else
                                        If Val(sprCapitalGain_Sheet1.Cells(intRow, 22).Value) = 0 Then
                                            btnLtcg10Check.Text = "........"
                                            btnLtcg10Check.TextColor = Color.Black
                                            sprCapitalGain_Sheet1.Cells(intRow, 23).CellType = btnLtcg10Check
                                        End If
                                        sprCapitalGain_Sheet1.Cells(intRow, 23).Locked = False
                                End Select
                            Else
                                btnLtcg10Check.Text = "........"
                                btnLtcg10Check.TextColor = Color.Red
                                sprCapitalGain_Sheet1.Cells(intRow, 23).CellType = btnLtcg10Check
                                sprCapitalGain_Sheet1.Cells(intRow, 23).Locked = True
                                sprCapitalGain_Sheet1.Cells(intRow, 23).ForeColor = Color.Red
                            End If
                            ' When a purchase date is present, a purchase on or after 01/02/2018
                            ' zeroes columns 11 and 14, and an earlier one puts the deducted
                            ' amount from the listed-equity step in column 11. Without a date,
                            ' both columns keep their values.
                            If IsDate(sprCapitalGain_Sheet1.Cells(intRow, 13).Text) Then
                                If CDate(sprCapitalGain_Sheet1.Cells(intRow, 13).Text) >= CDate("01/02/2018") Then
                                    sprCapitalGain_Sheet1.Cells(intRow, 11).Value = 0
                                    sprCapitalGain_Sheet1.Cells(intRow, 14).Value = 0
                                Else
                                    sprCapitalGain_Sheet1.Cells(intRow, 11).Value = dblStockDividendAmt
                                End If
                            End If
                            ' The label in column 26 is written last, so it reflects the final
                            ' long-term decision.
                            If blnLongTerm = True Then
                                sprCapitalGain_Sheet1.Cells(intRow, 26).Text = "LTCG"
                            Else
                                sprCapitalGain_Sheet1.Cells(intRow, 26).Text = "STCG"
                            End If
                        End If
                End Select
            End If
        End If
        ' During bulk loading, the per-row call skips the follow-up routines. Otherwise they run
        ' after every cell write for this row, in the order shown.
        If blnImportExcel Or blnfillfromAIS Then Exit Sub
        CalculateCapitalGainBreakUp()
        CalculateTotal()
        CGInterHeadSetoff()
    End Sub
#End Region

End Class
