' Loads one assessee's capital-gain data for the current assessment year from several tables and
' spreads it over the form's spreadsheet grids that make up the capital gains schedule.
' FillScheduleCG walks the capitalGain rows in RowId order and scales each row's amounts by its
' ownership share. It then routes the row by CGType and AssetType: land and buildings get a column
' of their own in the STCG or LTCG land grid, together with their buyers and exemptions;
' per-security rows go to the 112A or 115AD grid; every other row is summed into totals written to
' fixed cells of sprSTCG and sprLTCG. Installment breakups, per-section deduction grids and deemed
' gains follow, and the grids' Change handlers run last so their recalculations see the loaded
' values. The Non-Resident status in cboResStatus picks different grids and cell rows throughout.
Imports System.Data.OleDb
Imports Microsoft.Office.Interop
Imports VB = Microsoft.VisualBasic
Imports System.Data
Imports MySql.Data.MySqlClient
Imports DITWSGalreRen
Imports OpenQA.Selenium
Imports System.Windows.Automation
Imports WebDriver
Imports OpenQA.Selenium.PhantomJS
Imports FileHelpers
Imports Syncfusion.DocIO.DLS
Imports Syncfusion.DocIO
Imports Syncfusion.DocIO.Rendering
Imports Microsoft.mshtml


Partial Public Class frmITR2_19
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Only fills grids and the form-level deduction tables from stored rows; the database is read
    ''' here and never written. Its column and row counters all start from the grids' current
    ''' contents or from zero, so the grids are expected to be in their freshly prepared state
    ''' before the call.
    ''' </summary>
    Private Sub FillScheduleCG()
        ' Any runtime error anywhere below jumps to err_Handler, which reports and logs it and
        ' then leaves through Outsec1. Grids filled before the failing step keep their values, so
        ' a failure can leave a partly filled schedule on screen.
        On Error GoTo err_Handler
        ' Holds the row's ShareOfAsset; when it is above zero the sale, valuation, cost, index
        ' cost, transfer and improvement amounts are multiplied by it before rounding, and when it
        ' is zero or negative the stored amounts are used as they are.
        Dim TotalCapitalGainShare As Double
        ' Holds the row's CapitalGainShares value, which only the depreciable-asset case reads.
        Dim TotalCapitalGain115 As Double
        ' The per-row amounts from here down to TotalInvestment20 are recomputed for every
        ' capitalGain row, so they never carry values from one asset to the next.
        Dim TotalSalePrice20 As Double
        Dim TotalValuationForStamp20 As Double
        Dim TotalPurchasePrice20 As Double
        Dim TotalPurchasePriceIndex As Double
        Dim TotalImprovement As Double
        Dim TotalTransferExpences As Double
        Dim TotalInvestment20 As Double
        Dim TotalFMV As Double
        Dim TotalCoa As Double
        Dim TotalCapitalGain10Set As Double
        ' Running totals for STCG rows of the listed types taxed at 15; they end up in column 4 of
        ' sprSTCG under the "111A (For Others)" heading.
        Dim TotalCapitalGain115AB As Double
        Dim TotalPurchasePrice115AB As Double
        Dim TotalImprovement115AB As Double
        Dim TotalTransferExpences115AB As Double
        ' Totals for STCG rows that are neither land, depreciable nor 111A; the sale and valuation
        ' pair keeps a running greater-of total, as traced where it is built.
        Dim TotalSaleListSTCG As Double
        Dim TotalSaleOtherSTCG As Double
        Dim TotalValOtherSTCG As Double
        Dim TotalPurchPriceOtherSTCG As Double
        Dim TotalImproveOtherSTCG As Double
        Dim TotalExpensOtherSTCG As Double
        Dim TotalInvestOtherSTCG As Double
        ' Totals for long-term rows taxed at 10 percent outside the per-security grids; the
        ' residency status later decides which sprLTCG rows receive them, and only non-residents
        ' get the unlisted sale figure.
        Dim ltcg112AListed As Double
        Dim ltcg112AUnllist As Double
        Dim ltcg112AUnllistTr As Double
        Dim ltcg112Acapital As Double
        Dim ltcg112AImp As Double
        Dim ltcg112ATransfer As Double
        ' Totals for per-security rows collected only when MultipalExemptionFlag is "True"; after
        ' they are written, three of them are reset and reused as exemption accumulators by
        ' section.
        Dim TotalInvestment10set As Double
        Dim TotalSalePrice112A As Double
        Dim TotalPurchasePrice1125 As Double
        Dim Total112AFMV As Double
        Dim TotalImprovement112A As Double
        Dim TotalTransferExpences112A As Double
        Dim Total112ACoa As Double
        ' Sum of TotalInvestment for every per-security row, whatever the flag; a positive value
        ' triggers the 54EE, 54F and other exemption rows built after the loop.
        Dim TotalInvestmentUTI As Double
        ' General LTCG totals fed by indexed non-land rows, the manual 20 percent types and the
        ' remaining long-term rows; they are written to sprLTCG rows 78 to 89.
        Dim TotalSalePriceLTCG As Double
        Dim TotalSaleListLTCG As Double
        Dim TotalValuationStampLTCG As Double
        Dim TotalPurchasePriceIndexLTCG As Double
        Dim TotalImprovementLTCG As Double
        Dim TotalExpensesLTCG As Double
        Dim TotalInvestLTCG As Double
        Dim LTBondSalePrice As Double
        Dim LTBondValuation As Double
        Dim LTBondPurchasePrice As Double
        Dim LTBondImprovement As Double
        Dim LTBondTransfer As Double
        Dim LTVOtherInvestment As Double
        ' Deemed long-term gains whose section is not listed in sprDeduct7, summed into one cell
        ' of sprLTCG.
        Dim TotalLTCgDeduc As Double
        ' Deemed short-term gains whose section is not listed in sprSTCG1, summed into one cell of
        ' sprSTCG.
        Dim TotalSTVOtherInvestment As Double
        Dim tmpAssetTYP As String
        Dim tmpAyType As String
        ' Declared as a String but assigned numeric Val results; the later comparisons with 15 and
        ' 20 rely on Visual Basic's implicit conversion between the text and the number.
        Dim tmpTaxRate As String = 0
        ' One row index serves both sprCG115AD and sprCG112A. Residency does not change during the
        ' call, so in practice only one of the two grids advances it.
        Dim RowNo115AD As Int16 = 0
        Dim AssetNo As String = ""
        Dim DeemedLTCG As String = ""
        ' str2xNo and str2xNo10 collect the 1-based positions (m + 1) of assets that have an
        ' investment, joined by commas, e.g. rows 0 and 3 give "1,4". They are later used in
        ' DataTable.Select filters of the form "AssetNo in (1,4)".
        Dim str2xNo As String = ""
        Dim str2xNo10 As String = ""
        Dim DeductionToAY As String = ""
        Dim ScheduleLTCG_Sett As String = ""
        ' Next free row in the STCG and LTCG buyer grids; each is re-read from the grid's
        ' non-empty row count before an asset's buyers are written.
        Dim buyerrowno As Int16
        Dim ltcgbuyerrowno As Int16
        ' Column cursors in the STCG and LTCG land grids; every land asset takes one column,
        ' starting at column 4.
        Dim LandRow As Int16
        Dim LTCGLandRow As Int16
        ' Row cursors for the deemed-gain grids and the per-section deduction grids; being Int16
        ' locals they start at 0.
        Dim DeductionRow As Int16
        Dim DeductionRowSTCG As Int16
        Dim Deduction54 As Int16
        Dim Deduction54B As Int16
        Dim Deduction54EC As Int16
        Dim Deduction54EE As Int16
        Dim Deduction54F As Int16
        Dim Deduction54GB As Int16
        Dim Deduction115F As Int16
        Dim DTAARow As Int16
        Dim RDeduc As DataRow

        '----- To Read Land Buyer Details
        Dim RsBuyer As DataTable
        ' Reused in turn for capitalGain, CGInstallmentBreakup and CGDeemed rows, so each later
        ' query replaces the earlier table.
        Dim RsCapital As New DataTable
        ' Receives the rows returned by DataTable.Select calls for buyers and investments of a
        ' single asset, or of a list of assets.
        Dim ColumnDet As DataRow()
        Dim cgInvestment As DataTable
        ' Compared against the text "True" to choose between the aggregated 112A cells and the
        ' per-security grids.
        Dim MultipalExemptionFlag As String

        ' Non-residents get the first CGDTAA row copied into row 0 of sprDeduct8; any further rows
        ' in the result are not read. btnLTCG8_Click is then run as if it had been clicked, even
        ' when no DTAA row was found.
        If cboResStatus.Text = "Non-Resident" Then
            TPITRMod1.strsql = "select * from CGDTAA where AssesseeNo='" + TPITRMod1.intAssesseeNo.ToString + "' and AY='" + TPITRMod1.strAY + "'"
            dt1 = New DataTable
            dt1 = Connect.GetTable(TPITRMod1.strsql)
            DTAARow = 0
            If dt1.Rows.Count > 0 Then
                ' The amount goes through Val, so empty or non-numeric text shows as 0 instead of
                ' raising an error.
                sprDeduct8_Sheet1.Cells(DTAARow, 0).Text = Val(dt1.Rows(0)("DTAAAmount").ToString)
                sprDeduct8_Sheet1.Cells(DTAARow, 1).Text = "B8"
                sprDeduct8_Sheet1.Cells(DTAARow, 2).Text = dt1.Rows(0)("CountryName").ToString
                sprDeduct8_Sheet1.Cells(DTAARow, 3).Text = dt1.Rows(0)("CountryCode").ToString
                sprDeduct8_Sheet1.Cells(DTAARow, 4).Text = dt1.Rows(0)("DTAAArticle").ToString
                sprDeduct8_Sheet1.Cells(DTAARow, 6).Text = dt1.Rows(0)("TRCObtained").ToString
                DTAARow = DTAARow + 1
            End If
            Call btnLTCG8_Click(Nothing, Nothing)
        End If

        ' Buyers are later matched with AssetNo = m + 1, so a CGBuyer AssetNo must equal the
        ' 1-based position of its asset in the RowId-ordered capitalGain result.
        TPITRMod1.strsql = "select * From CGBuyer where AssesseeNo='" + TPITRMod1.intAssesseeNo.ToString + "' and AY='" & TPITRMod1.strAY & "' order by AssetNo"
        RsBuyer = Connect.GetTable(TPITRMod1.strsql)
        ' The RowId ordering fixes those positions; a different order would attach buyers and
        ' investments to the wrong assets.
        TPITRMod1.strsql = "select * from capitalGain where AssesseeNo='" + TPITRMod1.intAssesseeNo.ToString + "' and AY='" + TPITRMod1.strAY + "' order by RowId"
        RsCapital = Connect.GetTable(TPITRMod1.strsql)
        ' CGInvestment rows are matched to assets by the same AssetNo-to-position rule, both per
        ' land asset and through the str2xNo lists.
        TPITRMod1.strsql = "select * from CGInvestment where AssesseeNo='" + TPITRMod1.intAssesseeNo.ToString + "' and AY='" + TPITRMod1.strAY + "'"
        cgInvestment = Connect.GetTable(TPITRMod1.strsql)

        TPITRMod1.strsql = "Select MultipalExemptionFlag From CGOther Where  AssesseeNo = '" & TPITRMod1.intAssesseeNo.ToString & "' and AY = '" & TPITRMod1.strAY & "'"

        ' Read once up front and used both inside the loop and when choosing which summary cells
        ' to write.
        MultipalExemptionFlag = Connect.Getsqlvalue(TPITRMod1.strsql, Nothing).ToString
        ' With no capitalGain rows the loop is skipped, and every summary cell below still
        ' receives its zero total.
        If RsCapital.Rows.Count > 0 Then
            ' Both land grids start at column 4; the buyer and deduction grids store the column
            ' minus 3, so the first land asset shows as asset 1.
            LandRow = 4
            LTCGLandRow = 4
            For m As Int16 = 0 To RsCapital.Rows.Count - 1
                ' Clears the per-row amounts at the start of each pass; purchase price, index
                ' cost, FMV and COA are not cleared here because both branches below always assign
                ' them.
                TotalCapitalGainShare = 0
                TotalCapitalGain115 = 0
                TotalSalePrice20 = 0
                TotalImprovement = 0
                TotalValuationForStamp20 = 0
                TotalTransferExpences = 0
                TotalInvestment20 = 0


                tmpAssetTYP = RsCapital.Rows(m).Item("AssetType").ToString()
                TotalCapitalGainShare = Val(RsCapital.Rows(m).Item("ShareOfAsset").ToString())
                TotalCapitalGain115 = Val(RsCapital.Rows(m).Item("CapitalGainShares").ToString())
                ' Val yields a Double that is kept in the String variable, e.g. "15.00" becomes 15
                ' and then compares equal to 15 later.
                tmpTaxRate = Val(RsCapital.Rows(m).Item("TaxRate").ToString())

                ' Share case: each amount is scaled and then rounded with Math.Round, which rounds
                ' halves to even. For example, SalePrice 1,001 with ShareOfAsset 0.5 gives 500.5,
                ' which rounds to 500.
                If TotalCapitalGainShare > 0 Then
                    TotalSalePrice20 = Math.Round(Val(RsCapital.Rows(m).Item("SalePrice").ToString()) * TotalCapitalGainShare)

                    TotalValuationForStamp20 = Val(Math.Round(Val(RsCapital.Rows(m).Item("ValuationForStamp").ToString()) * TotalCapitalGainShare))
                    ' A stored -1 valuation is shown as 0 in the amounts. The raw field is still
                    ' checked for -1 further down to spot per-security rows. With a share of 0.5,
                    ' the scaled value -0.5 already rounds to 0.
                    If TotalValuationForStamp20 = -1 Then
                        TotalValuationForStamp20 = 0
                    End If
                    ' In the share case the valuation is never below the sale price. For example,
                    ' sale 500,000 and valuation 450,000 give a valuation of 500,000; a cleared -1
                    ' valuation also becomes the sale price.
                    If TotalValuationForStamp20 <= TotalSalePrice20 Then TotalValuationForStamp20 = TotalSalePrice20

                    TotalPurchasePrice20 = Val(Math.Round(Val(RsCapital.Rows(m).Item("PurchasePrice").ToString()) * TotalCapitalGainShare))
                    TotalPurchasePriceIndex = Val(Math.Round(Val(RsCapital.Rows(m).Item("IndexCast").ToString()) * TotalCapitalGainShare))
                    TotalTransferExpences = Val(Math.Round(Val(RsCapital.Rows(m).Item("TransferExpences").ToString()) * TotalCapitalGainShare))
                Else
                    TotalSalePrice20 = Math.Round((Val(RsCapital.Rows(m).Item("SalePrice").ToString())))
                    TotalValuationForStamp20 = Math.Round((Val(RsCapital.Rows(m).Item("ValuationForStamp").ToString())))
                    If TotalValuationForStamp20 = -1 Then
                        TotalValuationForStamp20 = 0
                    End If
                    TotalPurchasePrice20 = Math.Round(Val(RsCapital.Rows(m).Item("PurchasePrice").ToString()))
                    TotalPurchasePriceIndex = Math.Round(Val(RsCapital.Rows(m).Item("IndexCast").ToString()))
                    TotalTransferExpences = Val(RsCapital.Rows(m).Item("TransferExpences").ToString())
                End If

                ' Improvement cost follows the same share rule as the other amounts, in a separate
                ' test.
                If TotalCapitalGainShare > 0 Then
                    TotalImprovement = Math.Round((Val(RsCapital.Rows(m).Item("TotalImprovement").ToString()) * TotalCapitalGainShare))
                Else
                    TotalImprovement = Math.Round(Val(RsCapital.Rows(m).Item("TotalImprovement").ToString()))
                End If
                ' FMV, COA and TotalInvestment are never scaled by the share, only rounded.
                TotalFMV = Math.Round(Val(RsCapital.Rows(m).Item("FMV").ToString()))
                TotalCoa = Math.Round(Val(RsCapital.Rows(m).Item("COA").ToString()))
                TotalInvestment20 = Math.Round(Val(RsCapital.Rows(m).Item("TotalInvestment").ToString()))
                ' Rows with an empty AssetType are skipped entirely and add nothing to any total
                ' or grid.
                If tmpAssetTYP <> "" Then
                    ' CGType is trimmed and compared exactly; any value other than "STCG",
                    ' including an empty one, is handled as long-term.
                    tmpAyType = Trim(RsCapital.Rows(m).Item("CGType").ToString())
                    If tmpAyType = "STCG" Then
