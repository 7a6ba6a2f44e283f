' Turns a balance sheet held in two on-screen grids, one for equity and liabilities and one for
' assets, into a nested XML fragment written through an XmlTextWriter that the caller supplies.
' GeneratePARTA_BS_IAS reads the grids row by row in a fixed order. It takes each amount from
' column 6 and passes it through Val, and every element it starts is ended again, so the writer
' finishes at the depth where it began. Free-text "others" lines come from the DataTable argument:
' each table row whose Header equals the Tag of column 5 on a given grid row, and whose
' AccountType is IASBS, becomes one description/amount element. These are written just before that
' grid row's total. The grids, the total-assets text box and the table must all be filled before
' the call, and the writer must be at a point where an element may start.
Imports Excel = Microsoft.Office.Interop.Excel
Imports BL = LorreBex_BL
Imports DL = LorreBex_DAL
Imports DDT = System.Data
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic
Imports System.Math
Imports DITRTP
Imports System.IO
Imports System.Data
Imports System.Data.OleDb
Imports MySql.Data.MySqlClient
Imports System.Xml
Imports G862


Partial Public Class frmITR6_19
    Inherits Form

    ''' <summary>
    ''' Writes the whole balance sheet as one PARTA_BSIndAS element and its subtree. STRVAR is put
    ''' in front of every element name, so the whole fragment shares one naming prefix and a change
    ''' to it affects every name. Grid cells are addressed as Cells(row, column) with fixed row
    ''' numbers, so inserting or removing a grid row shifts every later read. dtBSIAS supplies only
    ''' the repeated detail lines; all subtotals and totals come from the grids.
    ''' </summary>
    Private Sub GeneratePARTA_BS_IAS(ByRef textWriter As XmlTextWriter, ByVal STRVAR As String, ByVal dtBSIAS As DataTable)
        ' Root of the fragment. It stays open to the end, where TotalAssets and NoAccountCase are
        ' written as its last two children before the final WriteEndElement closes it.
        textWriter.WriteStartElement(STRVAR & "PARTA_BSIndAS")
        ' The name is written exactly as spelled. This element wraps Equity and Liabilities and is
        ' closed by the last of the three consecutive WriteEndElement calls after TotalEquityLiab.
        textWriter.WriteStartElement(STRVAR & "EquityAndLiablities")
        textWriter.WriteStartElement(STRVAR & "Equity")
        textWriter.WriteStartElement(STRVAR & "EquityShareCapital")
        ' Val reads leading numeric characters and stops at the first one it cannot use. A cell
        ' holding "250000" gives 250000, while "2,50,000" gives 2 because the comma ends the
        ' number. Grid text with digit separators is therefore written truncated, not rejected.
        textWriter.WriteElementString(STRVAR & "Authorised", Val(Me.sprBSLiability_Sheet1.Cells(2, 6).Value))
        textWriter.WriteElementString(STRVAR & "IssuedSubsPaidUp", Val(Me.sprBSLiability_Sheet1.Cells(3, 6).Value))
        textWriter.WriteElementString(STRVAR & "SubscribedNotFullyPaid", Val(Me.sprBSLiability_Sheet1.Cells(4, 6).Value))
        ' The total is copied from grid row 5, not summed from rows 2 to 4. The XML therefore
        ' shows whatever the grid holds, and nothing here checks that it matches its parts.
        textWriter.WriteElementString(STRVAR & "TotShareCapital", Val(Me.sprBSLiability_Sheet1.Cells(5, 6).Value))
        textWriter.WriteEndElement()

        ' Grid rows 6 and 7 are not read. This element stays open through the detail loop and the
        ' reserve totals and is closed just before Equity.
        textWriter.WriteStartElement(STRVAR & "OtherEquityReserv")
        textWriter.WriteElementString(STRVAR & "CapRedempResr", Val(Me.sprBSLiability_Sheet1.Cells(8, 6).Value))
        textWriter.WriteElementString(STRVAR & "DebunRedResr", Val(Me.sprBSLiability_Sheet1.Cells(9, 6).Value))
        textWriter.WriteElementString(STRVAR & "ShareOptOSAmount", Val(Me.sprBSLiability_Sheet1.Cells(10, 6).Value))

        ' Scans every row of the table for lines that belong under grid row 11. The counter is a
        ' Short, so the table must hold no more than 32767 rows. An empty table gives zero
        ' iterations, and then only OthersTotal is written. Each detail loop below rescans the
        ' full table, so its order decides the order of the detail elements.
        For irow As Short = 0 To dtBSIAS.Rows.Count - 1
            ' Both conditions are evaluated for every row because And does not short-circuit. For
            ' example, a row with Header equal to the row-11 Tag but AccountType "BS" is skipped.
            ' A row matching both becomes one OtherResrvDtls element.
            If (dtBSIAS.Rows(irow)("Header").ToString = Me.sprBSLiability_Sheet1.Cells(11, 5).Tag And dtBSIAS.Rows(irow)("AccountType").ToString = "IASBS") Then
                textWriter.WriteStartElement(STRVAR & "OtherResrvDtls")
                ' The column is read by the name "Discription" exactly as spelled, so the table
                ' must expose a column with that spelling.
                textWriter.WriteElementString(STRVAR & "OthersDesc", dtBSIAS.Rows(irow)("Discription").ToString)
                ' The amount is converted to text and then through Val. For example, "1500.50" is
                ' written as 1500.5, and text with no leading number is written as 0.
                textWriter.WriteElementString(STRVAR & "OthersAmount", Val(dtBSIAS.Rows(irow)("Amount").ToString))
                textWriter.WriteEndElement()
            End If
        Next irow

        ' OthersTotal is taken from column 6 of the same grid row whose Tag chose the detail
        ' lines. It is written after all detail elements, and nothing compares it with their sum.
        textWriter.WriteElementString(STRVAR & "OthersTotal", Val(Me.sprBSLiability_Sheet1.Cells(11, 6).Value))
        textWriter.WriteElementString(STRVAR & "TotalOtherResrv", Val(Me.sprBSLiability_Sheet1.Cells(12, 6).Value))
        textWriter.WriteElementString(STRVAR & "RetainedEarngs", Val(Me.sprBSLiability_Sheet1.Cells(13, 6).Value))
        textWriter.WriteElementString(STRVAR & "TotResrNRetEar", Val(Me.sprBSLiability_Sheet1.Cells(14, 6).Value))
        textWriter.WriteElementString(STRVAR & "TotalEquity", Val(Me.sprBSLiability_Sheet1.Cells(15, 6).Value))
        ' Closes OtherEquityReserv. The next call closes Equity, so the Liabilities element that
        ' follows is a sibling of Equity under EquityAndLiablities.
        textWriter.WriteEndElement()
        textWriter.WriteEndElement()

        ' Liabilities stays open until just after TotalEquityLiab, so both the non-current and
        ' current blocks sit inside it.
        textWriter.WriteStartElement(STRVAR & "Liabilities")
        textWriter.WriteStartElement(STRVAR & "NonCurrLiabilities")
        textWriter.WriteStartElement(STRVAR & "FinancialLiabilities")
        ' Grid rows 16 to 20 are not read. BondsDebentures takes rows 21 to 23, and row 23 is
        ' copied as its Total.
        textWriter.WriteStartElement(STRVAR & "BondsDebentures")
        textWriter.WriteElementString(STRVAR & "ForeignCurrency", Val(Me.sprBSLiability_Sheet1.Cells(21, 6).Value))
        textWriter.WriteElementString(STRVAR & "Rupee", Val(Me.sprBSLiability_Sheet1.Cells(22, 6).Value))
        textWriter.WriteElementString(STRVAR & "Total", Val(Me.sprBSLiability_Sheet1.Cells(23, 6).Value))
        textWriter.WriteEndElement()

        ' TermLoans holds ForeignCurrency, then the nested RupeeLoans group, then TotalTermLoans,
        ' in that order. Row 26 is not read.
        textWriter.WriteStartElement(STRVAR & "TermLoans")
        textWriter.WriteElementString(STRVAR & "ForeignCurrency", Val(Me.sprBSLiability_Sheet1.Cells(25, 6).Value))
        textWriter.WriteStartElement(STRVAR & "RupeeLoans")
        textWriter.WriteElementString(STRVAR & "FromBanks", Val(Me.sprBSLiability_Sheet1.Cells(27, 6).Value))
        textWriter.WriteElementString(STRVAR & "FromOthers", Val(Me.sprBSLiability_Sheet1.Cells(28, 6).Value))
        textWriter.WriteElementString(STRVAR & "Total", Val(Me.sprBSLiability_Sheet1.Cells(29, 6).Value))
        textWriter.WriteEndElement()
        ' Written after RupeeLoans is closed, so TotalTermLoans is a child of TermLoans, not of
        ' RupeeLoans.
        textWriter.WriteElementString(STRVAR & "TotalTermLoans", Val(Me.sprBSLiability_Sheet1.Cells(30, 6).Value))
        textWriter.WriteEndElement()

        ' From here to OtherFinancialLiab, rows 31 to 39 are written straight under
        ' FinancialLiabilities, after TermLoans has been closed.
        textWriter.WriteElementString(STRVAR & "DeferredPymtLiabilities", Val(Me.sprBSLiability_Sheet1.Cells(31, 6).Value))
        textWriter.WriteElementString(STRVAR & "Deposits", Val(Me.sprBSLiability_Sheet1.Cells(32, 6).Value))
        textWriter.WriteElementString(STRVAR & "LoansReltdParties", Val(Me.sprBSLiability_Sheet1.Cells(33, 6).Value))
        textWriter.WriteElementString(STRVAR & "LongTermMaturities", Val(Me.sprBSLiability_Sheet1.Cells(34, 6).Value))
        textWriter.WriteElementString(STRVAR & "LiabilityComp", Val(Me.sprBSLiability_Sheet1.Cells(35, 6).Value))
        textWriter.WriteElementString(STRVAR & "OtherLoans", Val(Me.sprBSLiability_Sheet1.Cells(36, 6).Value))
        textWriter.WriteElementString(STRVAR & "TotalLTBorrowings", Val(Me.sprBSLiability_Sheet1.Cells(37, 6).Value))
        textWriter.WriteElementString(STRVAR & "TradePayables", Val(Me.sprBSLiability_Sheet1.Cells(38, 6).Value))
        textWriter.WriteElementString(STRVAR & "OtherFinancialLiab", Val(Me.sprBSLiability_Sheet1.Cells(39, 6).Value))
        ' Closes FinancialLiabilities. The Provisions group that follows is its sibling under
        ' NonCurrLiabilities.
        textWriter.WriteEndElement()

        textWriter.WriteStartElement(STRVAR & "Provisions")
        textWriter.WriteElementString(STRVAR & "ProvEmpBenefits", Val(Me.sprBSLiability_Sheet1.Cells(41, 6).Value))

        ' Same matching pattern as the reserves loop, keyed on the Tag of grid row 42. Matching
        ' lines become OthersProvisions elements placed after ProvEmpBenefits.
        For irow As Short = 0 To dtBSIAS.Rows.Count - 1
            If (dtBSIAS.Rows(irow)("Header").ToString = Me.sprBSLiability_Sheet1.Cells(42, 5).Tag And dtBSIAS.Rows(irow)("AccountType").ToString = "IASBS") Then
                textWriter.WriteStartElement(STRVAR & "OthersProvisions")
                textWriter.WriteElementString(STRVAR & "OthersDesc", dtBSIAS.Rows(irow)("Discription").ToString)
                textWriter.WriteElementString(STRVAR & "OthersAmount", Val(dtBSIAS.Rows(irow)("Amount").ToString))
                textWriter.WriteEndElement()
            End If
        Next irow

        textWriter.WriteElementString(STRVAR & "OthersTotal", Val(Me.sprBSLiability_Sheet1.Cells(42, 6).Value))
        textWriter.WriteElementString(STRVAR & "TotalProvisions", Val(Me.sprBSLiability_Sheet1.Cells(43, 6).Value))
        textWriter.WriteEndElement()

        ' Written directly under NonCurrLiabilities, between the Provisions and
        ' OtherNonCurLiabilites groups.
        textWriter.WriteElementString(STRVAR & "DefrdTaxCurrLiabilites", Val(Me.sprBSLiability_Sheet1.Cells(44, 6).Value))

        textWriter.WriteStartElement(STRVAR & "OtherNonCurLiabilites")
        textWriter.WriteElementString(STRVAR & "Advances", Val(Me.sprBSLiability_Sheet1.Cells(46, 6).Value))
        ' Keyed on grid row 47. Matches become OthersNonCurrLiab elements placed after Advances
        ' and before the row-47 total.
        For irow As Short = 0 To dtBSIAS.Rows.Count - 1
            If (dtBSIAS.Rows(irow)("Header").ToString = Me.sprBSLiability_Sheet1.Cells(47, 5).Tag And dtBSIAS.Rows(irow)("AccountType").ToString = "IASBS") Then
                textWriter.WriteStartElement(STRVAR & "OthersNonCurrLiab")
                textWriter.WriteElementString(STRVAR & "OthersDesc", dtBSIAS.Rows(irow)("Discription").ToString)
                textWriter.WriteElementString(STRVAR & "OthersAmount", Val(dtBSIAS.Rows(irow)("Amount").ToString))
                textWriter.WriteEndElement()
            End If
        Next irow

        textWriter.WriteElementString(STRVAR & "OthersTotal", Val(Me.sprBSLiability_Sheet1.Cells(47, 6).Value))
        textWriter.WriteElementString(STRVAR & "TotalOthNonCurrLiab", Val(Me.sprBSLiability_Sheet1.Cells(48, 6).Value))
        textWriter.WriteEndElement()
        ' Written after OtherNonCurLiabilites closes, so the non-current total is the last child
        ' of NonCurrLiabilities. The next call then closes NonCurrLiabilities.
        textWriter.WriteElementString(STRVAR & "TotalNonCurrLiab", Val(Me.sprBSLiability_Sheet1.Cells(49, 6).Value))
        textWriter.WriteEndElement()

        ' Grid rows 50 to 53 are not read. The current-liabilities block starts at row 54.
        textWriter.WriteStartElement(STRVAR & "CurrentLiabilities")
        textWriter.WriteStartElement(STRVAR & "FinancialLiabBorrowings")
        textWriter.WriteStartElement(STRVAR & "LoansRepaybleOnDemand")
        textWriter.WriteElementString(STRVAR & "FromBanks", Val(Me.sprBSLiability_Sheet1.Cells(54, 6).Value))
        textWriter.WriteElementString(STRVAR & "FrmOtherParties", Val(Me.sprBSLiability_Sheet1.Cells(55, 6).Value))
        textWriter.WriteElementString(STRVAR & "TotLoansRepaybleOnDemand", Val(Me.sprBSLiability_Sheet1.Cells(56, 6).Value))
        textWriter.WriteEndElement()

        ' These two values are written directly under FinancialLiabBorrowings, after
        ' LoansRepaybleOnDemand closes.
        textWriter.WriteElementString(STRVAR & "LoansFrmRelatedParties", Val(Me.sprBSLiability_Sheet1.Cells(57, 6).Value))

        textWriter.WriteElementString(STRVAR & "Deposits", Val(Me.sprBSLiability_Sheet1.Cells(58, 6).Value))

        ' Keyed on grid row 59. Each match becomes a BrwngOtherLoans element under
        ' FinancialLiabBorrowings, followed by the row-59 total.
        For irow As Short = 0 To dtBSIAS.Rows.Count - 1
            If (dtBSIAS.Rows(irow)("Header").ToString = Me.sprBSLiability_Sheet1.Cells(59, 5).Tag And dtBSIAS.Rows(irow)("AccountType").ToString = "IASBS") Then
                textWriter.WriteStartElement(STRVAR & "BrwngOtherLoans")
                textWriter.WriteElementString(STRVAR & "OthersDesc", dtBSIAS.Rows(irow)("Discription").ToString)
                textWriter.WriteElementString(STRVAR & "OthersAmount", Val(dtBSIAS.Rows(irow)("Amount").ToString))
                textWriter.WriteEndElement()
            End If
        Next irow
        textWriter.WriteElementString(STRVAR & "OthersTotal", Val(Me.sprBSLiability_Sheet1.Cells(59, 6).Value))

        textWriter.WriteElementString(STRVAR & "TotalBorrowings", Val(Me.sprBSLiability_Sheet1.Cells(60, 6).Value))
        textWriter.WriteElementString(STRVAR & "TradePayables", Val(Me.sprBSLiability_Sheet1.Cells(61, 6).Value))
        ' TradePayables above was written before this close, so it belongs to
        ' FinancialLiabBorrowings. Row 62 is not read.
        textWriter.WriteEndElement()

        ' This group holds rows 63 to 69, then detail lines keyed on row 70, then the row-70 and
        ' row-71 totals.
        textWriter.WriteStartElement(STRVAR & "OthFinancialLiabilities")
        textWriter.WriteElementString(STRVAR & "CurrMatOnLTDebt", Val(Me.sprBSLiability_Sheet1.Cells(63, 6).Value))
        textWriter.WriteElementString(STRVAR & "CurrMatFinanceOblg", Val(Me.sprBSLiability_Sheet1.Cells(64, 6).Value))
        textWriter.WriteElementString(STRVAR & "AccrInterest", Val(Me.sprBSLiability_Sheet1.Cells(65, 6).Value))
        textWriter.WriteElementString(STRVAR & "UnpaidDividend", Val(Me.sprBSLiability_Sheet1.Cells(66, 6).Value))
        textWriter.WriteElementString(STRVAR & "AppMonyRecvdAllotSecurities", Val(Me.sprBSLiability_Sheet1.Cells(67, 6).Value))
        textWriter.WriteElementString(STRVAR & "UnpaidMatDeposits", Val(Me.sprBSLiability_Sheet1.Cells(68, 6).Value))
        textWriter.WriteElementString(STRVAR & "UnpaidMatureDebenture", Val(Me.sprBSLiability_Sheet1.Cells(69, 6).Value))
        ' Matches on the Tag of grid row 70 and writes each as an OthPayables element.
        For irow As Short = 0 To dtBSIAS.Rows.Count - 1
            If (dtBSIAS.Rows(irow)("Header").ToString = Me.sprBSLiability_Sheet1.Cells(70, 5).Tag And dtBSIAS.Rows(irow)("AccountType").ToString = "IASBS") Then
                textWriter.WriteStartElement(STRVAR & "OthPayables")
                textWriter.WriteElementString(STRVAR & "OthersDesc", dtBSIAS.Rows(irow)("Discription").ToString)
                textWriter.WriteElementString(STRVAR & "OthersAmount", Val(dtBSIAS.Rows(irow)("Amount").ToString))
                textWriter.WriteEndElement()
            End If
        Next irow

        textWriter.WriteElementString(STRVAR & "OthersTotal", Val(Me.sprBSLiability_Sheet1.Cells(70, 6).Value))
        textWriter.WriteElementString(STRVAR & "TotOthFinancialLiab", Val(Me.sprBSLiability_Sheet1.Cells(71, 6).Value))
        textWriter.WriteEndElement()
        ' Written between the two sub-blocks, directly under CurrentLiabilities. The name is
        ' written as spelled.
        textWriter.WriteElementString(STRVAR & "TottalFinancialLiab", Val(Me.sprBSLiability_Sheet1.Cells(72, 6).Value))

        ' Row 73 is not read. This group has two separate detail lists, each with its own total.
        textWriter.WriteStartElement(STRVAR & "OtherCuurLiabilities")
        textWriter.WriteElementString(STRVAR & "RevenueRecvdAdvance", Val(Me.sprBSLiability_Sheet1.Cells(74, 6).Value))
        ' First of two back-to-back scans in this group, keyed on row 75 and written as
        ' OtherAdvance. If rows 75 and 76 carried the same Tag, one table row would be written in
        ' both lists.
        For irow As Short = 0 To dtBSIAS.Rows.Count - 1
            If (dtBSIAS.Rows(irow)("Header").ToString = Me.sprBSLiability_Sheet1.Cells(75, 5).Tag And dtBSIAS.Rows(irow)("AccountType").ToString = "IASBS") Then
                textWriter.WriteStartElement(STRVAR & "OtherAdvance")
                textWriter.WriteElementString(STRVAR & "OthersDesc", dtBSIAS.Rows(irow)("Discription").ToString)
                textWriter.WriteElementString(STRVAR & "OthersAmount", Val(dtBSIAS.Rows(irow)("Amount").ToString))
                textWriter.WriteEndElement()
            End If
        Next irow

        ' Uses the name OthersAdvTotal, not OthersTotal, so the two totals in this group have
        ' different names.
        textWriter.WriteElementString(STRVAR & "OthersAdvTotal", Val(Me.sprBSLiability_Sheet1.Cells(75, 6).Value))
        ' Second scan, keyed on row 76. Its matches become Others elements ahead of the row-76
        ' OthersTotal.
        For irow As Short = 0 To dtBSIAS.Rows.Count - 1
            If (dtBSIAS.Rows(irow)("Header").ToString = Me.sprBSLiability_Sheet1.Cells(76, 5).Tag And dtBSIAS.Rows(irow)("AccountType").ToString = "IASBS") Then
                textWriter.WriteStartElement(STRVAR & "Others")
                textWriter.WriteElementString(STRVAR & "OthersDesc", dtBSIAS.Rows(irow)("Discription").ToString)
                textWriter.WriteElementString(STRVAR & "OthersAmount", Val(dtBSIAS.Rows(irow)("Amount").ToString))
                textWriter.WriteEndElement()
            End If
        Next irow
        textWriter.WriteElementString(STRVAR & "OthersTotal", Val(Me.sprBSLiability_Sheet1.Cells(76, 6).Value))
        textWriter.WriteElementString(STRVAR & "TotalOthCurrLiab", Val(Me.sprBSLiability_Sheet1.Cells(77, 6).Value))
        textWriter.WriteEndElement()

        ' Row 78 is not read. This current-liabilities provisions group is spelled Provosions,
        ' which keeps it apart from the non-current Provisions group.
        textWriter.WriteStartElement(STRVAR & "Provosions")
        textWriter.WriteElementString(STRVAR & "ProvosionEmpBenft", Val(Me.sprBSLiability_Sheet1.Cells(79, 6).Value))

        ' Keyed on grid row 80. Matches become OthersProvisions elements, the same wrapper name
        ' used under non-current provisions but within a different parent.
        For irow As Short = 0 To dtBSIAS.Rows.Count - 1
            If (dtBSIAS.Rows(irow)("Header").ToString = Me.sprBSLiability_Sheet1.Cells(80, 5).Tag And dtBSIAS.Rows(irow)("AccountType").ToString = "IASBS") Then
                textWriter.WriteStartElement(STRVAR & "OthersProvisions")
                textWriter.WriteElementString(STRVAR & "OthersDesc", dtBSIAS.Rows(irow)("Discription").ToString)
                textWriter.WriteElementString(STRVAR & "OthersAmount", Val(dtBSIAS.Rows(irow)("Amount").ToString))
                textWriter.WriteEndElement()
            End If
        Next irow

        textWriter.WriteElementString(STRVAR & "OthersTotal", Val(Me.sprBSLiability_Sheet1.Cells(80, 6).Value))
        textWriter.WriteElementString(STRVAR & "TotalProvosions", Val(Me.sprBSLiability_Sheet1.Cells(81, 6).Value))
        textWriter.WriteEndElement()

        textWriter.WriteElementString(STRVAR & "CurrTaxLiabilities", Val(Me.sprBSLiability_Sheet1.Cells(82, 6).Value))
        textWriter.WriteElementString(STRVAR & "TotalCurrentLiab", Val(Me.sprBSLiability_Sheet1.Cells(83, 6).Value))
        ' CurrentLiabilities is still open here, so TotalEquityLiab becomes its child. The three
        ' closes that follow end CurrentLiabilities, Liabilities and EquityAndLiablities.
        textWriter.WriteElementString(STRVAR & "TotalEquityLiab", Val(Me.sprBSLiability_Sheet1.Cells(84, 6).Value))

        textWriter.WriteEndElement()
        textWriter.WriteEndElement()
        textWriter.WriteEndElement()

        ' From here values come from the asset grid, whose row numbers start again at 2. Assets is
        ' a sibling of EquityAndLiablities under the root.
        textWriter.WriteStartElement(STRVAR & "Assets")
        textWriter.WriteStartElement(STRVAR & "NonCurrAssets")
        ' PropertyPlantEquip takes rows 2 to 25 and skips 7, 12, 16 and 22. It stays open until
        ' after the non-current FinancialAssets group has closed.
        textWriter.WriteStartElement(STRVAR & "PropertyPlantEquip")
        textWriter.WriteElementString(STRVAR & "GrossBlock", Val(Me.sprBSAsset_Sheet1.Cells(2, 6).Value))
        textWriter.WriteElementString(STRVAR & "Depreciation", Val(Me.sprBSAsset_Sheet1.Cells(3, 6).Value))
        textWriter.WriteElementString(STRVAR & "ImpairmentLosses", Val(Me.sprBSAsset_Sheet1.Cells(4, 6).Value))
        textWriter.WriteElementString(STRVAR & "NetBlock", Val(Me.sprBSAsset_Sheet1.Cells(5, 6).Value))
        textWriter.WriteElementString(STRVAR & "CapWrkProg", Val(Me.sprBSAsset_Sheet1.Cells(6, 6).Value))
        textWriter.WriteElementString(STRVAR & "InvstPropGrossBlock", Val(Me.sprBSAsset_Sheet1.Cells(8, 6).Value))
        textWriter.WriteElementString(STRVAR & "InvstPropDepreciation", Val(Me.sprBSAsset_Sheet1.Cells(9, 6).Value))
        textWriter.WriteElementString(STRVAR & "InvstPropImprLosses", Val(Me.sprBSAsset_Sheet1.Cells(10, 6).Value))
        textWriter.WriteElementString(STRVAR & "InvstPropNetBlock", Val(Me.sprBSAsset_Sheet1.Cells(11, 6).Value))
        textWriter.WriteElementString(STRVAR & "GoodWlGrossBlock", Val(Me.sprBSAsset_Sheet1.Cells(13, 6).Value))
        textWriter.WriteElementString(STRVAR & "GoodWlImprLosses", Val(Me.sprBSAsset_Sheet1.Cells(14, 6).Value))
        textWriter.WriteElementString(STRVAR & "GoodWlNetBlock", Val(Me.sprBSAsset_Sheet1.Cells(15, 6).Value))
        textWriter.WriteElementString(STRVAR & "OthIntAstGrossBlock", Val(Me.sprBSAsset_Sheet1.Cells(17, 6).Value))
        textWriter.WriteElementString(STRVAR & "OthIntAstAmortisation", Val(Me.sprBSAsset_Sheet1.Cells(18, 6).Value))
        textWriter.WriteElementString(STRVAR & "OthIntAstImprLosses", Val(Me.sprBSAsset_Sheet1.Cells(19, 6).Value))
        textWriter.WriteElementString(STRVAR & "OthIntAstNetBlock", Val(Me.sprBSAsset_Sheet1.Cells(20, 6).Value))
        textWriter.WriteElementString(STRVAR & "IntAstUndrDevlpmnt", Val(Me.sprBSAsset_Sheet1.Cells(21, 6).Value))
        textWriter.WriteElementString(STRVAR & "BioAstGrossBlock", Val(Me.sprBSAsset_Sheet1.Cells(23, 6).Value))
        textWriter.WriteElementString(STRVAR & "BioAstImprLosses", Val(Me.sprBSAsset_Sheet1.Cells(24, 6).Value))
        textWriter.WriteElementString(STRVAR & "BioAstNetBlock", Val(Me.sprBSAsset_Sheet1.Cells(25, 6).Value))

        ' Rows 26 to 28 are not read. Because PropertyPlantEquip has not been closed, this
        ' FinancialAssets group is written as its child.
        textWriter.WriteStartElement(STRVAR & "FinancialAssets")
        textWriter.WriteStartElement(STRVAR & "Investments")
        textWriter.WriteElementString(STRVAR & "ListedEquities", Val(Me.sprBSAsset_Sheet1.Cells(29, 6).Value))
        textWriter.WriteElementString(STRVAR & "UnListedEquities", Val(Me.sprBSAsset_Sheet1.Cells(30, 6).Value))
        textWriter.WriteElementString(STRVAR & "Total", Val(Me.sprBSAsset_Sheet1.Cells(31, 6).Value))
        textWriter.WriteElementString(STRVAR & "InvstPrfShares", Val(Me.sprBSAsset_Sheet1.Cells(32, 6).Value))
        textWriter.WriteElementString(STRVAR & "InvstGovtTrust", Val(Me.sprBSAsset_Sheet1.Cells(33, 6).Value))
        textWriter.WriteElementString(STRVAR & "InvstInDebenture", Val(Me.sprBSAsset_Sheet1.Cells(34, 6).Value))
        textWriter.WriteElementString(STRVAR & "InvstInMutualFunds", Val(Me.sprBSAsset_Sheet1.Cells(35, 6).Value))
        textWriter.WriteElementString(STRVAR & "InvstInPartnershpFirm", Val(Me.sprBSAsset_Sheet1.Cells(36, 6).Value))
        ' Keyed on asset row 37. Here OtherInvestment is a wrapper repeated once per matching
        ' table row, each holding OthersDesc and OthersAmount.
        For irow As Short = 0 To dtBSIAS.Rows.Count - 1
            If (dtBSIAS.Rows(irow)("Header").ToString = Me.sprBSAsset_Sheet1.Cells(37, 5).Tag And dtBSIAS.Rows(irow)("AccountType").ToString = "IASBS") Then
                textWriter.WriteStartElement(STRVAR & "OtherInvestment")
                textWriter.WriteElementString(STRVAR & "OthersDesc", dtBSIAS.Rows(irow)("Discription").ToString)
                textWriter.WriteElementString(STRVAR & "OthersAmount", Val(dtBSIAS.Rows(irow)("Amount").ToString))
                textWriter.WriteEndElement()
            End If
        Next irow
        textWriter.WriteElementString(STRVAR & "OthersTotal", Val(Me.sprBSAsset_Sheet1.Cells(37, 6).Value))
        textWriter.WriteElementString(STRVAR & "TotalNonCurrentInvst", Val(Me.sprBSAsset_Sheet1.Cells(38, 6).Value))
        textWriter.WriteEndElement()

        ' Row 39 is not read. Rows 40 to 43 fill the non-current receivables.
        textWriter.WriteStartElement(STRVAR & "TradeReceivables")
        textWriter.WriteElementString(STRVAR & "SecuredConsGoods", Val(Me.sprBSAsset_Sheet1.Cells(40, 6).Value))
        textWriter.WriteElementString(STRVAR & "UnSecuredConsGoods", Val(Me.sprBSAsset_Sheet1.Cells(41, 6).Value))
        textWriter.WriteElementString(STRVAR & "Doubtful", Val(Me.sprBSAsset_Sheet1.Cells(42, 6).Value))
        textWriter.WriteElementString(STRVAR & "TotalTradeReceivbls", Val(Me.sprBSAsset_Sheet1.Cells(43, 6).Value))
        textWriter.WriteEndElement()

        ' Row 44 is not read. Loans holds the deposit and related-party values, then the detail
        ' lines keyed on row 47, then its totals.
        textWriter.WriteStartElement(STRVAR & "Loans")
        textWriter.WriteElementString(STRVAR & "SecurityDepsts", Val(Me.sprBSAsset_Sheet1.Cells(45, 6).Value))
        textWriter.WriteElementString(STRVAR & "LoansRltdParties", Val(Me.sprBSAsset_Sheet1.Cells(46, 6).Value))

        For irow As Short = 0 To dtBSIAS.Rows.Count - 1
            If (dtBSIAS.Rows(irow)("Header").ToString = Me.sprBSAsset_Sheet1.Cells(47, 5).Tag And dtBSIAS.Rows(irow)("AccountType").ToString = "IASBS") Then
                textWriter.WriteStartElement(STRVAR & "OtherLoans")
                textWriter.WriteElementString(STRVAR & "OthersDesc", dtBSIAS.Rows(irow)("Discription").ToString)
                textWriter.WriteElementString(STRVAR & "OthersAmount", Val(dtBSIAS.Rows(irow)("Amount").ToString))
                textWriter.WriteEndElement()
            End If
        Next irow
        textWriter.WriteElementString(STRVAR & "OthersTotal", Val(Me.sprBSAsset_Sheet1.Cells(47, 6).Value))
        textWriter.WriteElementString(STRVAR & "TotalLoans", Val(Me.sprBSAsset_Sheet1.Cells(48, 6).Value))
        ' Row 49 is not read. These three values are still written inside Loans, after TotalLoans.
        textWriter.WriteElementString(STRVAR & "LoansBPPurpose", Val(Me.sprBSAsset_Sheet1.Cells(50, 6).Value))
        textWriter.WriteElementString(STRVAR & "LoansNotBPPurpose", Val(Me.sprBSAsset_Sheet1.Cells(51, 6).Value))
        textWriter.WriteElementString(STRVAR & "LoansToShrHolders", Val(Me.sprBSAsset_Sheet1.Cells(52, 6).Value))

        textWriter.WriteEndElement()

        ' Row 53 is not read. DefrdTaxAsst below is written before this group closes, so it is a
        ' child of OtherFinacialAssets.
        textWriter.WriteStartElement(STRVAR & "OtherFinacialAssets")
        textWriter.WriteElementString(STRVAR & "BankDeposits", Val(Me.sprBSAsset_Sheet1.Cells(54, 6).Value))
        textWriter.WriteElementString(STRVAR & "OtherDeposits", Val(Me.sprBSAsset_Sheet1.Cells(55, 6).Value))
        textWriter.WriteElementString(STRVAR & "TotalOthFinancialAsst", Val(Me.sprBSAsset_Sheet1.Cells(56, 6).Value))

        textWriter.WriteElementString(STRVAR & "DefrdTaxAsst", Val(Me.sprBSAsset_Sheet1.Cells(57, 6).Value))
        textWriter.WriteEndElement()

        ' Row 58 is not read. The detail lines keyed on row 61 are placed after the two advance
        ' values.
        textWriter.WriteStartElement(STRVAR & "OtherNonCurrentAssets")
        textWriter.WriteElementString(STRVAR & "CapitalAdvanc", Val(Me.sprBSAsset_Sheet1.Cells(59, 6).Value))
        textWriter.WriteElementString(STRVAR & "AdvancOthCapital", Val(Me.sprBSAsset_Sheet1.Cells(60, 6).Value))
        For irow As Short = 0 To dtBSIAS.Rows.Count - 1
            If (dtBSIAS.Rows(irow)("Header").ToString = Me.sprBSAsset_Sheet1.Cells(61, 5).Tag And dtBSIAS.Rows(irow)("AccountType").ToString = "IASBS") Then
                textWriter.WriteStartElement(STRVAR & "OtherNonCurrAsst")
                textWriter.WriteElementString(STRVAR & "OthersDesc", dtBSIAS.Rows(irow)("Discription").ToString)
                textWriter.WriteElementString(STRVAR & "OthersAmount", Val(dtBSIAS.Rows(irow)("Amount").ToString))
                textWriter.WriteEndElement()
            End If
        Next irow

        textWriter.WriteElementString(STRVAR & "OthersTotal", Val(Me.sprBSAsset_Sheet1.Cells(61, 6).Value))
        textWriter.WriteElementString(STRVAR & "TotalNonCurrAsst", Val(Me.sprBSAsset_Sheet1.Cells(62, 6).Value))
        ' Still inside OtherNonCurrentAssets, which closes on the next line.
        textWriter.WriteElementString(STRVAR & "NonCurrAsstDueShrHldr", Val(Me.sprBSAsset_Sheet1.Cells(63, 6).Value))
        textWriter.WriteEndElement()
        ' Written directly under the non-current FinancialAssets group. The three closes that
        ' follow end FinancialAssets, PropertyPlantEquip and NonCurrAssets.
        textWriter.WriteElementString(STRVAR & "TotalNonCurrntAsst", Val(Me.sprBSAsset_Sheet1.Cells(64, 6).Value))
        textWriter.WriteEndElement()
        textWriter.WriteEndElement()
        textWriter.WriteEndElement()

        ' Rows 65 and 66 are not read. CurrentAssets is a sibling of NonCurrAssets under Assets.
        textWriter.WriteStartElement(STRVAR & "CurrentAssets")
        textWriter.WriteStartElement(STRVAR & "Inventories")
        textWriter.WriteElementString(STRVAR & "RawMaterials", Val(Me.sprBSAsset_Sheet1.Cells(67, 6).Value))
        textWriter.WriteElementString(STRVAR & "WorkInProgress", Val(Me.sprBSAsset_Sheet1.Cells(68, 6).Value))
        textWriter.WriteElementString(STRVAR & "FinishedGoods", Val(Me.sprBSAsset_Sheet1.Cells(69, 6).Value))
        textWriter.WriteElementString(STRVAR & "StockInTrade", Val(Me.sprBSAsset_Sheet1.Cells(70, 6).Value))
        textWriter.WriteElementString(STRVAR & "StoresSpares", Val(Me.sprBSAsset_Sheet1.Cells(71, 6).Value))
        textWriter.WriteElementString(STRVAR & "LooseTools", Val(Me.sprBSAsset_Sheet1.Cells(72, 6).Value))
        textWriter.WriteElementString(STRVAR & "Others", Val(Me.sprBSAsset_Sheet1.Cells(73, 6).Value))
        textWriter.WriteElementString(STRVAR & "TotalInventories", Val(Me.sprBSAsset_Sheet1.Cells(74, 6).Value))
        textWriter.WriteEndElement()


        ' Second FinancialAssets group with the same child names as the non-current one. It sits
        ' under CurrentAssets, so the two are told apart by their parent. Rows 75 to 77 are not
        ' read.
        textWriter.WriteStartElement(STRVAR & "FinancialAssets")
        textWriter.WriteStartElement(STRVAR & "Investments")
        textWriter.WriteElementString(STRVAR & "ListedEquities", Val(Me.sprBSAsset_Sheet1.Cells(78, 6).Value))
        textWriter.WriteElementString(STRVAR & "UnListedEquities", Val(Me.sprBSAsset_Sheet1.Cells(79, 6).Value))
        textWriter.WriteElementString(STRVAR & "Total", Val(Me.sprBSAsset_Sheet1.Cells(80, 6).Value))
        textWriter.WriteElementString(STRVAR & "InvstPrfShares", Val(Me.sprBSAsset_Sheet1.Cells(81, 6).Value))
        textWriter.WriteElementString(STRVAR & "InvstGovtTrust", Val(Me.sprBSAsset_Sheet1.Cells(82, 6).Value))
        textWriter.WriteElementString(STRVAR & "InvstInDebenture", Val(Me.sprBSAsset_Sheet1.Cells(83, 6).Value))
        textWriter.WriteElementString(STRVAR & "InvstInMutualFunds", Val(Me.sprBSAsset_Sheet1.Cells(84, 6).Value))
        textWriter.WriteElementString(STRVAR & "InvstInPartnershpFirm", Val(Me.sprBSAsset_Sheet1.Cells(85, 6).Value))
        ' Unlike the non-current block, OtherInvestment here is a single value from row 86, with
        ' no detail lines from the table.
        textWriter.WriteElementString(STRVAR & "OtherInvestment", Val(Me.sprBSAsset_Sheet1.Cells(86, 6).Value))
        textWriter.WriteElementString(STRVAR & "TotalCurrentInvst", Val(Me.sprBSAsset_Sheet1.Cells(87, 6).Value))
        textWriter.WriteEndElement()

        ' Row 88 is not read. The receivables layout repeats the non-current one on rows 89 to 92.
        textWriter.WriteStartElement(STRVAR & "TradeReceivables")
        textWriter.WriteElementString(STRVAR & "SecuredConsGoods", Val(Me.sprBSAsset_Sheet1.Cells(89, 6).Value))
        textWriter.WriteElementString(STRVAR & "UnSecuredConsGoods", Val(Me.sprBSAsset_Sheet1.Cells(90, 6).Value))
        textWriter.WriteElementString(STRVAR & "Doubtful", Val(Me.sprBSAsset_Sheet1.Cells(91, 6).Value))
        textWriter.WriteElementString(STRVAR & "TotalTradeReceivbls", Val(Me.sprBSAsset_Sheet1.Cells(92, 6).Value))
        textWriter.WriteEndElement()

        ' Row 93 is not read. CashEquivalents holds three fixed values, the detail lines keyed on
        ' row 97, two totals and BankBalanceOther.
        textWriter.WriteStartElement(STRVAR & "CashEquivalents")
        textWriter.WriteElementString(STRVAR & "BalancesWithBanks", Val(Me.sprBSAsset_Sheet1.Cells(94, 6).Value))
        textWriter.WriteElementString(STRVAR & "ChequeDraftsInHand", Val(Me.sprBSAsset_Sheet1.Cells(95, 6).Value))
        textWriter.WriteElementString(STRVAR & "CashOnHand", Val(Me.sprBSAsset_Sheet1.Cells(96, 6).Value))

        ' Keyed on asset row 97. Each match becomes an OtherCashDtls element placed before the
        ' row-97 total.
        For irow As Short = 0 To dtBSIAS.Rows.Count - 1
            If (dtBSIAS.Rows(irow)("Header").ToString = Me.sprBSAsset_Sheet1.Cells(97, 5).Tag And dtBSIAS.Rows(irow)("AccountType").ToString = "IASBS") Then
                textWriter.WriteStartElement(STRVAR & "OtherCashDtls")
                textWriter.WriteElementString(STRVAR & "OthersDesc", dtBSIAS.Rows(irow)("Discription").ToString)
                textWriter.WriteElementString(STRVAR & "OthersAmount", Val(dtBSIAS.Rows(irow)("Amount").ToString))
                textWriter.WriteEndElement()
            End If
        Next irow
        textWriter.WriteElementString(STRVAR & "OthersTotal", Val(Me.sprBSAsset_Sheet1.Cells(97, 6).Value))
        textWriter.WriteElementString(STRVAR & "TotalCashEquivalents", Val(Me.sprBSAsset_Sheet1.Cells(98, 6).Value))
        ' Written before CashEquivalents closes, so BankBalanceOther is its child.
        textWriter.WriteElementString(STRVAR & "BankBalanceOther", Val(Me.sprBSAsset_Sheet1.Cells(99, 6).Value))
        textWriter.WriteEndElement()


        ' Row 100 is not read. The current Loans group repeats the non-current layout on rows 101
        ' to 108 and skips row 105.
        textWriter.WriteStartElement(STRVAR & "Loans")
        textWriter.WriteElementString(STRVAR & "SecurityDepsts", Val(Me.sprBSAsset_Sheet1.Cells(101, 6).Value))
        textWriter.WriteElementString(STRVAR & "LoansRltdParties", Val(Me.sprBSAsset_Sheet1.Cells(102, 6).Value))

        ' Keyed on asset row 103. Matches become OtherLoans elements, the same name as in the
        ' non-current Loans group.
        For irow As Short = 0 To dtBSIAS.Rows.Count - 1
            If (dtBSIAS.Rows(irow)("Header").ToString = Me.sprBSAsset_Sheet1.Cells(103, 5).Tag And dtBSIAS.Rows(irow)("AccountType").ToString = "IASBS") Then
                textWriter.WriteStartElement(STRVAR & "OtherLoans")
                textWriter.WriteElementString(STRVAR & "OthersDesc", dtBSIAS.Rows(irow)("Discription").ToString)
                textWriter.WriteElementString(STRVAR & "OthersAmount", Val(dtBSIAS.Rows(irow)("Amount").ToString))
                textWriter.WriteEndElement()
            End If
        Next irow
        textWriter.WriteElementString(STRVAR & "OthersTotal", Val(Me.sprBSAsset_Sheet1.Cells(103, 6).Value))
        textWriter.WriteElementString(STRVAR & "TotalLoans", Val(Me.sprBSAsset_Sheet1.Cells(104, 6).Value))
        textWriter.WriteElementString(STRVAR & "LoansBPPurpose", Val(Me.sprBSAsset_Sheet1.Cells(106, 6).Value))
        textWriter.WriteElementString(STRVAR & "LoansNotBPPurpose", Val(Me.sprBSAsset_Sheet1.Cells(107, 6).Value))
        textWriter.WriteElementString(STRVAR & "LoansToShrHolders", Val(Me.sprBSAsset_Sheet1.Cells(108, 6).Value))

        textWriter.WriteEndElement()
        ' Written after Loans closes, so these three values are children of the current
        ' FinancialAssets group.
        textWriter.WriteElementString(STRVAR & "OtherFinancialAsst", Val(Me.sprBSAsset_Sheet1.Cells(109, 6).Value))
        textWriter.WriteElementString(STRVAR & "TotalFinancialAsst", Val(Me.sprBSAsset_Sheet1.Cells(110, 6).Value))
        textWriter.WriteElementString(STRVAR & "CurrentTaxAsst", Val(Me.sprBSAsset_Sheet1.Cells(111, 6).Value))

        ' Row 112 is not read. OtherCurrentAssets is opened inside FinancialAssets, which is still
        ' open.
        textWriter.WriteStartElement(STRVAR & "OtherCurrentAssets")
        textWriter.WriteElementString(STRVAR & "AdvancOthCapital", Val(Me.sprBSAsset_Sheet1.Cells(113, 6).Value))
        ' Keyed on asset row 114. Matches become OthersCurrentAssts elements placed before the
        ' row-114 total.
        For irow As Short = 0 To dtBSIAS.Rows.Count - 1
            If (dtBSIAS.Rows(irow)("Header").ToString = Me.sprBSAsset_Sheet1.Cells(114, 5).Tag And dtBSIAS.Rows(irow)("AccountType").ToString = "IASBS") Then
                textWriter.WriteStartElement(STRVAR & "OthersCurrentAssts")
                textWriter.WriteElementString(STRVAR & "OthersDesc", dtBSIAS.Rows(irow)("Discription").ToString)
                textWriter.WriteElementString(STRVAR & "OthersAmount", Val(dtBSIAS.Rows(irow)("Amount").ToString))
                textWriter.WriteEndElement()
            End If
        Next irow
        textWriter.WriteElementString(STRVAR & "OthersTotal", Val(Me.sprBSAsset_Sheet1.Cells(114, 6).Value))
        textWriter.WriteElementString(STRVAR & "TotalOthCurrentAsst", Val(Me.sprBSAsset_Sheet1.Cells(115, 6).Value))
        ' Written before any of the closing calls, so TotalCurrAsst is a child of
        ' OtherCurrentAssets.
        textWriter.WriteElementString(STRVAR & "TotalCurrAsst", Val(Me.sprBSAsset_Sheet1.Cells(116, 6).Value))

        ' These four closes end OtherCurrentAssets, FinancialAssets, CurrentAssets and Assets, in
        ' that order.
        textWriter.WriteEndElement()
        textWriter.WriteEndElement()
        textWriter.WriteEndElement()
        textWriter.WriteEndElement()
        ' The only value not read from a grid. It comes from the total-assets text box and passes
        ' through Val like every other amount.
        textWriter.WriteElementString(STRVAR & "TotalAssets", Val(Me.txtTotalAssets.Text))
        textWriter.WriteStartElement(STRVAR & "NoAccountCase")
        ' These four values are read from column 5 of asset rows 118 to 121, not from column 6
        ' like every other grid amount.
        textWriter.WriteElementString(STRVAR & "TotalSundryDebtors", Val(Me.sprBSAsset_Sheet1.Cells(118, 5).Value))
        textWriter.WriteElementString(STRVAR & "TotalSundryCreditors", Val(Me.sprBSAsset_Sheet1.Cells(119, 5).Value))
        textWriter.WriteElementString(STRVAR & "TotalStockInTrade", Val(Me.sprBSAsset_Sheet1.Cells(120, 5).Value))
        textWriter.WriteElementString(STRVAR & "AmountCashBalance", Val(Me.sprBSAsset_Sheet1.Cells(121, 5).Value))
        textWriter.WriteEndElement()
        ' Closes PARTA_BSIndAS. With this call every element the method started has been ended, so
        ' the caller can keep writing siblings at its own level.
        textWriter.WriteEndElement()
    End Sub

#Region "NothingAfterThis"

#Region "END OF PAGE"
#End Region

#End Region

End Class
