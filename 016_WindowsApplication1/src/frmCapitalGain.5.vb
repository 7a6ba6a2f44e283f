' Recalculates one row of the capital-gain grid after a cell edit. It reads sale value, stamp-duty
' value, dates, costs, ownership share and deductions from the row, classifies the row as LTCG or
' STCG, and writes the gain, total, indexed cost, long- and short-term amounts and Type back into
' that row. Fixed-rate asset labels go straight to a formula with no date test. Other types are
' classified by holding period and then, depending on type and strAY, use a grandfathered cost,
' indexation through SearchCostIndex, or plain cost. The form-level strAssetType, blnLongTerm,
' intPurchaseIndex and intSaleIndex are overwritten here, and unless an import flag is set the
' method ends by calling CalculateCapitalGainBreakUp, CalculateTotal and CGInterHeadSetoff in that
' order.
Imports System.Data.OleDb
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports System.Web.UI.WebControls
Imports System.Web.UI
Imports FarPoint.Win
Imports CrystalDecisions.CrystalReports.Engine
Imports MySql.Data.MySqlClient
Imports System.ServiceProcess
Imports ElvaTec
Imports OpenQA.Selenium
Imports BriteRexUtility
Imports OpenQA.Selenium.Support.UI
Imports FarPoint.Win.Spread.Model
Imports BriteRex.API21
Imports CrystalDecisions.CrystalReports
Imports System.Web
Imports OpenQA.Selenium.Interactions
Imports BriteRex.ITR2
Imports System.Runtime.InteropServices
Imports BriteRex.ITR5
Imports BriteRexCSVReader
Imports System.Windows
Imports Syncfusion.DocToPDFConverter

