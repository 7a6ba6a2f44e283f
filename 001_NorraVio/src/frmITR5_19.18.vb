' Copies balance-sheet figures from a loaded XML return into the balance-sheet spreadsheet grid on
' the form. ImportPARTA_BS finds the first PARTA_BS element in XmlDoc and dispatches on each
' child's name, with the form-level strVar prefix removed. Inside each section it maps nodes to
' grid rows by their position, not by their names. It depends on form-level state: XmlDoc and
' nsmgr must already hold the parsed document and its namespace manager before the call. Each
' figure is written as text into column index 7 of sprBalanceSheet_Sheet1.
Imports System.Drawing.Color
Imports System.Xml

Partial Public Class frmITR5_19
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Every read is an indexed walk such as ChildNodes(1).ChildNodes(0), so the XML's element
    ''' order fixes which cell each value fills. Any extra node in a ChildNodes list shifts every
    ''' later index onto the wrong row, and that includes an XML comment between elements. A child
    ''' whose name matches no Case is ignored. If a name appears twice, the later copy overwrites
    ''' the same cells.
    ''' </summary>
    Private Sub ImportPARTA_BS()
        ' A missing node makes ChildNodes(n) return Nothing, and the .InnerText that follows then
        ' throws. Resume Next skips only that assignment, so the cell keeps its old text and the
        ' import carries on with the next field.
        On Error Resume Next
        ' Every value in this method lands in this one column, and only the row numbers differ
        ' from field to field.
        Dim GBIncr As Integer = 7
        ' The // axis returns the first match anywhere in the document. For the XPath to match,
        ' the prefix held in strVar must resolve through nsmgr.
        Dim XmlNode As XmlNode = XmlDoc.SelectSingleNode("//" & strVar & "PARTA_BS", nsmgr)
        ' With no PARTA_BS element the grid is left exactly as it was. No cell is cleared.
        If XmlNode Is Nothing Then Exit Sub
        Dim ChildNode As XmlNode
        If XmlNode.HasChildNodes Then
            ' Top-level children are visited in document order, and each is handled by the Case
            ' that matches its name.
            For i As Integer = 0 To XmlNode.ChildNodes.Count - 1
                ChildNode = XmlNode.ChildNodes(i)
                If ChildNode Is Nothing Then Continue For
                ' Replace strips every occurrence of strVar from the name, not just a leading one.
                ' This lets prefixed element names compare against the bare names below.
                Select Case ChildNode.Name.Replace(strVar, "")
                    ' Sources of funds fill rows 2 to 33. Rows this method never writes, such as
                    ' 3, 11, 12 and 14, stay untouched.
                    Case "FundSrc"

                        If ChildNode.HasChildNodes Then
                            For j As Integer = 0 To ChildNode.ChildNodes.Count - 1
                                Dim ChildNode1 As XmlNode = ChildNode.ChildNodes(j)
                                If ChildNode1 Is Nothing Then Continue For
                                Select Case ChildNode1.Name.Replace(strVar, "")

                                    Case "PartnerOrMemberFund"
                                        ' Worked mapping: for PartnerOrMemberFund with children
                                        ' [A, B, C], A goes to row 2. B's six children go to rows
                                        ' 4 to 9 in order, and C goes to row 10.
                                        sprBalanceSheet_Sheet1.Cells(2, GBIncr).Text = Val(ChildNode1.ChildNodes(0).InnerText)
                                        sprBalanceSheet_Sheet1.Cells(4, GBIncr).Text = Val(ChildNode1.ChildNodes(1).ChildNodes(0).InnerText)
                                        sprBalanceSheet_Sheet1.Cells(5, GBIncr).Text = Val(ChildNode1.ChildNodes(1).ChildNodes(1).InnerText)
                                        sprBalanceSheet_Sheet1.Cells(6, GBIncr).Text = Val(ChildNode1.ChildNodes(1).ChildNodes(2).InnerText)
                                        sprBalanceSheet_Sheet1.Cells(7, GBIncr).Text = Val(ChildNode1.ChildNodes(1).ChildNodes(3).InnerText)
                                        sprBalanceSheet_Sheet1.Cells(8, GBIncr).Text = Val(ChildNode1.ChildNodes(1).ChildNodes(4).InnerText)
                                        sprBalanceSheet_Sheet1.Cells(9, GBIncr).Text = Val(ChildNode1.ChildNodes(1).ChildNodes(5).InnerText)
                                        sprBalanceSheet_Sheet1.Cells(10, GBIncr).Text = Val(ChildNode1.ChildNodes(2).InnerText)

                                    ' Two parallel blocks are read here. The first child fills
                                    ' rows 13 and 15 to 18, and the second fills rows 20 and 22 to
                                    ' 26. The third child, read directly, fills row 27.
                                    Case "LoanFunds"
                                        sprBalanceSheet_Sheet1.Cells(13, GBIncr).Text = Val(ChildNode1.ChildNodes(0).ChildNodes(0).InnerText)
                                        sprBalanceSheet_Sheet1.Cells(15, GBIncr).Text = Val(ChildNode1.ChildNodes(0).ChildNodes(1).ChildNodes(0).InnerText)
                                        sprBalanceSheet_Sheet1.Cells(16, GBIncr).Text = Val(ChildNode1.ChildNodes(0).ChildNodes(1).ChildNodes(1).InnerText)
                                        sprBalanceSheet_Sheet1.Cells(17, GBIncr).Text = Val(ChildNode1.ChildNodes(0).ChildNodes(1).ChildNodes(2).InnerText)
                                        sprBalanceSheet_Sheet1.Cells(18, GBIncr).Text = Val(ChildNode1.ChildNodes(0).ChildNodes(2).InnerText)

                                        sprBalanceSheet_Sheet1.Cells(20, GBIncr).Text = Val(ChildNode1.ChildNodes(1).ChildNodes(0).InnerText)
                                        sprBalanceSheet_Sheet1.Cells(22, GBIncr).Text = Val(ChildNode1.ChildNodes(1).ChildNodes(1).ChildNodes(0).InnerText)
                                        sprBalanceSheet_Sheet1.Cells(23, GBIncr).Text = Val(ChildNode1.ChildNodes(1).ChildNodes(1).ChildNodes(1).InnerText)
                                        sprBalanceSheet_Sheet1.Cells(24, GBIncr).Text = Val(ChildNode1.ChildNodes(1).ChildNodes(1).ChildNodes(2).InnerText)
                                        sprBalanceSheet_Sheet1.Cells(25, GBIncr).Text = Val(ChildNode1.ChildNodes(1).ChildNodes(1).ChildNodes(3).InnerText)
                                        sprBalanceSheet_Sheet1.Cells(26, GBIncr).Text = Val(ChildNode1.ChildNodes(1).ChildNodes(2).InnerText)
                                        sprBalanceSheet_Sheet1.Cells(27, GBIncr).Text = Val(ChildNode1.ChildNodes(2).InnerText)

                                    ' InnerText joins the text of all descendants. If this element
                                    ' had child elements, Val would parse the joined string and
                                    ' keep only its leading number.
                                    Case "DeferredTax"
                                        sprBalanceSheet_Sheet1.Cells(28, GBIncr).Text = Val(ChildNode1.InnerText)

                                    ' Its three direct children fill rows 30 to 32 in order.
                                    Case "Advances"
                                        sprBalanceSheet_Sheet1.Cells(30, GBIncr).Text = Val(ChildNode1.ChildNodes(0).InnerText)
                                        sprBalanceSheet_Sheet1.Cells(31, GBIncr).Text = Val(ChildNode1.ChildNodes(1).InnerText)
                                        sprBalanceSheet_Sheet1.Cells(32, GBIncr).Text = Val(ChildNode1.ChildNodes(2).InnerText)

                                    ' The total is copied as supplied. Nothing here adds up rows 2
                                    ' to 32 or checks them against it.
                                    Case "TotFundSrc"
                                        sprBalanceSheet_Sheet1.Cells(33, GBIncr).Text = Val(ChildNode1.InnerText)
                                End Select
                            Next
                        End If

                    ' Application of funds fills rows 36 to 121. It follows the same positional
                    ' rules as FundSrc, using a separate ChildNode1 for each child.
                    Case "FundApply"
                        If ChildNode.HasChildNodes Then
                            For j As Integer = 0 To ChildNode.ChildNodes.Count - 1
                                Dim ChildNode1 As XmlNode = ChildNode.ChildNodes(j)
                                If ChildNode1 Is Nothing Then Continue For
                                Select Case ChildNode1.Name.Replace(strVar, "")

                                    ' Five direct children map one-to-one onto rows 36 to 40.
                                    Case "FixedAsset"
                                        sprBalanceSheet_Sheet1.Cells(36, GBIncr).Text = Val(ChildNode1.ChildNodes(0).InnerText)
                                        sprBalanceSheet_Sheet1.Cells(37, GBIncr).Text = Val(ChildNode1.ChildNodes(1).InnerText)
                                        sprBalanceSheet_Sheet1.Cells(38, GBIncr).Text = Val(ChildNode1.ChildNodes(2).InnerText)
                                        sprBalanceSheet_Sheet1.Cells(39, GBIncr).Text = Val(ChildNode1.ChildNodes(3).InnerText)
                                        sprBalanceSheet_Sheet1.Cells(40, GBIncr).Text = Val(ChildNode1.ChildNodes(4).InnerText)

                                    ' Row 44 and rows 54 and 55 are skipped. The first child's
                                    ' eight leaves fill rows 45 to 53, and the second child's fill
                                    ' rows 56 to 64.
                                    Case "Investments"
                                        sprBalanceSheet_Sheet1.Cells(43, GBIncr).Text = Val(ChildNode1.ChildNodes(0).ChildNodes(0).InnerText)

                                        sprBalanceSheet_Sheet1.Cells(45, GBIncr).Text = Val(ChildNode1.ChildNodes(0).ChildNodes(1).ChildNodes(0).InnerText)
                                        sprBalanceSheet_Sheet1.Cells(46, GBIncr).Text = Val(ChildNode1.ChildNodes(0).ChildNodes(1).ChildNodes(1).InnerText)
                                        sprBalanceSheet_Sheet1.Cells(47, GBIncr).Text = Val(ChildNode1.ChildNodes(0).ChildNodes(1).ChildNodes(2).InnerText)
                                        sprBalanceSheet_Sheet1.Cells(48, GBIncr).Text = Val(ChildNode1.ChildNodes(0).ChildNodes(2).InnerText)
                                        sprBalanceSheet_Sheet1.Cells(49, GBIncr).Text = Val(ChildNode1.ChildNodes(0).ChildNodes(3).InnerText)
                                        sprBalanceSheet_Sheet1.Cells(50, GBIncr).Text = Val(ChildNode1.ChildNodes(0).ChildNodes(4).InnerText)
                                        sprBalanceSheet_Sheet1.Cells(51, GBIncr).Text = Val(ChildNode1.ChildNodes(0).ChildNodes(5).InnerText)
                                        sprBalanceSheet_Sheet1.Cells(52, GBIncr).Text = Val(ChildNode1.ChildNodes(0).ChildNodes(6).InnerText)
                                        sprBalanceSheet_Sheet1.Cells(53, GBIncr).Text = Val(ChildNode1.ChildNodes(0).ChildNodes(7).InnerText)

                                        ' This reaches one level deeper, to the first child of the
                                        ' second child, for rows 56 to 58. The remaining siblings
                                        ' of that first child then fill rows 59 to 64.
                                        sprBalanceSheet_Sheet1.Cells(56, GBIncr).Text = Val(ChildNode1.ChildNodes(1).ChildNodes(0).ChildNodes(0).InnerText)
                                        sprBalanceSheet_Sheet1.Cells(57, GBIncr).Text = Val(ChildNode1.ChildNodes(1).ChildNodes(0).ChildNodes(1).InnerText)
                                        sprBalanceSheet_Sheet1.Cells(58, GBIncr).Text = Val(ChildNode1.ChildNodes(1).ChildNodes(0).ChildNodes(2).InnerText)

                                        sprBalanceSheet_Sheet1.Cells(59, GBIncr).Text = Val(ChildNode1.ChildNodes(1).ChildNodes(1).InnerText)
                                        sprBalanceSheet_Sheet1.Cells(60, GBIncr).Text = Val(ChildNode1.ChildNodes(1).ChildNodes(2).InnerText)
                                        sprBalanceSheet_Sheet1.Cells(61, GBIncr).Text = Val(ChildNode1.ChildNodes(1).ChildNodes(3).InnerText)
                                        sprBalanceSheet_Sheet1.Cells(62, GBIncr).Text = Val(ChildNode1.ChildNodes(1).ChildNodes(4).InnerText)
                                        sprBalanceSheet_Sheet1.Cells(63, GBIncr).Text = Val(ChildNode1.ChildNodes(1).ChildNodes(5).InnerText)
                                        sprBalanceSheet_Sheet1.Cells(64, GBIncr).Text = Val(ChildNode1.ChildNodes(1).ChildNodes(6).InnerText)

                                        ' The third direct child of Investments is read as a
                                        ' single value into row 65.
                                        sprBalanceSheet_Sheet1.Cells(65, GBIncr).Text = Val(ChildNode1.ChildNodes(2).InnerText)

                                    ' This is the deepest section, spanning rows 69 to 116. Its
                                    ' first child holds three nested groups plus two single
                                    ' values, and its fourth child nests one level further again.
                                    Case "CurrAssetLoanAdv"
                                        sprBalanceSheet_Sheet1.Cells(69, GBIncr).Text = Val(ChildNode1.ChildNodes(0).ChildNodes(0).ChildNodes(0).InnerText)
                                        sprBalanceSheet_Sheet1.Cells(70, GBIncr).Text = Val(ChildNode1.ChildNodes(0).ChildNodes(0).ChildNodes(1).InnerText)
                                        sprBalanceSheet_Sheet1.Cells(71, GBIncr).Text = Val(ChildNode1.ChildNodes(0).ChildNodes(0).ChildNodes(2).InnerText)
                                        sprBalanceSheet_Sheet1.Cells(72, GBIncr).Text = Val(ChildNode1.ChildNodes(0).ChildNodes(0).ChildNodes(3).InnerText)
                                        sprBalanceSheet_Sheet1.Cells(73, GBIncr).Text = Val(ChildNode1.ChildNodes(0).ChildNodes(0).ChildNodes(4).InnerText)
                                        sprBalanceSheet_Sheet1.Cells(74, GBIncr).Text = Val(ChildNode1.ChildNodes(0).ChildNodes(0).ChildNodes(5).InnerText)
                                        sprBalanceSheet_Sheet1.Cells(75, GBIncr).Text = Val(ChildNode1.ChildNodes(0).ChildNodes(0).ChildNodes(6).InnerText)
                                        sprBalanceSheet_Sheet1.Cells(76, GBIncr).Text = Val(ChildNode1.ChildNodes(0).ChildNodes(0).ChildNodes(7).InnerText)

                                        ' Path ChildNodes(0).ChildNodes(1) feeds rows 78 to 80, so
                                        ' row 77 is never written.
                                        sprBalanceSheet_Sheet1.Cells(78, GBIncr).Text = Val(ChildNode1.ChildNodes(0).ChildNodes(1).ChildNodes(0).InnerText)
                                        sprBalanceSheet_Sheet1.Cells(79, GBIncr).Text = Val(ChildNode1.ChildNodes(0).ChildNodes(1).ChildNodes(1).InnerText)
                                        sprBalanceSheet_Sheet1.Cells(80, GBIncr).Text = Val(ChildNode1.ChildNodes(0).ChildNodes(1).ChildNodes(2).InnerText)

                                        sprBalanceSheet_Sheet1.Cells(82, GBIncr).Text = Val(ChildNode1.ChildNodes(0).ChildNodes(2).ChildNodes(0).InnerText)
                                        sprBalanceSheet_Sheet1.Cells(83, GBIncr).Text = Val(ChildNode1.ChildNodes(0).ChildNodes(2).ChildNodes(1).InnerText)
                                        sprBalanceSheet_Sheet1.Cells(84, GBIncr).Text = Val(ChildNode1.ChildNodes(0).ChildNodes(2).ChildNodes(2).InnerText)
                                        sprBalanceSheet_Sheet1.Cells(85, GBIncr).Text = Val(ChildNode1.ChildNodes(0).ChildNodes(2).ChildNodes(3).InnerText)

                                        sprBalanceSheet_Sheet1.Cells(86, GBIncr).Text = Val(ChildNode1.ChildNodes(0).ChildNodes(3).InnerText)
                                        sprBalanceSheet_Sheet1.Cells(87, GBIncr).Text = Val(ChildNode1.ChildNodes(0).ChildNodes(4).InnerText)

                                        ' The second child's first four leaves fill rows 89 to 92.
                                        ' Its fifth child is itself a group, read on the next
                                        ' lines.
                                        sprBalanceSheet_Sheet1.Cells(89, GBIncr).Text = Val(ChildNode1.ChildNodes(1).ChildNodes(0).InnerText)
                                        sprBalanceSheet_Sheet1.Cells(90, GBIncr).Text = Val(ChildNode1.ChildNodes(1).ChildNodes(1).InnerText)
                                        sprBalanceSheet_Sheet1.Cells(91, GBIncr).Text = Val(ChildNode1.ChildNodes(1).ChildNodes(2).InnerText)
                                        sprBalanceSheet_Sheet1.Cells(92, GBIncr).Text = Val(ChildNode1.ChildNodes(1).ChildNodes(3).InnerText)

                                        sprBalanceSheet_Sheet1.Cells(94, GBIncr).Text = Val(ChildNode1.ChildNodes(1).ChildNodes(4).ChildNodes(0).InnerText)
                                        sprBalanceSheet_Sheet1.Cells(95, GBIncr).Text = Val(ChildNode1.ChildNodes(1).ChildNodes(4).ChildNodes(1).InnerText)

                                        sprBalanceSheet_Sheet1.Cells(96, GBIncr).Text = Val(ChildNode1.ChildNodes(2).InnerText)

                                        ' Worked path: the fourth child, then its first child,
                                        ' then that node's first child, then the first leaf
                                        ' inside, lands in row 100. Moving up one level, leaves 1
                                        ' to 6 of that first child fill rows 103 to 108.
                                        sprBalanceSheet_Sheet1.Cells(100, GBIncr).Text = Val(ChildNode1.ChildNodes(3).ChildNodes(0).ChildNodes(0).ChildNodes(0).InnerText)
                                        sprBalanceSheet_Sheet1.Cells(101, GBIncr).Text = Val(ChildNode1.ChildNodes(3).ChildNodes(0).ChildNodes(0).ChildNodes(1).InnerText)
                                        sprBalanceSheet_Sheet1.Cells(102, GBIncr).Text = Val(ChildNode1.ChildNodes(3).ChildNodes(0).ChildNodes(0).ChildNodes(2).InnerText)
                                        sprBalanceSheet_Sheet1.Cells(103, GBIncr).Text = Val(ChildNode1.ChildNodes(3).ChildNodes(0).ChildNodes(1).InnerText)
                                        sprBalanceSheet_Sheet1.Cells(104, GBIncr).Text = Val(ChildNode1.ChildNodes(3).ChildNodes(0).ChildNodes(2).InnerText)
                                        sprBalanceSheet_Sheet1.Cells(105, GBIncr).Text = Val(ChildNode1.ChildNodes(3).ChildNodes(0).ChildNodes(3).InnerText)
                                        sprBalanceSheet_Sheet1.Cells(106, GBIncr).Text = Val(ChildNode1.ChildNodes(3).ChildNodes(0).ChildNodes(4).InnerText)
                                        sprBalanceSheet_Sheet1.Cells(107, GBIncr).Text = Val(ChildNode1.ChildNodes(3).ChildNodes(0).ChildNodes(5).InnerText)
                                        sprBalanceSheet_Sheet1.Cells(108, GBIncr).Text = Val(ChildNode1.ChildNodes(3).ChildNodes(0).ChildNodes(6).InnerText)

                                        sprBalanceSheet_Sheet1.Cells(110, GBIncr).Text = Val(ChildNode1.ChildNodes(3).ChildNodes(1).ChildNodes(0).InnerText)
                                        ' Row 111 is skipped. The second to fourth leaves fill
                                        ' rows 112 to 114, which puts a one-row gap after row 110.
                                        sprBalanceSheet_Sheet1.Cells(112, GBIncr).Text = Val(ChildNode1.ChildNodes(3).ChildNodes(1).ChildNodes(1).InnerText)
                                        sprBalanceSheet_Sheet1.Cells(113, GBIncr).Text = Val(ChildNode1.ChildNodes(3).ChildNodes(1).ChildNodes(2).InnerText)
                                        sprBalanceSheet_Sheet1.Cells(114, GBIncr).Text = Val(ChildNode1.ChildNodes(3).ChildNodes(1).ChildNodes(3).InnerText)

                                        sprBalanceSheet_Sheet1.Cells(115, GBIncr).Text = Val(ChildNode1.ChildNodes(3).ChildNodes(2).InnerText)
                                        ' The fifth direct child of CurrAssetLoanAdv fills row
                                        ' 116, just before MiscAdjust starts at row 117.
                                        sprBalanceSheet_Sheet1.Cells(116, GBIncr).Text = Val(ChildNode1.ChildNodes(4).InnerText)

                                    ' Four direct children fill rows 117 to 120 in order.
                                    Case "MiscAdjust"
                                        sprBalanceSheet_Sheet1.Cells(117, GBIncr).Text = Val(ChildNode1.ChildNodes(0).InnerText)
                                        sprBalanceSheet_Sheet1.Cells(118, GBIncr).Text = Val(ChildNode1.ChildNodes(1).InnerText)
                                        sprBalanceSheet_Sheet1.Cells(119, GBIncr).Text = Val(ChildNode1.ChildNodes(2).InnerText)
                                        sprBalanceSheet_Sheet1.Cells(120, GBIncr).Text = Val(ChildNode1.ChildNodes(3).InnerText)

                                    ' As with TotFundSrc, the total is taken from the XML and not
                                    ' recomputed from the rows above.
                                    Case "TotFundApply"
                                        sprBalanceSheet_Sheet1.Cells(121, GBIncr).Text = Val(ChildNode1.InnerText)
                                End Select
                            Next
                        End If

                    ' This section sits directly under PARTA_BS, so its values are read from
                    ' ChildNode itself rather than from a nested ChildNode1. Its four children
                    ' fill rows 124 to 127.
                    Case "NoBooksOfAccBS"
                        sprBalanceSheet_Sheet1.Cells(124, GBIncr).Text = Val(ChildNode.ChildNodes(0).InnerText)
                        sprBalanceSheet_Sheet1.Cells(125, GBIncr).Text = Val(ChildNode.ChildNodes(1).InnerText)
                        sprBalanceSheet_Sheet1.Cells(126, GBIncr).Text = Val(ChildNode.ChildNodes(2).InnerText)
                        sprBalanceSheet_Sheet1.Cells(127, GBIncr).Text = Val(ChildNode.ChildNodes(3).InnerText)
                End Select
            Next
        End If
    End Sub


End Class
