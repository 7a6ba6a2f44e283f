' Fills a balance-sheet grid and a detail grid on the form from one section of an XmlDocument
' supplied by the caller. The single method finds the section root with a prefixed XPath search,
' then walks its children level by level. At each level it strips the namespace prefix from the
' element name and uses a Select Case on the bare name to pick a fixed row index. Every amount
' lands in one fixed column of sprBalanceSheet_Sheet1, while each repeated other-reserve entry
' becomes its own row in sprBSDetails_Sheet1. Amounts pass through Val, and an error handler lets
' the walk continue past absent or short elements instead of stopping the import.
Imports System.Security.Cryptography.X509Certificates
Imports System.Security.Cryptography
Imports MySql.Data.MySqlClient
Imports Microsoft.Office.Interop
Imports System.Math
Imports OpenQA.Selenium
Imports OpenQA.Selenium.PhantomJS
Imports OpenQA.Selenium.Support.UI
Imports OpenQA.Selenium.IE
Imports OpenQA.Selenium.Firefox
Imports OpenQA.Selenium.Support
Imports System.Xml
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Drawing.Printing
Imports FarPoint.Win.Spread.Model
Imports FarPoint.Win.Spread
Imports System.Runtime.InteropServices.Marshal
Imports FarPoint.Win.Spread.CellType