Partial Public Class frmCapitalGain
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Recomputes row intRow. IntCol is the column just edited and matters only for asset types
    ''' that reach the holding-period branch, which recalculates only when IntCol is one of its
    ''' input columns. A negative intRow skips every row step but still reaches the refresh calls at
    ''' the end.
    ''' </summary>
    Private Sub CapitalGainCalculation(ByVal intRow As Integer, ByVal IntCol As Integer)
        Dim dblSalePriceFull As Double
        ' Holds the StampDutyValue cell. After the margin rule below, the larger of this and the
        ' sale value becomes the consideration in the indexed and short-term formulas.
        Dim dblLessTDSSold As Double
        Dim dblCostOfAcquisition As Double
        Dim dblCostForGain As Double
        Dim dblImprovement As Double
        ' Ownership multiplier from PctOwnership. It is 1 when that cell is zero or empty.
        Dim dblGain As Double
        Dim dblExpenditures As Double
        Dim dblCapitalGain As Double
        Dim dblIndexedCostofAcq As Double
        ' Cost written to TotCostAcquisition near the end. Only the grandfathering branch sets it;
        ' otherwise it stays 0.
        Dim dblIndex As Double
        Dim dblTotalGain As Double
        Dim dblSetOffLoss As Double
        Dim dblLongTermGain As Double
        Dim dblShortTerm As Double
        Dim dblUnAbsLoss As Double
        Dim intRoundOff As Short
        Dim dtTransfer As Date
        Dim dtAcquisition As Date
        ' One button cell type is built per call and assigned to TransferAmt in whichever branch
        ' marks that cell.
        Dim objButtonCell2 As New ButtonCellType
        Dim intRSF As Short

        strAssetType = sprCapitalGain_Sheet1.Cells(intRow, ColPos.AssetType).Text

        ' Number of decimal places Math.Round uses for per-unit figures and short-term totals.
        ' Long-term totals and indexed cost are rounded to whole units instead.
        intRSF = 4
        If intRow >= 0 Then
            ' A row without an asset type cannot be classified, so the method shows an error and
            ' exits before the refresh calls at the end.
            If intRow >= 0 And strAssetType = "" Then
                BriteRexMain.ShowErrorMessage("Please select Type of Asset in Row No. " + intRow.ToString)
                Exit Sub
            End If

            strAssetType = sprCapitalGain_Sheet1.Cells(intRow, ColPos.AssetType).Text

            '----- Add Comments
            If strAssetType = "Unlisted Shares and Securities" And BriteRexMain.strAY >= "2017-18" Then
                ' The note on the transfer-date cell depends on strAY, compared as a string.
                ' "2017-18" and later get the 24-month text, earlier years get the 36-month text,
                ' and any other asset type has its note cleared.
                sprCapitalGain_Sheet1.Cells(intRow, ColPos.TransferDt).Note = "Assets will become Long Term Capital Assets only if period of holding is more than 24 months.as per amendment to sec.2(42A)"
            ElseIf strAssetType = "Unlisted Shares and Securities" Then
                sprCapitalGain_Sheet1.Cells(intRow, ColPos.TransferDt).Note = "If transfer takes place after 10 July 2014, then these Assets will become Long Term Capital Assets only if period of holding is more than 36 Months.as per amendment to sec.2(42A)"
            Else
                sprCapitalGain_Sheet1.Cells(intRow, ColPos.TransferDt).Note = ""
            End If
            ' From strAY 2019-20, listed-equity rows with STTPaid at -1 and positive units and
            ' price have Value and ValueAsOn31Jan2018 rebuilt from unit figures. For example, 100
            ' units at 12.5 give 1250, and 100 units at an FMV of 10 give 1000.
            If BriteRexMain.strAY >= "2019-20" And Val(sprCapitalGain_Sheet1.Cells(intRow, ColPos.NoofUnIts).Value) > 0 And Val(sprCapitalGain_Sheet1.Cells(intRow, ColPos.SalePriceUnits).Value) > 0 And Val(sprCapitalGain_Sheet1.Cells(intRow, ColPos.STTPaid).Value) = -1 And (strAssetType = "Listed Shares and Securities" Or strAssetType = "Units of UTI or Equity Oriented Mutual Fund" Or strAssetType = "Listed Securities/Units") Then
                sprCapitalGain_Sheet1.Cells(intRow, ColPos.Value).Value = Math.Round(Val(sprCapitalGain_Sheet1.Cells(intRow, ColPos.NoofUnIts).Value) * Val(sprCapitalGain_Sheet1.Cells(intRow, ColPos.SalePriceUnits).Value), intRSF)
                sprCapitalGain_Sheet1.Cells(intRow, ColPos.ValueAsOn31Jan2018).Value = Math.Round(Val(sprCapitalGain_Sheet1.Cells(intRow, ColPos.NoofUnIts).Value) * Val(sprCapitalGain_Sheet1.Cells(intRow, ColPos.FMV31Jan18Units).Value), intRSF)
            End If
            ' With chkAutoSalePrice ticked, the per-unit price is derived back from Value: 1250
            ' over 100 units gives 12.5. This runs after the step above, so together they keep
            ' Value and SalePriceUnits consistent.
            If BriteRexMain.strAY >= "2020-21" And chkAutoSalePrice.Checked And Val(sprCapitalGain_Sheet1.Cells(intRow, ColPos.NoofUnIts).Value) > 0 Then
                sprCapitalGain_Sheet1.Cells(intRow, ColPos.SalePriceUnits).Text = Math.Round(Val(sprCapitalGain_Sheet1.Cells(intRow, ColPos.Value).Value) / Val(sprCapitalGain_Sheet1.Cells(intRow, ColPos.NoofUnIts).Value), intRSF)
            End If
            ' When Value carries a cell type, the figure is read from that ButtonCellType's Text
            ' instead of from the cell value.
            If Not sprCapitalGain_Sheet1.Cells(intRow, ColPos.Value).CellType Is Nothing Then
                dblSalePriceFull = Val(CType(sprCapitalGain_Sheet1.Cells(intRow, ColPos.Value).CellType, ButtonCellType).Text)
            Else
                dblSalePriceFull = Val(sprCapitalGain_Sheet1.Cells(intRow, ColPos.Value).Value)
            End If

            dblLessTDSSold = Val(sprCapitalGain_Sheet1.Cells(intRow, ColPos.StampDutyValue).Value)

            ' A -1 in the stamp-duty cell is treated as no stamp-duty value.
            If dblLessTDSSold = -1 Then dblLessTDSSold = 0

            'so this has to be capped to 10% margin seeing relatively low stamp duty value in most of the states
            If BriteRexMain.strAY >= "2019-20" And dblLessTDSSold > 0 Then
                ' Only the six property types set this flag. The match is on upper-cased text, so
                ' it ignores case, unlike the exact Select Case matches further down.
                Dim blnAgroflag As Boolean = False

                Select Case UCase(sprCapitalGain_Sheet1.Cells(intRow, ColPos.AssetType).Text)
                    Case "AGRICULTURAL LAND"
                        blnAgroflag = True
                    Case "LAND"
                        blnAgroflag = True
                    Case "PLOT"
                        blnAgroflag = True
                    Case "RESIDENTIAL PROPERTY"
                        blnAgroflag = True
                    Case "BUILDING"
                        blnAgroflag = True
                    Case "SHOP"
                        blnAgroflag = True
                End Select

                If BriteRexMain.strAY >= "2021-22" Then
                    ' From 2021-22, a stamp-duty value up to 10% above the sale value is ignored.
                    ' With a sale of 1,000,000 the limit is 1,100,000, so 1,080,000 is set to 0,
                    ' while 1,150,000 is kept and later wins over the sale value.
                    If blnAgroflag And dblLessTDSSold <= Math.Round(dblSalePriceFull * 0.1 + dblSalePriceFull) Then dblLessTDSSold = 0
                Else
                    ' Before 2021-22 the margin is 5%, so a sale of 1,000,000 gives a limit of
                    ' 1,050,000.
                    If blnAgroflag And dblLessTDSSold <= Math.Round(dblSalePriceFull * 0.05 + dblSalePriceFull) Then dblLessTDSSold = 0
                End If
            End If

            ' A blank date, or one showing 30/12/1899, leaves dtTransfer at the Date default. That
            ' default then feeds the year, month and day arithmetic of the holding-period checks.
            If IsDate(sprCapitalGain_Sheet1.Cells(intRow, ColPos.TransferDt).Text) And sprCapitalGain_Sheet1.Cells(intRow, ColPos.TransferDt).Text <> "30/12/1899" Then
                ' The Format and DateValue round trip keeps only the date part and drops any time
                ' of day.
                dtTransfer = DateValue(Format(Convert.ToDateTime(sprCapitalGain_Sheet1.Cells(intRow, ColPos.TransferDt).Text), "dd/MM/yyyy"))
            End If
            dblCostOfAcquisition = Val(sprCapitalGain_Sheet1.Cells(intRow, ColPos.CostOfAcquisition).Value)

            If IsDate(sprCapitalGain_Sheet1.Cells(intRow, ColPos.PurchaseDt).Text) And sprCapitalGain_Sheet1.Cells(intRow, ColPos.PurchaseDt).Text <> "30/12/1899" Then
                dtAcquisition = DateValue(Format(Convert.ToDateTime(sprCapitalGain_Sheet1.Cells(intRow, ColPos.PurchaseDt).Text), "dd/MM/yyyy"))
            End If
            ' dblCostForGain starts as the plain cost. The 20% case, the grandfathering branch and
            ' indexation may replace it.
            dblCostForGain = dblCostOfAcquisition

            ' Improvement and transfer expenses are subtracted in every gain formula except two.
            ' The virtual digital asset formulas leave both out, and the post-2018 listed-equity
            ' recomputation drops dblExpenditures.
            dblImprovement = Val(sprCapitalGain_Sheet1.Cells(intRow, ColPos.OthDedSec).Value)
            dblExpenditures = Val(sprCapitalGain_Sheet1.Cells(intRow, ColPos.TransferExp).Value)

            ' The ownership value is used as entered, as a multiplier: 0.5 turns a gain of 200,000
            ' into a total of 100,000.
            If Val(sprCapitalGain_Sheet1.Cells(intRow, ColPos.PctOwnership).Value) = 0 Then
                dblGain = 1
            Else
                dblGain = CDbl(sprCapitalGain_Sheet1.Cells(intRow, ColPos.PctOwnership).Value)
            End If

            ' OtherDeductionLTCG is subtracted in every loss set-off calculation below, whether
            ' the total is positive or not.
            dblUnAbsLoss = Val(sprCapitalGain_Sheet1.Cells(intRow, ColPos.OtherDeductionLTCG).Value)

            ' Fixed-rate labels are handled directly, with no date check. Every other asset type
            ' falls to Case Else.
            Select Case strAssetType

                ' The gain is sale value minus cost, improvement and transfer expenses, with no
                ' indexation and no stamp-duty comparison.
                Case "LTCG @ 10% (Specify)", "Asset under proviso to section 112(1)(Without Indexation)", "Pass Through Income in the nature of LTCG @ 10%", "Pass Through Income in the nature of LTCG 112A"
                    blnLongTerm = True

                    dblCapitalGain = dblSalePriceFull - dblCostForGain - dblImprovement - dblExpenditures
                    sprCapitalGain_Sheet1.Cells(intRow, ColPos.CapitalGain).Value = dblCapitalGain
                    dblTotalGain = dblCapitalGain * dblGain
                    ' Long-term totals are rounded to whole units, while the short-term fixed-rate
                    ' cases below keep four decimals.
                    sprCapitalGain_Sheet1.Cells(intRow, ColPos.Total).Value = Math.Round(dblTotalGain)

                    ' For a positive total, both the set-off and OtherDeductionLTCG are
                    ' subtracted. For a zero or negative total only OtherDeductionLTCG is, so a
                    ' total of -5,000 with 2,000 gives -7,000.
                    If dblTotalGain > 0 Then
                        sprCapitalGain_Sheet1.Cells(intRow, ColPos.Brought_Forward_Loss_Set_off).Value = dblTotalGain - dblSetOffLoss - dblUnAbsLoss

                    Else
                        sprCapitalGain_Sheet1.Cells(intRow, ColPos.Brought_Forward_Loss_Set_off).Value = dblTotalGain - dblUnAbsLoss

                    End If
                    ' Long-term rows clear Short_Term_Transfer, so the row's amount appears in one
                    ' column only.
                    sprCapitalGain_Sheet1.Cells(intRow, ColPos.IndexCostAcquisition).Value = 0
                    sprCapitalGain_Sheet1.Cells(intRow, ColPos.Short_Term_Transfer).Value = 0

                    sprCapitalGain_Sheet1.Cells(intRow, ColPos.Type).Text = "LTCG"
                    sprCapitalGain_Sheet1.Cells(intRow, ColPos.IndexCostAcquisition).Tag = ""

                Case "LTCG @ 20% (Specify)", "Pass Through Income in the nature of LTCG @ 20%"

                    blnLongTerm = True
                    ' IndexCostAcquisition is read here as an entered figure, and the larger of it
                    ' and CostOfAcquisition is deducted. An indexed 300,000 against a cost of
                    ' 100,000 means 300,000 is deducted.
                    If Val(sprCapitalGain_Sheet1.Cells(intRow, ColPos.IndexCostAcquisition).Value) > Val(sprCapitalGain_Sheet1.Cells(intRow, ColPos.CostOfAcquisition).Value) Then
                        dblCostOfAcquisition = Val(sprCapitalGain_Sheet1.Cells(intRow, ColPos.IndexCostAcquisition).Value)
                        dblCostForGain = Val(sprCapitalGain_Sheet1.Cells(intRow, ColPos.IndexCostAcquisition).Value)
                    Else
                        dblCostForGain = Val(sprCapitalGain_Sheet1.Cells(intRow, ColPos.CostOfAcquisition).Value)
                        dblCostOfAcquisition = Val(sprCapitalGain_Sheet1.Cells(intRow, ColPos.CostOfAcquisition).Value)
                    End If

                    dblCapitalGain = dblSalePriceFull - dblCostForGain - dblImprovement - dblExpenditures
                    sprCapitalGain_Sheet1.Cells(intRow, ColPos.CapitalGain).Value = dblCapitalGain
                    dblTotalGain = dblCapitalGain * dblGain
                    sprCapitalGain_Sheet1.Cells(intRow, ColPos.Total).Value = Math.Round(dblTotalGain)

                    If dblTotalGain > 0 Then
                        sprCapitalGain_Sheet1.Cells(intRow, ColPos.Brought_Forward_Loss_Set_off).Value = dblTotalGain - dblSetOffLoss - dblUnAbsLoss

                    Else
                        sprCapitalGain_Sheet1.Cells(intRow, ColPos.Brought_Forward_Loss_Set_off).Value = dblTotalGain - dblUnAbsLoss

                    End If
                    sprCapitalGain_Sheet1.Cells(intRow, ColPos.Short_Term_Transfer).Value = 0

                    sprCapitalGain_Sheet1.Cells(intRow, ColPos.Type).Text = "LTCG"
                    sprCapitalGain_Sheet1.Cells(intRow, ColPos.Remarks).Tag = ""

                ' Short-term fixed-rate rows put the whole total into Short_Term_Transfer without
                ' any loss subtraction, and they zero the long-term column.
                Case "STCG111A @ 15% (Specify)", "Pass Through Income in the nature of STCG @ 15%"
                    blnLongTerm = False
                    dblCapitalGain = dblSalePriceFull - dblCostForGain - dblImprovement - dblExpenditures
                    sprCapitalGain_Sheet1.Cells(intRow, ColPos.CapitalGain).Value = dblCapitalGain
                    dblTotalGain = dblCapitalGain * dblGain
                    sprCapitalGain_Sheet1.Cells(intRow, ColPos.Total).Value = Math.Round(dblTotalGain, intRSF)
                    sprCapitalGain_Sheet1.Cells(intRow, ColPos.Brought_Forward_Loss_Set_off).Value = 0
                    sprCapitalGain_Sheet1.Cells(intRow, ColPos.Short_Term_Transfer).Value = Math.Round(dblTotalGain, intRSF)
                    sprCapitalGain_Sheet1.Cells(intRow, ColPos.Type).Text = "STCG"
                    sprCapitalGain_Sheet1.Cells(intRow, ColPos.IndexCostAcquisition).Value = 0
                    sprCapitalGain_Sheet1.Cells(intRow, ColPos.IndexCostAcquisition).Tag = ""

                ' Same computation as the 15% case; only the matched label differs.
                Case "Pass Through Income in the nature of STCG @ 30%"
                    blnLongTerm = False
                    dblCapitalGain = dblSalePriceFull - dblCostForGain - dblImprovement - dblExpenditures
                    sprCapitalGain_Sheet1.Cells(intRow, ColPos.CapitalGain).Value = dblCapitalGain
                    dblTotalGain = dblCapitalGain * dblGain
                    sprCapitalGain_Sheet1.Cells(intRow, ColPos.Total).Value = Math.Round(dblTotalGain, intRSF)
                    sprCapitalGain_Sheet1.Cells(intRow, ColPos.Brought_Forward_Loss_Set_off).Value = 0
                    sprCapitalGain_Sheet1.Cells(intRow, ColPos.Short_Term_Transfer).Value = Math.Round(dblTotalGain, intRSF)
                    sprCapitalGain_Sheet1.Cells(intRow, ColPos.Type).Text = "STCG"
                    sprCapitalGain_Sheet1.Cells(intRow, ColPos.IndexCostAcquisition).Value = 0
                    sprCapitalGain_Sheet1.Cells(intRow, ColPos.IndexCostAcquisition).Tag = ""

                ' Like the other short-term cases, but it also resets DaysHeld by writing -1 as
                ' the value and then 0 as the text.
                Case "STCG @ Applicable Rate (Specify)", "Pass Through Income in the nature of STCG @ applicable rates"
                    blnLongTerm = False
                    dblCapitalGain = dblSalePriceFull - dblCostForGain - dblImprovement - dblExpenditures
                    sprCapitalGain_Sheet1.Cells(intRow, ColPos.CapitalGain).Value = dblCapitalGain
                    dblTotalGain = dblCapitalGain * dblGain
                    sprCapitalGain_Sheet1.Cells(intRow, ColPos.Total).Value = Math.Round(dblTotalGain, intRSF)
                    sprCapitalGain_Sheet1.Cells(intRow, ColPos.Brought_Forward_Loss_Set_off).Value = 0
                    sprCapitalGain_Sheet1.Cells(intRow, ColPos.Short_Term_Transfer).Value = Math.Round(dblTotalGain, intRSF)
                    sprCapitalGain_Sheet1.Cells(intRow, ColPos.Type).Text = "STCG"
                    sprCapitalGain_Sheet1.Cells(intRow, ColPos.DaysHeld).Value = -1
                    sprCapitalGain_Sheet1.Cells(intRow, ColPos.DaysHeld).Text = 0
                    sprCapitalGain_Sheet1.Cells(intRow, ColPos.IndexCostAcquisition).Tag = ""
                    sprCapitalGain_Sheet1.Cells(intRow, ColPos.IndexCostAcquisition).Value = 0

                ' Same computation as the other short-term fixed-rate cases.
                Case "STCG @ 30% on Securities sold by FII (Foreign Institutional Investor)"
                    blnLongTerm = False
                    dblCapitalGain = dblSalePriceFull - dblCostForGain - dblImprovement - dblExpenditures
                    sprCapitalGain_Sheet1.Cells(intRow, ColPos.CapitalGain).Value = dblCapitalGain
                    dblTotalGain = dblCapitalGain * dblGain
                    sprCapitalGain_Sheet1.Cells(intRow, ColPos.Total).Value = Math.Round(dblTotalGain, intRSF)
                    sprCapitalGain_Sheet1.Cells(intRow, ColPos.Brought_Forward_Loss_Set_off).Value = 0
                    sprCapitalGain_Sheet1.Cells(intRow, ColPos.Short_Term_Transfer).Value = Math.Round(dblTotalGain, intRSF)
                    sprCapitalGain_Sheet1.Cells(intRow, ColPos.Type).Text = "STCG"
                    sprCapitalGain_Sheet1.Cells(intRow, ColPos.IndexCostAcquisition).Value = 0
                    sprCapitalGain_Sheet1.Cells(intRow, ColPos.IndexCostAcquisition).Tag = ""
                Case Else
                    ' The generic path reruns only when the edited column is one of its inputs.
                    ' Edits to any other column leave the row's computed cells as they were.
                    If (IntCol = ColPos.AssetType Or IntCol = ColPos.STTPaid Or IntCol = ColPos.NoofUnIts Or IntCol = ColPos.SalePriceUnits Or IntCol = ColPos.FMV31Jan18Units Or IntCol = ColPos.Value Or IntCol = ColPos.StampDutyValue Or IntCol = ColPos.TransferDt Or IntCol = ColPos.ValueAsOn31Jan2018 Or IntCol = ColPos.TotCostAcquisition Or IntCol = ColPos.CostOfAcquisition Or IntCol = ColPos.PurchaseDt Or IntCol = ColPos.FMV31Jan18AMT Or IntCol = ColPos.OthDedSec Or IntCol = ColPos.PctOwnership) Then
                        intRoundOff = 0
                        ' blnLongTerm starts False, so any type whose test is not met, or cannot
                        ' run, stays short-term.
                        blnLongTerm = False
                        'Check for holding period
                        Select Case strAssetType
                            Case "Zero Coupon Bonds / Mutual Fund Not listed / Asset Without Indexation", "Listed Securities/Units", "Other Securities", "Bonus Issue on Listed Shares", "Right Entitlement", "Zero Coupon Bonds", "Listed Shares and Securities", "Units of UTI or Equity Oriented Mutual Fund", "Transation in Foreign Currency on a Recognised Stock Exchange", "Redemption of Sovereign Gold Bond", "Transfer of Sovereign Gold Bond"
                                ' The twelve-month test works on calendar parts. Bought 15/03/2020
                                ' and sold 15/03/2021 gives a year gap of 1, equal months and day
                                ' 15 >= 15, so the row is long-term; sold 14/03/2021 it stays
                                ' short-term.
                                If (Year(dtTransfer) - Year(dtAcquisition)) > 1 Then
                                    blnLongTerm = True
                                ElseIf (Year(dtTransfer) - Year(dtAcquisition)) = 1 Then
                                    If Month(dtTransfer) > Month(dtAcquisition) Then
                                        blnLongTerm = True
                                    ElseIf Month(dtTransfer) = Month(dtAcquisition) Then
                                        If dtTransfer.Day >= dtAcquisition.Day Then
                                            blnLongTerm = True
                                        End If
                                    End If
                                End If

                            ' Three thresholds are tried in order. Unlisted and bonus-unlisted
                            ' shares need 24 months when strAY is 2017-18 or later. Otherwise 36
                            ' months apply when the transfer is on or after 10/07/2014, and 12
                            ' months before that. Debt fund units never take the 24-month path.
                            Case "Unlisted Shares and Securities", "Units of Debts Oriented Mutual Fund", "Bonus Issue on Unlisted Shares"
                                ' Without a valid transfer date, none of these tests run and the
                                ' row stays short-term.
                                If IsDate(sprCapitalGain_Sheet1.Cells(intRow, ColPos.TransferDt).Text) Then
                                    If BriteRexMain.strAY >= "2017-18" And (strAssetType = "Unlisted Shares and Securities" Or strAssetType = "Bonus Issue on Unlisted Shares") Then
                                        If (Year(dtTransfer) - Year(dtAcquisition)) > 2 Then
                                            blnLongTerm = True
                                        ElseIf (Year(dtTransfer) - Year(dtAcquisition)) = 2 Then
                                            If Month(dtTransfer) > Month(dtAcquisition) Then
                                                blnLongTerm = True
                                            ElseIf Month(dtTransfer) = Month(dtAcquisition) Then
                                                If dtTransfer.Day >= dtAcquisition.Day Then
                                                    blnLongTerm = True
                                                End If
                                            End If
                                        End If
                                    ElseIf CDate(sprCapitalGain_Sheet1.Cells(intRow, ColPos.TransferDt).Text) >= "10/07/2014" Then
                                        If (Year(dtTransfer) - Year(dtAcquisition)) > 3 Then
                                            blnLongTerm = True
                                        ElseIf (Year(dtTransfer) - Year(dtAcquisition)) = 3 Then
                                            If Month(dtTransfer) > Month(dtAcquisition) Then
                                                blnLongTerm = True
                                            ElseIf Month(dtTransfer) = Month(dtAcquisition) Then
                                                If dtTransfer.Day >= dtAcquisition.Day Then
                                                    blnLongTerm = True
                                                End If
                                            End If
                                        End If

                                    Else
                                        If (Year(dtTransfer) - Year(dtAcquisition)) > 1 Then
                                            blnLongTerm = True
                                        ElseIf (Year(dtTransfer) - Year(dtAcquisition)) = 1 Then
                                            If Month(dtTransfer) > Month(dtAcquisition) Then
                                                blnLongTerm = True
                                            ElseIf Month(dtTransfer) = Month(dtAcquisition) Then
                                                If dtTransfer.Day >= dtAcquisition.Day Then
                                                    blnLongTerm = True
                                                End If
                                            End If
                                        End If

                                    End If
                                End If
                            ' Depreciable assets are short-term in this branch whatever their
                            ' dates.
                            Case "Depreciable Asset"
                                blnLongTerm = False
                            Case "LTCG bonds or debenture(other than capital indexed bond issued by Government)"
                                blnLongTerm = True
                            ' These types count as long-term only when no purchase date is
                            ' entered. With a date they are short-term, however long they were
                            ' held.
                            Case "Goodwill", "Trade mark or Brand Name", "Rights or Permits"
                                If Not IsDate(sprCapitalGain_Sheet1.Cells(intRow, ColPos.PurchaseDt).Text) Then
                                    blnLongTerm = True
                                Else
                                    blnLongTerm = False
                                End If
                            Case "Agricultural Land", "Land", "Plot", "Residential Property", "Building", "Shop"
                                ' Case Is >= compares strAY as a string, so "2018-19" and later
                                ' use 24 months and earlier years use 36 months.
                                Select Case BriteRexMain.strAY
                                    Case Is >= "2018-19"
                                        If (Year(dtTransfer) - Year(dtAcquisition)) > 2 Then
                                            blnLongTerm = True
                                        ElseIf (Year(dtTransfer) - Year(dtAcquisition)) = 2 Then
                                            If Month(dtTransfer) > Month(dtAcquisition) Then
                                                blnLongTerm = True
                                            ElseIf Month(dtTransfer) = Month(dtAcquisition) Then
                                                If dtTransfer.Day >= dtAcquisition.Day Then
                                                    blnLongTerm = True
                                                End If
                                            End If
                                        End If
                                    Case Else
                                        If (Year(dtTransfer) - Year(dtAcquisition)) > 3 Then
                                            blnLongTerm = True
                                        ElseIf (Year(dtTransfer) - Year(dtAcquisition)) = 3 Then
                                            If Month(dtTransfer) > Month(dtAcquisition) Then
                                                blnLongTerm = True
                                            ElseIf Month(dtTransfer) = Month(dtAcquisition) Then
                                                If dtTransfer.Day >= dtAcquisition.Day Then
                                                    blnLongTerm = True
                                                End If
                                            End If
                                        End If
                                End Select
                            ' Uses the same 24/36-month split by strAY as land and buildings.
                            Case "Convert to Stock in Trade"
                                Select Case BriteRexMain.strAY
                                    Case Is >= "2018-19"
                                        If (Year(dtTransfer) - Year(dtAcquisition)) > 2 Then
                                            blnLongTerm = True
                                        ElseIf (Year(dtTransfer) - Year(dtAcquisition)) = 2 Then
                                            If Month(dtTransfer) > Month(dtAcquisition) Then
                                                blnLongTerm = True
                                            ElseIf Month(dtTransfer) = Month(dtAcquisition) Then
                                                If dtTransfer.Day >= dtAcquisition.Day Then
                                                    blnLongTerm = True
                                                End If
                                            End If
                                        End If
                                    Case Else
                                        If (Year(dtTransfer) - Year(dtAcquisition)) > 3 Then
                                            blnLongTerm = True
                                        ElseIf (Year(dtTransfer) - Year(dtAcquisition)) = 3 Then
                                            If Month(dtTransfer) > Month(dtAcquisition) Then
                                                blnLongTerm = True
                                            ElseIf Month(dtTransfer) = Month(dtAcquisition) Then
                                                If dtTransfer.Day >= dtAcquisition.Day Then
                                                    blnLongTerm = True
                                                End If
                                            End If
                                        End If
                                End Select
                            ' Types not matched above need 36 months.
                            Case Else
                                If (Year(dtTransfer) - Year(dtAcquisition)) > 3 Then
                                    blnLongTerm = True
                                ElseIf (Year(dtTransfer) - Year(dtAcquisition)) = 3 Then
                                    If Month(dtTransfer) > Month(dtAcquisition) Then
                                        blnLongTerm = True
                                    ElseIf Month(dtTransfer) = Month(dtAcquisition) Then
                                        If dtTransfer.Day >= dtAcquisition.Day Then
                                            blnLongTerm = True
                                        End If
                                    End If
                                End If

                        End Select
                        ' Tags and dblIndex are reset so that values from an earlier run on this
                        ' row do not survive when the branches below leave them unset.
                        sprCapitalGain_Sheet1.Cells(intRow, ColPos.IndexCostAcquisition).Tag = ""
                        sprCapitalGain_Sheet1.Cells(intRow, ColPos.CostOfAcquisition).Tag = ""
                        dblIndex = 0
                        If blnLongTerm = True Then
                            ' Grandfathering applies from 2019-20 to listed equity with STTPaid at
                            ' -1. The deductible cost becomes the larger of the actual cost and a
                            ' 31 Jan 2018 value capped at the sale value.
                            If BriteRexMain.strAY >= "2019-20" And Val(sprCapitalGain_Sheet1.Cells(intRow, ColPos.STTPaid).Value) = -1 And (strAssetType = "Listed Shares and Securities" Or strAssetType = "Units of UTI or Equity Oriented Mutual Fund" Or strAssetType = "Listed Securities/Units") Then
                                Dim dblAcquisitionCost As Double = Val(sprCapitalGain_Sheet1.Cells(intRow, ColPos.ValueAsOn31Jan2018).Value)
                                Dim dblTransferCost As Double = dblSalePriceFull
                                If BriteRexMain.strAY >= "2020-21" Then
                                    If IsDate(sprCapitalGain_Sheet1.Cells(intRow, ColPos.PurchaseDt).Text) Then
                                        ' For purchases up to 01/02/2018, the 31 Jan 2018 figure
                                        ' is capped at the sale value. With cost 100, a 31 Jan
                                        ' value of 150 and a sale of 130, FMV31Jan18AMT becomes
                                        ' 130, the deductible cost is 130, and the gain is 0.
                                        If CDate(sprCapitalGain_Sheet1.Cells(intRow, ColPos.PurchaseDt).Text) <= "01/02/2018" Then
                                            If Val(sprCapitalGain_Sheet1.Cells(intRow, ColPos.Value).Value) < Val(sprCapitalGain_Sheet1.Cells(intRow, ColPos.ValueAsOn31Jan2018).Value) Then
                                                sprCapitalGain_Sheet1.Cells(intRow, ColPos.FMV31Jan18AMT).Value = Val(sprCapitalGain_Sheet1.Cells(intRow, ColPos.Value).Value)
                                            Else
                                                sprCapitalGain_Sheet1.Cells(intRow, ColPos.FMV31Jan18AMT).Value = Val(sprCapitalGain_Sheet1.Cells(intRow, ColPos.ValueAsOn31Jan2018).Value)
                                            End If
                                        Else
                                            ' For later purchases the 31 Jan 2018 figures are
                                            ' cleared, so the comparison below keeps the plain
                                            ' cost.
                                            sprCapitalGain_Sheet1.Cells(intRow, ColPos.FMV31Jan18AMT).Value = 0
                                            sprCapitalGain_Sheet1.Cells(intRow, ColPos.FMV31Jan18Units).Value = 0
                                            dblIndex = dblCostOfAcquisition
                                        End If
                                    Else
                                        sprCapitalGain_Sheet1.Cells(intRow, ColPos.FMV31Jan18AMT).Value = 0
                                    End If

                                    ' The larger of CostOfAcquisition and FMV31Jan18AMT becomes
                                    ' dblIndex. Rounded to whole units, it is also the cost used
                                    ' for the gain.
                                    If Val(sprCapitalGain_Sheet1.Cells(intRow, ColPos.CostOfAcquisition).Value) > Val(sprCapitalGain_Sheet1.Cells(intRow, ColPos.FMV31Jan18AMT).Value) Then
                                        dblIndex = Val(sprCapitalGain_Sheet1.Cells(intRow, ColPos.CostOfAcquisition).Value)
                                    Else
                                        dblIndex = Val(sprCapitalGain_Sheet1.Cells(intRow, ColPos.FMV31Jan18AMT).Value)
                                    End If
                                    dblCostForGain = Math.Round(dblIndex)

                                Else
                                    ' Before 2020-21 the same cap is applied inline. The 31 Jan
                                    ' 2018 value is used only if it does not exceed the sale
                                    ' value, then the larger of that and the actual cost is taken.
                                    ' Cost 100, a 31 Jan value of 150 and a sale of 200 give 150.
                                    If dblAcquisitionCost <= dblSalePriceFull Then
                                        dblTransferCost = dblAcquisitionCost
                                    End If

                                    If dblTransferCost >= dblCostOfAcquisition Then
                                        dblIndex = dblTransferCost
                                    Else
                                        dblIndex = dblCostOfAcquisition
                                    End If
                                    dblCostForGain = dblIndex
                                    sprCapitalGain_Sheet1.Cells(intRow, ColPos.TotCostAcquisition).Value = dblIndex
                                End If
                            End If
                            ' These types skip indexation. The gain uses dblCostForGain as it
                            ' stands, including any grandfathered cost.
                            If strAssetType = "Zero Coupon Bonds / Mutual Fund Not listed / Asset Without Indexation" Or strAssetType = "Zero Coupon Bonds" Or strAssetType = "Units of UTI or Equity Oriented Mutual Fund" Or strAssetType = "Slump Sale" Or strAssetType = "Foreign Exchange Assets" Or strAssetType = "Transation in Foreign Currency on a Recognised Stock Exchange" Or strAssetType = "Listed Shares and Securities" Or strAssetType = "Listed Securities/Units" Then
                                dblCapitalGain = dblSalePriceFull - dblCostForGain - dblImprovement - dblExpenditures
                                sprCapitalGain_Sheet1.Cells(intRow, ColPos.CapitalGain).Value = dblCapitalGain
                                dblIndexedCostofAcq = 0
                                sprCapitalGain_Sheet1.Cells(intRow, ColPos.IndexCostAcquisition).Value = 0
                            ElseIf strAssetType = "LTCG bonds or debenture(other than capital indexed bond issued by Government)" Then
                                dblCapitalGain = dblSalePriceFull - dblCostForGain - dblImprovement - dblExpenditures
                                sprCapitalGain_Sheet1.Cells(intRow, ColPos.CapitalGain).Value = dblCapitalGain
                                dblIndexedCostofAcq = 0
                                sprCapitalGain_Sheet1.Cells(intRow, ColPos.IndexCostAcquisition).Value = 0
                            ElseIf strAssetType = "Virtual Digital Asset" Or strAssetType = "Virtual Digital Asset (Business/Profession)" Then
                                dblCapitalGain = dblSalePriceFull - dblCostForGain
                                If dblCapitalGain < 0 Then dblCapitalGain = 0
                                sprCapitalGain_Sheet1.Cells(intRow, ColPos.CapitalGain).Value = dblCapitalGain
                                dblIndexedCostofAcq = 0
                                sprCapitalGain_Sheet1.Cells(intRow, ColPos.IndexCostAcquisition).Value = 0
                            Else
                                ' Indexation looks up cost-index values for the financial years of
                                ' both dates. It stores them in form-level fields, not locals.
                                intPurchaseIndex = SearchCostIndex(BriteRexMain.FYOfDate(dtAcquisition))
                                intSaleIndex = SearchCostIndex(BriteRexMain.FYOfDate(dtTransfer))

                                If intPurchaseIndex > 0 Then
                                    ' Indexed cost = cost / purchase index * sale index, rounded,
                                    ' so 100,000 with indices 100 and 300 gives 300,000, and the
                                    ' tag records "300 / 100". If the purchase index is not above
                                    ' zero, the indexed cost stays 0 and no cost is subtracted.
                                    dblIndexedCostofAcq = Math.Round(dblCostForGain / intPurchaseIndex * intSaleIndex)
                                    sprCapitalGain_Sheet1.Cells(intRow, ColPos.IndexCostAcquisition).Tag = intSaleIndex.ToString + " / " + intPurchaseIndex.ToString
                                End If
                                sprCapitalGain_Sheet1.Cells(intRow, ColPos.IndexCostAcquisition).Value = dblIndexedCostofAcq

                                ' The consideration is the larger of the sale value and the
                                ' adjusted stamp-duty value. A sale of 1,000,000 against a kept
                                ' stamp value of 1,150,000 uses 1,150,000.
                                dblCapitalGain = IIf(dblSalePriceFull > dblLessTDSSold, dblSalePriceFull, dblLessTDSSold) - dblIndexedCostofAcq - dblImprovement - dblExpenditures
                                sprCapitalGain_Sheet1.Cells(intRow, ColPos.CapitalGain).Value = dblCapitalGain
                            End If
                            ' Listed equity with a positive gain, transferred on or after
                            ' 01/04/2018, is recomputed without indexation. This formula subtracts
                            ' cost and improvement but not transfer expenses, and it puts a note
                            ' on the CapitalGain cell.
                            If (strAssetType = "Listed Securities/Units" Or strAssetType = "Units of UTI or Equity Oriented Mutual Fund" Or strAssetType = "Listed Shares and Securities") And dblCapitalGain > 0 And dtTransfer >= "01/04/2018" Then
                                dblCapitalGain = dblSalePriceFull - dblCostForGain - dblImprovement
                                sprCapitalGain_Sheet1.Cells(intRow, ColPos.CapitalGain).Value = dblCapitalGain
                                dblIndexedCostofAcq = 0
                                sprCapitalGain_Sheet1.Cells(intRow, ColPos.CapitalGain).Note = "LTCG computed without indexation of cost, the rate of income tax will be 10% under proviso to sec. 112A"

                            Else
                                sprCapitalGain_Sheet1.Cells(intRow, ColPos.IndexCostAcquisition).Note = ""
                                sprCapitalGain_Sheet1.Cells(intRow, ColPos.CapitalGain).Note = ""
                            End If

                        Else
                            ' Short-term rows deduct plain cost from the larger of the sale value
                            ' and the stamp-duty value.
                            dblCapitalGain = IIf(dblSalePriceFull > dblLessTDSSold, dblSalePriceFull, dblLessTDSSold) - dblCostForGain - dblImprovement - dblExpenditures
                            sprCapitalGain_Sheet1.Cells(intRow, ColPos.CapitalGain).Value = dblCapitalGain
                            dblIndexedCostofAcq = 0

                            sprCapitalGain_Sheet1.Cells(intRow, ColPos.IndexCostAcquisition).Value = 0
                        End If

                        If blnLongTerm = False Then
                            ' When short-term, virtual digital assets get the same floored
                            ' cost-only formula, which overrides the result just written.
                            If strAssetType = "Virtual Digital Asset" Or strAssetType = "Virtual Digital Asset (Business/Profession)" Then
                                dblCapitalGain = dblSalePriceFull - dblCostForGain
                                If dblCapitalGain < 0 Then dblCapitalGain = 0
                                sprCapitalGain_Sheet1.Cells(intRow, ColPos.CapitalGain).Value = dblCapitalGain
                                dblIndexedCostofAcq = 0
                                sprCapitalGain_Sheet1.Cells(intRow, ColPos.IndexCostAcquisition).Value = 0
                            End If
                        End If
                        ' The ownership factor is applied and the result is rounded to whole units
                        ' before the long/short split.
                        dblTotalGain = Math.Round(dblCapitalGain * dblGain)
                        sprCapitalGain_Sheet1.Cells(intRow, ColPos.Total).Value = Math.Round(dblTotalGain, intRSF)

                        If blnLongTerm = True Then
                            If dblTotalGain > 0 Then
                                dblLongTermGain = dblTotalGain - dblSetOffLoss - dblUnAbsLoss
                            Else
                                dblLongTermGain = dblTotalGain - dblUnAbsLoss
                            End If
                            ' For rows with STTPaid at -1, foreign-currency transactions on a
                            ' recognised exchange, or Sovereign Gold Bond redemptions by an
                            ' Individual, a strAY up to 2018-19 zeroes the long-term gain and
                            ' clears DaysHeld.
                            If (Val(sprCapitalGain_Sheet1.Cells(intRow, ColPos.STTPaid).Value) = -1 Or strAssetType = "Transation in Foreign Currency on a Recognised Stock Exchange" Or (strAssetType = "Redemption of Sovereign Gold Bond" And BriteRexMain.strAssesseeStatus = "Individual")) Then
                                If (BriteRexMain.strAY <= "2018-19") Then
                                    dblLongTermGain = 0
                                    sprCapitalGain_Sheet1.Cells(intRow, ColPos.DaysHeld).Value = ""
                                End If
                            End If
                            sprCapitalGain_Sheet1.Cells(intRow, ColPos.Brought_Forward_Loss_Set_off).Value = Math.Round(dblLongTermGain, intRSF)
                            dblShortTerm = 0
                            sprCapitalGain_Sheet1.Cells(intRow, ColPos.Short_Term_Transfer).Value = 0
                        Else
                            ' Short-term rows use the same positive/non-positive subtraction rule,
                            ' and they zero the long-term column.
                            If dblTotalGain > 0 Then
                                dblShortTerm = dblTotalGain - dblSetOffLoss - dblUnAbsLoss
                            Else
                                dblShortTerm = dblTotalGain - dblUnAbsLoss
                            End If
                            sprCapitalGain_Sheet1.Cells(intRow, ColPos.Short_Term_Transfer).Value = dblShortTerm
                            dblLongTermGain = 0
                            sprCapitalGain_Sheet1.Cells(intRow, ColPos.Brought_Forward_Loss_Set_off).Value = 0
                        End If

                        ' TransferAmt is left open for entry only when the total is positive. A
                        ' zero or negative total locks it behind a red button.
                        If dblTotalGain > 0 Then
                            Select Case strAssetType
                                ' For these property-like types the cell stays editable and keeps
                                ' its current cell type.
                                Case "Residential Property", "Land", "Plot", "Shop", "Jewellery", "Goodwill", "Trade mark or Brand Name", "Rights or Permits", "Slump Sale"
                                    sprCapitalGain_Sheet1.Cells(intRow, ColPos.TransferAmt).Locked = False

                                    If blnLongTerm = False And strAssetType = "Depreciable Asset" Then
                                        objButtonCell2.Text = "........"
                                        objButtonCell2.TextColor = Drawing.Color.Red
                                        sprCapitalGain_Sheet1.Cells(intRow, ColPos.TransferAmt).CellType = objButtonCell2
                                        sprCapitalGain_Sheet1.Cells(intRow, ColPos.TransferAmt).Locked = True
                                    End If
                                Case Else
                                    ' Other types get a black button while OtherDeductionLTCG is
                                    ' zero, and are unlocked either way.
                                    If Val(sprCapitalGain_Sheet1.Cells(intRow, ColPos.OtherDeductionLTCG).Value) = 0 Then
                                        objButtonCell2.Text = "........"
                                        objButtonCell2.TextColor = Drawing.Color.Black
                                        sprCapitalGain_Sheet1.Cells(intRow, ColPos.TransferAmt).CellType = objButtonCell2
                                    End If
                                    sprCapitalGain_Sheet1.Cells(intRow, ColPos.TransferAmt).Locked = False
                            End Select
                        Else
                            objButtonCell2.Text = "........"
                            objButtonCell2.TextColor = Drawing.Color.Red
                            sprCapitalGain_Sheet1.Cells(intRow, ColPos.TransferAmt).CellType = objButtonCell2
                            sprCapitalGain_Sheet1.Cells(intRow, ColPos.TransferAmt).Locked = True
                            sprCapitalGain_Sheet1.Cells(intRow, ColPos.TransferAmt).ForeColor = Drawing.Color.Red

                        End If

                        ' Purchases on or after 01/02/2018 clear TotCostAcquisition and
                        ' FMV31Jan18AMT. Earlier ones store dblIndex, which is 0 unless the
                        ' grandfathering branch set it.
                        If IsDate(sprCapitalGain_Sheet1.Cells(intRow, ColPos.PurchaseDt).Text) Then
                            If CDate(sprCapitalGain_Sheet1.Cells(intRow, ColPos.PurchaseDt).Text) >= "01/02/2018" Then
                                sprCapitalGain_Sheet1.Cells(intRow, ColPos.TotCostAcquisition).Value = 0
                                sprCapitalGain_Sheet1.Cells(intRow, ColPos.FMV31Jan18AMT).Value = 0
                            Else
                                sprCapitalGain_Sheet1.Cells(intRow, ColPos.TotCostAcquisition).Value = dblIndex
                            End If
                        End If

                        ' Type is written last from the final blnLongTerm, which also stays in the
                        ' form-level field after this method returns.
                        If blnLongTerm = True Then
                            sprCapitalGain_Sheet1.Cells(intRow, ColPos.Type).Text = "LTCG"
                        Else
                            sprCapitalGain_Sheet1.Cells(intRow, ColPos.Type).Text = "STCG"
                        End If
                    End If
            End Select
        End If

        ' The three refresh calls run in this order after every row change that gets this far.
        ' They are skipped while blnImportExcel or blnfillfromAIS is True.
        If blnImportExcel <> True And blnfillfromAIS <> True Then
            Call CalculateCapitalGainBreakUp()
            Call CalculateTotal()
            Call CGInterHeadSetoff()
        End If

    End Sub

End Class