' Depreciable assets add their rounded CapitalGainShares value rather than their sale and cost
' figures, and the same amount is added whether or not a share applies.
check111A:              If tmpAssetTYP = "Depriciable Asset" Then
                            If TotalCapitalGainShare > 0 Then
                                TotalCapitalGain10Set = TotalCapitalGain10Set + Math.Round((TotalCapitalGain115))
                            Else
                                TotalCapitalGain10Set = TotalCapitalGain10Set + Math.Round((TotalCapitalGain115))
                            End If
                        ElseIf (tmpAssetTYP = "Listed Securities/Units" Or tmpAssetTYP = "Listed Shares and Securities" Or tmpAssetTYP = "STCG111A@15 Manually" Or tmpAssetTYP = "STCG111A@15 (Specify)" Or tmpAssetTYP = "STCG111A @ 15% (Specify)" Or tmpAssetTYP = "Units of UTI or Equity Oriented Mutual Fund" Or tmpAssetTYP = "Units of Debts Oriented Mutual Fund") And tmpTaxRate = 15 Then
                            '--111A---
                            TotalCapitalGain115AB = TotalCapitalGain115AB + TotalSalePrice20
                            ' Reached only for the listed asset types whose TaxRate equals 15.
                            ' These rows add their sale price, cost, improvement and transfer
                            ' amounts to the 111A totals and get no grid rows of their own.
                            TotalPurchasePrice115AB = TotalPurchasePrice115AB + TotalPurchasePrice20
                            TotalImprovement115AB = TotalImprovement115AB + TotalImprovement
                            TotalTransferExpences115AB = TotalTransferExpences115AB + TotalTransferExpences
                        ElseIf tmpAssetTYP = "Agricultural Land" Or tmpAssetTYP = "Residential Property" Or tmpAssetTYP = "Land" Or tmpAssetTYP = "Plot" Or tmpAssetTYP = "Shop" Or tmpAssetTYP = "Building" Then
                            ' Land and building rows each need their own column, so the grid gains
                            ' a column once the cursor reaches ColumnCount, and SprLandWidth is
                            ' applied to it afterwards.
                            If LandRow >= Me.sprSTCGLand_Sheet1.ColumnCount Then
                                Me.sprSTCGLand_Sheet1.ColumnCount += 1
                                SprLandWidth(sprSTCGLand_Sheet1)
                            End If
                            sprSTCGLand_Sheet1.Cells(2, LandRow).Text = TotalSalePrice20
                            sprSTCGLand_Sheet1.Cells(3, LandRow).Text = TotalValuationForStamp20
                            ' The valuation replaces the sale price only when it reaches 105
                            ' percent of the sale. Example: sale 1,000,000 and valuation 1,040,000
                            ' give round(1,050,000) > 1,040,000, so 1,000,000 is used; a valuation
                            ' of 1,050,000 is not smaller, so 1,050,000 is used.
                            If Math.Round((TotalSalePrice20 * 0.05) + TotalSalePrice20) > TotalValuationForStamp20 Then
                                sprSTCGLand_Sheet1.Cells(4, LandRow).Value = TotalSalePrice20
                            Else
                                sprSTCGLand_Sheet1.Cells(4, LandRow).Value = TotalValuationForStamp20
                            End If
                            ' Short-term land shows the plain purchase price in row 6, whereas the
                            ' long-term land grid puts the indexed cost there.
                            sprSTCGLand_Sheet1.Cells(6, LandRow).Value = TotalPurchasePrice20
                            sprSTCGLand_Sheet1.Cells(7, LandRow).Value = TotalImprovement
                            sprSTCGLand_Sheet1.Cells(8, LandRow).Value = TotalTransferExpences
                            sprSTCGLand_Sheet1.Cells(11, LandRow).Value = TotalInvestment20
                            '------TO Fill Buyer Of Land----
                            ColumnDet = RsBuyer.Select("AssetNo=" & (m + 1).ToString)
                            ' New buyers go below rows already filled; the guard keeps the start
                            ' index at least 0.
                            buyerrowno = sprSTCGBuyer_Sheet1.NonEmptyRowCount
                            If buyerrowno < 0 Then buyerrowno = 0
                            For Each rw As DataRow In ColumnDet
                                ' The grid is grown once the index reaches the second-to-last row,
                                ' so one spare row always stays at the bottom.
                                If buyerrowno >= Me.sprSTCGBuyer_Sheet1.RowCount - 1 Then
                                    Me.sprSTCGBuyer_Sheet1.RowCount += 1
                                End If
                                sprSTCGBuyer_Sheet1.Cells(buyerrowno, 0).Text = LandRow - 3
                                sprSTCGBuyer_Sheet1.Cells(buyerrowno, 1).Text = rw("BuyName").ToString
                                sprSTCGBuyer_Sheet1.Cells(buyerrowno, 2).Text = rw("BuyPAN").ToString
                                sprSTCGBuyer_Sheet1.Cells(buyerrowno, 3).Text = rw("BuyPer").ToString
                                sprSTCGBuyer_Sheet1.Cells(buyerrowno, 4).Text = rw("BuyAmount").ToString
                                sprSTCGBuyer_Sheet1.Cells(buyerrowno, 5).Text = rw("BuyAddress").ToString
                                sprSTCGBuyer_Sheet1.Cells(buyerrowno, 6).Text = rw("BuyPin").ToString
                                buyerrowno = buyerrowno + 1
                            Next
                            LandRow = LandRow + 1
                        Else
                            ' Rows whose type starts with "Listed" but did not qualify for 111A
                            ' add only their sale price to the listed total; their cost figures
                            ' still go into the "other" totals below.
                            If tmpAssetTYP.StartsWith("Listed") Then
                                TotalSaleListSTCG = TotalSaleListSTCG + TotalSalePrice20
                            Else
                                ' The first "other" row adds its sale and valuation plainly. Each
                                ' later row first lifts the running sale to the greater of the
                                ' running sale and valuation, then adds the greater of the row's
                                ' own pair. Example: (100, 120) then (200, 150) give a sale of 120
                                ' + 200 = 320 and a valuation of 270. While the running sale is
                                ' still 0, a row takes the first path again.
                                If TotalSaleOtherSTCG = 0 Then
                                    TotalSaleOtherSTCG = TotalSaleOtherSTCG + TotalSalePrice20
                                    TotalValOtherSTCG = TotalValOtherSTCG + TotalValuationForStamp20
                                Else
                                    TotalSaleOtherSTCG = If(TotalSaleOtherSTCG > TotalValOtherSTCG, TotalSaleOtherSTCG, TotalValOtherSTCG)
                                    TotalSaleOtherSTCG = TotalSaleOtherSTCG + If(TotalSalePrice20 > TotalValuationForStamp20, TotalSalePrice20, TotalValuationForStamp20)
                                    TotalValOtherSTCG = TotalValOtherSTCG + TotalValuationForStamp20
                                End If
                            End If

                            ' These four sums are collected for every short-term row that reaches
                            ' this Else, listed or not.
                            TotalPurchPriceOtherSTCG = TotalPurchPriceOtherSTCG + TotalPurchasePrice20
                            TotalImproveOtherSTCG = TotalImproveOtherSTCG + TotalImprovement
                            TotalExpensOtherSTCG = TotalExpensOtherSTCG + TotalTransferExpences
                            TotalInvestOtherSTCG = TotalInvestOtherSTCG + TotalInvestment20
                        End If
                    Else '------ LTCG----