Partial Public Class frmITR6
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The caller supplies four things: the document, the prefix text strVar that stands in front
    ''' of element names, the bare name of the section root, and a namespace manager that must
    ''' resolve that prefix for the XPath query. Nothing is returned; the result is the set of cell
    ''' values written into the two sheets. XmlDoc and nsmgr are passed ByRef but only read, so the
    ''' caller's references are not replaced. Values are placed by hard-coded row indices, so the
    ''' sheet layout and this method must change together.
    ''' </summary>
    Private Sub ImportPARTA_BS(ByRef XmlDoc As System.Xml.XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As System.Xml.XmlNamespaceManager)
        ' Under On Error Resume Next, a statement that fails is skipped and execution continues
        ' with the following statement. One example is reading InnerText from a child index that
        ' does not exist. The affected cell keeps whatever value it held before, so short or
        ' reordered XML leaves silent gaps rather than raising an error to the caller. When a
        ' figure is wrong or stale after import, inspect the XML; no exception will point to it.
        On Error Resume Next
        ' Every balance-sheet amount goes to column index 5; the row index alone says which line
        ' item a value is. Changing this value moves every imported figure at once, and it is
        ' never changed during the walk.
        Dim lngColumn As Integer = 5
        Dim PartABSNode As System.Xml.XmlNode
        Dim PartABSNodes As System.Xml.XmlNode
        ' The "//" axis searches the whole document and returns the first matching element in
        ' document order. For example, strVar "x:" and RootNodeName "Root" build the query
        ' "//x:Root". If the prefix is not declared in nsmgr, SelectSingleNode raises an error and
        ' the assignment is skipped. PartABSNode then stays Nothing and the next check ends the
        ' method.
        PartABSNode = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        ' When the section is absent, no cell in either sheet is written, so figures left from an
        ' earlier import stay on screen unchanged.
        If PartABSNode Is Nothing Then Exit Sub
        Dim lngRowDebttor As Integer = 0
        Dim lngRowCreditor As Integer = 0
        Dim lngLoopCount As Integer = 0
        Dim lngLoanAdv As Integer = 0
        Dim lngLTLoanAdv As Integer = 0
        ' Only three top-level names are acted on: EquityAndLiablities, Assets and TotalAssets.
        ' Any other child falls through the Select Case with no effect, including XML comments,
        ' whose name is "#comment".
        If PartABSNode.HasChildNodes Then
            For C = 0 To PartABSNode.ChildNodes.Count - 1
                PartABSNodes = PartABSNode.ChildNodes(C)
                If Not PartABSNodes Is Nothing Then
                    ' Replace removes every occurrence of strVar from the name, not just a leading
                    ' one; with strVar "x:" the element "x:ShareCapital" is compared as
                    ' "ShareCapital". Case labels must match the incoming element names exactly as
                    ' spelled, including "EquityAndLiablities". A label that differs from the XML
                    ' by one letter silently skips its whole subtree.
                    Select Case PartABSNodes.Name.Replace(strVar, "")
                        Case "EquityAndLiablities"
                            If PartABSNodes.HasChildNodes Then
                                ' Each liabilities-side child has its own block of row indices
                                ' between 3 and 91: shareholder funds, share application money,
                                ' non-current liabilities, current liabilities and the grand
                                ' total. Each child is handled independently, so their order in
                                ' the XML does not matter at this level.
                                For d = 0 To PartABSNodes.ChildNodes.Count - 1
                                    Dim PartABSEQUITYLIABILITIES As System.Xml.XmlNode
                                    PartABSEQUITYLIABILITIES = PartABSNodes.ChildNodes(d)
                                    Select Case PartABSEQUITYLIABILITIES.Name.Replace(strVar, "")
                                        ' Shareholder funds fill rows 3 to 18. Most children are
                                        ' recognised by name, so their order is free. ShareCapital
                                        ' is the exception: its sub-values are taken by position.
                                        Case "ShareHolderFund" 'TotShareHolderFund
                                            If PartABSEQUITYLIABILITIES.HasChildNodes Then
                                                For e As Integer = 0 To PartABSEQUITYLIABILITIES.ChildNodes.Count - 1
                                                    Select Case PartABSEQUITYLIABILITIES.ChildNodes(e).Name.Replace(strVar, "")
                                                        Case "ShareCapital"
                                                            ' These reads are positional. The first four
                                                            ' children of ShareCapital go to rows 3 to 6 in
                                                            ' document order, whatever their names. An extra
                                                            ' node placed before them, such as an XML comment,
                                                            ' shifts every later value down one row. A missing
                                                            ' fourth child leaves row 6 unchanged through the
                                                            ' error handler.
                                                            sprBalanceSheet_Sheet1.Cells(3, lngColumn).Value = Val(PartABSEQUITYLIABILITIES.ChildNodes(e).ChildNodes(0).InnerText)
                                                            sprBalanceSheet_Sheet1.Cells(4, lngColumn).Value = Val(PartABSEQUITYLIABILITIES.ChildNodes(e).ChildNodes(1).InnerText)
                                                            sprBalanceSheet_Sheet1.Cells(5, lngColumn).Value = Val(PartABSEQUITYLIABILITIES.ChildNodes(e).ChildNodes(2).InnerText)
                                                            sprBalanceSheet_Sheet1.Cells(6, lngColumn).Value = Val(PartABSEQUITYLIABILITIES.ChildNodes(e).ChildNodes(3).InnerText)
                                                        ' Reserves and surplus are matched child by child by
                                                        ' name, so their order in the XML does not matter.
                                                        ' Each recognised leaf writes one of rows 8 to 16,
                                                        ' and repeated OtherResrvDtls entries go to the
                                                        ' detail sheet instead.
                                                        Case "ResrNSurp"
                                                            If PartABSEQUITYLIABILITIES.ChildNodes(e).HasChildNodes Then
                                                                ' The counter restarts at 0 for each reserves block,
                                                                ' so detail rows are always written from row 0
                                                                ' upward. Later groups also reset it to 0, but only
                                                                ' the OtherResrvDtls case reads or advances it.
                                                                lngLoopCount = 0
                                                                For f = 0 To PartABSEQUITYLIABILITIES.ChildNodes(e).ChildNodes.Count - 1
                                                                    Dim PartABSRESERVESURPLUS As System.Xml.XmlNode
                                                                    PartABSRESERVESURPLUS = PartABSEQUITYLIABILITIES.ChildNodes(e).ChildNodes(f)
                                                                    Select Case PartABSRESERVESURPLUS.Name.Replace(strVar, "")
                                                                        Case "CapResr"
                                                                            ' Val reads the leading numeric part of the text,
                                                                            ' with "." as the decimal separator. "1500.75" gives
                                                                            ' 1500.75, and "1,500" gives 1 because the comma
                                                                            ' ends the scan. Text with no leading digits, such
                                                                            ' as "abc", gives 0. The resulting Double becomes
                                                                            ' the cell value.
                                                                            sprBalanceSheet_Sheet1.Cells(8, lngColumn).Value = Val(PartABSRESERVESURPLUS.InnerText)
                                                                        Case "CapRedempResr"
                                                                            sprBalanceSheet_Sheet1.Cells(9, lngColumn).Value = Val(PartABSRESERVESURPLUS.InnerText)
                                                                        Case "SecurPremResr"
                                                                            sprBalanceSheet_Sheet1.Cells(10, lngColumn).Value = Val(PartABSRESERVESURPLUS.InnerText)
                                                                        Case "DebunRedResr"
                                                                            sprBalanceSheet_Sheet1.Cells(11, lngColumn).Value = Val(PartABSRESERVESURPLUS.InnerText)
                                                                        Case "RevResr"
                                                                            sprBalanceSheet_Sheet1.Cells(12, lngColumn).Value = Val(PartABSRESERVESURPLUS.InnerText)
                                                                        Case "ShareOptOSAmount"
                                                                            sprBalanceSheet_Sheet1.Cells(13, lngColumn).Value = Val(PartABSRESERVESURPLUS.InnerText)
                                                                        ' Each OtherResrvDtls element becomes one detail
                                                                        ' row: its first child's text goes to column 0 and
                                                                        ' its second child's amount to column 1. Several
                                                                        ' such elements in one reserves block fill
                                                                        ' consecutive rows in the order they appear.
                                                                        Case "OtherResrvDtls"
                                                                            ' The sheet grows by one row whenever the next write
                                                                            ' would reach its last row, which always keeps one
                                                                            ' spare row after the written ones. Example: with
                                                                            ' RowCount 1 and counter 0, 0 >= 0 makes RowCount 2
                                                                            ' and row 0 is written. The next entry has counter 1
                                                                            ' >= 1, so RowCount becomes 3 and row 1 is written.
                                                                            ' Rows past the counter left from an earlier import
                                                                            ' are not cleared here.
                                                                            If lngLoopCount >= sprBSDetails_Sheet1.RowCount - 1 Then
                                                                                sprBSDetails_Sheet1.RowCount += 1
                                                                            End If
                                                                            sprBSDetails_Sheet1.Cells(lngLoopCount, 0).Text = PartABSRESERVESURPLUS.ChildNodes(0).InnerText
                                                                            ' Column 0 keeps the label text unchanged, but
                                                                            ' column 1 receives the Val result converted to
                                                                            ' text, so "12,000" shows as 12 and "n/a" shows as
                                                                            ' 0.
                                                                            sprBSDetails_Sheet1.Cells(lngLoopCount, 1).Text = Val(PartABSRESERVESURPLUS.ChildNodes(1).InnerText)
                                                                            ' The counter advances even if one of the two writes
                                                                            ' above failed, because Resume Next still reaches
                                                                            ' this line. A malformed entry therefore still uses
                                                                            ' up a detail row.
                                                                            lngLoopCount += 1
                                                                        Case "OtherResrvTotal"
                                                                            sprBalanceSheet_Sheet1.Cells(14, lngColumn).Value = Val(PartABSRESERVESURPLUS.InnerText)
                                                                        Case "PLAccount"
                                                                            sprBalanceSheet_Sheet1.Cells(15, lngColumn).Value = Val(PartABSRESERVESURPLUS.InnerText)
                                                                        Case "TotResrNSurp"
                                                                            sprBalanceSheet_Sheet1.Cells(16, lngColumn).Value = Val(PartABSRESERVESURPLUS.InnerText)
                                                                    End Select
                                                                Next
                                                            End If
                                                        ' Leaf values like this are read from the element's
                                                        ' own InnerText. If such an element unexpectedly has
                                                        ' child elements, InnerText joins all their text,
                                                        ' and Val then keeps only the leading number of that
                                                        ' joined string.
                                                        Case "MoneyRecvdAgainstShares"
                                                            sprBalanceSheet_Sheet1.Cells(17, lngColumn).Value = Val(PartABSEQUITYLIABILITIES.ChildNodes(e).InnerText)
                                                        Case "TotShareHolderFund"
                                                            sprBalanceSheet_Sheet1.Cells(18, lngColumn).Value = Val(PartABSEQUITYLIABILITIES.ChildNodes(e).InnerText)
                                                    End Select
                                                Next
                                            End If
                                        ' Share application money is read by position with no
                                        ' HasChildNodes check. Children 0, 1 and 2 go to rows 20,
                                        ' 21 and 22. If the element has fewer children, the
                                        ' missing reads fail and are skipped, leaving those rows
                                        ' as they were.
                                        Case "ShareAppMoneyAllot"
                                            sprBalanceSheet_Sheet1.Cells(20, lngColumn).Value = Val(PartABSEQUITYLIABILITIES.ChildNodes(0).InnerText)
                                            sprBalanceSheet_Sheet1.Cells(21, lngColumn).Value = Val(PartABSEQUITYLIABILITIES.ChildNodes(1).InnerText)
                                            sprBalanceSheet_Sheet1.Cells(22, lngColumn).Value = Val(PartABSEQUITYLIABILITIES.ChildNodes(2).InnerText)
                                        ' Non-current liabilities fill rows 26 to 52. Long-term
                                        ' borrowings are matched by name one level down. Other
                                        ' long-term liabilities and long-term provisions each take
                                        ' three children by position.
                                        Case "NonCurrLiabilities"
                                            If PartABSEQUITYLIABILITIES.HasChildNodes Then
                                                For e As Integer = 0 To PartABSEQUITYLIABILITIES.ChildNodes.Count - 1
                                                    Select Case PartABSEQUITYLIABILITIES.ChildNodes(e).Name.Replace(strVar, "")
                                                        Case "LongTermBorrowings" 'TotalLTBorrowings
                                                            If PartABSEQUITYLIABILITIES.ChildNodes(e).HasChildNodes Then
                                                                lngLoopCount = 0
                                                                For f = 0 To PartABSEQUITYLIABILITIES.ChildNodes(e).ChildNodes.Count - 1
                                                                    Dim PartABSBORROWINGS As System.Xml.XmlNode
                                                                    PartABSBORROWINGS = PartABSEQUITYLIABILITIES.ChildNodes(e).ChildNodes(f)
                                                                    Select Case PartABSBORROWINGS.Name.Replace(strVar, "")
                                                                        ' Bonds and debentures are read positionally:
                                                                        ' children 0, 1 and 2 map to rows 26, 27 and 28,
                                                                        ' regardless of their element names.
                                                                        Case "BondsDebentures"
                                                                            sprBalanceSheet_Sheet1.Cells(26, lngColumn).Value = Val(PartABSBORROWINGS.ChildNodes(0).InnerText)
                                                                            sprBalanceSheet_Sheet1.Cells(27, lngColumn).Value = Val(PartABSBORROWINGS.ChildNodes(1).InnerText)
                                                                            sprBalanceSheet_Sheet1.Cells(28, lngColumn).Value = Val(PartABSBORROWINGS.ChildNodes(2).InnerText)
                                                                        Case "TermLoans"
                                                                            sprBalanceSheet_Sheet1.Cells(30, lngColumn).Value = Val(PartABSBORROWINGS.ChildNodes(0).InnerText)
                                                                            ' TermLoans mixes levels: child 0 goes to row 30,
                                                                            ' the three children of child 1 go to rows 32 to 34,
                                                                            ' and child 2 goes to row 35. Row 31 is not written
                                                                            ' by this method. If child 1 holds a plain number
                                                                            ' instead of sub-elements, that number is its text
                                                                            ' node, ChildNodes(0), so it lands in row 32 and
                                                                            ' rows 33 and 34 are skipped.
                                                                            sprBalanceSheet_Sheet1.Cells(32, lngColumn).Value = Val(PartABSBORROWINGS.ChildNodes(1).ChildNodes(0).InnerText)
                                                                            sprBalanceSheet_Sheet1.Cells(33, lngColumn).Value = Val(PartABSBORROWINGS.ChildNodes(1).ChildNodes(1).InnerText)
                                                                            sprBalanceSheet_Sheet1.Cells(34, lngColumn).Value = Val(PartABSBORROWINGS.ChildNodes(1).ChildNodes(2).InnerText)
                                                                            sprBalanceSheet_Sheet1.Cells(35, lngColumn).Value = Val(PartABSBORROWINGS.ChildNodes(2).InnerText)
                                                                        ' The remaining borrowing leaves map by name to rows
                                                                        ' 36 to 42. DepositsFrmRelatedParties and
                                                                        ' LoansAndAdv also occur under short-term
                                                                        ' borrowings. The enclosing group, not the bare
                                                                        ' name, decides whether they land in rows 37 and 39
                                                                        ' here or rows 61 and 62 there.
                                                                        Case "DeferredPymtLiabilities"
                                                                            sprBalanceSheet_Sheet1.Cells(36, lngColumn).Value = Val(PartABSBORROWINGS.InnerText)
                                                                        Case "DepositsFrmRelatedParties"
                                                                            sprBalanceSheet_Sheet1.Cells(37, lngColumn).Value = Val(PartABSBORROWINGS.InnerText)
                                                                        Case "OtherDeposits"
                                                                            sprBalanceSheet_Sheet1.Cells(38, lngColumn).Value = Val(PartABSBORROWINGS.InnerText)
                                                                        Case "LoansAndAdv"
                                                                            sprBalanceSheet_Sheet1.Cells(39, lngColumn).Value = Val(PartABSBORROWINGS.InnerText)
                                                                        Case "OthersLoanAdv"
                                                                            sprBalanceSheet_Sheet1.Cells(40, lngColumn).Value = Val(PartABSBORROWINGS.InnerText)
                                                                        Case "LongTermMaturities"
                                                                            sprBalanceSheet_Sheet1.Cells(41, lngColumn).Value = Val(PartABSBORROWINGS.InnerText)
                                                                        Case "TotalLTBorrowings"
                                                                            sprBalanceSheet_Sheet1.Cells(42, lngColumn).Value = Val(PartABSBORROWINGS.InnerText)
                                                                    End Select
                                                                Next
                                                            End If
                                                        ' The deferred tax figure is a single value in row
                                                        ' 43.
                                                        Case "NetDefferedTaxLiability"
                                                            sprBalanceSheet_Sheet1.Cells(43, lngColumn).Value = Val(PartABSEQUITYLIABILITIES.ChildNodes(e).InnerText)
                                                        ' Other long-term liabilities take their first three
                                                        ' children by position into rows 45 to 47. Row 44 is
                                                        ' not written.
                                                        Case "OthLongTermLiablities"
                                                            sprBalanceSheet_Sheet1.Cells(45, lngColumn).Value = Val(PartABSEQUITYLIABILITIES.ChildNodes(e).ChildNodes(0).InnerText)
                                                            sprBalanceSheet_Sheet1.Cells(46, lngColumn).Value = Val(PartABSEQUITYLIABILITIES.ChildNodes(e).ChildNodes(1).InnerText)
                                                            sprBalanceSheet_Sheet1.Cells(47, lngColumn).Value = Val(PartABSEQUITYLIABILITIES.ChildNodes(e).ChildNodes(2).InnerText)
                                                        ' Long-term provisions likewise take three
                                                        ' positional children into rows 49 to 51, and the
                                                        ' non-current liabilities total is copied into row
                                                        ' 52 without being recomputed.
                                                        Case "LongTermProvisions"
                                                            sprBalanceSheet_Sheet1.Cells(49, lngColumn).Value = Val(PartABSEQUITYLIABILITIES.ChildNodes(e).ChildNodes(0).InnerText)
                                                            sprBalanceSheet_Sheet1.Cells(50, lngColumn).Value = Val(PartABSEQUITYLIABILITIES.ChildNodes(e).ChildNodes(1).InnerText)
                                                            sprBalanceSheet_Sheet1.Cells(51, lngColumn).Value = Val(PartABSEQUITYLIABILITIES.ChildNodes(e).ChildNodes(2).InnerText)
                                                        Case "TotalNonCurrLiabilites"
                                                            sprBalanceSheet_Sheet1.Cells(52, lngColumn).Value = Val(PartABSEQUITYLIABILITIES.ChildNodes(e).InnerText)
                                                    End Select
                                                Next
                                            End If
                                        ' Current liabilities occupy rows 56 to 90. Short-term
                                        ' borrowings are matched by name; trade payables, other
                                        ' current liabilities and short-term provisions are read
                                        ' by child position.
                                        Case "CurrentLiabilities" 'CurrentLiabilities
                                            If PartABSEQUITYLIABILITIES.HasChildNodes Then
                                                For e As Integer = 0 To PartABSEQUITYLIABILITIES.ChildNodes.Count - 1
                                                    Select Case PartABSEQUITYLIABILITIES.ChildNodes(e).Name.Replace(strVar, "")
                                                        Case "ShortTrmBorrowings"
                                                            If PartABSEQUITYLIABILITIES.ChildNodes(e).HasChildNodes Then
                                                                lngLoopCount = 0
                                                                For f = 0 To PartABSEQUITYLIABILITIES.ChildNodes(e).ChildNodes.Count - 1
                                                                    Dim PartABSSHORTTERMBORROW As System.Xml.XmlNode
                                                                    PartABSSHORTTERMBORROW = PartABSEQUITYLIABILITIES.ChildNodes(e).ChildNodes(f)
                                                                    Select Case PartABSSHORTTERMBORROW.Name.Replace(strVar, "")
                                                                        ' Loans repayable on demand read five positional
                                                                        ' children into rows 56 to 60, so these must appear
                                                                        ' first and in a fixed order inside that element.
                                                                        Case "LoansRepaybleOnDemand"
                                                                            sprBalanceSheet_Sheet1.Cells(56, lngColumn).Value = Val(PartABSSHORTTERMBORROW.ChildNodes(0).InnerText)
                                                                            sprBalanceSheet_Sheet1.Cells(57, lngColumn).Value = Val(PartABSSHORTTERMBORROW.ChildNodes(1).InnerText)
                                                                            sprBalanceSheet_Sheet1.Cells(58, lngColumn).Value = Val(PartABSSHORTTERMBORROW.ChildNodes(2).InnerText)
                                                                            sprBalanceSheet_Sheet1.Cells(59, lngColumn).Value = Val(PartABSSHORTTERMBORROW.ChildNodes(3).InnerText)
                                                                            sprBalanceSheet_Sheet1.Cells(60, lngColumn).Value = Val(PartABSSHORTTERMBORROW.ChildNodes(4).InnerText)
                                                                        ' These names repeat those in the long-term
                                                                        ' borrowings block. Because this loop only runs
                                                                        ' inside ShortTrmBorrowings, they land in rows 61 to
                                                                        ' 64 instead of 37 to 39.
                                                                        Case "DepositsFrmRelatedParties"
                                                                            sprBalanceSheet_Sheet1.Cells(61, lngColumn).Value = Val(PartABSSHORTTERMBORROW.InnerText)
                                                                        Case "LoansAndAdv"
                                                                            sprBalanceSheet_Sheet1.Cells(62, lngColumn).Value = Val(PartABSSHORTTERMBORROW.InnerText)
                                                                        Case "OthLoansAndAdv"
                                                                            sprBalanceSheet_Sheet1.Cells(63, lngColumn).Value = Val(PartABSSHORTTERMBORROW.InnerText)
                                                                        Case "OthDeposits"
                                                                            sprBalanceSheet_Sheet1.Cells(64, lngColumn).Value = Val(PartABSSHORTTERMBORROW.InnerText)
                                                                        Case "TotShortTrmBorrowings"
                                                                            sprBalanceSheet_Sheet1.Cells(65, lngColumn).Value = Val(PartABSSHORTTERMBORROW.InnerText)
                                                                    End Select

                                                                Next
                                                            End If
                                                        ' Trade payables take three positional children into
                                                        ' rows 67 to 69; row 66 is not written.
                                                        Case "TradePayables"
                                                            sprBalanceSheet_Sheet1.Cells(67, lngColumn).Value = Val(PartABSEQUITYLIABILITIES.ChildNodes(e).ChildNodes(0).InnerText)
                                                            sprBalanceSheet_Sheet1.Cells(68, lngColumn).Value = Val(PartABSEQUITYLIABILITIES.ChildNodes(e).ChildNodes(1).InnerText)
                                                            sprBalanceSheet_Sheet1.Cells(69, lngColumn).Value = Val(PartABSEQUITYLIABILITIES.ChildNodes(e).ChildNodes(2).InnerText)
                                                        ' Other current liabilities spread eleven positional
                                                        ' children over rows 71 to 81, so an extra or
                                                        ' missing child early in the element shifts or drops
                                                        ' every figure after it.
                                                        Case "OthCurrLiabilities"
                                                            sprBalanceSheet_Sheet1.Cells(71, lngColumn).Value = Val(PartABSEQUITYLIABILITIES.ChildNodes(e).ChildNodes(0).InnerText)
                                                            sprBalanceSheet_Sheet1.Cells(72, lngColumn).Value = Val(PartABSEQUITYLIABILITIES.ChildNodes(e).ChildNodes(1).InnerText)
                                                            ' Here child 3 goes to row 73 and child 2 to row 74,
                                                            ' while every other child i goes to row 71 + i.
                                                            ' These two rows do not follow the child order that
                                                            ' the rest of the block follows.
                                                            sprBalanceSheet_Sheet1.Cells(73, lngColumn).Value = Val(PartABSEQUITYLIABILITIES.ChildNodes(e).ChildNodes(3).InnerText)
                                                            sprBalanceSheet_Sheet1.Cells(74, lngColumn).Value = Val(PartABSEQUITYLIABILITIES.ChildNodes(e).ChildNodes(2).InnerText)
                                                            sprBalanceSheet_Sheet1.Cells(75, lngColumn).Value = Val(PartABSEQUITYLIABILITIES.ChildNodes(e).ChildNodes(4).InnerText)
                                                            sprBalanceSheet_Sheet1.Cells(76, lngColumn).Value = Val(PartABSEQUITYLIABILITIES.ChildNodes(e).ChildNodes(5).InnerText)
                                                            sprBalanceSheet_Sheet1.Cells(77, lngColumn).Value = Val(PartABSEQUITYLIABILITIES.ChildNodes(e).ChildNodes(6).InnerText)
                                                            sprBalanceSheet_Sheet1.Cells(78, lngColumn).Value = Val(PartABSEQUITYLIABILITIES.ChildNodes(e).ChildNodes(7).InnerText)
                                                            sprBalanceSheet_Sheet1.Cells(79, lngColumn).Value = Val(PartABSEQUITYLIABILITIES.ChildNodes(e).ChildNodes(8).InnerText)
                                                            sprBalanceSheet_Sheet1.Cells(80, lngColumn).Value = Val(PartABSEQUITYLIABILITIES.ChildNodes(e).ChildNodes(9).InnerText)
                                                            sprBalanceSheet_Sheet1.Cells(81, lngColumn).Value = Val(PartABSEQUITYLIABILITIES.ChildNodes(e).ChildNodes(10).InnerText)

                                                        ' Short-term provisions read seven positional
                                                        ' children into rows 83 to 89; row 82 is not
                                                        ' written.
                                                        Case "ShortTermProv"
                                                            sprBalanceSheet_Sheet1.Cells(83, lngColumn).Value = Val(PartABSEQUITYLIABILITIES.ChildNodes(e).ChildNodes(0).InnerText)
                                                            sprBalanceSheet_Sheet1.Cells(84, lngColumn).Value = Val(PartABSEQUITYLIABILITIES.ChildNodes(e).ChildNodes(1).InnerText)
                                                            sprBalanceSheet_Sheet1.Cells(85, lngColumn).Value = Val(PartABSEQUITYLIABILITIES.ChildNodes(e).ChildNodes(2).InnerText)
                                                            sprBalanceSheet_Sheet1.Cells(86, lngColumn).Value = Val(PartABSEQUITYLIABILITIES.ChildNodes(e).ChildNodes(3).InnerText)
                                                            sprBalanceSheet_Sheet1.Cells(87, lngColumn).Value = Val(PartABSEQUITYLIABILITIES.ChildNodes(e).ChildNodes(4).InnerText)
                                                            sprBalanceSheet_Sheet1.Cells(88, lngColumn).Value = Val(PartABSEQUITYLIABILITIES.ChildNodes(e).ChildNodes(5).InnerText)
                                                            sprBalanceSheet_Sheet1.Cells(89, lngColumn).Value = Val(PartABSEQUITYLIABILITIES.ChildNodes(e).ChildNodes(6).InnerText)
                                                        ' The current liabilities total is copied into row
                                                        ' 90 as supplied; nothing here checks it against the
                                                        ' rows above.
                                                        Case "TotCurrLiabilitiesProvision"
                                                            sprBalanceSheet_Sheet1.Cells(90, lngColumn).Value = Val(PartABSEQUITYLIABILITIES.ChildNodes(e).InnerText)

                                                    End Select
                                                Next
                                            End If
                                        ' The liabilities-side grand total goes to row 91 as
                                        ' given. No sum of the preceding rows is computed or
                                        ' compared by this method.
                                        Case "TotEquityAndLiabilities"
                                            sprBalanceSheet_Sheet1.Cells(91, lngColumn).Value = Val(PartABSEQUITYLIABILITIES.InnerText)
                                    End Select
                                Next
                            End If
                        ' The assets side fills rows 96 to 183 through its non-current and current
                        ' groups. TotalAssets, handled at the top level, goes to row 184.
                        Case "Assets"
                            If PartABSNodes.HasChildNodes Then
                                For d = 0 To PartABSNodes.ChildNodes.Count - 1
                                    Dim PartABSASSETS As System.Xml.XmlNode
                                    PartABSASSETS = PartABSNodes.ChildNodes(d)
                                    Select Case PartABSASSETS.Name.Replace(strVar, "")
                                        ' Non-current assets cover rows 96 to 141: fixed assets,
                                        ' investments and other non-current items by name, with
                                        ' positional reads inside several of them.
                                        Case "NonCurrAssets"
                                            If PartABSASSETS.HasChildNodes Then
                                                For e As Integer = 0 To PartABSASSETS.ChildNodes.Count - 1
                                                    Select Case PartABSASSETS.ChildNodes(e).Name.Replace(strVar, "")
                                                        Case "FixedAsset"
                                                            If PartABSASSETS.ChildNodes(e).HasChildNodes Then
                                                                lngLoopCount = 0
                                                                For f = 0 To PartABSASSETS.ChildNodes(e).ChildNodes.Count - 1
                                                                    Dim PartABSFIXEDASSETS As System.Xml.XmlNode
                                                                    PartABSFIXEDASSETS = PartABSASSETS.ChildNodes(e).ChildNodes(f)
                                                                    Select Case PartABSFIXEDASSETS.Name.Replace(strVar, "")
                                                                        ' Tangible and InTangible each carry four positional
                                                                        ' values, into rows 96 to 99 and 101 to 104
                                                                        ' respectively. Rows 95 and 100 are left alone.
                                                                        Case "Tangible"
                                                                            sprBalanceSheet_Sheet1.Cells(96, lngColumn).Value = Val(PartABSFIXEDASSETS.ChildNodes(0).InnerText)
                                                                            sprBalanceSheet_Sheet1.Cells(97, lngColumn).Value = Val(PartABSFIXEDASSETS.ChildNodes(1).InnerText)
                                                                            sprBalanceSheet_Sheet1.Cells(98, lngColumn).Value = Val(PartABSFIXEDASSETS.ChildNodes(2).InnerText)
                                                                            sprBalanceSheet_Sheet1.Cells(99, lngColumn).Value = Val(PartABSFIXEDASSETS.ChildNodes(3).InnerText)
                                                                        Case "InTangible"
                                                                            sprBalanceSheet_Sheet1.Cells(101, lngColumn).Value = Val(PartABSFIXEDASSETS.ChildNodes(0).InnerText)
                                                                            sprBalanceSheet_Sheet1.Cells(102, lngColumn).Value = Val(PartABSFIXEDASSETS.ChildNodes(1).InnerText)
                                                                            sprBalanceSheet_Sheet1.Cells(103, lngColumn).Value = Val(PartABSFIXEDASSETS.ChildNodes(2).InnerText)
                                                                            sprBalanceSheet_Sheet1.Cells(104, lngColumn).Value = Val(PartABSFIXEDASSETS.ChildNodes(3).InnerText)
                                                                        ' Capital work in progress, intangible assets under
                                                                        ' development and the fixed-asset total are single
                                                                        ' leaf values for rows 105, 106 and 107.
                                                                        Case "CapWrkProg"
                                                                            sprBalanceSheet_Sheet1.Cells(105, lngColumn).Value = Val(PartABSFIXEDASSETS.InnerText)
                                                                        Case "IntangibleAssetUnDev"
                                                                            sprBalanceSheet_Sheet1.Cells(106, lngColumn).Value = Val(PartABSFIXEDASSETS.InnerText)
                                                                        Case "TotFixedAsset"
                                                                            sprBalanceSheet_Sheet1.Cells(107, lngColumn).Value = Val(PartABSFIXEDASSETS.InnerText)
                                                                    End Select
                                                                Next
                                                            End If
                                                        ' Non-current investments fill rows 109 to 120. Only
                                                        ' EquityInstruments is read by position, into rows
                                                        ' 111 to 113; the other children are leaves matched
                                                        ' by name, so their order is free.
                                                        Case "NonCurrInvstmnts"
                                                            If PartABSASSETS.ChildNodes(e).HasChildNodes Then
                                                                lngLoopCount = 0
                                                                For f = 0 To PartABSASSETS.ChildNodes(e).ChildNodes.Count - 1
                                                                    Dim PartABSNONCURRINVESTMENT As System.Xml.XmlNode
                                                                    PartABSNONCURRINVESTMENT = PartABSASSETS.ChildNodes(e).ChildNodes(f)
                                                                    Select Case PartABSNONCURRINVESTMENT.Name.Replace(strVar, "")
                                                                        Case "InvInProperty"
                                                                            sprBalanceSheet_Sheet1.Cells(109, lngColumn).Value = Val(PartABSNONCURRINVESTMENT.InnerText)
                                                                        ' EquityInstruments also appears under current
                                                                        ' investments. Nesting keeps them apart: rows 111 to
                                                                        ' 113 here, rows 145 to 147 there.
                                                                        Case "EquityInstruments"
                                                                            sprBalanceSheet_Sheet1.Cells(111, lngColumn).Value = Val(PartABSNONCURRINVESTMENT.ChildNodes(0).InnerText)
                                                                            sprBalanceSheet_Sheet1.Cells(112, lngColumn).Value = Val(PartABSNONCURRINVESTMENT.ChildNodes(1).InnerText)
                                                                            sprBalanceSheet_Sheet1.Cells(113, lngColumn).Value = Val(PartABSNONCURRINVESTMENT.ChildNodes(2).InnerText)
                                                                        Case "PreferenceShares"
                                                                            sprBalanceSheet_Sheet1.Cells(114, lngColumn).Value = Val(PartABSNONCURRINVESTMENT.InnerText)
                                                                        Case "GovtOrTrustSecurities"
                                                                            sprBalanceSheet_Sheet1.Cells(115, lngColumn).Value = Val(PartABSNONCURRINVESTMENT.InnerText)
                                                                        Case "DebenturesOrBonds"
                                                                            sprBalanceSheet_Sheet1.Cells(116, lngColumn).Value = Val(PartABSNONCURRINVESTMENT.InnerText)
                                                                        Case "MutualFunds"
                                                                            sprBalanceSheet_Sheet1.Cells(117, lngColumn).Value = Val(PartABSNONCURRINVESTMENT.InnerText)
                                                                        Case "InvstmntInPrtnrShipFirm"
                                                                            sprBalanceSheet_Sheet1.Cells(118, lngColumn).Value = Val(PartABSNONCURRINVESTMENT.InnerText)
                                                                        Case "OtherInvstmnts"
                                                                            sprBalanceSheet_Sheet1.Cells(119, lngColumn).Value = Val(PartABSNONCURRINVESTMENT.InnerText)
                                                                        Case "TotNonCurrInvstmnts"
                                                                            sprBalanceSheet_Sheet1.Cells(120, lngColumn).Value = Val(PartABSNONCURRINVESTMENT.InnerText)
                                                                    End Select
                                                                Next
                                                            End If
                                                        ' Net deferred tax assets is a single value for row
                                                        ' 121; row 122 is not written.
                                                        Case "NetDeferredTaxAssets"
                                                            sprBalanceSheet_Sheet1.Cells(121, lngColumn).Value = Val(PartABSASSETS.ChildNodes(e).InnerText)
                                                        ' Long-term loans and advances fill rows 123 to 131.
                                                        ' Five leaves are matched by name into rows 123 to
                                                        ' 127, and LTLoanAdvDtls contributes three
                                                        ' positional children.
                                                        Case "LongTrmLoanAdv"
                                                            If PartABSASSETS.ChildNodes(e).HasChildNodes Then
                                                                lngLoopCount = 0
                                                                For f = 0 To PartABSASSETS.ChildNodes(e).ChildNodes.Count - 1
                                                                    Dim PartABSLONGTERMLOAN As System.Xml.XmlNode
                                                                    PartABSLONGTERMLOAN = PartABSASSETS.ChildNodes(e).ChildNodes(f)
                                                                    Select Case PartABSLONGTERMLOAN.Name.Replace(strVar, "")
                                                                        Case "CapitalAdv"
                                                                            sprBalanceSheet_Sheet1.Cells(123, lngColumn).Value = Val(PartABSLONGTERMLOAN.InnerText)
                                                                        Case "SecurityDeposits"
                                                                            sprBalanceSheet_Sheet1.Cells(124, lngColumn).Value = Val(PartABSLONGTERMLOAN.InnerText)
                                                                        Case "LoanAdvRelatedParties"
                                                                            sprBalanceSheet_Sheet1.Cells(125, lngColumn).Value = Val(PartABSLONGTERMLOAN.InnerText)
                                                                        Case "OthLoanAdv"
                                                                            sprBalanceSheet_Sheet1.Cells(126, lngColumn).Value = Val(PartABSLONGTERMLOAN.InnerText)
                                                                        Case "TotLTLoanAdv"
                                                                            sprBalanceSheet_Sheet1.Cells(127, lngColumn).Value = Val(PartABSLONGTERMLOAN.InnerText)
                                                                        ' The three children of LTLoanAdvDtls go to rows 129
                                                                        ' to 131 by position; row 128 is not written.
                                                                        Case "LTLoanAdvDtls"
                                                                            sprBalanceSheet_Sheet1.Cells(129, lngColumn).Value = Val(PartABSLONGTERMLOAN.ChildNodes(0).InnerText)
                                                                            sprBalanceSheet_Sheet1.Cells(130, lngColumn).Value = Val(PartABSLONGTERMLOAN.ChildNodes(1).InnerText)
                                                                            sprBalanceSheet_Sheet1.Cells(131, lngColumn).Value = Val(PartABSLONGTERMLOAN.ChildNodes(2).InnerText)
                                                                    End Select

                                                                Next
                                                            End If
                                                        ' Other non-current assets fill rows 134 to 140. The
                                                        ' bare names Others and Total are matched only
                                                        ' inside this group, so similarly named elements
                                                        ' elsewhere in the section cannot reach these rows.
                                                        Case "OthNonCurrAssets"
                                                            If PartABSASSETS.ChildNodes(e).HasChildNodes Then
                                                                lngLoopCount = 0
                                                                For f = 0 To PartABSASSETS.ChildNodes(e).ChildNodes.Count - 1
                                                                    Dim PartABSOTHNONCURRASSETS As System.Xml.XmlNode
                                                                    PartABSOTHNONCURRASSETS = PartABSASSETS.ChildNodes(e).ChildNodes(f)
                                                                    Select Case PartABSOTHNONCURRASSETS.Name.Replace(strVar, "")
                                                                        ' Long-term trade receivables take four positional
                                                                        ' children into rows 134 to 137.
                                                                        Case "LTTradeReceivables"
                                                                            sprBalanceSheet_Sheet1.Cells(134, lngColumn).Value = Val(PartABSOTHNONCURRASSETS.ChildNodes(0).InnerText)
                                                                            sprBalanceSheet_Sheet1.Cells(135, lngColumn).Value = Val(PartABSOTHNONCURRASSETS.ChildNodes(1).InnerText)
                                                                            sprBalanceSheet_Sheet1.Cells(136, lngColumn).Value = Val(PartABSOTHNONCURRASSETS.ChildNodes(2).InnerText)
                                                                            sprBalanceSheet_Sheet1.Cells(137, lngColumn).Value = Val(PartABSOTHNONCURRASSETS.ChildNodes(3).InnerText)
                                                                        Case "Others"
                                                                            sprBalanceSheet_Sheet1.Cells(138, lngColumn).Value = Val(PartABSOTHNONCURRASSETS.InnerText)
                                                                        Case "Total"
                                                                            sprBalanceSheet_Sheet1.Cells(139, lngColumn).Value = Val(PartABSOTHNONCURRASSETS.InnerText)
                                                                        Case "NonCurrAssetUs2_22"
                                                                            sprBalanceSheet_Sheet1.Cells(140, lngColumn).Value = Val(PartABSOTHNONCURRASSETS.InnerText)
                                                                    End Select
                                                                Next
                                                            End If
                                                        ' The non-current assets total is copied into row
                                                        ' 141 as supplied.
                                                        Case "TotNonCurrAssets"
                                                            sprBalanceSheet_Sheet1.Cells(141, lngColumn).Value = Val(PartABSASSETS.ChildNodes(e).InnerText)
                                                    End Select
                                                Next
                                            End If
                                        ' Current assets cover rows 145 to 183: current
                                        ' investments by name, and the remaining groups mostly by
                                        ' child position.
                                        Case "CurrentAssets"
                                            If PartABSASSETS.HasChildNodes Then
                                                For e As Integer = 0 To PartABSASSETS.ChildNodes.Count - 1
                                                    Select Case PartABSASSETS.ChildNodes(e).Name.Replace(strVar, "")
                                                        ' Current investments reuse the non-current
                                                        ' investment names, and each lands 34 rows further
                                                        ' down. For example, MutualFunds goes to 117 in the
                                                        ' non-current block and 151 here.
                                                        Case "CurrInvstmnts"
                                                            If PartABSASSETS.ChildNodes(e).HasChildNodes Then
                                                                lngLoopCount = 0
                                                                For f = 0 To PartABSASSETS.ChildNodes(e).ChildNodes.Count - 1
                                                                    Dim PartABSCURRENTINVESTMENT As System.Xml.XmlNode
                                                                    PartABSCURRENTINVESTMENT = PartABSASSETS.ChildNodes(e).ChildNodes(f)
                                                                    Select Case PartABSCURRENTINVESTMENT.Name.Replace(strVar, "")
                                                                        Case "EquityInstruments"
                                                                            sprBalanceSheet_Sheet1.Cells(145, lngColumn).Value = Val(PartABSCURRENTINVESTMENT.ChildNodes(0).InnerText)
                                                                            sprBalanceSheet_Sheet1.Cells(146, lngColumn).Value = Val(PartABSCURRENTINVESTMENT.ChildNodes(1).InnerText)
                                                                            sprBalanceSheet_Sheet1.Cells(147, lngColumn).Value = Val(PartABSCURRENTINVESTMENT.ChildNodes(2).InnerText)
                                                                        Case "PreferenceShares"
                                                                            sprBalanceSheet_Sheet1.Cells(148, lngColumn).Value = Val(PartABSCURRENTINVESTMENT.InnerText)
                                                                        Case "GovtOrTrustSecurities"
                                                                            sprBalanceSheet_Sheet1.Cells(149, lngColumn).Value = Val(PartABSCURRENTINVESTMENT.InnerText)
                                                                        Case "DebenturesOrBonds"
                                                                            sprBalanceSheet_Sheet1.Cells(150, lngColumn).Value = Val(PartABSCURRENTINVESTMENT.InnerText)
                                                                        Case "MutualFunds"
                                                                            sprBalanceSheet_Sheet1.Cells(151, lngColumn).Value = Val(PartABSCURRENTINVESTMENT.InnerText)
                                                                        Case "InvstmntInPrtnrShipFirm"
                                                                            sprBalanceSheet_Sheet1.Cells(152, lngColumn).Value = Val(PartABSCURRENTINVESTMENT.InnerText)
                                                                        Case "OtherInvstmnts"
                                                                            sprBalanceSheet_Sheet1.Cells(153, lngColumn).Value = Val(PartABSCURRENTINVESTMENT.InnerText)
                                                                        Case "TotCurrInvstmnts"
                                                                    End Select
                                                                Next
                                                            End If
                                                        ' Inventories map eight positional children to rows
                                                        ' 156 to 163, so the children must arrive in the
                                                        ' fixed order the row layout expects.
                                                        Case "Inventories"
                                                            sprBalanceSheet_Sheet1.Cells(156, lngColumn).Value = Val(PartABSASSETS.ChildNodes(e).ChildNodes(0).InnerText)
                                                            sprBalanceSheet_Sheet1.Cells(157, lngColumn).Value = Val(PartABSASSETS.ChildNodes(e).ChildNodes(1).InnerText)
                                                            sprBalanceSheet_Sheet1.Cells(158, lngColumn).Value = Val(PartABSASSETS.ChildNodes(e).ChildNodes(2).InnerText)
                                                            sprBalanceSheet_Sheet1.Cells(159, lngColumn).Value = Val(PartABSASSETS.ChildNodes(e).ChildNodes(3).InnerText)
                                                            sprBalanceSheet_Sheet1.Cells(160, lngColumn).Value = Val(PartABSASSETS.ChildNodes(e).ChildNodes(4).InnerText)
                                                            sprBalanceSheet_Sheet1.Cells(161, lngColumn).Value = Val(PartABSASSETS.ChildNodes(e).ChildNodes(5).InnerText)
                                                            sprBalanceSheet_Sheet1.Cells(162, lngColumn).Value = Val(PartABSASSETS.ChildNodes(e).ChildNodes(6).InnerText)
                                                            sprBalanceSheet_Sheet1.Cells(163, lngColumn).Value = Val(PartABSASSETS.ChildNodes(e).ChildNodes(7).InnerText)
                                                        ' Trade receivables take three positional children
                                                        ' into rows 165 to 167.
                                                        Case "TradeReceivables"
                                                            sprBalanceSheet_Sheet1.Cells(165, lngColumn).Value = Val(PartABSASSETS.ChildNodes(e).ChildNodes(0).InnerText)
                                                            sprBalanceSheet_Sheet1.Cells(166, lngColumn).Value = Val(PartABSASSETS.ChildNodes(e).ChildNodes(1).InnerText)
                                                            sprBalanceSheet_Sheet1.Cells(167, lngColumn).Value = Val(PartABSASSETS.ChildNodes(e).ChildNodes(2).InnerText)
                                                        ' Cash and cash equivalents take five positional
                                                        ' children into rows 169 to 173; row 168 is not
                                                        ' written.
                                                        Case "CashNCashEquivalents"
                                                            sprBalanceSheet_Sheet1.Cells(169, lngColumn).Value = Val(PartABSASSETS.ChildNodes(e).ChildNodes(0).InnerText)
                                                            sprBalanceSheet_Sheet1.Cells(170, lngColumn).Value = Val(PartABSASSETS.ChildNodes(e).ChildNodes(1).InnerText)
                                                            sprBalanceSheet_Sheet1.Cells(171, lngColumn).Value = Val(PartABSASSETS.ChildNodes(e).ChildNodes(2).InnerText)
                                                            sprBalanceSheet_Sheet1.Cells(172, lngColumn).Value = Val(PartABSASSETS.ChildNodes(e).ChildNodes(3).InnerText)
                                                            sprBalanceSheet_Sheet1.Cells(173, lngColumn).Value = Val(PartABSASSETS.ChildNodes(e).ChildNodes(4).InnerText)
                                                        ' Short-term loans and advances are read by
                                                        ' position: children 0 to 2 go to rows 175 to 177,
                                                        ' and the three children of child 3 go to rows 179
                                                        ' to 181. Row 178 is not written.
                                                        Case "TotShortTermLoanAdv"
                                                            sprBalanceSheet_Sheet1.Cells(175, lngColumn).Value = Val(PartABSASSETS.ChildNodes(e).ChildNodes(0).InnerText)
                                                            sprBalanceSheet_Sheet1.Cells(176, lngColumn).Value = Val(PartABSASSETS.ChildNodes(e).ChildNodes(1).InnerText)
                                                            sprBalanceSheet_Sheet1.Cells(177, lngColumn).Value = Val(PartABSASSETS.ChildNodes(e).ChildNodes(2).InnerText)
                                                            ' As with TermLoans, if child 3 is a plain value
                                                            ' rather than a group, its text node is
                                                            ' ChildNodes(0). That value then lands in row 179,
                                                            ' and the reads for rows 180 and 181 fail and are
                                                            ' skipped.
                                                            sprBalanceSheet_Sheet1.Cells(179, lngColumn).Value = Val(PartABSASSETS.ChildNodes(e).ChildNodes(3).ChildNodes(0).InnerText)
                                                            sprBalanceSheet_Sheet1.Cells(180, lngColumn).Value = Val(PartABSASSETS.ChildNodes(e).ChildNodes(3).ChildNodes(1).InnerText)
                                                            sprBalanceSheet_Sheet1.Cells(181, lngColumn).Value = Val(PartABSASSETS.ChildNodes(e).ChildNodes(3).ChildNodes(2).InnerText)
                                                        ' Other current assets and the current assets total
                                                        ' are single leaf values for rows 182 and 183.
                                                        Case "OtherCurrAssets"
                                                            sprBalanceSheet_Sheet1.Cells(182, lngColumn).Value = Val(PartABSASSETS.ChildNodes(e).InnerText)
                                                        Case "TotCurrAssets"
                                                            sprBalanceSheet_Sheet1.Cells(183, lngColumn).Value = Val(PartABSASSETS.ChildNodes(e).InnerText)
                                                    End Select
                                                Next
                                            End If
                                    End Select
                                Next
                            End If
                        Case "TotalAssets"
                            ' Total assets goes to row 184 as given. Like the liabilities total in
                            ' row 91, it is copied rather than derived, and the two are not
                            ' compared here.
                            sprBalanceSheet_Sheet1.Cells(184, lngColumn).Value = Val(PartABSNodes.InnerText)
                    End Select
                End If
            Next
        End If
    End Sub

End Class
