' Recalculates one row of the capital gains grid sprCapitalGain_Sheet1 after an edit. It reads the
' row's sale, cost, date and deduction cells, decides whether the gain is long or short term,
' computes the gain and writes it back into fixed columns. The asset-type text in column 0 picks
' the path: "(Specify)" and pass-through types are computed directly, and every other type goes
' through a holding-period test and optional cost indexing. strAY, strResStatus,
' strAssesseeStatus, strAssetType and blnLongTerm are form-level state shared with other routines.
' After the row is done, CalculateCapitalGainBreakUp, CalculateTotal and CGInterHeadSetoff run in
' that order, unless an import flag is set.
Imports MySql.Data
Imports MySql.Data.MySqlClient
Imports System.io
Imports VB = Microsoft.VisualBasic
Imports System.Web
Imports Newtonsoft.Json
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread
Imports RestSharp
Imports BriteRex
Imports System.Math
Partial Public Class frmCapitalGain25
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' intRow is the grid row to recompute. IntCol is the column that changed, and it is only
    ''' consulted for asset types without a fixed "(Specify)" rate. The row results go to column 19
    ''' (net figure before the multiplier), 21 (figure after the column-20 multiplier), 24
    ''' (long-term result), 25 (short-term result) and 26 (the "LTCG"/"STCG" label).
    ''' </summary>
    Private Sub CapitalGainCalculation(ByVal intRow As Integer, ByVal IntCol As Integer)
        Dim dblSaleValueUnRound As Double
        Dim dblSaleAdjustUnRound As Double
        Dim dblSalePrice As Double
        Dim dblStampAdjust As Double
        Dim dblCostAcquistion As Double, dblSaleExpenses As Double
        Dim dblAquUnRound As Double, dblImproveUnRound As Double
        Dim dblCostImprovement As Double, dblTotalCost As Double
        ' These keep the Date default (year 1) when columns 9 or 13 hold no parseable date. A
        ' missing sale date with a real purchase date therefore gives a negative year difference,
        ' and every holding test below then leaves the row short term.
        Dim strToDate As Date, StrFromDate As Date
        Dim dblTotal As Double
        Dim dblCostIndex As Double
        Dim dblIndexCost As Double
        Dim dblCapitalGain As Double
        Dim dblDeductionSection54F As Double
        Dim dblDeductionSection54EC As Double
        Dim ButtonType As ButtonCellType = New ButtonCellType()
        ' Number of decimal places kept for the short-term and quantity-based figures. The
        ' long-term "(Specify)" cases round to whole units instead.
        Dim SaveRoundOff As Short
        Dim dblShareAcqPrice As Double
        Dim dblLTCG10 As Double, dblLTCGL10 As Double
        strAssetType = sprCapitalGain_Sheet1.Cells(intRow, 0).Text
        ' Four places keeps per-unit prices such as 250.5625 intact when they are multiplied back
        ' by quantities.
        SaveRoundOff = 4
        ' Reset to True on every call. Only the land and building comparison branch further down
        ' switches it to False, so the flag reflects the last row computed.
        blnIndextCostImprovement = True
        ' A negative row skips every per-row step and falls straight through to the grid-wide
        ' recalculation calls at the end.
        If intRow >= 0 Then
            ' Columns 30 to 35 are zeroed and their highlight cleared first. Only rows that reach
            ' the indexed-versus-unindexed comparison branch then show non-zero values there, and
            ' a row that later changes type does not keep stale figures.
            sprCapitalGain_Sheet1.Cells(intRow, 30).Value = 0
            sprCapitalGain_Sheet1.Cells(intRow, 31).Value = 0
            sprCapitalGain_Sheet1.Cells(intRow, 32).Value = 0
            sprCapitalGain_Sheet1.Cells(intRow, 33).Value = 0
            sprCapitalGain_Sheet1.Cells(intRow, 34).Value = 0
            sprCapitalGain_Sheet1.Cells(intRow, 35).Value = 0
            sprCapitalGain_Sheet1.Cells(intRow, 31).BackColor = Color.Transparent
            sprCapitalGain_Sheet1.Cells(intRow, 33).BackColor = Color.Transparent
            ' With no asset type there is nothing to dispatch on. The method warns and exits
            ' before the totals routines, so totals stay as they were.
            If intRow >= 0 And strAssetType = "" Then
                ShowErrorMessage("Please select Type of Asset in Row No. " & intRow.ToString)
                Exit Sub
            End If

            strAssetType = sprCapitalGain_Sheet1.Cells(intRow, 0).Text

            ' The note on the sale-date cell (column 9) depends on the asset type and on strAY.
            ' strAY is compared as text, which orders these fixed-width year labels the same way
            ' as the years they name.
            If strAssetType = "Unlisted Shares and Securities" And strAY >= "2017-18" Then
                sprCapitalGain_Sheet1.Cells(intRow, 9).Note = "Assets will become Long Term Capital Assets only if period of holding is more than 24 months.as per amendment to sec.2(42A)"

            ElseIf strAssetType = "Unlisted Shares and Securities" Then
                sprCapitalGain_Sheet1.Cells(intRow, 9).Note = "If transfer takes place after 10 July 2014, then these Assets will become Long Term Capital Assets only if period of holding is more than 36 Months.as per amendment to sec.2(42A)"
            Else
                sprCapitalGain_Sheet1.Cells(intRow, 9).Note = ""
            End If

            ' For the three listed-security types with column 2 equal to -1, columns 7 and 10 are
            ' rebuilt from quantity times unit price. Example: column 4 = 100 and column 5 = 250.5
            ' give column 7 = 25050. Column 6 = 180 gives column 10 = 18000.
            If strAY >= "2019-20" And Val(sprCapitalGain_Sheet1.Cells(intRow, 4).Value) > 0 And Val(sprCapitalGain_Sheet1.Cells(intRow, 5).Value) > 0 And Val(sprCapitalGain_Sheet1.Cells(intRow, 2).Value) = -1 And (strAssetType = "Listed Shares and Securities" Or strAssetType = "Units of UTI or Equity Oriented Mutual Fund" Or strAssetType = "Listed Securities/Units") Then
                sprCapitalGain_Sheet1.Cells(intRow, 7).Value = Math.Round(Val(sprCapitalGain_Sheet1.Cells(intRow, 4).Value) * Val(sprCapitalGain_Sheet1.Cells(intRow, 5).Value), SaveRoundOff)
                sprCapitalGain_Sheet1.Cells(intRow, 10).Value = Math.Round(Val(sprCapitalGain_Sheet1.Cells(intRow, 4).Value) * Val(sprCapitalGain_Sheet1.Cells(intRow, 6).Value), SaveRoundOff)
            End If
            ' With automatic sale price on, the unit price in column 5 is derived back from the
            ' total. Example: 25050 / 100 gives 250.5. This runs after the block above, so when
            ' both apply, the value it writes back is the same price that built column 7.
            If strAY >= "2020-21" And chkAutoSalePrice.Checked = True And (Val(sprCapitalGain_Sheet1.Cells(intRow, 4).Value) > 0) Then
                sprCapitalGain_Sheet1.Cells(intRow, 5).Text = Math.Round(Val(sprCapitalGain_Sheet1.Cells(intRow, 7).Value) / Val(sprCapitalGain_Sheet1.Cells(intRow, 4).Value), SaveRoundOff)
            End If
            ' When column 7 carries a cell type, its shown text is taken as the sale value. CType
            ' requires that type to be a ButtonCellType, otherwise it raises InvalidCastException.
            If sprCapitalGain_Sheet1.Cells(intRow, 7).CellType IsNot Nothing Then
                dblSaleValueUnRound = Val(CType(sprCapitalGain_Sheet1.Cells(intRow, 7).CellType, ButtonCellType).Text)
            Else
                dblSaleValueUnRound = Val(sprCapitalGain_Sheet1.Cells(intRow, 7).Value)
            End If
            dblSaleAdjustUnRound = Val(sprCapitalGain_Sheet1.Cells(intRow, 8).Value)
            ' -1 in the adjustment column is read as "no adjusted value". This matters because
            ' later steps take the larger of sale value and adjusted value.
            If dblSaleAdjustUnRound = -1 Then dblSaleAdjustUnRound = 0

            ' For the six property types, a stated adjusted value is dropped when it is within a
            ' tolerance of the actual sale value. Only a larger gap makes it replace the sale
            ' value later.
            If strAY >= "2019-20" And dblSaleAdjustUnRound > 0 Then
                Dim iscalctatutory As Boolean = False
                    ' UCase makes the match case-insensitive. The list is the same set of property
                    ' types that the holding-period code treats as land and buildings.
                    Select Case UCase(sprCapitalGain_Sheet1.Cells(intRow, 0).Text)
                    Case "AGRICULTURAL LAND"
                        iscalctatutory = True
                        Exit Select
                    Case "LAND"
                        iscalctatutory = True
                        Exit Select
                    Case "PLOT"
                        iscalctatutory = True
                        Exit Select
                    Case "RESIDENTIAL PROPERTY"
                        iscalctatutory = True
                        Exit Select
                    Case "BUILDING"
                        iscalctatutory = True
                        Exit Select
                    Case "SHOP"
                        iscalctatutory = True
                        Exit Select
                End Select

                If strAY >= "2021-22" Then
                    ' Tolerance of 10% from the later year label, 5% before it. Example: sale
                    ' 1000000 with adjusted 1080000 falls within 1100000, so the adjustment
                    ' becomes 0 and the sale value is used. Under 5% the limit is 1050000, so
                    ' 1080000 is kept and wins the later maximum.
                    If iscalctatutory = True And dblSaleAdjustUnRound <= Math.Round(dblSaleValueUnRound * 0.1 + dblSaleValueUnRound) Then dblSaleAdjustUnRound = 0
                Else
                    If iscalctatutory = True And dblSaleAdjustUnRound <= Math.Round(dblSaleValueUnRound * 0.05 + dblSaleValueUnRound) Then dblSaleAdjustUnRound = 0
                End If
            End If

            ' A specific rejected text is excluded along with unparseable text, so in those cases
            ' strToDate keeps its default.
            If IsDate(sprCapitalGain_Sheet1.Cells(intRow, 9).Text) And sprCapitalGain_Sheet1.Cells(intRow, 9).Text <> "30/12/1899" Then
                strToDate = DateValue(Format(Convert.ToDateTime(sprCapitalGain_Sheet1.Cells(intRow, 9).Text), "dd/MM/yyyy"))
            End If
            dblCostAcquistion = Val(sprCapitalGain_Sheet1.Cells(intRow, 12).Value)
            If IsDate(sprCapitalGain_Sheet1.Cells(intRow, 13).Text) And sprCapitalGain_Sheet1.Cells(intRow, 13).Text <> "30/12/1899" Then
                StrFromDate = DateValue(Format(Convert.ToDateTime(sprCapitalGain_Sheet1.Cells(intRow, 13).Text), "dd/MM/yyyy"))
            End If
            dblAquUnRound = dblCostAcquistion
            dblCostImprovement = Val(sprCapitalGain_Sheet1.Cells(intRow, 15).Value)
            dblSaleExpenses = Val(sprCapitalGain_Sheet1.Cells(intRow, 17).Value)
            dblStampAdjust = Val(sprCapitalGain_Sheet1.Cells(intRow, 36).Value)
            ' Column 20 is a multiplier applied to every computed gain. Blank or zero becomes 1,
            ' so the figure passes through unchanged. Example: 175000 × 1 = 175000, while a value
            ' of 0.5 would halve it.
            If Val(sprCapitalGain_Sheet1.Cells(intRow, 20).Value) = 0 Then
                dblTotal = 1
            Else
                dblTotal = CDbl(sprCapitalGain_Sheet1.Cells(intRow, 20).Value)
            End If
            ' Read before the dispatch, because every long-term path subtracts it whether the
            ' indexed figure is positive or not.
            dblDeductionSection54F = Val(sprCapitalGain_Sheet1.Cells(intRow, 22).Value)

            ' Types with a fixed "(Specify)" rate, the pass-through types and a few named types
            ' compute directly, without any holding-period or indexation logic. Any other type
            ' goes to Case Else, where the term is decided from the dates.
            Select Case strAssetType
                Case "LTCG @ 10% (Specify)", "LTCG @ 12.5% (Specify)", "Bonus Issue on Listed Shares", "Asset under proviso to section 112(1)(Without Indexation)",
                       "Pass Through Income in the nature of LTCG @ 10%", "Pass Through Income in the nature of LTCG 112A", "Pass Through Income in the nature of LTCG @ 12.5%"
                    blnLongTerm = True

                    dblSalePrice = dblSaleValueUnRound
                    ' No indexation here: sale minus cost minus improvement minus expenses.
                    ' Example: 500000 − 300000 − 20000 − 5000 = 175000, written to column 19 and,
                    ' times the multiplier, rounded into column 21.
                    dblTotalCost = dblSalePrice - dblAquUnRound - dblCostImprovement - dblSaleExpenses
                    sprCapitalGain_Sheet1.Cells(intRow, 19).Value = dblTotalCost
                    dblIndexCost = dblTotalCost * dblTotal
                    sprCapitalGain_Sheet1.Cells(intRow, 21).Value = Math.Round(dblIndexCost)
                    ' Both deductions apply only to a positive figure. A loss is only reduced by
                    ' the column-22 deduction, so a loss of −50000 with 10000 in column 22 becomes
                    ' −60000.
                    If dblIndexCost > 0 Then
                        sprCapitalGain_Sheet1.Cells(intRow, 24).Value = dblIndexCost - dblDeductionSection54EC - dblDeductionSection54F
                    Else
                        sprCapitalGain_Sheet1.Cells(intRow, 24).Value = dblIndexCost - dblDeductionSection54F
                    End If
                    ' Column 16 is cleared along with its Tag, so a "sale / purchase" index label
                    ' from an earlier indexed computation does not stay on a row now computed
                    ' without indexation.
                    sprCapitalGain_Sheet1.Cells(intRow, 16).Value = 0
                    sprCapitalGain_Sheet1.Cells(intRow, 25).Value = 0
                    sprCapitalGain_Sheet1.Cells(intRow, 26).Text = "LTCG"
                    sprCapitalGain_Sheet1.Cells(intRow, 16).Tag = ""

                Case "LTCG @ 20% (Specify)", "Pass Through Income in the nature of LTCG @ 20%"
                    blnLongTerm = True
                    ' The larger of column 16 and column 12 is used as cost. Example: column 12 =
                    ' 200000 and column 16 = 260000 give a cost of 260000, so a sale of 400000
                    ' with no other costs yields 140000.
                    If Val(sprCapitalGain_Sheet1.Cells(intRow, 16).Value) > Val(sprCapitalGain_Sheet1.Cells(intRow, 12).Value) Then
                        dblCostAcquistion = Val(sprCapitalGain_Sheet1.Cells(intRow, 16).Value)
                        dblAquUnRound = Val(sprCapitalGain_Sheet1.Cells(intRow, 16).Value)
                    Else
                        dblAquUnRound = Val(sprCapitalGain_Sheet1.Cells(intRow, 12).Value)
                        dblCostAcquistion = Val(sprCapitalGain_Sheet1.Cells(intRow, 12).Value)
                    End If

                    dblTotalCost = dblSaleValueUnRound - dblAquUnRound - dblCostImprovement - dblSaleExpenses
                    sprCapitalGain_Sheet1.Cells(intRow, 19).Value = dblTotalCost
                    dblIndexCost = dblTotalCost * dblTotal
                    sprCapitalGain_Sheet1.Cells(intRow, 21).Value = (Math.Round(dblIndexCost))
                    If dblIndexCost > 0 Then
                        sprCapitalGain_Sheet1.Cells(intRow, 24).Value = dblIndexCost - dblDeductionSection54EC - dblDeductionSection54F
                    Else
                        sprCapitalGain_Sheet1.Cells(intRow, 24).Value = dblIndexCost - dblDeductionSection54F
                    End If
                    sprCapitalGain_Sheet1.Cells(intRow, 25).Value = 0

                    sprCapitalGain_Sheet1.Cells(intRow, 26).Text = "LTCG"
                    sprCapitalGain_Sheet1.Cells(intRow, 28).Tag = ""

                ' Short-term fixed-rate cases put the result in column 25 rounded to four places
                ' and leave column 24 at 0. No deduction is taken from short-term figures here.
                Case "STCG111A @ 15% (Specify)", "Pass Through Income in the nature of STCG @ 15%"
                    blnLongTerm = False
                    dblTotalCost = dblSaleValueUnRound - dblAquUnRound - dblCostImprovement - dblSaleExpenses
                    sprCapitalGain_Sheet1.Cells(intRow, 19).Value = dblTotalCost
                    dblIndexCost = dblTotalCost * dblTotal
                    sprCapitalGain_Sheet1.Cells(intRow, 21).Value = Math.Round(dblIndexCost, SaveRoundOff)
                    sprCapitalGain_Sheet1.Cells(intRow, 24).Value = 0
                    sprCapitalGain_Sheet1.Cells(intRow, 25).Value = Math.Round(dblIndexCost, SaveRoundOff)
                    sprCapitalGain_Sheet1.Cells(intRow, 26).Text = "STCG"
                    sprCapitalGain_Sheet1.Cells(intRow, 16).Value = 0
                    sprCapitalGain_Sheet1.Cells(intRow, 16).Tag = ""
                Case "STCG111A @ 20% (Specify)", "Pass Through Income in the nature of STCG @ 20%"
                    blnLongTerm = False
                    dblTotalCost = dblSaleValueUnRound - dblAquUnRound - dblCostImprovement - dblSaleExpenses
                    sprCapitalGain_Sheet1.Cells(intRow, 19).Value = dblTotalCost
                    dblIndexCost = dblTotalCost * dblTotal
                    sprCapitalGain_Sheet1.Cells(intRow, 21).Value = Math.Round(dblIndexCost, SaveRoundOff)
                    sprCapitalGain_Sheet1.Cells(intRow, 24).Value = 0
                    sprCapitalGain_Sheet1.Cells(intRow, 25).Value = Math.Round(dblIndexCost, SaveRoundOff)
                    sprCapitalGain_Sheet1.Cells(intRow, 26).Text = "STCG"
                    sprCapitalGain_Sheet1.Cells(intRow, 16).Value = 0
                    sprCapitalGain_Sheet1.Cells(intRow, 16).Tag = ""
                Case "Pass Through Income in the nature of STCG @ 30%"
                    blnLongTerm = False
                    dblTotalCost = dblSaleValueUnRound - dblAquUnRound - dblCostImprovement - dblSaleExpenses
                    sprCapitalGain_Sheet1.Cells(intRow, 19).Value = dblTotalCost
                    dblIndexCost = dblTotalCost * dblTotal
                    sprCapitalGain_Sheet1.Cells(intRow, 21).Value = Math.Round(dblIndexCost, SaveRoundOff)
                    sprCapitalGain_Sheet1.Cells(intRow, 24).Value = 0
                    sprCapitalGain_Sheet1.Cells(intRow, 25).Value = Math.Round(dblIndexCost, SaveRoundOff)
                    sprCapitalGain_Sheet1.Cells(intRow, 26).Text = "STCG"
                    sprCapitalGain_Sheet1.Cells(intRow, 16).Value = 0
                    sprCapitalGain_Sheet1.Cells(intRow, 16).Tag = ""
                ' Same short-term computation for the applicable-rate group. In addition this case
                ' writes to column 27 and clears column 16 and its Tag.
                Case "STCG @ Applicable Rate (Specify)", "Pass Through Income in the nature of STCG @ applicable rates", "Market linked debenture/Units of specified mutual fund-Sec.50AA", "Unlisted bonds and debentures", "Payments by companies for share buy-backs"
                    blnLongTerm = False
                    dblTotalCost = dblSaleValueUnRound - dblAquUnRound - dblCostImprovement - dblSaleExpenses
                    sprCapitalGain_Sheet1.Cells(intRow, 19).Value = dblTotalCost
                    dblIndexCost = dblTotalCost * dblTotal
                    sprCapitalGain_Sheet1.Cells(intRow, 21).Value = Math.Round(dblIndexCost, SaveRoundOff)
                    sprCapitalGain_Sheet1.Cells(intRow, 24).Value = 0
                    sprCapitalGain_Sheet1.Cells(intRow, 25).Value = Math.Round(dblIndexCost, SaveRoundOff)
                    sprCapitalGain_Sheet1.Cells(intRow, 26).Text = "STCG"
                    sprCapitalGain_Sheet1.Cells(intRow, 27).Value = -1 : sprCapitalGain_Sheet1.Cells(intRow, 27).Text = 0
                    sprCapitalGain_Sheet1.Cells(intRow, 16).Tag = "" : sprCapitalGain_Sheet1.Cells(intRow, 16).Value = 0
                Case "STCG @ 30% on Securities sold by FII (Foreign Institutional Investor)"
                    blnLongTerm = False
                    dblTotalCost = dblSaleValueUnRound - dblAquUnRound - dblCostImprovement - dblSaleExpenses
                    sprCapitalGain_Sheet1.Cells(intRow, 19).Value = dblTotalCost
                    dblIndexCost = dblTotalCost * dblTotal
                    sprCapitalGain_Sheet1.Cells(intRow, 21).Value = Math.Round(dblIndexCost, SaveRoundOff)
                    sprCapitalGain_Sheet1.Cells(intRow, 24).Value = 0
                    sprCapitalGain_Sheet1.Cells(intRow, 25).Value = Math.Round(dblIndexCost, SaveRoundOff)
                    sprCapitalGain_Sheet1.Cells(intRow, 26).Text = "STCG"
                    sprCapitalGain_Sheet1.Cells(intRow, 16).Value = 0
                    sprCapitalGain_Sheet1.Cells(intRow, 16).Tag = ""
                Case Else
                    ' The date-driven recalculation runs only when the edited column is one that
                    ' feeds it (type, flags, quantities, prices, values, dates, costs,
                    ' multiplier). Edits elsewhere leave this row's outputs untouched but still
                    ' reach the totals calls below.
                    If IntCol = 0 Or IntCol = 1 Or IntCol = 2 Or IntCol = 4 Or IntCol = 5 Or IntCol = 6 Or IntCol = 7 Or IntCol = 8 Or IntCol = 9 Or IntCol = 10 Or IntCol = 11 Or IntCol = 12 Or IntCol = 13 Or IntCol = 14 Or IntCol = 15 Or IntCol = 20 Then
                        Dim I As Short
                        I = 0
                        ' Starts as short term. Each test below only ever sets True, so a row that
                        ' fails or skips its test stays short term.
                        blnLongTerm = False
                        Select Case strAssetType
                            ' One-year test, repeated with other year counts below: long term if
                            ' the year difference exceeds N, or equals N with a later month, or
                            ' the same month with the same or a later day. Example with N = 1:
                            ' month 6 day 15 of year Y to month 6 day 14 of Y+1 stays short, and
                            ' day 15 turns it long.
                            Case "Zero Coupon Bonds / Mutual Fund Not listed / Asset Without Indexation", "Listed Securities/Units", "Other Securities", "Bonus Issue on Listed Shares", "Right Entitlement", "Zero Coupon Bonds", "Listed Shares and Securities", "Units of UTI or Equity Oriented Mutual Fund", "Transation in Foreign Currency on a Recognised Stock Exchange", "Redemption of Sovereign Gold Bond", "Transfer of Sovereign Gold Bond"
                                If Year(strToDate) - Year(StrFromDate) > 1 Then
                                    blnLongTerm = True
                                ElseIf Year(strToDate) - Year(StrFromDate) = 1 Then
                                    If Month(strToDate) > Month(StrFromDate) Then
                                        blnLongTerm = True
                                    ElseIf Month(strToDate) = Month(StrFromDate) Then
                                        If strToDate.Day >= StrFromDate.Day Then
                                            blnLongTerm = True
                                        End If
                                    End If
                                End If
                            ' Runs only when column 9 parses as a date. Unlisted shares and bonus
                            ' unlisted shares from the later year label use two years. Otherwise
                            ' the sale date decides: on or after the later cut-off two years, on
                            ' or after the earlier cut-off three years, before it one year.
                            Case "Unlisted Shares and Securities", "Units of Debts Oriented Mutual Fund", "Bonus Issue on Unlisted Shares"
                                If IsDate(sprCapitalGain_Sheet1.Cells(intRow, 9).Text) = True Then
                                    If strAY >= "2017-18" And (strAssetType = "Unlisted Shares and Securities" Or strAssetType = "Bonus Issue on Unlisted Shares") Then
                                        If Year(strToDate) - Year(StrFromDate) > 2 Then
                                            blnLongTerm = True
                                        ElseIf Year(strToDate) - Year(StrFromDate) = 2 Then
                                            If Month(strToDate) > Month(StrFromDate) Then
                                                blnLongTerm = True
                                            ElseIf Month(strToDate) = Month(StrFromDate) Then
                                                If strToDate.Day >= StrFromDate.Day Then
                                                    blnLongTerm = True
                                                End If
                                            End If
                                        End If
                                    ElseIf CDate(sprCapitalGain_Sheet1.Cells(intRow, 9).Text) >= "23/07/2024" Then
                                        If Year(strToDate) - Year(StrFromDate) > 2 Then
                                            blnLongTerm = True
                                        ElseIf Year(strToDate) - Year(StrFromDate) = 2 Then
                                            If Month(strToDate) > Month(StrFromDate) Then
                                                blnLongTerm = True
                                            ElseIf Month(strToDate) = Month(StrFromDate) Then
                                                If strToDate.Day >= StrFromDate.Day Then
                                                    blnLongTerm = True
                                                End If
                                            End If
                                        End If
                                    ElseIf CDate(sprCapitalGain_Sheet1.Cells(intRow, 9).Text) >= "10/07/2014" Then
                                        If Year(strToDate) - Year(StrFromDate) > 3 Then
                                            blnLongTerm = True
                                        ElseIf Year(strToDate) - Year(StrFromDate) = 3 Then
                                            If Month(strToDate) > Month(StrFromDate) Then
                                                blnLongTerm = True
                                            ElseIf Month(strToDate) = Month(StrFromDate) Then
                                                If strToDate.Day >= StrFromDate.Day Then
                                                    blnLongTerm = True
                                                End If
                                            End If
                                        End If
                                    Else
                                        If Year(strToDate) - Year(StrFromDate) > 1 Then
                                            blnLongTerm = True
                                        ElseIf Year(strToDate) - Year(StrFromDate) = 1 Then
                                            If Month(strToDate) > Month(StrFromDate) Then
                                                blnLongTerm = True
                                            ElseIf Month(strToDate) = Month(StrFromDate) Then
                                                If strToDate.Day >= StrFromDate.Day Then
                                                    blnLongTerm = True
                                                End If
                                            End If
                                        End If
                                    End If
                                End If
                            ' Depreciable assets are always short term, and the listed bond type
                            ' is always long term, whatever the dates.
                            Case "Depreciable Asset"
                                blnLongTerm = False
                            Case "LTCG bonds or debenture(other than capital indexed bond issued by Government)"
                                blnLongTerm = True
                            ' These are long term only when column 13 has no parseable acquisition
                            ' date. Once a date is entered they become short term.
                            Case "Goodwill", "Trade mark or Brand Name", "Rights or Permits"
                                If IsDate(sprCapitalGain_Sheet1.Cells(intRow, 13).Text) = False Then
                                    blnLongTerm = True
                                Else
                                    blnLongTerm = False
                                End If
                            ' Land and buildings use two years from the year label in the first
                            ' Case and three years before it. "Convert to Stock in Trade" below
                            ' uses the same rule.
                            Case "Agricultural Land", "Land", "Plot", "Residential Property", "Building", "Shop"
                                Select Case strAY
                                    Case Is >= "2018-19"
                                        If Year(strToDate) - Year(StrFromDate) > 2 Then
                                            blnLongTerm = True
                                        ElseIf Year(strToDate) - Year(StrFromDate) = 2 Then
                                            If Month(strToDate) > Month(StrFromDate) Then
                                                blnLongTerm = True
                                            ElseIf Month(strToDate) = Month(StrFromDate) Then
                                                If strToDate.Day >= StrFromDate.Day Then
                                                    blnLongTerm = True
                                                End If
                                            End If
                                        End If
                                    Case Else
                                        If Year(strToDate) - Year(StrFromDate) > 3 Then
                                            blnLongTerm = True
                                        ElseIf Year(strToDate) - Year(StrFromDate) = 3 Then
                                            If Month(strToDate) > Month(StrFromDate) Then
                                                blnLongTerm = True
                                            ElseIf Month(strToDate) = Month(StrFromDate) Then
                                                If strToDate.Day >= StrFromDate.Day Then
                                                    blnLongTerm = True
                                                End If
                                            End If
                                        End If
                                End Select
                            Case "Convert to Stock in Trade"
                                Select Case strAY
                                    Case Is >= "2018-19"
                                        If Year(strToDate) - Year(StrFromDate) > 2 Then
                                            blnLongTerm = True
                                        ElseIf Year(strToDate) - Year(StrFromDate) = 2 Then
                                            If Month(strToDate) > Month(StrFromDate) Then
                                                blnLongTerm = True
                                            ElseIf Month(strToDate) = Month(StrFromDate) Then
                                                If strToDate.Day >= StrFromDate.Day Then
                                                    blnLongTerm = True
                                                End If
                                            End If
                                        End If
                                    Case Else
                                        If Year(strToDate) - Year(StrFromDate) > 3 Then
                                            blnLongTerm = True
                                        ElseIf Year(strToDate) - Year(StrFromDate) = 3 Then
                                            If Month(strToDate) > Month(StrFromDate) Then
                                                blnLongTerm = True
                                            ElseIf Month(strToDate) = Month(StrFromDate) Then
                                                If strToDate.Day >= StrFromDate.Day Then
                                                    blnLongTerm = True
                                                End If
                                            End If
                                        End If
                                End Select
                            ' Any other type: from the latest year label, a sale on or after the
                            ' cut-off needs two years and an earlier sale three. An unparseable
                            ' sale date falls to the two-year test. Before that year label, three
                            ' years applies throughout.
                            Case Else
                                If strAY >= "2025-26" Then
                                    If IsDate(sprCapitalGain_Sheet1.Cells(intRow, 9).Text) Then
                                        If CDate(sprCapitalGain_Sheet1.Cells(intRow, 9).Text) >= "23/07/2024" Then
                                            If Year(strToDate) - Year(StrFromDate) > 2 Then
                                                blnLongTerm = True
                                            ElseIf Year(strToDate) - Year(StrFromDate) = 2 Then
                                                If Month(strToDate) > Month(StrFromDate) Then
                                                    blnLongTerm = True
                                                ElseIf Month(strToDate) = Month(StrFromDate) Then
                                                    If strToDate.Day >= StrFromDate.Day Then
                                                        blnLongTerm = True
                                                    End If
                                                End If
                                            End If
                                        Else
                                            If Year(strToDate) - Year(StrFromDate) > 3 Then
                                                blnLongTerm = True
                                            ElseIf Year(strToDate) - Year(StrFromDate) = 3 Then
                                                If Month(strToDate) > Month(StrFromDate) Then
                                                    blnLongTerm = True
                                                ElseIf Month(strToDate) = Month(StrFromDate) Then
                                                    If strToDate.Day >= StrFromDate.Day Then
                                                        blnLongTerm = True
                                                    End If
                                                End If
                                            End If
                                        End If
                                    Else
                                        If Year(strToDate) - Year(StrFromDate) > 2 Then
                                            blnLongTerm = True
                                        ElseIf Year(strToDate) - Year(StrFromDate) = 2 Then
                                            If Month(strToDate) > Month(StrFromDate) Then
                                                blnLongTerm = True
                                            ElseIf Month(strToDate) = Month(StrFromDate) Then
                                                If strToDate.Day >= StrFromDate.Day Then
                                                    blnLongTerm = True
                                                End If
                                            End If
                                        End If
                                    End If
                                Else
                                    If Year(strToDate) - Year(StrFromDate) > 3 Then
                                        blnLongTerm = True
                                    ElseIf Year(strToDate) - Year(StrFromDate) = 3 Then
                                        If Month(strToDate) > Month(StrFromDate) Then
                                            blnLongTerm = True
                                        ElseIf Month(strToDate) = Month(StrFromDate) Then
                                            If strToDate.Day >= StrFromDate.Day Then
                                                blnLongTerm = True
                                            End If
                                        End If
                                    End If
                                End If
                        End Select
                        ' The index label Tags are cleared before recomputing. Only the indexed
                        ' branch writes the column-16 Tag back, when a purchase index is found.
                        sprCapitalGain_Sheet1.Cells(intRow, 16).Tag = ""
                        sprCapitalGain_Sheet1.Cells(intRow, 12).Tag = ""
                        ' Fair-value figure for listed securities. It stays 0 unless the block
                        ' below sets it, and it is written to column 11 near the end when the
                        ' acquisition date is before the cut-off.
                        Dim sngFairMrktVal As Double = 0

                        If blnLongTerm = True Then

                            ' Only long-term rows of the three listed-security types with column 2
                            ' equal to -1 reach this block. It replaces the acquisition cost with
                            ' a fair-value-based cost before the gain is computed.
                            If strAY >= "2019-20" And Val(sprCapitalGain_Sheet1.Cells(intRow, 2).Value) = -1 And (strAssetType = "Listed Shares and Securities" Or strAssetType = "Units of UTI or Equity Oriented Mutual Fund" Or strAssetType = "Listed Securities/Units") Then
                                Dim dblFmvAsOn20170131 As Double = Val(sprCapitalGain_Sheet1.Cells(intRow, 10).Value)

                                Dim dblSalePriceAdopted As Double = dblSaleValueUnRound

                                ' From the later year label, column 14 becomes the smaller of sale
                                ' value (column 7) and fair value (column 10) when the acquisition
                                ' date is on or before the cut-off. Otherwise column 14 is 0 and
                                ' the recorded cost is used.
                                If strAY >= "2020-21" Then
                                    If IsDate(sprCapitalGain_Sheet1.Cells(intRow, 13).Text) Then
                                        If CDate(sprCapitalGain_Sheet1.Cells(intRow, 13).Text) <= "01/02/2018" Then
                                            If Val(sprCapitalGain_Sheet1.Cells(intRow, 7).Value) < Val(sprCapitalGain_Sheet1.Cells(intRow, 10).Value) Then
                                                sprCapitalGain_Sheet1.Cells(intRow, 14).Value = Val(sprCapitalGain_Sheet1.Cells(intRow, 7).Value)
                                            Else
                                                sprCapitalGain_Sheet1.Cells(intRow, 14).Value = Val(sprCapitalGain_Sheet1.Cells(intRow, 10).Value)
                                            End If
                                        Else
                                            sprCapitalGain_Sheet1.Cells(intRow, 14).Value = 0
                                            sprCapitalGain_Sheet1.Cells(intRow, 6).Value = 0
                                            sngFairMrktVal = dblCostAcquistion
                                        End If
                                    Else
                                        sprCapitalGain_Sheet1.Cells(intRow, 14).Value = 0
                                    End If

                                    ' The adopted cost is the larger of recorded cost and column
                                    ' 14. Example: cost 100, sale 250 and fair value 180 give
                                    ' column 14 = 180, so the cost is 180. A cost of 200 would
                                    ' stay 200.
                                    If Val(sprCapitalGain_Sheet1.Cells(intRow, 12).Value) > Val(sprCapitalGain_Sheet1.Cells(intRow, 14).Value) Then
                                        sngFairMrktVal = Val(sprCapitalGain_Sheet1.Cells(intRow, 12).Value)
                                    Else
                                        sngFairMrktVal = Val(sprCapitalGain_Sheet1.Cells(intRow, 14).Value)
                                    End If

                                    dblAquUnRound = Math.Round(sngFairMrktVal)
                                Else
                                    ' Earlier years: take the smaller of fair value and sale
                                    ' value, then the larger of that and recorded cost. Example:
                                    ' fair value 180, sale 250 and cost 100 adopt 180. The result
                                    ' is also shown in column 11.
                                    If dblFmvAsOn20170131 <= dblSaleValueUnRound Then
                                        dblSalePriceAdopted = dblFmvAsOn20170131
                                    End If

                                    If dblSalePriceAdopted >= dblCostAcquistion Then
                                        sngFairMrktVal = dblSalePriceAdopted
                                    Else
                                        sngFairMrktVal = dblCostAcquistion
                                    End If

                                    dblAquUnRound = sngFairMrktVal
                                    sprCapitalGain_Sheet1.Cells(intRow, 11).Value = sngFairMrktVal
                                End If

                            End If

                            ' These types are never indexed. The gain is sale minus cost minus
                            ' improvement minus expenses, and the adjusted value from column 8 is
                            ' not considered on this path.
                            If strAssetType = "Zero Coupon Bonds / Mutual Fund Not listed / Asset Without Indexation" Or strAssetType = "Zero Coupon Bonds" Or strAssetType = "Units of UTI or Equity Oriented Mutual Fund" Or strAssetType = "Slump Sale" Or strAssetType = "Foreign Exchange Assets" Or strAssetType = "Transation in Foreign Currency on a Recognised Stock Exchange" Or strAssetType = "Listed Shares and Securities" Or strAssetType = "Listed Securities/Units" Then
                                dblTotalCost = dblSaleValueUnRound - dblAquUnRound - dblCostImprovement - dblSaleExpenses
                                sprCapitalGain_Sheet1.Cells(intRow, 19).Value = dblTotalCost
                                dblLTCG10 = 0
                                sprCapitalGain_Sheet1.Cells(intRow, 16).Value = 0
                            ElseIf strAssetType = "LTCG bonds or debenture(other than capital indexed bond issued by Government)" Then
                                dblTotalCost = dblSaleValueUnRound - dblAquUnRound - dblCostImprovement - dblSaleExpenses
                                sprCapitalGain_Sheet1.Cells(intRow, 19).Value = dblTotalCost
                                dblLTCG10 = 0
                                sprCapitalGain_Sheet1.Cells(intRow, 16).Value = 0

                            ElseIf strAssetType = "Virtual Digital Asset" Or strAssetType = "Virtual Digital Asset (Business/Profession)" Then
                                dblTotalCost = dblSaleValueUnRound - dblAquUnRound
                                If dblTotalCost < 0 Then dblTotalCost = 0
                                sprCapitalGain_Sheet1.Cells(intRow, 19).Value = dblTotalCost
                                dblLTCG10 = 0
                                sprCapitalGain_Sheet1.Cells(intRow, 16).Value = 0
                            Else
                                ' Indexed cost is cost divided by the purchase-year index times
                                ' the sale-year index, both found by SearchCostIndex for the year
                                ' FYOfDate gives. Example: 200000 / 100 × 300 = 600000, and column
                                ' 16's Tag reads "300 / 100". With no purchase index the indexed
                                ' cost stays 0.
                                intPurchaseIndex = SearchCostIndex(FYOfDate(StrFromDate))
                                intSaleIndex = SearchCostIndex(FYOfDate(strToDate))
                                If intPurchaseIndex > 0 Then
                                    dblLTCG10 = Math.Round((dblAquUnRound / intPurchaseIndex * intSaleIndex))
                                    sprCapitalGain_Sheet1.Cells(intRow, 16).Tag = intSaleIndex.ToString & " / " & intPurchaseIndex.ToString
                                End If
                                sprCapitalGain_Sheet1.Cells(intRow, 16).Value = dblLTCG10
                                dblImproveUnRound = dblLTCG10
                                ' The larger of sale value and the kept adjusted value is used as
                                ' consideration. This figure is also kept in dblShareAcqPrice for
                                ' the comparison branch below.
                                dblTotalCost = IIf(dblSaleValueUnRound > dblSaleAdjustUnRound, dblSaleValueUnRound, dblSaleAdjustUnRound) - dblLTCG10 - dblCostImprovement - dblSaleExpenses
                                dblShareAcqPrice = dblTotalCost

                                ' For a sale on or after the cut-off, indexation is removed from
                                ' the main figure: column 19 gets the unindexed gain, also kept in
                                ' dblCostIndex. dblShareAcqPrice is recomputed with the indexed
                                ' cost, subtracting the column-36 amount instead of the expenses,
                                ' and column 16 is zeroed.
                                If IsDate(sprCapitalGain_Sheet1.Cells(intRow, 9).Text) Then
                                    If CDate(sprCapitalGain_Sheet1.Cells(intRow, 9).Text) >= "23/07/2024" Then
                                        dblTotalCost = IIf(dblSaleValueUnRound > dblSaleAdjustUnRound, dblSaleValueUnRound, dblSaleAdjustUnRound) - dblAquUnRound - dblCostImprovement - dblSaleExpenses
                                        dblCostIndex = dblTotalCost

                                        dblShareAcqPrice = IIf(dblSaleValueUnRound > dblSaleAdjustUnRound, dblSaleValueUnRound, dblSaleAdjustUnRound) - dblLTCG10 - dblCostImprovement - dblStampAdjust

                                        dblLTCG10 = 0
                                        sprCapitalGain_Sheet1.Cells(intRow, 16).Value = 0
                                        BriteRexMain.blnIndextCostImprovement = False
                                    Else
                                        BriteRexMain.blnIndextCostImprovement = True
                                    End If
                                End If

                                sprCapitalGain_Sheet1.Cells(intRow, 19).Value = dblTotalCost


                            End If
                            ' For these listed types with a positive gain and a sale date from the
                            ' cut-off on, the gain is recomputed without subtracting expenses, and
                            ' the note is placed on column 19. Any other case clears the notes on
                            ' columns 16 and 19.
                            If (strAssetType = "Listed Securities/Units" Or strAssetType = "Units of UTI or Equity Oriented Mutual Fund" Or strAssetType = "Listed Shares and Securities") And dblTotalCost > 0 And strToDate >= "01/04/2018" Then
                                dblTotalCost = dblSaleValueUnRound - dblAquUnRound - dblCostImprovement
                                sprCapitalGain_Sheet1.Cells(intRow, 19).Value = dblTotalCost
                                dblLTCG10 = 0
                                sprCapitalGain_Sheet1.Cells(intRow, 19).Note = "LTCG computed without indexation of cost, the rate of income tax will be 10% under proviso to sec. 112A"
                            Else
                                sprCapitalGain_Sheet1.Cells(intRow, 16).Note = ""
                                sprCapitalGain_Sheet1.Cells(intRow, 19).Note = ""
                            End If
                        Else
                            ' Short-term rows take the larger of sale value and the kept adjusted
                            ' value as consideration. Example: sale 1000000 and adjusted 1200000
                            ' against a cost of 900000 give 300000.
                            dblTotalCost = IIf(dblSaleValueUnRound > dblSaleAdjustUnRound, dblSaleValueUnRound, dblSaleAdjustUnRound) - dblAquUnRound - dblCostImprovement - dblSaleExpenses
                            sprCapitalGain_Sheet1.Cells(intRow, 19).Value = dblTotalCost
                            dblLTCG10 = 0
                            sprCapitalGain_Sheet1.Cells(intRow, 16).Value = 0
                        End If
                        ' The two digital-asset types get the same floored sale-minus-cost figure
                        ' when short term, overriding the result just computed.
                        If blnLongTerm = False Then
                            If strAssetType = "Virtual Digital Asset" Or strAssetType = "Virtual Digital Asset (Business/Profession)" Then
                                dblTotalCost = dblSaleValueUnRound - dblAquUnRound
                                If dblTotalCost < 0 Then dblTotalCost = 0
                                sprCapitalGain_Sheet1.Cells(intRow, 19).Value = dblTotalCost
                                dblLTCG10 = 0
                                sprCapitalGain_Sheet1.Cells(intRow, 16).Value = 0
                            End If
                        End If

                        ' Applies the column-20 multiplier and rounds to whole units. Example:
                        ' 175000.4 × 1 gives 175000 in column 21.
                        dblIndexCost = Math.Round(dblTotalCost * dblTotal)
                        sprCapitalGain_Sheet1.Cells(intRow, 21).Value = Math.Round(dblIndexCost, SaveRoundOff)

                        If blnLongTerm = True Then
                            If CType(strResStatus, String) = "Resident" Or CType(strResStatus, String) = "R-NOR" Then
                                If strAssesseeStatus = "Individual" Or strAssesseeStatus = "HUF" Then
                                    If strAssetType = "Agricultural Land" Or strAssetType = "Plot" Or strAssetType = "Land" Or strAssetType = "Building" Or strAssetType = "Residential Property" Or strAssetType = "Shop" Then
                                        If IsDate(sprCapitalGain_Sheet1.Cells(intRow, 9).Text) = True And IsDate(sprCapitalGain_Sheet1.Cells(intRow, 13).Text) = True Then
                                            ' When the sale is on or after the cut-off and the
                                            ' purchase was before it, both figures are shown.
                                            ' Column 30 is the indexed gain less the column-22
                                            ' deduction, column 31 is 20% of it, column 32 is the
                                            ' unindexed gain less the deduction and column 33 is
                                            ' 12.5% of it. Negative tax amounts are clamped to 0.
                                            If CDate(sprCapitalGain_Sheet1.Cells(intRow, 9).Text) >= "23/07/2024" And CDate(sprCapitalGain_Sheet1.Cells(intRow, 13).Text) < "23/07/2024" Then
                                                blnIndextCostImprovement = False
                                                ' dblShareAcqPrice and dblCostIndex were set in the
                                                ' cut-off branch above. Both are whole-number
                                                ' rounded after the multiplier before the deduction
                                                ' from column 22 is subtracted.
                                                sprCapitalGain_Sheet1.Cells(intRow, 30).Value = Math.Round(dblShareAcqPrice * dblTotal) - dblDeductionSection54F
                                                sprCapitalGain_Sheet1.Cells(intRow, 31).Value = Math.Round(sprCapitalGain_Sheet1.Cells(intRow, 30).Value * 0.2)
                                                sprCapitalGain_Sheet1.Cells(intRow, 32).Value = Math.Round(dblCostIndex * dblTotal) - dblDeductionSection54F
                                                sprCapitalGain_Sheet1.Cells(intRow, 33).Value = Math.Round(sprCapitalGain_Sheet1.Cells(intRow, 32).Value * 0.125)
                                                sprCapitalGain_Sheet1.Cells(intRow, 35).Value = dblImproveUnRound
                                                sprCapitalGain_Sheet1.Cells(intRow, 36).Value = dblStampAdjust
                                                If sprCapitalGain_Sheet1.Cells(intRow, 31).Value < 0 Then sprCapitalGain_Sheet1.Cells(intRow, 31).Value = 0
                                                If sprCapitalGain_Sheet1.Cells(intRow, 33).Value < 0 Then sprCapitalGain_Sheet1.Cells(intRow, 33).Value = 0
                                                ' Example: indexed 400000 and unindexed 1000000 with
                                                ' no deduction give 80000 in column 31 and 125000 in
                                                ' column 33. Column 33 is larger, so columns 19 and
                                                ' 21 switch to 1000000, column 31 is highlighted and
                                                ' column 34 gets 45000. Otherwise column 33 is
                                                ' highlighted and column 34 stays 0.
                                                If sprCapitalGain_Sheet1.Cells(intRow, 33).Value > sprCapitalGain_Sheet1.Cells(intRow, 31).Value Then
                                                    sprCapitalGain_Sheet1.Cells(intRow, 19).Value = dblCostIndex
                                                    dblIndexCost = Math.Round(dblCostIndex * dblTotal)
                                                    sprCapitalGain_Sheet1.Cells(intRow, 21).Value = Math.Round(dblIndexCost, SaveRoundOff)
                                                    sprCapitalGain_Sheet1.Cells(intRow, 31).BackColor = Color.LightGreen
                                                    sprCapitalGain_Sheet1.Cells(intRow, 34).Value = sprCapitalGain_Sheet1.Cells(intRow, 33).Value - sprCapitalGain_Sheet1.Cells(intRow, 31).Value
                                                    If sprCapitalGain_Sheet1.Cells(intRow, 34).Value < 0 Then sprCapitalGain_Sheet1.Cells(intRow, 34).Value = 0
                                                Else
                                                    sprCapitalGain_Sheet1.Cells(intRow, 33).BackColor = Color.LightGreen
                                                End If
                                            Else
                                                ' Other land and building cases recompute with the
                                                ' indexed cost from column 16 against the larger of
                                                ' sale and adjusted value, then reapply the
                                                ' multiplier.
                                                dblTotalCost = IIf(dblSaleValueUnRound > dblSaleAdjustUnRound, dblSaleValueUnRound, dblSaleAdjustUnRound) - dblLTCG10 - dblCostImprovement - dblSaleExpenses
                                                sprCapitalGain_Sheet1.Cells(intRow, 19).Value = dblTotalCost

                                                dblIndexCost = Math.Round(dblTotalCost * dblTotal)
                                                sprCapitalGain_Sheet1.Cells(intRow, 21).Value = Math.Round(dblIndexCost, SaveRoundOff)
                                            End If
                                        End If
                                    Else
                                        dblIndexCost = Math.Round(dblTotalCost * dblTotal)
                                        sprCapitalGain_Sheet1.Cells(intRow, 21).Value = Math.Round(dblIndexCost, SaveRoundOff)
                                    End If
                                End If
                            Else
                                dblIndexCost = Math.Round(dblTotalCost * dblTotal)
                                sprCapitalGain_Sheet1.Cells(intRow, 21).Value = Math.Round(dblIndexCost, SaveRoundOff)
                            End If
                        End If
                        ' Long-term result: both deductions when the figure is positive, only
                        ' column 22 when it is a loss. Written to column 24 at four places, with
                        ' column 25 zeroed so a row never carries both.
                        If blnLongTerm = True Then
                            If dblIndexCost > 0 Then
                                dblCapitalGain = dblIndexCost - dblDeductionSection54EC - dblDeductionSection54F
                            Else
                                dblCapitalGain = dblIndexCost - dblDeductionSection54F
                            End If
                            ' For the flagged listed rows, the foreign currency type, or a
                            ' Sovereign Gold Bond redemption by an individual, years up to the
                            ' earlier label zero the long-term gain and blank column 27.
                            If Val(sprCapitalGain_Sheet1.Cells(intRow, 2).Value) = -1 Or strAssetType = "Transation in Foreign Currency on a Recognised Stock Exchange" Or (strAssetType = "Redemption of Sovereign Gold Bond" And strAssesseeStatus = "Individual") Then
                                If strAY <= "2018-19" Then
                                    dblCapitalGain = 0

                                    sprCapitalGain_Sheet1.Cells(intRow, 27).Value = ""

                                End If
                            End If

                            sprCapitalGain_Sheet1.Cells(intRow, 24).Value = Math.Round(dblCapitalGain, SaveRoundOff)
                            dblLTCGL10 = 0
                            sprCapitalGain_Sheet1.Cells(intRow, 25).Value = 0

                        Else
                            ' The short-term result goes to column 25 with the same deduction
                            ' rule, and column 24 is set to 0.
                            If dblIndexCost > 0 Then
                                dblLTCGL10 = dblIndexCost - dblDeductionSection54EC - dblDeductionSection54F
                            Else
                                dblLTCGL10 = dblIndexCost - dblDeductionSection54F
                            End If
                            sprCapitalGain_Sheet1.Cells(intRow, 25).Value = dblLTCGL10
                            dblCapitalGain = 0
                            sprCapitalGain_Sheet1.Cells(intRow, 24).Value = 0
                        End If
                        ' Column 23 is the button cell next to the deduction. It is unlocked only
                        ' while the rounded gain in column 21 is positive. A zero or negative gain
                        ' shows a red, locked button instead.
                        If dblIndexCost > 0 Then
                            Select Case strAssetType
                                Case "Residential Property", "Land", "Plot", "Shop", "Jewellery", "Goodwill", "Trade mark or Brand Name", "Rights or Permits", "Slump Sale"
                                    If Val(sprCapitalGain_Sheet1.Cells(intRow, 21).Value) > 0 Then
                                        sprCapitalGain_Sheet1.Cells(intRow, 23).Locked = False
                                    Else
                                        sprCapitalGain_Sheet1.Cells(intRow, 23).Locked = True
                                    End If

                                    If blnLongTerm = False And strAssetType = "Depreciable Asset" Then
                                        ButtonType.Text = "........"
                                        ButtonType.TextColor = System.Drawing.Color.Red
                                        sprCapitalGain_Sheet1.Cells(intRow, 23).CellType = ButtonType
                                        sprCapitalGain_Sheet1.Cells(intRow, 23).Locked = True
                                    End If
                                Case Else
                                    ' For these types the button face is reset to black only while
                                    ' column 22 is still 0, so a row that already has a value
                                    ' keeps its existing cell appearance.
                                    If Val(sprCapitalGain_Sheet1.Cells(intRow, 22).Value) = 0 Then
                                        ButtonType.Text = "........"
                                        ButtonType.TextColor = System.Drawing.Color.Black
                                        sprCapitalGain_Sheet1.Cells(intRow, 23).CellType = ButtonType
                                    End If
                                    If Val(sprCapitalGain_Sheet1.Cells(intRow, 21).Value) > 0 Then
                                        sprCapitalGain_Sheet1.Cells(intRow, 23).Locked = False
                                    Else
                                        sprCapitalGain_Sheet1.Cells(intRow, 23).Locked = True
                                    End If
                            End Select

                        Else
                            ButtonType.Text = "........"
                            ButtonType.TextColor = System.Drawing.Color.Red
                            sprCapitalGain_Sheet1.Cells(intRow, 23).CellType = ButtonType
                            sprCapitalGain_Sheet1.Cells(intRow, 23).Locked = True
                            sprCapitalGain_Sheet1.Cells(intRow, 23).ForeColor = Color.Red
                        End If
                        ' Acquisitions on or after the cut-off have no fair-value step, so columns
                        ' 11 and 14 are cleared. Earlier acquisitions show sngFairMrktVal, which
                        ' is 0 unless the listed-security block set it.
                        If IsDate(sprCapitalGain_Sheet1.Cells(intRow, 13).Text) Then
                            If CDate(sprCapitalGain_Sheet1.Cells(intRow, 13).Text) >= "01/02/2018" Then
                                sprCapitalGain_Sheet1.Cells(intRow, 11).Value = 0
                                sprCapitalGain_Sheet1.Cells(intRow, 14).Value = 0
                            Else
                                sprCapitalGain_Sheet1.Cells(intRow, 11).Value = sngFairMrktVal
                            End If
                        End If

                        ' The label follows the final blnLongTerm decision, so it agrees with
                        ' whichever of columns 24 or 25 was filled.
                        If blnLongTerm = True Then
                            sprCapitalGain_Sheet1.Cells(intRow, 26).Text = "LTCG"
                        Else
                            sprCapitalGain_Sheet1.Cells(intRow, 26).Text = "STCG"
                        End If
                    End If
            End Select
        End If
        ' During an Excel import or an AIS fill, the grid-wide recalculation is skipped, so each
        ' imported row does not trigger it separately. Otherwise every call ends with the breakup,
        ' the totals and then the set-off, in that order.
        If blnImportExcel = True Or blnfillfromAIS = True Then Exit Sub

        CalculateCapitalGainBreakUp()
        CalculateTotal()
        CGInterHeadSetoff()
    End Sub
End Class