' A nonzero IndexCastRate sends long-term rows down the indexed path. Land goes to its own column,
' and everything else adds the indexed cost to the general LTCG totals. A zero rate falls through
' to the checks by asset type.
check112:               If Val(RsCapital.Rows(m).Item("IndexCastRate").ToString()) <> 0 Then
                            If tmpAssetTYP = "Agricultural Land" Or tmpAssetTYP = "Residential Property" Or tmpAssetTYP = "Land" Or tmpAssetTYP = "Plot" Or tmpAssetTYP = "Shop" Or tmpAssetTYP = "Building" Then
75:                             If LTCGLandRow >= Me.sprLTCGLand_Sheet1.ColumnCount Then
                                    ' Same widening rule as the STCG land grid: one column is
                                    ' added when the cursor reaches ColumnCount, and SprLandWidth
                                    ' is applied to it afterwards.
                                    Me.sprLTCGLand_Sheet1.ColumnCount += 1
                                    SprLandWidth(sprLTCGLand_Sheet1)
                                End If
                                sprLTCGLand_Sheet1.Cells(2, LTCGLandRow).Text = TotalSalePrice20
                                sprLTCGLand_Sheet1.Cells(3, LTCGLandRow).Text = TotalValuationForStamp20
                                ' Same 105 percent test as for short-term land: the valuation is
                                ' used only when it is at least round(1.05 × sale).
                                If Math.Round((TotalSalePrice20 * 0.05) + TotalSalePrice20) > TotalValuationForStamp20 Then
                                    sprLTCGLand_Sheet1.Cells(4, LTCGLandRow).Value = TotalSalePrice20
                                Else
                                    sprLTCGLand_Sheet1.Cells(4, LTCGLandRow).Value = TotalValuationForStamp20
                                End If
                                ' Long-term land shows the share-scaled indexed cost (IndexCast)
                                ' in row 6 instead of the purchase price.
                                sprLTCGLand_Sheet1.Cells(6, LTCGLandRow).Value = TotalPurchasePriceIndex
                                sprLTCGLand_Sheet1.Cells(7, LTCGLandRow).Value = TotalImprovement
                                sprLTCGLand_Sheet1.Cells(8, LTCGLandRow).Value = TotalTransferExpences
                                sprLTCGLand_Sheet1.Cells(11, LTCGLandRow).Value = TotalInvestment20
                                '------TO Fill Buyer Of Land----
                                ltcgbuyerrowno = sprLTCGBuyer_Sheet1.NonEmptyRowCount
                                ' Buyer rows are appended below the non-empty rows already in the
                                ' grid, as in the STCG buyer grid.
                                If ltcgbuyerrowno < 0 Then ltcgbuyerrowno = 0
                                ColumnDet = RsBuyer.Select("AssetNo=" & (m + 1).ToString)

                                For Each rw As DataRow In ColumnDet
                                    ' The grid grows while one spare row is kept at the bottom,
                                    ' matching the STCG buyer grid.
                                    If ltcgbuyerrowno >= Me.sprLTCGBuyer_Sheet1.RowCount - 1 Then
                                        Me.sprLTCGBuyer_Sheet1.RowCount += 1
                                    End If
                                    sprLTCGBuyer_Sheet1.Cells(ltcgbuyerrowno, 0).Text = LTCGLandRow - 3
                                    sprLTCGBuyer_Sheet1.Cells(ltcgbuyerrowno, 1).Text = rw("BuyName").ToString
                                    sprLTCGBuyer_Sheet1.Cells(ltcgbuyerrowno, 2).Text = rw("BuyPAN").ToString
                                    sprLTCGBuyer_Sheet1.Cells(ltcgbuyerrowno, 3).Text = rw("BuyPer").ToString
                                    sprLTCGBuyer_Sheet1.Cells(ltcgbuyerrowno, 4).Text = rw("BuyAmount").ToString
                                    sprLTCGBuyer_Sheet1.Cells(ltcgbuyerrowno, 5).Text = rw("BuyAddress").ToString
                                    sprLTCGBuyer_Sheet1.Cells(ltcgbuyerrowno, 6).Text = rw("BuyPin").ToString
                                    ltcgbuyerrowno = ltcgbuyerrowno + 1
                                Next
                                '------TO Fill Deduction Of Land----
                                ColumnDet = cgInvestment.Select("AssetNo=" & (m + 1).ToString)
                                ' The same counter is reused for the land deduction grid, starting
                                ' below its non-empty rows. This grid grows only when the index
                                ' reaches RowCount, so no spare row is kept.
                                ltcgbuyerrowno = sprLTCGDeduct1_Sheet1.NonEmptyRowCount
                                If ltcgbuyerrowno < 0 Then ltcgbuyerrowno = 0

                                For Each rw As DataRow In ColumnDet
                                    If ltcgbuyerrowno >= Me.sprLTCGDeduct1_Sheet1.RowCount Then
                                        Me.sprLTCGDeduct1_Sheet1.RowCount += 1
                                    End If

                                    ' Each CGInvestment row for the asset gives one deduction
                                    ' line: land column number, section and exempt amount.
                                    sprLTCGDeduct1_Sheet1.Cells(ltcgbuyerrowno, 0).Text = LTCGLandRow - 3
                                    sprLTCGDeduct1_Sheet1.Cells(ltcgbuyerrowno, 1).Text = rw("Section").ToString
                                    sprLTCGDeduct1_Sheet1.Cells(ltcgbuyerrowno, 2).Text = rw("ExemptAmount").ToString
                                    ltcgbuyerrowno = ltcgbuyerrowno + 1
                                Next
                                ' btnLTCG1_Click runs once per land asset, after that asset's
                                ' exemptions are in the grid.
                                Call btnLTCG1_Click(Nothing, Nothing)
                                LTCGLandRow = LTCGLandRow + 1
                                ' Jumping past SupLand keeps land assets out of the general LTCG
                                ' totals, so their figures are not counted twice.
                                GoTo Outsec
                            End If
