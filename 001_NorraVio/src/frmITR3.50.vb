' Loads the profit-and-loss section of an XML document into the spreadsheet grids on this form.
' ImportPartA_PL finds one root element and walks its children by element name, after removing the
' strVar text from each name. It copies each recognised value's inner text into a fixed row of
' column 6 of sprPLAccount_Sheet1, and the row depends on the parent path, so one element name
' under different parents lands in different rows. Repeating detail elements instead append rows
' to sprPLDetails1_Sheet1 through sprPLDetails4_Sheet1, using four local counters, and the
' matching btnPLDetails…_Click handler runs after each appended row. Values are copied as text
' without parsing, and runtime errors are suppressed.
#Region "Imports"
Imports System.Data.OleDb
Imports System.Xml
Imports System.Security.Cryptography.X509Certificates
Imports System.Data.SqlClient
Imports System.Math
Imports Microsoft.Office.Interop
Imports ElvaTec
#End Region

Partial Public Class frmITR3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the grids from the element named strVar &amp; RootNodeName. strVar is put in front of
    ''' RootNodeName in the XPath and is also removed from every element name before matching, so
    ''' the Case labels hold bare names. XmlDoc and nsmgr are passed ByRef but neither is reassigned
    ''' here. Elements whose names match no Case are ignored. The method never clears or removes
    ''' rows, so grid cells that no imported element reaches keep whatever text they already had.
    ''' </summary>
    Private Sub ImportPartA_PL(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        ' Each counter holds the next row index to fill in its own detail grid, and all four
        ' restart at 0 on every call, so imported detail rows always start at row 0 and overwrite
        ' what is there. ColCnt is the one column that receives every fixed-row value in
        ' sprPLAccount_Sheet1.
        Dim SalesCnt As Integer, OtherIncomeCnt As Integer, ExpensesCnt As Integer, badDebtCnt As Integer, ColCnt As Integer = 6
        ' With Resume Next, a statement that raises an error is skipped and execution carries on
        ' with the following statement. A bad cell index, an unexpected node shape or an exception
        ' from a handler therefore never stops the import; it only leaves that one cell or row
        ' unset, and nothing reports it.
        On Error Resume Next
        ' The leading "//" searches the whole document, and SelectSingleNode returns only the
        ' first match in document order, so a second matching element is never read. If the
        ' expression itself fails, the error is skipped and RootNode stays Nothing.
        Dim RootNode As XmlNode = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        Dim ChildNode As XmlNode
        ' When the root element is missing, the method returns without touching any grid, so the
        ' values from an earlier import stay on screen.
        If RootNode IsNot Nothing Then
            If RootNode.HasChildNodes Then
                ' ChildNodes also holds whitespace, text and comment nodes. Their names begin with
                ' "#" and match no Case, so these nodes fall through without effect, and only
                ' element children do work.
                For i As Integer = 0 To RootNode.ChildNodes.Count - 1
                    ChildNode = RootNode.ChildNodes(i)
                    If ChildNode Is Nothing Then Continue For
                    ' Replace removes every occurrence of strVar in the name, not only a leading
                    ' one. For example, with strVar = "x:", "x:CreditsToPL" becomes "CreditsToPL"
                    ' and matches the Case below. Matching is on the whole remaining name, so a
                    ' name with any extra text is ignored.
                    Select Case ChildNode.Name.Replace(strVar, "")
                        ' The credits section fills rows 3 to 36 of the main grid, plus the detail
                        ' grids 1 and 2.
                        Case "CreditsToPL"
                            If ChildNode.HasChildNodes Then
                                For j As Integer = 0 To ChildNode.ChildNodes.Count - 1
                                    Dim GrandChildNode As XmlNode = ChildNode.ChildNodes(j)
                                    ' Each element name maps to one fixed row, so the order of
                                    ' siblings does not matter. If a name occurs twice, the later
                                    ' element overwrites the cell written by the earlier one.
                                    Select Case GrandChildNode.Name.Replace(strVar, "")
                                        Case "SaleOfGoods"
                                            ' InnerText is copied unchanged, so empty text,
                                            ' separators or non-numeric content reach the cell as
                                            ' given. If such an element had children, InnerText
                                            ' would be all their text joined together.
                                            sprPLAccount_Sheet1.Cells(3, ColCnt).Text = GrandChildNode.InnerText
                                        Case "SaleOfServices"
                                            sprPLAccount_Sheet1.Cells(4, ColCnt).Text = GrandChildNode.InnerText
                                        ' Each OtherOperatingRevenueDtls element becomes one row
                                        ' of sprPLDetails1_Sheet1: the name goes in column 0 and
                                        ' the amount in column 1.
                                        Case "OtherOperatingRevenueDtls"
                                            ' The >= test keeps one spare row after the row being
                                            ' filled. Example: RowCount 1 and SalesCnt 0 gives 0
                                            ' >= 0, so RowCount becomes 2 and row 0 is filled.
                                            ' Then SalesCnt 1 gives 1 >= 1, so RowCount becomes 3.
                                            ' The growth happens before the HasChildNodes test, so
                                            ' an empty element still adds a row but does not
                                            ' advance SalesCnt.
                                            If SalesCnt >= sprPLDetails1_Sheet1.RowCount - 1 Then sprPLDetails1_Sheet1.RowCount += 1
                                            If GrandChildNode.HasChildNodes Then
                                                For k As Integer = 0 To GrandChildNode.ChildNodes.Count - 1
                                                    Dim OperatingRevenueDetailChildNode As XmlNode = GrandChildNode.ChildNodes(k)
                                                    Select Case OperatingRevenueDetailChildNode.Name.Replace(strVar, "")
                                                        Case "OperatingRevenueName"
                                                            ' GrandChildNode.ChildNodes(k) is the same node as
                                                            ' OperatingRevenueDetailChildNode, so the name test
                                                            ' and the value read refer to one child.
                                                            sprPLDetails1_Sheet1.Cells(SalesCnt, 0).Text = GrandChildNode.ChildNodes(k).InnerText
                                                        Case "OperatingRevenueAmt"
                                                            sprPLDetails1_Sheet1.Cells(SalesCnt, 1).Text = GrandChildNode.ChildNodes(k).InnerText
                                                    End Select
                                                Next
                                                ' The counter advances once per element, after both
                                                ' fields, so the name and the amount of one element
                                                ' share a row. If either field is absent, that cell
                                                ' keeps its previous text.
                                                SalesCnt += 1
                                                ' The click handler is called directly, with a new
                                                ' Object as sender and empty EventArgs, once for
                                                ' each detail row, after that row's cells are set.
                                                ' Anything it does to the grid therefore happens
                                                ' between one imported row and the next.
                                                btnPLDetails1_Click(New Object, New System.EventArgs)
                                            End If
                                        ' The total in row 5 is taken from the XML as given. It is
                                        ' not added up from the detail rows written above.
                                        Case "OperatingRevenueTotAmt"
                                            sprPLAccount_Sheet1.Cells(5, ColCnt).Text = GrandChildNode.InnerText
                                        Case "BusinessReceipts"
                                            sprPLAccount_Sheet1.Cells(6, ColCnt).Text = GrandChildNode.InnerText
                                        Case "GrossFromProfession"
                                            sprPLAccount_Sheet1.Cells(7, ColCnt).Text = GrandChildNode.InnerText
                                        ' Under CreditsToPL the tax children fill rows 9 to 17,
                                        ' and row 8 is never written here. The same child names
                                        ' under DutyTaxPay and RatesTaxesPays go to other rows, so
                                        ' the parent decides the row.
                                        Case "ExciseCustomsVAT"
                                            If GrandChildNode.HasChildNodes Then
                                                For k As Integer = 0 To GrandChildNode.ChildNodes.Count - 1
                                                    Select Case GrandChildNode.ChildNodes(k).Name.Replace(strVar, "")
                                                        Case "UnionExciseDuty"
                                                            sprPLAccount_Sheet1.Cells(9, ColCnt).Text = GrandChildNode.ChildNodes(k).InnerText
                                                        Case "ServiceTax"
                                                            sprPLAccount_Sheet1.Cells(10, ColCnt).Text = GrandChildNode.ChildNodes(k).InnerText
                                                        Case "VATorSaleTax"
                                                            sprPLAccount_Sheet1.Cells(11, ColCnt).Text = GrandChildNode.ChildNodes(k).InnerText
                                                        Case "CentralGoodServiceTax"
                                                            sprPLAccount_Sheet1.Cells(12, ColCnt).Text = GrandChildNode.ChildNodes(k).InnerText
                                                        Case "StateGoodServiceTax"
                                                            sprPLAccount_Sheet1.Cells(13, ColCnt).Text = GrandChildNode.ChildNodes(k).InnerText
                                                        Case "IntegratedGoodServiceTax"
                                                            sprPLAccount_Sheet1.Cells(14, ColCnt).Text = GrandChildNode.ChildNodes(k).InnerText
                                                        Case "UnionTerrGoodServiceTax"
                                                            sprPLAccount_Sheet1.Cells(15, ColCnt).Text = GrandChildNode.ChildNodes(k).InnerText
                                                        Case "OthDutyTaxCess"
                                                            sprPLAccount_Sheet1.Cells(16, ColCnt).Text = GrandChildNode.ChildNodes(k).InnerText
                                                        Case "TotExciseCustomsVAT"
                                                            sprPLAccount_Sheet1.Cells(17, ColCnt).Text = GrandChildNode.ChildNodes(k).InnerText
                                                    End Select
                                                Next
                                            End If
                                        ' Row 18 is taken from the file and not computed from rows
                                        ' 3 to 17.
                                        Case "TotRevenueFrmOperations"
                                            sprPLAccount_Sheet1.Cells(18, ColCnt).Text = GrandChildNode.InnerText
                                        ' Unlike the revenue details, this grow test uses >, so
                                        ' the grid only grows once the counter reaches RowCount
                                        ' and no spare row is kept. Example: RowCount 1 and
                                        ' OtherIncomeCnt 0 gives 0 > 0, which is false, so row 0
                                        ' is filled in place. The test runs once per OthIncome
                                        ' element, and the rows for its OtherIncDtls children are
                                        ' secured by the test inside their loop.
                                        Case "OthIncome"
                                            If OtherIncomeCnt > sprPLDetails2_Sheet1.RowCount - 1 Then sprPLDetails2_Sheet1.RowCount += 1
                                            If GrandChildNode.HasChildNodes Then
                                                For k As Integer = 0 To GrandChildNode.ChildNodes.Count - 1
                                                    Select Case GrandChildNode.ChildNodes(k).Name.Replace(strVar, "")
                                                        ' The fixed other-income items fill rows 20 to 28,
                                                        ' and row 19 is never written by this import.
                                                        Case "RentInc"
                                                            sprPLAccount_Sheet1.Cells(20, ColCnt).Text = GrandChildNode.ChildNodes(k).InnerText
                                                        Case "Comissions"
                                                            sprPLAccount_Sheet1.Cells(21, ColCnt).Text = GrandChildNode.ChildNodes(k).InnerText
                                                        Case "Dividends"
                                                            sprPLAccount_Sheet1.Cells(22, ColCnt).Text = GrandChildNode.ChildNodes(k).InnerText
                                                        Case "InterestInc"
                                                            sprPLAccount_Sheet1.Cells(23, ColCnt).Text = GrandChildNode.ChildNodes(k).InnerText
                                                        Case "ProfitOnSaleFixedAsset"
                                                            sprPLAccount_Sheet1.Cells(24, ColCnt).Text = GrandChildNode.ChildNodes(k).InnerText
                                                        Case "ProfitOnInvChrSTT"
                                                            sprPLAccount_Sheet1.Cells(25, ColCnt).Text = GrandChildNode.ChildNodes(k).InnerText
                                                        Case "ProfitOnOthInv"
                                                            sprPLAccount_Sheet1.Cells(26, ColCnt).Text = GrandChildNode.ChildNodes(k).InnerText
                                                        Case "ProfitOnCurrFluct"
                                                            sprPLAccount_Sheet1.Cells(27, ColCnt).Text = GrandChildNode.ChildNodes(k).InnerText
                                                        Case "ProfitOnAgriIncome"
                                                            sprPLAccount_Sheet1.Cells(28, ColCnt).Text = GrandChildNode.ChildNodes(k).InnerText
                                                        ' Each OtherIncDtls child of OthIncome becomes one
                                                        ' row of sprPLDetails2_Sheet1: the nature goes in
                                                        ' column 0 and the amount in column 1. Several of
                                                        ' them inside one OthIncome give consecutive rows.
                                                        Case "OtherIncDtls"
                                                            If GrandChildNode.ChildNodes(k).HasChildNodes Then
                                                                For l As Integer = 0 To GrandChildNode.ChildNodes(k).ChildNodes.Count - 1
                                                                    Dim ChildOtherIncDtlsNode As XmlNode = GrandChildNode.ChildNodes(k).ChildNodes(l)
                                                                    ' This runs before each field and grows the grid
                                                                    ' only when the target row does not exist yet.
                                                                    ' Example: RowCount 2 and OtherIncomeCnt 2 gives
                                                                    ' RowCount 3, and then 3 <= 2 is false for the
                                                                    ' remaining fields of the same element, so a single
                                                                    ' element adds at most one row.
                                                                    If sprPLDetails2_Sheet1.RowCount <= OtherIncomeCnt Then sprPLDetails2_Sheet1.RowCount += 1
                                                                    Select Case ChildOtherIncDtlsNode.Name.Replace(strVar, "")
                                                                        Case "NatureOfIncome"
                                                                            sprPLDetails2_Sheet1.Cells(OtherIncomeCnt, 0).Text = ChildOtherIncDtlsNode.InnerText
                                                                        Case "Amount"
                                                                            sprPLDetails2_Sheet1.Cells(OtherIncomeCnt, 1).Text = ChildOtherIncDtlsNode.InnerText
                                                                    End Select
                                                                Next
                                                                ' The counter advances only when the element had
                                                                ' children, so an empty OtherIncDtls uses no row.
                                                                ' The handler then runs once for the finished row.
                                                                OtherIncomeCnt += 1
                                                                btnPLDetails2_Click(New Object, New System.EventArgs)
                                                            End If
                                                        ' MiscOthIncome (row 29) and TotOthIncome (row 30)
                                                        ' are copied as given. Neither is derived from the
                                                        ' detail rows or from rows 20 to 28.
                                                        Case "MiscOthIncome"
                                                            sprPLAccount_Sheet1.Cells(29, ColCnt).Text = GrandChildNode.ChildNodes(k).InnerText
                                                        Case "TotOthIncome"
                                                            sprPLAccount_Sheet1.Cells(30, ColCnt).Text = GrandChildNode.ChildNodes(k).InnerText
                                                    End Select
                                                Next
                                            End If
                                        ' The closing stock values fill rows 32 to 35. The same
                                        ' child names under OpeningStockDtls go to rows 38 to 41,
                                        ' so only the parent element tells them apart.
                                        Case "ClosingStockDtls"
                                            If GrandChildNode.HasChildNodes Then
                                                For k As Integer = 0 To GrandChildNode.ChildNodes.Count - 1
                                                    Select Case GrandChildNode.ChildNodes(k).Name.Replace(strVar, "")
                                                        Case "RawMaterial"
                                                            sprPLAccount_Sheet1.Cells(32, ColCnt).Text = GrandChildNode.ChildNodes(k).InnerText
                                                        Case "WorkInProgress"
                                                            sprPLAccount_Sheet1.Cells(33, ColCnt).Text = GrandChildNode.ChildNodes(k).InnerText
                                                        Case "FinishedGoods"
                                                            sprPLAccount_Sheet1.Cells(34, ColCnt).Text = GrandChildNode.ChildNodes(k).InnerText
                                                        Case "ClosingStock"
                                                            sprPLAccount_Sheet1.Cells(35, ColCnt).Text = GrandChildNode.ChildNodes(k).InnerText
                                                    End Select
                                                Next
                                            End If
                                        ' Row 36 is copied from the file and is not a sum of the
                                        ' credit rows.
                                        Case "TotCreditsToPL"
                                            sprPLAccount_Sheet1.Cells(36, ColCnt).Text = GrandChildNode.InnerText
                                    End Select
                                Next
                            End If
                        ' The debits section fills rows 38 to 137 of the main grid, plus the
                        ' detail grids 3 and 4.
                        Case "DebitsToPL"
                            If ChildNode.HasChildNodes Then
                                For j As Integer = 0 To ChildNode.ChildNodes.Count - 1
                                    Dim GrandChildNode As XmlNode = ChildNode.ChildNodes(j)
                                    If GrandChildNode IsNot Nothing Then
                                        Select Case GrandChildNode.Name.Replace(strVar, "")
                                            ' The opening stock fills rows 38 to 41, and row 37 is
                                            ' never written here.
                                            Case "OpeningStockDtls"
                                                If GrandChildNode.HasChildNodes Then
                                                    For k As Integer = 0 To GrandChildNode.ChildNodes.Count - 1
                                                        Select Case GrandChildNode.ChildNodes(k).Name.Replace(strVar, "")
                                                            Case "RawMaterial"
                                                                sprPLAccount_Sheet1.Cells(38, ColCnt).Text = GrandChildNode.ChildNodes(k).InnerText
                                                            Case "WorkInProgress"
                                                                sprPLAccount_Sheet1.Cells(39, ColCnt).Text = GrandChildNode.ChildNodes(k).InnerText
                                                            Case "FinishedGoods"
                                                                sprPLAccount_Sheet1.Cells(40, ColCnt).Text = GrandChildNode.ChildNodes(k).InnerText
                                                            Case "OpeningStock"
                                                                sprPLAccount_Sheet1.Cells(41, ColCnt).Text = GrandChildNode.ChildNodes(k).InnerText
                                                        End Select
                                                    Next
                                                End If
                                            ' Row 42 is a single leaf value.
                                            Case "Purchases"
                                                sprPLAccount_Sheet1.Cells(42, ColCnt).Text = GrandChildNode.InnerText
                                            ' Only the ExciseCustomsVAT child of DutyTaxPay is
                                            ' read, and any other child is ignored. Its items fill
                                            ' rows 44 to 55, and row 43 is never written.
                                            Case "DutyTaxPay"
                                                If GrandChildNode.HasChildNodes Then
                                                    For k As Integer = 0 To GrandChildNode.ChildNodes.Count - 1
                                                        Select Case GrandChildNode.ChildNodes(k).Name.Replace(strVar, "")
                                                            Case "ExciseCustomsVAT"
                                                                If GrandChildNode.ChildNodes(k).HasChildNodes Then
                                                                    For l As Integer = 0 To GrandChildNode.ChildNodes(k).ChildNodes.Count - 1
                                                                        Select Case GrandChildNode.ChildNodes(k).ChildNodes(l).Name.Replace(strVar, "")
                                                                            Case "CustomDuty"
                                                                                sprPLAccount_Sheet1.Cells(44, ColCnt).Text = GrandChildNode.ChildNodes(k).ChildNodes(l).InnerText
                                                                            Case "CounterVailDuty"
                                                                                sprPLAccount_Sheet1.Cells(45, ColCnt).Text = GrandChildNode.ChildNodes(k).ChildNodes(l).InnerText
                                                                            Case "SplAddDuty"
                                                                                sprPLAccount_Sheet1.Cells(46, ColCnt).Text = GrandChildNode.ChildNodes(k).ChildNodes(l).InnerText
                                                                            ' This UnionExciseDuty goes to row 47, while the
                                                                            ' element of the same name under CreditsToPL goes to
                                                                            ' row 9 and the one under RatesTaxesPays goes to row
                                                                            ' 112.
                                                                            Case "UnionExciseDuty"
                                                                                sprPLAccount_Sheet1.Cells(47, ColCnt).Text = GrandChildNode.ChildNodes(k).ChildNodes(l).InnerText
                                                                            Case "ServiceTax"
                                                                                sprPLAccount_Sheet1.Cells(48, ColCnt).Text = GrandChildNode.ChildNodes(k).ChildNodes(l).InnerText
                                                                            Case "VATorSaleTax"
                                                                                sprPLAccount_Sheet1.Cells(49, ColCnt).Text = GrandChildNode.ChildNodes(k).ChildNodes(l).InnerText
                                                                            Case "CentralGoodServiceTax"
                                                                                sprPLAccount_Sheet1.Cells(50, ColCnt).Text = GrandChildNode.ChildNodes(k).ChildNodes(l).InnerText
                                                                            Case "StateGoodServiceTax"
                                                                                sprPLAccount_Sheet1.Cells(51, ColCnt).Text = GrandChildNode.ChildNodes(k).ChildNodes(l).InnerText
                                                                            Case "IntegratedGoodServiceTax"
                                                                                sprPLAccount_Sheet1.Cells(52, ColCnt).Text = GrandChildNode.ChildNodes(k).ChildNodes(l).InnerText
                                                                            Case "UnionTerrGoodServiceTax"
                                                                                sprPLAccount_Sheet1.Cells(53, ColCnt).Text = GrandChildNode.ChildNodes(k).ChildNodes(l).InnerText
                                                                            Case "OthDutyTaxCess"
                                                                                sprPLAccount_Sheet1.Cells(54, ColCnt).Text = GrandChildNode.ChildNodes(k).ChildNodes(l).InnerText
                                                                            Case "TotExciseCustomsVAT"
                                                                                sprPLAccount_Sheet1.Cells(55, ColCnt).Text = GrandChildNode.ChildNodes(k).ChildNodes(l).InnerText
                                                                        End Select
                                                                    Next
                                                                End If
                                                        End Select
                                                    Next
                                                End If
                                            ' The leaf expense items fill rows 56 to 61 in a fixed
                                            ' order, each copied unchanged.
                                            Case "Freight"
                                                sprPLAccount_Sheet1.Cells(56, ColCnt).Text = GrandChildNode.InnerText
                                            Case "ConsumptionOfStores"
                                                sprPLAccount_Sheet1.Cells(57, ColCnt).Text = GrandChildNode.InnerText
                                            Case "PowerFuel"
                                                sprPLAccount_Sheet1.Cells(58, ColCnt).Text = GrandChildNode.InnerText
                                            Case "RentExpdr"
                                                sprPLAccount_Sheet1.Cells(59, ColCnt).Text = GrandChildNode.InnerText
                                            Case "RepairsBldg"
                                                sprPLAccount_Sheet1.Cells(60, ColCnt).Text = GrandChildNode.InnerText
                                            Case "RepairMach"
                                                sprPLAccount_Sheet1.Cells(61, ColCnt).Text = GrandChildNode.InnerText
                                            ' The employee compensation block fills rows 63 to 75,
                                            ' and row 62 is never written here.
                                            Case "EmployeeComp"
                                                If GrandChildNode.HasChildNodes Then
                                                    For k As Integer = 0 To GrandChildNode.ChildNodes.Count - 1
                                                        Select Case GrandChildNode.ChildNodes(k).Name.Replace(strVar, "")
                                                            Case "SalsWages"
                                                                sprPLAccount_Sheet1.Cells(63, ColCnt).Text = GrandChildNode.ChildNodes(k).InnerText
                                                            Case "Bonus"
                                                                sprPLAccount_Sheet1.Cells(64, ColCnt).Text = GrandChildNode.ChildNodes(k).InnerText
                                                            Case "MedExpReimb"
                                                                sprPLAccount_Sheet1.Cells(65, ColCnt).Text = GrandChildNode.ChildNodes(k).InnerText
                                                            Case "LeaveEncash"
                                                                sprPLAccount_Sheet1.Cells(66, ColCnt).Text = GrandChildNode.ChildNodes(k).InnerText
                                                            Case "LeaveTravelBenft"
                                                                sprPLAccount_Sheet1.Cells(67, ColCnt).Text = GrandChildNode.ChildNodes(k).InnerText
                                                            Case "ContToSuperAnnFund"
                                                                sprPLAccount_Sheet1.Cells(68, ColCnt).Text = GrandChildNode.ChildNodes(k).InnerText
                                                            Case "ContToPF"
                                                                sprPLAccount_Sheet1.Cells(69, ColCnt).Text = GrandChildNode.ChildNodes(k).InnerText
                                                            Case "ContToGratFund"
                                                                sprPLAccount_Sheet1.Cells(70, ColCnt).Text = GrandChildNode.ChildNodes(k).InnerText
                                                            Case "ContToOthFund"
                                                                sprPLAccount_Sheet1.Cells(71, ColCnt).Text = GrandChildNode.ChildNodes(k).InnerText
                                                            Case "OthEmpBenftExpdr"
                                                                sprPLAccount_Sheet1.Cells(72, ColCnt).Text = GrandChildNode.ChildNodes(k).InnerText
                                                            Case "TotEmployeeComp"
                                                                sprPLAccount_Sheet1.Cells(73, ColCnt).Text = GrandChildNode.ChildNodes(k).InnerText
                                                            ' The flag is turned into a word rather than copied.
                                                            ' Exactly "Y" gives "Yes", and any other text,
                                                            ' including "N" or an empty element, gives "No". If
                                                            ' the element is absent, row 74 is left as it was.
                                                            Case "AnyCompPaidToNonRes"
                                                                If GrandChildNode.ChildNodes(k).InnerText = "Y" Then
                                                                    sprPLAccount_Sheet1.Cells(74, ColCnt).Text = "Yes"
                                                                Else
                                                                    sprPLAccount_Sheet1.Cells(74, ColCnt).Text = "No"
                                                                End If
                                                            ' The amount is copied whatever the flag says, so a
                                                            ' "No" in row 74 can sit beside a non-empty amount
                                                            ' in row 75.
                                                            Case "AmtPaidToNonRes"
                                                                sprPLAccount_Sheet1.Cells(75, ColCnt).Text = GrandChildNode.ChildNodes(k).InnerText
                                                        End Select
                                                    Next
                                                End If
                                            ' The insurance items fill rows 77 to 81, and row 76
                                            ' is never written.
                                            Case "Insurances"
                                                If GrandChildNode.HasChildNodes Then
                                                    For k As Integer = 0 To GrandChildNode.ChildNodes.Count - 1
                                                        Select Case GrandChildNode.ChildNodes(k).Name.Replace(strVar, "")
                                                            Case "MedInsur"
                                                                sprPLAccount_Sheet1.Cells(77, ColCnt).Text = GrandChildNode.ChildNodes(k).InnerText
                                                            Case "LifeInsur"
                                                                sprPLAccount_Sheet1.Cells(78, ColCnt).Text = GrandChildNode.ChildNodes(k).InnerText
                                                            Case "KeyManInsur"
                                                                sprPLAccount_Sheet1.Cells(79, ColCnt).Text = GrandChildNode.ChildNodes(k).InnerText
                                                            Case "OthInsur"
                                                                sprPLAccount_Sheet1.Cells(80, ColCnt).Text = GrandChildNode.ChildNodes(k).InnerText
                                                            Case "TotInsurances"
                                                                sprPLAccount_Sheet1.Cells(81, ColCnt).Text = GrandChildNode.ChildNodes(k).InnerText
                                                        End Select
                                                    Next
                                                End If
                                            ' The leaf items fill rows 82 to 87 in fixed order.
                                            Case "StaffWelfareExp"
                                                sprPLAccount_Sheet1.Cells(82, ColCnt).Text = GrandChildNode.InnerText
                                            Case "Entertainment"
                                                sprPLAccount_Sheet1.Cells(83, ColCnt).Text = GrandChildNode.InnerText
                                            Case "Hospitality"
                                                sprPLAccount_Sheet1.Cells(84, ColCnt).Text = GrandChildNode.InnerText
                                            Case "Conference"
                                                sprPLAccount_Sheet1.Cells(85, ColCnt).Text = GrandChildNode.InnerText
                                            Case "SalePromoExp"
                                                sprPLAccount_Sheet1.Cells(86, ColCnt).Text = GrandChildNode.InnerText
                                            Case "Advertisement"
                                                sprPLAccount_Sheet1.Cells(87, ColCnt).Text = GrandChildNode.InnerText
                                            ' CommissionExpdrDtls, RoyalityDtls and
                                            ' ProfessionalConstDtls share the child names
                                            ' NonResOtherCompany, Others and Total. They are told
                                            ' apart only by their parent: this one fills rows 89
                                            ' to 91, royalty fills rows 93 to 95, and professional
                                            ' fills rows 97 to 99. Rows 88, 92 and 96 are never
                                            ' written.
                                            Case "CommissionExpdrDtls"
                                                If GrandChildNode.HasChildNodes Then
                                                    For k As Integer = 0 To GrandChildNode.ChildNodes.Count - 1
                                                        Select Case GrandChildNode.ChildNodes(k).Name.Replace(strVar, "")
                                                            Case "NonResOtherCompany"
                                                                sprPLAccount_Sheet1.Cells(89, ColCnt).Text = GrandChildNode.ChildNodes(k).InnerText
                                                            Case "Others"
                                                                sprPLAccount_Sheet1.Cells(90, ColCnt).Text = GrandChildNode.ChildNodes(k).InnerText
                                                            Case "Total"
                                                                sprPLAccount_Sheet1.Cells(91, ColCnt).Text = GrandChildNode.ChildNodes(k).InnerText
                                                        End Select
                                                    Next
                                                End If
                                            ' The same three child names as the commission block,
                                            ' placed three rows lower at rows 93 to 95.
                                            Case "RoyalityDtls"
                                                If GrandChildNode.HasChildNodes Then
                                                    For k As Integer = 0 To GrandChildNode.ChildNodes.Count - 1
                                                        Select Case GrandChildNode.ChildNodes(k).Name.Replace(strVar, "")
                                                            Case "NonResOtherCompany"
                                                                sprPLAccount_Sheet1.Cells(93, ColCnt).Text = GrandChildNode.ChildNodes(k).InnerText
                                                            Case "Others"
                                                                sprPLAccount_Sheet1.Cells(94, ColCnt).Text = GrandChildNode.ChildNodes(k).InnerText
                                                            Case "Total"
                                                                sprPLAccount_Sheet1.Cells(95, ColCnt).Text = GrandChildNode.ChildNodes(k).InnerText
                                                        End Select
                                                    Next
                                                End If
                                            ' The same child names again, at rows 97 to 99.
                                            Case "ProfessionalConstDtls"
                                                If GrandChildNode.HasChildNodes Then
                                                    For k As Integer = 0 To GrandChildNode.ChildNodes.Count - 1
                                                        Select Case GrandChildNode.ChildNodes(k).Name.Replace(strVar, "")
                                                            Case "NonResOtherCompany"
                                                                sprPLAccount_Sheet1.Cells(97, ColCnt).Text = GrandChildNode.ChildNodes(k).InnerText
                                                            Case "Others"
                                                                sprPLAccount_Sheet1.Cells(98, ColCnt).Text = GrandChildNode.ChildNodes(k).InnerText
                                                            Case "Total"
                                                                sprPLAccount_Sheet1.Cells(99, ColCnt).Text = GrandChildNode.ChildNodes(k).InnerText
                                                        End Select
                                                    Next
                                                End If
                                            ' The leaf expense items fill rows 100 to 110, one row
                                            ' per element name, in fixed order.
                                            Case "HotelBoardLodge"
                                                sprPLAccount_Sheet1.Cells(100, ColCnt).Text = GrandChildNode.InnerText
                                            Case "TravelExp"
                                                sprPLAccount_Sheet1.Cells(101, ColCnt).Text = GrandChildNode.InnerText
                                            Case "ForeignTravelExp"
                                                sprPLAccount_Sheet1.Cells(102, ColCnt).Text = GrandChildNode.InnerText
                                            Case "ConveyanceExp"
                                                sprPLAccount_Sheet1.Cells(103, ColCnt).Text = GrandChildNode.InnerText
                                            Case "TelephoneExp"
                                                sprPLAccount_Sheet1.Cells(104, ColCnt).Text = GrandChildNode.InnerText
                                            Case "GuestHouseExp"
                                                sprPLAccount_Sheet1.Cells(105, ColCnt).Text = GrandChildNode.InnerText
                                            Case "ClubExp"
                                                sprPLAccount_Sheet1.Cells(106, ColCnt).Text = GrandChildNode.InnerText
                                            Case "FestivalCelebExp"
                                                sprPLAccount_Sheet1.Cells(107, ColCnt).Text = GrandChildNode.InnerText
                                            Case "Scholarship"
                                                sprPLAccount_Sheet1.Cells(108, ColCnt).Text = GrandChildNode.InnerText
                                            Case "Gift"
                                                sprPLAccount_Sheet1.Cells(109, ColCnt).Text = GrandChildNode.InnerText
                                            Case "Donation"
                                                sprPLAccount_Sheet1.Cells(110, ColCnt).Text = GrandChildNode.InnerText
                                            ' As with DutyTaxPay, only the ExciseCustomsVAT child
                                            ' is read. Its items fill rows 112 to 121, and this
                                            ' block also has a Cess entry at row 115, which the
                                            ' credits block lacks. Row 111 is never written.
                                            Case "RatesTaxesPays"
                                                If GrandChildNode.HasChildNodes Then
                                                    For k As Integer = 0 To GrandChildNode.ChildNodes.Count - 1
                                                        Select Case GrandChildNode.ChildNodes(k).Name.Replace(strVar, "")
                                                            Case "ExciseCustomsVAT"
                                                                If GrandChildNode.ChildNodes(k).HasChildNodes Then
                                                                    For l As Integer = 0 To GrandChildNode.ChildNodes(k).ChildNodes.Count - 1
                                                                        Select Case GrandChildNode.ChildNodes(k).ChildNodes(l).Name.Replace(strVar, "")
                                                                            Case "UnionExciseDuty"
                                                                                sprPLAccount_Sheet1.Cells(112, ColCnt).Text = GrandChildNode.ChildNodes(k).ChildNodes(l).InnerText
                                                                            Case "ServiceTax"
                                                                                sprPLAccount_Sheet1.Cells(113, ColCnt).Text = GrandChildNode.ChildNodes(k).ChildNodes(l).InnerText
                                                                            Case "VATorSaleTax"
                                                                                sprPLAccount_Sheet1.Cells(114, ColCnt).Text = GrandChildNode.ChildNodes(k).ChildNodes(l).InnerText
                                                                            Case "Cess"
                                                                                sprPLAccount_Sheet1.Cells(115, ColCnt).Text = GrandChildNode.ChildNodes(k).ChildNodes(l).InnerText
                                                                            Case "CentralGoodServiceTax"
                                                                                sprPLAccount_Sheet1.Cells(116, ColCnt).Text = GrandChildNode.ChildNodes(k).ChildNodes(l).InnerText
                                                                            Case "StateGoodServiceTax"
                                                                                sprPLAccount_Sheet1.Cells(117, ColCnt).Text = GrandChildNode.ChildNodes(k).ChildNodes(l).InnerText
                                                                            Case "IntegratedGoodServiceTax"
                                                                                sprPLAccount_Sheet1.Cells(118, ColCnt).Text = GrandChildNode.ChildNodes(k).ChildNodes(l).InnerText
                                                                            Case "UnionTerrGoodServiceTax"
                                                                                sprPLAccount_Sheet1.Cells(119, ColCnt).Text = GrandChildNode.ChildNodes(k).ChildNodes(l).InnerText
                                                                            Case "OthDutyTaxCess"
                                                                                sprPLAccount_Sheet1.Cells(120, ColCnt).Text = GrandChildNode.ChildNodes(k).ChildNodes(l).InnerText
                                                                            Case "TotExciseCustomsVAT"
                                                                                sprPLAccount_Sheet1.Cells(121, ColCnt).Text = GrandChildNode.ChildNodes(k).ChildNodes(l).InnerText
                                                                        End Select
                                                                    Next
                                                                End If
                                                        End Select
                                                    Next
                                                End If
                                            ' Row 122 is a single leaf value.
                                            Case "AuditFee"
                                                sprPLAccount_Sheet1.Cells(122, ColCnt).Text = GrandChildNode.InnerText
                                            ' This uses the same > grow rule as OthIncome, but the
                                            ' fields have no test of their own inside the loop, so
                                            ' this single check must already make row ExpensesCnt
                                            ' exist. Example: RowCount 1 and ExpensesCnt 1 gives 1
                                            ' > 0, so RowCount becomes 2 and row 1 is filled.
                                            Case "OtherExpensesDtls"
                                                If ExpensesCnt > sprPLDetails3_Sheet1.RowCount - 1 Then sprPLDetails3_Sheet1.RowCount += 1
                                                If GrandChildNode.HasChildNodes Then
                                                    For k As Integer = 0 To GrandChildNode.ChildNodes.Count - 1
                                                        Select Case GrandChildNode.ChildNodes(k).Name.Replace(strVar, "")
                                                            Case "ExpenseNature"
                                                                ' The nature goes in column 0 and the amount in
                                                                ' column 1 of sprPLDetails3_Sheet1, in the row
                                                                ' chosen by ExpensesCnt.
                                                                sprPLDetails3_Sheet1.Cells(ExpensesCnt, 0).Text = GrandChildNode.ChildNodes(k).InnerText
                                                            Case "Amount"
                                                                sprPLDetails3_Sheet1.Cells(ExpensesCnt, 1).Text = GrandChildNode.ChildNodes(k).InnerText
                                                        End Select
                                                    Next
                                                    ' The counter advances only for an element with
                                                    ' children, and the handler then runs once for that
                                                    ' row.
                                                    ExpensesCnt += 1
                                                    btnPLDetails3_Click(New Object, New System.EventArgs)
                                                End If
                                            ' Row 123 is taken from the file as given and is not
                                            ' summed from the sprPLDetails3_Sheet1 rows.
                                            Case "OtherExpenses"
                                                sprPLAccount_Sheet1.Cells(123, ColCnt).Text = GrandChildNode.InnerText
                                            ' The row check runs for every child of BadDebtDtls,
                                            ' including the non-detail siblings, but it adds at
                                            ' most one row per counter value. Example: RowCount 1
                                            ' and badDebtCnt 0 gives 0 >= 0, so RowCount becomes
                                            ' 2. For the next sibling 0 >= 1 is false, so nothing
                                            ' more is added until the counter moves.
                                            Case "BadDebtDtls"
                                                If GrandChildNode.HasChildNodes Then
                                                    For k As Integer = 0 To GrandChildNode.ChildNodes.Count - 1
                                                        If badDebtCnt >= sprPLDetails4_Sheet1.RowCount - 1 Then sprPLDetails4_Sheet1.RowCount += 1
                                                        Select Case GrandChildNode.ChildNodes(k).Name.Replace(strVar, "")
                                                            ' Each BadDebtAmtDtls becomes one row of
                                                            ' sprPLDetails4_Sheet1: the PAN goes in column 0 and
                                                            ' the amount in column 1. The counter and the
                                                            ' handler call happen only when the element has
                                                            ' children.
                                                            Case "BadDebtAmtDtls"
                                                                If GrandChildNode.ChildNodes(k).HasChildNodes Then
                                                                    For l As Integer = 0 To GrandChildNode.ChildNodes(k).ChildNodes.Count - 1
                                                                        Select Case GrandChildNode.ChildNodes(k).ChildNodes(l).Name.Replace(strVar, "")
                                                                            Case "PAN"
                                                                                sprPLDetails4_Sheet1.Cells(badDebtCnt, 0).Text = GrandChildNode.ChildNodes(k).ChildNodes(l).InnerText
                                                                            Case "Amount"
                                                                                sprPLDetails4_Sheet1.Cells(badDebtCnt, 1).Text = GrandChildNode.ChildNodes(k).ChildNodes(l).InnerText
                                                                        End Select
                                                                    Next
                                                                    badDebtCnt += 1
                                                                    btnPLDetails4_Click(New Object, New System.EventArgs)
                                                                End If
                                                            ' The remaining bad-debt values fill rows 126 to
                                                            ' 128, and rows 124 and 125 are never written by
                                                            ' this import.
                                                            Case "OthersWherePANNotAvlble"
                                                                sprPLAccount_Sheet1.Cells(126, ColCnt).Text = GrandChildNode.ChildNodes(k).InnerText
                                                            Case "OthersAmtLt1Lakh"
                                                                sprPLAccount_Sheet1.Cells(127, ColCnt).Text = GrandChildNode.ChildNodes(k).InnerText
                                                            Case "BadDebt"
                                                                sprPLAccount_Sheet1.Cells(128, ColCnt).Text = GrandChildNode.ChildNodes(k).InnerText
                                                        End Select
                                                    Next
                                                End If
                                            ' The leaf items fill rows 129 to 131.
                                            Case "ProvForBadDoubtDebt"
                                                sprPLAccount_Sheet1.Cells(129, ColCnt).Text = GrandChildNode.InnerText
                                            Case "OthProvisionsExpdr"
                                                sprPLAccount_Sheet1.Cells(130, ColCnt).Text = GrandChildNode.InnerText
                                            Case "PBIDTA"
                                                sprPLAccount_Sheet1.Cells(131, ColCnt).Text = GrandChildNode.InnerText
                                            ' The interest block fills rows 133 to 135, and row
                                            ' 132 is never written.
                                            Case "InterestExpdrtDtls"
                                                If GrandChildNode.HasChildNodes Then
                                                    For k As Integer = 0 To GrandChildNode.ChildNodes.Count - 1
                                                        Select Case GrandChildNode.ChildNodes(k).Name.Replace(strVar, "")
                                                            Case "NonResOtherCompany"
                                                                sprPLAccount_Sheet1.Cells(133, ColCnt).Text = GrandChildNode.ChildNodes(k).InnerText
                                                            Case "Others"
                                                                sprPLAccount_Sheet1.Cells(134, ColCnt).Text = GrandChildNode.ChildNodes(k).InnerText
                                                            Case "InterestExpdr"
                                                                sprPLAccount_Sheet1.Cells(135, ColCnt).Text = GrandChildNode.ChildNodes(k).InnerText
                                                        End Select
                                                    Next
                                                End If
                                            ' Rows 136 and 137 are copied as given, and no profit
                                            ' figure is computed here.
                                            Case "DepreciationAmort"
                                                sprPLAccount_Sheet1.Cells(136, ColCnt).Text = GrandChildNode.InnerText
                                            Case "PBT"
                                                sprPLAccount_Sheet1.Cells(137, ColCnt).Text = GrandChildNode.InnerText
                                        End Select
                                    End If
                                Next
                            End If
                        ' Unlike the other sections, this one has no HasChildNodes test. An
                        ' element with no children has Count 0, so the loop body never runs and
                        ' the effect is the same. The values fill rows 138 to 144.
                        Case "TaxProvAppr"
                            For j As Integer = 0 To ChildNode.ChildNodes.Count - 1
                                Dim GrandChildNode As XmlNode = ChildNode.ChildNodes(j)
                                Select Case GrandChildNode.Name.Replace(strVar, "")
                                    Case "ProvForCurrTax"
                                        sprPLAccount_Sheet1.Cells(138, ColCnt).Text = GrandChildNode.InnerText
                                    Case "ProvDefTax"
                                        sprPLAccount_Sheet1.Cells(139, ColCnt).Text = GrandChildNode.InnerText
                                    Case "ProfitAfterTax"
                                        sprPLAccount_Sheet1.Cells(140, ColCnt).Text = GrandChildNode.InnerText
                                    Case "BalBFPrevYr"
                                        sprPLAccount_Sheet1.Cells(141, ColCnt).Text = GrandChildNode.InnerText
                                    Case "AmtAvlAppr"
                                        sprPLAccount_Sheet1.Cells(142, ColCnt).Text = GrandChildNode.InnerText
                                    Case "TrfToReserves"
                                        sprPLAccount_Sheet1.Cells(143, ColCnt).Text = GrandChildNode.InnerText
                                    Case "ProprietorAccBalTrf"
                                        sprPLAccount_Sheet1.Cells(144, ColCnt).Text = GrandChildNode.InnerText
                                End Select
                            Next
                        ' This section fills rows 147 to 152 and then 154 to 158. Rows 145, 146
                        ' and 153 are never written. Like TaxProvAppr, it relies on a zero Count
                        ' to skip an empty element.
                        Case "NoBooksOfAccPL"
                            For j As Integer = 0 To ChildNode.ChildNodes.Count - 1
                                Dim GrandChildNode As XmlNode = ChildNode.ChildNodes(j)
                                Select Case GrandChildNode.Name.Replace(strVar, "")
                                    Case "GrossReceipt"
                                        sprPLAccount_Sheet1.Cells(147, ColCnt).Text = GrandChildNode.InnerText
                                    Case "GrsRcptAccPayeeOrBankMode"
                                        sprPLAccount_Sheet1.Cells(148, ColCnt).Text = GrandChildNode.InnerText
                                    Case "GrsRcptOtherMode"
                                        sprPLAccount_Sheet1.Cells(149, ColCnt).Text = GrandChildNode.InnerText
                                    Case "GrossProfit"
                                        sprPLAccount_Sheet1.Cells(150, ColCnt).Text = GrandChildNode.InnerText
                                    Case "Expenses"
                                        sprPLAccount_Sheet1.Cells(151, ColCnt).Text = GrandChildNode.InnerText
                                    Case "NetProfit"
                                        sprPLAccount_Sheet1.Cells(152, ColCnt).Text = GrandChildNode.InnerText
                                    ' The items ending in Prf start at row 154, one row below the
                                    ' end of the first group at row 152.
                                    Case "GrossReceiptPrf"
                                        sprPLAccount_Sheet1.Cells(154, ColCnt).Text = GrandChildNode.InnerText
                                    Case "GrossProfitPrf"
                                        sprPLAccount_Sheet1.Cells(155, ColCnt).Text = GrandChildNode.InnerText
                                    Case "ExpensesPrf"
                                        sprPLAccount_Sheet1.Cells(156, ColCnt).Text = GrandChildNode.InnerText
                                    Case "NetProfitPrf"
                                        sprPLAccount_Sheet1.Cells(157, ColCnt).Text = GrandChildNode.InnerText
                                    ' Row 158 is the last row this import writes, and its value is
                                    ' copied from the file rather than added up from rows 147 to
                                    ' 157.
                                    Case "TotBusinessProfession"
                                        sprPLAccount_Sheet1.Cells(158, ColCnt).Text = GrandChildNode.InnerText
                                End Select
                            Next
                    End Select
                Next
            End If
        End If
    End Sub
End Class