' Indexed rows that are not land add the indexed cost, not the purchase price, to the cost total
' that is later written to sprLTCG row 84.
SupLand:                    TotalSalePriceLTCG = TotalSalePriceLTCG + TotalSalePrice20
                            TotalValuationStampLTCG = TotalValuationStampLTCG + TotalValuationForStamp20
                            TotalPurchasePriceIndexLTCG = TotalPurchasePriceIndexLTCG + TotalPurchasePriceIndex
                            TotalImprovementLTCG = TotalImprovementLTCG + TotalImprovement
                            TotalExpensesLTCG = TotalExpensesLTCG + TotalTransferExpences
                            TotalInvestLTCG = TotalInvestLTCG + TotalInvestment20

                            ' Assets with an investment are added to str2xNo10, so their
                            ' CGInvestment rows later become dtLTCG_9dDed lines.
                            If TotalInvestment20 > 0 Then
                                If str2xNo10 = "" Then
                                    str2xNo10 = (m + 1).ToString
                                Else
                                    str2xNo10 = Trim(str2xNo10.ToString) & "," & (m + 1).ToString
                                End If

                            End If
' Shared exit for the land branch and the SupLand accumulation; control then continues with the
' next capitalGain row.
Outsec:
                        Else
' Without indexation, the manual 20 percent types add their plain purchase price to the general
' LTCG totals. Their positions are not added to str2xNo10, although their investment is counted in
' TotalInvestLTCG.
check112A60:                If tmpAssetTYP = "LTCG@20 Manually" Or tmpAssetTYP = "LTCG@20 (Specify)" Or tmpAssetTYP = "LTCG @ 20% (Specify)" Then
                                TotalSalePriceLTCG = TotalSalePriceLTCG + TotalSalePrice20
                                TotalValuationStampLTCG = TotalValuationStampLTCG + TotalValuationForStamp20
                                TotalPurchasePriceIndexLTCG = TotalPurchasePriceIndexLTCG + TotalPurchasePrice20
                                TotalImprovementLTCG = TotalImprovementLTCG + TotalImprovement
                                TotalExpensesLTCG = TotalExpensesLTCG + TotalTransferExpences
                                TotalInvestLTCG = TotalInvestLTCG + TotalInvestment20
                            ElseIf tmpAssetTYP = "LTCG bonds or debenture(other than capital indexed bond issued by Government)" Then
                                ' Bond and debenture rows get their own sale, cost, improvement
                                ' and transfer totals, which go to rows 1 to 5 of sprLTCG.
                                LTBondSalePrice = LTBondSalePrice + TotalSalePrice20
                                LTBondValuation = LTBondValuation + TotalValuationForStamp20
                                LTBondPurchasePrice = LTBondPurchasePrice + TotalPurchasePrice20
                                LTBondImprovement = LTBondImprovement + TotalImprovement
                                LTBondTransfer = LTBondTransfer + TotalTransferExpences
                                LTVOtherInvestment = LTVOtherInvestment + TotalInvestment20
                            ElseIf tmpAssetTYP = "LTCG @ 10% (Specify)" Then
                                ' The sale price is split by whether AssetDesc contains "UNLISTED"
                                ' in any letter case; the valuation, cost and investment totals
                                ' are shared by both kinds.
                                If UCase(RsCapital.Rows(m).Item("AssetDesc").ToString()).Contains("UNLISTED") Then
                                    ltcg112AUnllist = ltcg112AUnllist + TotalSalePrice20
                                Else
                                    ltcg112AListed = ltcg112AListed + TotalSalePrice20

                                End If
                                ltcg112AUnllistTr = ltcg112AUnllistTr + TotalValuationForStamp20

                                ltcg112Acapital = ltcg112Acapital + TotalPurchasePrice20
                                ltcg112AImp = ltcg112AImp + TotalImprovement
                                ltcg112ATransfer = ltcg112ATransfer + TotalTransferExpences
                                TotalInvestment10set = TotalInvestment10set + TotalInvestment20
                            ElseIf (tmpAssetTYP = "Listed Securities/Units" Or tmpAssetTYP = "Listed Shares and Securities" Or tmpAssetTYP = "Units of UTI or Equity Oriented Mutual Fund" Or tmpAssetTYP = "Zero Coupon Bonds") And tmpTaxRate <> 20 Then

                                ' A raw ValuationForStamp of exactly -1 marks a per-security row.
                                ' Any other value sends the row to the 10 percent listed totals
                                ' instead.
                                If Val(RsCapital.Rows(m).Item("ValuationForStamp").ToString()) = -1 Then
                                    'UTI
                                    TotalInvestmentUTI = TotalInvestmentUTI + TotalInvestment20
                                    ' With the flag "True" the row is only summed into the 112A
                                    ' totals for fixed cells; otherwise it becomes a row of its
                                    ' own in the 115AD grid for non-residents or in the 112A grid
                                    ' for residents.
                                    If MultipalExemptionFlag = "True" Then
                                        TotalSalePrice112A = TotalSalePrice112A + TotalSalePrice20
                                        TotalPurchasePrice1125 = TotalPurchasePrice1125 + TotalPurchasePrice20
                                        Total112AFMV = Total112AFMV + TotalFMV
                                        TotalImprovement112A = TotalImprovement112A + TotalImprovement
                                        TotalTransferExpences112A = TotalTransferExpences112A + TotalTransferExpences
                                        Total112ACoa = Total112ACoa + TotalCoa
                                    ElseIf cboResStatus.Text = "Non-Resident" Then
                                        ' The grid grows by one row whenever the shared index
                                        ' reaches RowCount, so every per-security row fits.
                                        If RowNo115AD >= Me.sprCG115AD_Sheet1.RowCount Then
                                            Me.sprCG115AD_Sheet1.RowCount += 1
                                        End If
                                        ' Columns 0 to 4, 6, 8, 9, 11 and 12 are filled from the
                                        ' row, and Cal_Capital115AD is then run for that row
                                        ' index, so the inputs must be in place before the call.
                                        sprCG115AD_Sheet1.Cells(RowNo115AD, 0).Text = RsCapital.Rows(m).Item("ISINCode").ToString()
                                        sprCG115AD_Sheet1.Cells(RowNo115AD, 1).Text = RsCapital.Rows(m).Item("AssetDesc").ToString()
                                        sprCG115AD_Sheet1.Cells(RowNo115AD, 2).Value = Val(RsCapital.Rows(m).Item("NoofShare").ToString())
                                        sprCG115AD_Sheet1.Cells(RowNo115AD, 3).Value = Val(RsCapital.Rows(m).Item("SalePricePerShare").ToString())
                                        sprCG115AD_Sheet1.Cells(RowNo115AD, 8).Value = Val(RsCapital.Rows(m).Item("FMVPerShare").ToString())
                                        sprCG115AD_Sheet1.Cells(RowNo115AD, 4).Value = TotalSalePrice20
                                        sprCG115AD_Sheet1.Cells(RowNo115AD, 6).Value = TotalPurchasePrice20
                                        sprCG115AD_Sheet1.Cells(RowNo115AD, 9).Value = TotalFMV
                                        sprCG115AD_Sheet1.Cells(RowNo115AD, 11).Value = TotalImprovement
                                        sprCG115AD_Sheet1.Cells(RowNo115AD, 12).Value = TotalTransferExpences
                                        Call Cal_Capital115AD(RowNo115AD)
                                        RowNo115AD = RowNo115AD + 1
                                    Else
                                        ' Resident counterpart of the 115AD grid, with the same
                                        ' columns, followed by a call to Cal_Capital112A for the
                                        ' row.
                                        If RowNo115AD >= Me.sprCG112A_Sheet1.RowCount Then
                                            Me.sprCG112A_Sheet1.RowCount += 1
                                        End If
                                        sprCG112A_Sheet1.Cells(RowNo115AD, 0).Text = RsCapital.Rows(m).Item("ISINCode").ToString()
                                        sprCG112A_Sheet1.Cells(RowNo115AD, 1).Text = RsCapital.Rows(m).Item("AssetDesc").ToString()
                                        sprCG112A_Sheet1.Cells(RowNo115AD, 2).Value = Val(RsCapital.Rows(m).Item("NoofShare").ToString())
                                        sprCG112A_Sheet1.Cells(RowNo115AD, 3).Value = Val(RsCapital.Rows(m).Item("SalePricePerShare").ToString())
                                        sprCG112A_Sheet1.Cells(RowNo115AD, 8).Value = Val(RsCapital.Rows(m).Item("FMVPerShare").ToString())
                                        sprCG112A_Sheet1.Cells(RowNo115AD, 4).Value = TotalSalePrice20
                                        sprCG112A_Sheet1.Cells(RowNo115AD, 6).Value = TotalPurchasePrice20
                                        sprCG112A_Sheet1.Cells(RowNo115AD, 9).Value = TotalFMV
                                        sprCG112A_Sheet1.Cells(RowNo115AD, 11).Value = TotalImprovement
                                        sprCG112A_Sheet1.Cells(RowNo115AD, 12).Value = TotalTransferExpences
                                        Call Cal_Capital112A(RowNo115AD)
                                        RowNo115AD = RowNo115AD + 1
                                    End If
                                    ' Per-security assets with an investment are collected in
                                    ' str2xNo for the section-wise exemption rows after the loop.
                                    ' This happens whether the row went to a grid or only into the
                                    ' aggregated totals.
                                    If TotalInvestment20 > 0 Then
                                        If str2xNo = "" Then
                                            str2xNo = (m + 1).ToString
                                        Else
                                            str2xNo = Trim(str2xNo.ToString) & "," & (m + 1).ToString
                                        End If

                                    End If
                                Else
                                    ' Listed or fund rows without the -1 marker, and with a tax
                                    ' rate other than 20, are counted as listed sales in the 10
                                    ' percent totals.
                                    ltcg112AListed = ltcg112AListed + TotalSalePrice20
                                    ltcg112AUnllistTr = ltcg112AUnllistTr + TotalValuationForStamp20
                                    ltcg112Acapital = ltcg112Acapital + TotalPurchasePrice20
                                    ltcg112AImp = ltcg112AImp + TotalImprovement
                                    ltcg112ATransfer = ltcg112ATransfer + TotalTransferExpences
                                    TotalInvestment10set = TotalInvestment10set + TotalInvestment20
                                End If
                            Else
                                ' Every remaining long-term row lands here. Listed ones add only
                                ' their sale to the listed total; others use the greater-of
                                ' running total traced for short-term rows. Here that running
                                ' total also includes sales added plainly by the indexed and
                                ' manual 20 percent paths.
                                If tmpAssetTYP.StartsWith("Listed") Then
                                    TotalSaleListLTCG = TotalSaleListLTCG + TotalSalePrice20
                                Else
                                    If TotalSalePriceLTCG = 0 Then
                                        TotalSalePriceLTCG = TotalSalePriceLTCG + TotalSalePrice20
                                        TotalValuationStampLTCG = TotalValuationStampLTCG + TotalValuationForStamp20
                                    Else
                                        TotalSalePriceLTCG = If(TotalSalePriceLTCG > TotalValuationStampLTCG, TotalSalePriceLTCG, TotalValuationStampLTCG)
                                        TotalSalePriceLTCG = TotalSalePriceLTCG + If(TotalSalePrice20 > TotalValuationForStamp20, TotalSalePrice20, TotalValuationForStamp20)
                                        TotalValuationStampLTCG = TotalValuationStampLTCG + TotalValuationForStamp20
                                    End If
                                End If
                                ' These rows add their plain purchase price to the total named for
                                ' indexed cost, which the indexed path also feeds.
                                TotalPurchasePriceIndexLTCG = TotalPurchasePriceIndexLTCG + TotalPurchasePrice20
                                TotalImprovementLTCG = TotalImprovementLTCG + TotalImprovement
                                TotalExpensesLTCG = TotalExpensesLTCG + TotalTransferExpences
                                TotalInvestLTCG = TotalInvestLTCG + TotalInvestment20
                                If TotalInvestment20 > 0 Then
                                    If str2xNo10 = "" Then
                                        str2xNo10 = (m + 1).ToString
                                    Else
                                        str2xNo10 = Trim(str2xNo10.ToString) & "," & (m + 1).ToString
                                    End If

                                End If
                            End If
                        End If 'end of 112
                    End If
                End If
            Next
        End If

        ' Column 4 of sprSTCG receives every short-term total: rows 1 to 5 for the 111A group and
        ' rows 30 to 38 for other assets.
        sprSTCG_Sheet1.Cells(0, 4).Text = "111A (For Others)"
        sprSTCG_Sheet1.Cells(1, 4).Value = TotalCapitalGain115AB
        sprSTCG_Sheet1.Cells(3, 4).Value = TotalPurchasePrice115AB
        sprSTCG_Sheet1.Cells(4, 4).Value = TotalImprovement115AB
        sprSTCG_Sheet1.Cells(5, 4).Value = TotalTransferExpences115AB
        sprSTCG_Sheet1.Cells(30, 4).Value = TotalSaleOtherSTCG
        sprSTCG_Sheet1.Cells(31, 4).Value = TotalValOtherSTCG
        ' Row 32 shows the greater of the two "other" totals. For example, a sale of 320 and a
        ' valuation of 270 show 320.
        sprSTCG_Sheet1.Cells(32, 4).Value = If(TotalSaleOtherSTCG > TotalValOtherSTCG, TotalSaleOtherSTCG, TotalValOtherSTCG)
        sprSTCG_Sheet1.Cells(33, 4).Value = TotalSaleListSTCG
        sprSTCG_Sheet1.Cells(36, 4).Value = TotalPurchPriceOtherSTCG
        sprSTCG_Sheet1.Cells(37, 4).Value = TotalImproveOtherSTCG
        sprSTCG_Sheet1.Cells(38, 4).Value = TotalExpensOtherSTCG

        ' Only the sale, cost, improvement and transfer totals of bonds are written to sprLTCG; no
        ' valuation or investment cell is filled for them here.
        sprLTCG_Sheet1.Cells(1, 4).Value = LTBondSalePrice
        sprLTCG_Sheet1.Cells(3, 4).Value = LTBondPurchasePrice
        sprLTCG_Sheet1.Cells(4, 4).Value = LTBondImprovement
        sprLTCG_Sheet1.Cells(5, 4).Value = LTBondTransfer
        ' The aggregated 112A figures are written only under the flag, to rows 55 to 63 for
        ' non-residents or rows 21 to 29 for residents. COA fills two consecutive rows, and the
        ' next row gets the lower of FMV and sale, e.g. FMV 80,000 and sale 100,000 give 80,000.
        If MultipalExemptionFlag = "True" Then
            If cboResStatus.Text = "Non-Resident" Then
                sprLTCG_Sheet1.Cells(55, 4).Value = TotalSalePrice112A
                sprLTCG_Sheet1.Cells(57, 4).Value = Total112ACoa
                sprLTCG_Sheet1.Cells(58, 4).Value = Total112ACoa
                sprLTCG_Sheet1.Cells(59, 4).Value = IIf(Total112AFMV < TotalSalePrice112A, Total112AFMV, TotalSalePrice112A)
                sprLTCG_Sheet1.Cells(60, 4).Value = Total112AFMV
                sprLTCG_Sheet1.Cells(61, 4).Value = TotalSalePrice112A
                sprLTCG_Sheet1.Cells(62, 4).Value = TotalImprovement112A
                sprLTCG_Sheet1.Cells(63, 4).Value = TotalTransferExpences112A
            Else
                sprLTCG_Sheet1.Cells(21, 4).Value = TotalSalePrice112A
                sprLTCG_Sheet1.Cells(23, 4).Value = Total112ACoa
                sprLTCG_Sheet1.Cells(24, 4).Value = Total112ACoa
                sprLTCG_Sheet1.Cells(25, 4).Value = IIf(Total112AFMV < TotalSalePrice112A, Total112AFMV, TotalSalePrice112A)
                sprLTCG_Sheet1.Cells(26, 4).Value = Total112AFMV
                sprLTCG_Sheet1.Cells(27, 4).Value = TotalSalePrice112A
                sprLTCG_Sheet1.Cells(28, 4).Value = TotalImprovement112A
                sprLTCG_Sheet1.Cells(29, 4).Value = TotalTransferExpences112A
            End If
        End If
        ' After their cells are written, these three totals are cleared and reused: improvement
        ' for 54EE exemptions, sale price for 54F and transfer expenses for every other section.
        TotalImprovement112A = 0
        TotalSalePrice112A = 0
        TotalTransferExpences112A = 0

        ' A positive UTI total needs at least one row with a positive investment, and every such
        ' row was added to str2xNo, so the "in" filter below has at least one asset number.
        If TotalInvestmentUTI > 0 Then
            ' Both deduction tables are cleared before being rebuilt, so running the fill again
            ' replaces their rows instead of adding duplicates.
            dtLTCG_7eDed.Clear()
            dtLTCG_4eDed.Clear()
            ColumnDet = cgInvestment.Select("AssetNo in (" & str2xNo & ")")
            For Each Rw As DataRow In ColumnDet
                If Rw("Section").ToString = "54EE" Then
                    TotalImprovement112A = TotalImprovement112A + Val(Rw("ExemptAmount").ToString)
                ElseIf Rw("Section").ToString = "54F" Then
                    TotalSalePrice112A = TotalSalePrice112A + Val(Rw("ExemptAmount").ToString)
                Else
                    TotalTransferExpences112A = TotalTransferExpences112A + Val(Rw("ExemptAmount").ToString)
                End If
            Next

            ' Non-residents get up to three rows in dtLTCG_7eDed, one for each nonzero section
            ' total, described by the Tag of cell (67, 2). The UTI investment total goes to row
            ' 67.
            If cboResStatus.Text = "Non-Resident" Then
                If TotalImprovement112A <> 0 Then
                    Dim dr As DataRow = dtLTCG_7eDed.NewRow()
                    dr("Description") = sprLTCG_Sheet1.Cells(67, 2).Tag
                    dr("AssesseeNo") = intAssesseeNo
                    dr("AY") = strAY
                    dr("col1") = "54EE"
                    dr("col2") = TotalImprovement112A
                    dtLTCG_7eDed.Rows.Add(dr)
                End If
                If TotalSalePrice112A <> 0 Then
                    Dim dr As DataRow = dtLTCG_7eDed.NewRow()
                    dr("Description") = sprLTCG_Sheet1.Cells(67, 2).Tag
                    dr("AssesseeNo") = intAssesseeNo
                    dr("AY") = strAY
                    dr("col1") = "54F"
                    dr("col2") = TotalSalePrice112A
                    dtLTCG_7eDed.Rows.Add(dr)
                End If
                If TotalTransferExpences112A <> 0 Then
                    Dim dr As DataRow = dtLTCG_7eDed.NewRow()
                    dr("Description") = sprLTCG_Sheet1.Cells(67, 2).Tag
                    dr("AssesseeNo") = intAssesseeNo
                    dr("AY") = strAY
                    dr("col1") = ""
                    dr("col2") = TotalTransferExpences112A
                    dtLTCG_7eDed.Rows.Add(dr)
                End If
                sprLTCG_Sheet1.Cells(67, 4).Value = TotalInvestmentUTI
            Else
                ' Residents get the same three-way split in dtLTCG_4eDed, described by the Tag of
                ' cell (33, 2), with the UTI investment total in row 33.
                sprLTCG_Sheet1.Cells(33, 4).Value = TotalInvestmentUTI
                If TotalImprovement112A <> 0 Then
                    Dim dr As DataRow = dtLTCG_4eDed.NewRow()
                    dr("Description") = sprLTCG_Sheet1.Cells(33, 2).Tag
                    dr("AssesseeNo") = intAssesseeNo
                    dr("AY") = strAY
                    dr("col1") = "54EE"
                    dr("col2") = TotalImprovement112A
                    dtLTCG_4eDed.Rows.Add(dr)
                End If
                If TotalSalePrice112A <> 0 Then
                    Dim dr As DataRow = dtLTCG_4eDed.NewRow()
                    dr("Description") = sprLTCG_Sheet1.Cells(33, 2).Tag
                    dr("AssesseeNo") = intAssesseeNo
                    dr("AY") = strAY
                    dr("col1") = "54F"
                    dr("col2") = TotalSalePrice112A
                    dtLTCG_4eDed.Rows.Add(dr)
                End If
                If TotalTransferExpences112A <> 0 Then
                    Dim dr As DataRow = dtLTCG_4eDed.NewRow()
                    dr("Description") = sprLTCG_Sheet1.Cells(33, 2).Tag
                    dr("AssesseeNo") = intAssesseeNo
                    dr("AY") = strAY
                    dr("col1") = ""
                    dr("col2") = TotalTransferExpences112A
                    dtLTCG_4eDed.Rows.Add(dr)
                End If
            End If
        End If
        ' General LTCG totals go to rows 78 to 89, and row 80 gets the greater of sale and
        ' valuation.
        sprLTCG_Sheet1.Cells(78, 4).Value = TotalSalePriceLTCG
        sprLTCG_Sheet1.Cells(79, 4).Value = TotalValuationStampLTCG
        sprLTCG_Sheet1.Cells(80, 4).Value = IIf(TotalSalePriceLTCG > TotalValuationStampLTCG, TotalSalePriceLTCG, TotalValuationStampLTCG)
        sprLTCG_Sheet1.Cells(81, 4).Value = TotalSaleListLTCG
        sprLTCG_Sheet1.Cells(84, 4).Value = TotalPurchasePriceIndexLTCG
        sprLTCG_Sheet1.Cells(85, 4).Value = TotalImprovementLTCG
        sprLTCG_Sheet1.Cells(86, 4).Value = TotalExpensesLTCG
        sprLTCG_Sheet1.Cells(89, 4).Value = TotalInvestLTCG

        ' When investments exist, dtLTCG_9dDed is rebuilt with one row per CGInvestment row of the
        ' assets in str2xNo10. TotalInvestLTCG is recomputed from their ExemptAmount after cell 89
        ' has already been written.
        If TotalInvestLTCG > 0 Then
            dtLTCG_9dDed.Clear()
            TotalInvestLTCG = 0
            ColumnDet = cgInvestment.Select("AssetNo in (" & str2xNo10 & ")")
            For Each Rw As DataRow In ColumnDet
                RDeduc = dtLTCG_9dDed.NewRow()
                RDeduc("AssesseeNo") = intAssesseeNo
                RDeduc("AY") = strAY
                RDeduc("Description") = sprLTCG_Sheet1.Cells(89, 2).Tag
                RDeduc("col1") = Rw("Section").ToString
                RDeduc("col2") = Rw("ExemptAmount").ToString
                dtLTCG_9dDed.Rows.Add(RDeduc)
                TotalInvestLTCG = TotalInvestLTCG + Val(Rw("ExemptAmount").ToString)
            Next

        End If

        If cboResStatus.Text = "Non-Resident" Then
' Non-residents get "21ciii" in cell (39, 4) only if it is empty. The 10 percent totals are
' written only when a listed or unlisted sale is nonzero, so earlier values stay otherwise.
check112Col: If sprLTCG_Sheet1.Cells(39, 4).Text = "" Then sprLTCG_Sheet1.Cells(39, 4).Text = "21ciii"
            If ltcg112AListed <> 0 Or ltcg112AUnllist <> 0 Then
                sprLTCG_Sheet1.Cells(41, 4).Value = ltcg112AListed
                sprLTCG_Sheet1.Cells(44, 4).Value = ltcg112AUnllist
                sprLTCG_Sheet1.Cells(47, 4).Value = ltcg112Acapital
                sprLTCG_Sheet1.Cells(48, 4).Value = ltcg112AImp
                sprLTCG_Sheet1.Cells(49, 4).Value = ltcg112ATransfer
                sprLTCG_Sheet1.Cells(52, 4).Value = TotalInvestment10set
            End If
        Else
            ' Residents always get the label text and the 10 percent totals in rows 10 to 18; the
            ' unlisted sale total is not shown for them.
            sprLTCG_Sheet1.Cells(10, 4).Value = "Listed Securities or Units or Zero Coupon Bonds where proviso under section 112(1) is applicable(taxable about 10% without"
            sprLTCG_Sheet1.Cells(11, 4).Value = ltcg112AListed
            sprLTCG_Sheet1.Cells(13, 4).Value = ltcg112Acapital
            sprLTCG_Sheet1.Cells(14, 4).Value = ltcg112AImp
            sprLTCG_Sheet1.Cells(15, 4).Value = ltcg112ATransfer
            sprLTCG_Sheet1.Cells(18, 4).Value = TotalInvestment10set
        End If
        If MultipalExemptionFlag <> "True" Then
            ' When per-security rows were written to the grids, the grids' Change handlers run
            ' once so their own totals cover the new rows.
            Call sprCG112A_Change(Nothing, Nothing) : Call sprCG115AD_Change(Nothing, Nothing)
        End If
        '------TO CARRY SETOFF IN CY ROW ON SCHEDULE CG-----
        TPITRMod1.strsql = "select STCG10,STCG30,STCG,LTCG10,LTCG20 from CGInstallmentBreakup where AssesseeNo='" + TPITRMod1.intAssesseeNo.ToString + "' and AY='" & TPITRMod1.strAY & "' order by InstallmentNo"
        RsCapital = New DataTable
        ' Installment rows are read in InstallmentNo order, so each installment's figures land in
        ' the next column.
        RsCapital = Connect.GetTable(TPITRMod1.strsql)
        Dim IncomeWOSetoff As Int16

        ' Installments fill columns 1 to 5 and any beyond the fifth are ignored. Negative figures
        ' show as 0, e.g. an STCG10 of -2,000 is written as 0. Row 3 of the grid is never written
        ' here.
        IncomeWOSetoff = 1
        For K As Int16 = 0 To RsCapital.Rows.Count - 1
            If IncomeWOSetoff >= 6 Then Exit For
            Me.sprSetOffCY_Sheet1.Cells(0, IncomeWOSetoff).Text = IIf(Val(RsCapital.Rows(K).Item("STCG10").ToString()) < 0, 0, Val(RsCapital.Rows(K).Item("STCG10").ToString()))
            Me.sprSetOffCY_Sheet1.Cells(1, IncomeWOSetoff).Text = IIf(Val(RsCapital.Rows(K).Item("STCG30").ToString()) < 0, 0, Val(RsCapital.Rows(K).Item("STCG30").ToString()))
            Me.sprSetOffCY_Sheet1.Cells(2, IncomeWOSetoff).Text = IIf(Val(RsCapital.Rows(K).Item("STCG").ToString()) < 0, 0, Val(RsCapital.Rows(K).Item("STCG").ToString()))
            Me.sprSetOffCY_Sheet1.Cells(4, IncomeWOSetoff).Text = IIf(Val(RsCapital.Rows(K).Item("LTCG10").ToString()) < 0, 0, Val(RsCapital.Rows(K).Item("LTCG10").ToString()))
            Me.sprSetOffCY_Sheet1.Cells(5, IncomeWOSetoff).Text = IIf(Val(RsCapital.Rows(K).Item("LTCG20").ToString()) < 0, 0, Val(RsCapital.Rows(K).Item("LTCG20").ToString()))
            IncomeWOSetoff = IncomeWOSetoff + 1
        Next

        '------ Deduction Other Than 112A Are transfer From OLD VErsion-----
        For J As Int16 = 0 To cgInvestment.Rows.Count - 1
            ' Section 54 rows put the investment in column 3 when the gain went to the "Capital
            ' Gain Account Scheme", otherwise in column 1. The grid grows only once the counter
            ' reaches its last row.
            If cgInvestment.Rows(J).Item("Section").ToString = "54" Then
                If Deduction54 >= Me.sprCGDeduction54_Sheet1.RowCount - 1 Then
                    Me.sprCGDeduction54_Sheet1.RowCount += 1
                End If
                sprCGDeduction54_Sheet1.Cells(Deduction54, 0).Text = cgInvestment.Rows(J).Item("SaleDate").ToString
                sprCGDeduction54_Sheet1.Cells(Deduction54, 4).Text = cgInvestment.Rows(J).Item("ExemptAmount").ToString
                If cgInvestment.Rows(J).Item("GainInvestedIn").ToString = "Capital Gain Account Scheme" Then
                    sprCGDeduction54_Sheet1.Cells(Deduction54, 3).Text = Val(cgInvestment.Rows(J).Item("InvestmentAmount").ToString)
                Else
                    sprCGDeduction54_Sheet1.Cells(Deduction54, 1).Text = Val(cgInvestment.Rows(J).Item("InvestmentAmount").ToString)
                End If
                sprCGDeduction54_Sheet1.Cells(Deduction54, 2).Text = cgInvestment.Rows(J).Item("InvestmentDate").ToString
                Deduction54 = Deduction54 + 1
            End If
            If cgInvestment.Rows(J).Item("Section").ToString = "54B" Then
                ' For 54B and the sections below, the test holds whenever the counter is within
                ' the grid, so each entry adds one row to its grid.
                If sprCGDeduction54B_Sheet1.RowCount - 1 >= Deduction54B Then
                    Me.sprCGDeduction54B_Sheet1.RowCount += 1
                End If
                sprCGDeduction54B_Sheet1.Cells(Deduction54B, 0).Text = cgInvestment.Rows(J).Item("SaleDate").ToString
                sprCGDeduction54B_Sheet1.Cells(Deduction54B, 4).Text = cgInvestment.Rows(J).Item("ExemptAmount").ToString
                If cgInvestment.Rows(J).Item("GainInvestedIn").ToString = "Capital Gain Account Scheme" Then
                    sprCGDeduction54B_Sheet1.Cells(Deduction54B, 3).Text = Val(cgInvestment.Rows(J).Item("InvestmentAmount").ToString)
                Else
                    sprCGDeduction54B_Sheet1.Cells(Deduction54B, 1).Text = Val(cgInvestment.Rows(J).Item("InvestmentAmount").ToString)
                End If
                sprCGDeduction54B_Sheet1.Cells(Deduction54B, 2).Text = cgInvestment.Rows(J).Item("InvestmentDate").ToString
                Deduction54B = Deduction54B + 1
            End If
            ' 54EC rows have no scheme split: investment in column 1, date in column 2, exempt
            ' amount in column 3.
            If cgInvestment.Rows(J).Item("Section").ToString = "54EC" Then
                If sprCGDeduction54EC_Sheet1.RowCount - 1 >= Deduction54EC Then
                    Me.sprCGDeduction54EC_Sheet1.RowCount += 1
                End If
                sprCGDeduction54EC_Sheet1.Cells(Deduction54EC, 0).Text = cgInvestment.Rows(J).Item("SaleDate").ToString
                sprCGDeduction54EC_Sheet1.Cells(Deduction54EC, 3).Text = cgInvestment.Rows(J).Item("ExemptAmount").ToString
                sprCGDeduction54EC_Sheet1.Cells(Deduction54EC, 1).Text = Val(cgInvestment.Rows(J).Item("InvestmentAmount").ToString)
                sprCGDeduction54EC_Sheet1.Cells(Deduction54EC, 2).Text = cgInvestment.Rows(J).Item("InvestmentDate").ToString
                Deduction54EC = Deduction54EC + 1
            End If
            ' 54EE rows use the same three-column layout as 54EC.
            If cgInvestment.Rows(J).Item("Section").ToString = "54EE" Then
                If sprCGDeduction54EE_Sheet1.RowCount - 1 >= Deduction54EE Then
                    Me.sprCGDeduction54EE_Sheet1.RowCount += 1
                End If
                sprCGDeduction54EE_Sheet1.Cells(Deduction54EE, 0).Text = cgInvestment.Rows(J).Item("SaleDate").ToString
                sprCGDeduction54EE_Sheet1.Cells(Deduction54EE, 3).Text = cgInvestment.Rows(J).Item("ExemptAmount").ToString
                sprCGDeduction54EE_Sheet1.Cells(Deduction54EE, 1).Text = Val(cgInvestment.Rows(J).Item("InvestmentAmount").ToString)
                sprCGDeduction54EE_Sheet1.Cells(Deduction54EE, 2).Text = cgInvestment.Rows(J).Item("InvestmentDate").ToString
                Deduction54EE = Deduction54EE + 1
            End If
            ' 54F rows follow the section 54 layout, including the scheme split between columns 3
            ' and 1.
            If cgInvestment.Rows(J).Item("Section").ToString = "54F" Then
                If sprCGDeduction54F_Sheet1.RowCount - 1 >= Deduction54F Then
                    Me.sprCGDeduction54F_Sheet1.RowCount += 1
                End If
                sprCGDeduction54F_Sheet1.Cells(Deduction54F, 0).Text = cgInvestment.Rows(J).Item("SaleDate").ToString
                sprCGDeduction54F_Sheet1.Cells(Deduction54F, 4).Text = cgInvestment.Rows(J).Item("ExemptAmount").ToString
                If cgInvestment.Rows(J).Item("GainInvestedIn").ToString = "Capital Gain Account Scheme" Then
                    sprCGDeduction54F_Sheet1.Cells(Deduction54F, 3).Text = Val(cgInvestment.Rows(J).Item("InvestmentAmount").ToString)
                Else
                    sprCGDeduction54F_Sheet1.Cells(Deduction54F, 1).Text = Val(cgInvestment.Rows(J).Item("InvestmentAmount").ToString)
                End If
                sprCGDeduction54F_Sheet1.Cells(Deduction54F, 2).Text = cgInvestment.Rows(J).Item("InvestmentDate").ToString
                Deduction54F = Deduction54F + 1
            End If
            ' 54GB rows use columns 4 to 7 for investment, date, scheme amount and exempt amount,
            ' leaving columns 1 to 3 unwritten here.
            If cgInvestment.Rows(J).Item("Section").ToString = "54GB" Then
                If sprCGDeduction54GB_Sheet1.RowCount - 1 >= Deduction54GB Then
                    Me.sprCGDeduction54GB_Sheet1.RowCount += 1
                End If
                sprCGDeduction54GB_Sheet1.Cells(Deduction54GB, 0).Text = cgInvestment.Rows(J).Item("SaleDate").ToString
                sprCGDeduction54GB_Sheet1.Cells(Deduction54GB, 7).Text = cgInvestment.Rows(J).Item("ExemptAmount").ToString
                If cgInvestment.Rows(J).Item("GainInvestedIn").ToString = "Capital Gain Account Scheme" Then
                    sprCGDeduction54GB_Sheet1.Cells(Deduction54GB, 6).Text = Val(cgInvestment.Rows(J).Item("InvestmentAmount").ToString)
                Else
                    sprCGDeduction54GB_Sheet1.Cells(Deduction54GB, 4).Text = Val(cgInvestment.Rows(J).Item("InvestmentAmount").ToString)
                End If
                sprCGDeduction54GB_Sheet1.Cells(Deduction54GB, 5).Text = cgInvestment.Rows(J).Item("InvestmentDate").ToString
                Deduction54GB = Deduction54GB + 1
            End If
            ' 115F rows use the 54EC layout.
            If cgInvestment.Rows(J).Item("Section").ToString = "115F" Then
                If sprCGDeduction115F_Sheet1.RowCount - 1 >= Deduction115F Then
                    Me.sprCGDeduction115F_Sheet1.RowCount += 1
                End If
                sprCGDeduction115F_Sheet1.Cells(Deduction115F, 0).Text = cgInvestment.Rows(J).Item("SaleDate").ToString
                sprCGDeduction115F_Sheet1.Cells(Deduction115F, 3).Text = cgInvestment.Rows(J).Item("ExemptAmount").ToString
                sprCGDeduction115F_Sheet1.Cells(Deduction115F, 1).Text = Val(cgInvestment.Rows(J).Item("InvestmentAmount").ToString)
                sprCGDeduction115F_Sheet1.Cells(Deduction115F, 2).Text = cgInvestment.Rows(J).Item("InvestmentDate").ToString
                Deduction115F = Deduction115F + 1
            End If

        Next
        ' Each deduction grid's Change handler runs once, after all CGInvestment rows have been
        ' placed.
        Call sprCGDeduction54_Change(Nothing, Nothing)
        Call sprCGDeduction54B_Change(Nothing, Nothing)
        Call sprCGDeduction54EC_Change(Nothing, Nothing)
        Call sprCGDeduction54EE_Change(Nothing, Nothing)
        Call sprCGDeduction54GB_Change(Nothing, Nothing)
        Call sprCGDeduction115F_Change(Nothing, Nothing)
        Call sprCGDeduction54F_Change(Nothing, Nothing)
        '------To Deduction Of cgdeemed------
        RsCapital = New DataTable
        ' AssesseeNo is compared here without quotes, unlike the other queries in this method.
        TPITRMod1.strsql = "Select * from CGDeemed where AssesseeNo=" & TPITRMod1.intAssesseeNo.ToString & " and AY='" & TPITRMod1.strAY & "'"

        RsCapital = Connect.GetTable(TPITRMod1.strsql)
        For D As Int16 = 0 To RsCapital.Rows.Count - 1
            ' Long-term deemed gains for sections 54, 54B, 54F and 54GB each get a sprDeduct7 row,
            ' and btnLTCG7_Click runs after every row. Other sections are only summed.
            If RsCapital.Rows(D)("ClaimedFrom") = "LTCG" Then
                If RsCapital.Rows(D)("DeductionClaimed").ToString = "54" Or RsCapital.Rows(D)("DeductionClaimed").ToString = "54B" Or RsCapital.Rows(D)("DeductionClaimed").ToString = "54F" Or RsCapital.Rows(D)("DeductionClaimed").ToString = "54GB" Then
                    If DeductionRow >= Me.sprDeduct7_Sheet1.RowCount - 1 Then
                        Me.sprDeduct7_Sheet1.RowCount += 1
                    End If
                    sprDeduct7_Sheet1.Cells(DeductionRow, 0).Text = RsCapital.Rows(D)("PreviousYear").ToString
                    sprDeduct7_Sheet1.Cells(DeductionRow, 1).Text = RsCapital.Rows(D)("DeductionClaimed").ToString
                    sprDeduct7_Sheet1.Cells(DeductionRow, 2).Text = RsCapital.Rows(D)("Year").ToString
                    sprDeduct7_Sheet1.Cells(DeductionRow, 3).Text = RsCapital.Rows(D)("AmountUtilized").ToString
                    sprDeduct7_Sheet1.Cells(DeductionRow, 4).Text = RsCapital.Rows(D)("DeemedCapitalGain").ToString
                    DeductionRow = DeductionRow + 1
                    Call btnLTCG7_Click(Nothing, Nothing)
                Else
                    ' The text is added to the Double through implicit conversion rather than Val,
                    ' so a non-numeric value raises an error and the handler ends the method.
                    TotalLTCgDeduc = TotalLTCgDeduc + RsCapital.Rows(D)("DeemedCapitalGain").ToString
                End If
            ElseIf RsCapital.Rows(D)("ClaimedFrom") = "STCG" Then
                ' Short-term deemed gains for sections 54B, 54D, 54G and 54GA each get a sprSTCG1
                ' row. Other sections are summed through Val.
                If RsCapital.Rows(D)("DeductionClaimed").ToString = "54B" Or RsCapital.Rows(D)("DeductionClaimed").ToString = "54D" Or RsCapital.Rows(D)("DeductionClaimed").ToString = "54G" Or RsCapital.Rows(D)("DeductionClaimed").ToString = "54GA" Then
                    If DeductionRowSTCG >= Me.sprSTCG1_Sheet1.RowCount - 1 Then
                        Me.sprSTCG1_Sheet1.RowCount += 1
                    End If
                    sprSTCG1_Sheet1.Cells(DeductionRowSTCG, 0).Text = RsCapital.Rows(D)("PreviousYear").ToString
                    sprSTCG1_Sheet1.Cells(DeductionRowSTCG, 1).Text = RsCapital.Rows(D)("DeductionClaimed").ToString
                    sprSTCG1_Sheet1.Cells(DeductionRowSTCG, 2).Text = RsCapital.Rows(D)("Year").ToString
                    sprSTCG1_Sheet1.Cells(DeductionRowSTCG, 3).Text = RsCapital.Rows(D)("AmountUtilized").ToString
                    sprSTCG1_Sheet1.Cells(DeductionRowSTCG, 4).Text = RsCapital.Rows(D)("DeemedCapitalGain").ToString
                    DeductionRowSTCG = DeductionRowSTCG + 1
                Else
                    TotalSTVOtherInvestment = TotalSTVOtherInvestment + Val(RsCapital.Rows(D)("DeemedCapitalGain").ToString)
                End If
            End If
        Next
        ' The two deemed-gain totals are written even when they are zero, replacing whatever the
        ' cells held before.
        sprLTCG_Sheet1.Cells(93, 4).Value = TotalLTCgDeduc
        sprSTCG_Sheet1.Cells(45, 4).Value = TotalSTVOtherInvestment

        ' These handlers run last, land grids before their summary grids, so the summary
        ' recalculations see every value loaded above.
        Call sprSTCGLand_Change(Nothing, Nothing)
        Call sprSTCG_Change(Nothing, Nothing) '-----For INVestment-----
        Call sprLTCGLand_Change(Nothing, Nothing)
        Call sprLTCG_Change(Nothing, Nothing) '-----For Data-----

' Common exit reached by normal completion and by Resume from the error handler.
Outsec1:

        Exit Sub
err_Handler:
        ' The error is reported and then logged with a fixed tag that names the method.
        ClsError.ReportErrors()
        ClsError.LogError("ITeR - FillScheduleCG")
        ' Resume clears the pending error and continues at Outsec1, so the method returns
        ' normally, leaving the grids as far as they were filled.
        Resume Outsec1
    End Sub

End Class
