' Reads the PARTA_BS section of the loaded XML document and copies its numbers into one column of
' the balance sheet grid sprBalanceSheet_Sheet1. ImportPARTA_BS finds the section with an XPath
' built from the form's strVar and nsmgr. It walks the top-level groups FundSrc, FundApply and
' NoBooksOfAccBS and their sub-groups by element name, then maps each value inside a sub-group to
' a fixed row by its child position. It depends on form state (XmlDoc, strVar, nsmgr and the grid)
' being ready before it runs, and it only writes cells, never reading them back or totalling them.
' Errors are suppressed, so a short or malformed section leaves the affected cells holding
' whatever they had before.
Partial Public Class frmITR516
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each Case below owns a fixed block of rows in the grid: FundSrc fills rows 2 to 33,
    ''' FundApply fills 36 to 121 and NoBooksOfAccBS fills 124 to 127. Row numbers and child indexes
    ''' are hard-wired pairs, so adding or moving a field in the XML layout means renumbering both
    ''' sides here. Rows that no line names, such as 3, 11, 12 and 14, are never written by this
    ''' method.
    ''' </summary>
    Private Sub ImportPARTA_BS()
        ' Any failure is swallowed and execution resumes at the next statement. For example,
        ' ChildNodes(n) past the end yields Nothing, and reading .InnerText on it then throws. The
        ' failing statement leaves its one cell unchanged while later cells still fill, and the
        ' caller is never told that anything was skipped.
        On Error Resume Next
        Dim i As Integer
        Dim j As Integer
        Dim oNodes As System.Xml.XmlNode
        Dim oItem As System.Xml.XmlNode
        Dim oItem1 As System.Xml.XmlNode
        Dim ocol As Integer
        ' Every assignment below writes into column index 7, so only that column of the grid
        ' changes; this is the single place to change if another column must be filled.
        ocol = 7
        ' The leading "//" searches the whole document and only the first matching element is
        ' used. strVar is prepended to the name, and nsmgr is passed so that a namespace prefix
        ' carried in that name can be resolved.
        oNodes = XmlDoc.SelectSingleNode("//" & strVar & "PARTA_BS", nsmgr)
        ' With no PARTA_BS element the grid is left completely untouched.
        If oNodes Is Nothing Then Exit Sub

        If oNodes.HasChildNodes = True Then
            ' Top-level children are dispatched by name, so their order does not matter. If a
            ' group appears twice, the later one overwrites the same cells.
            For i = 0 To oNodes.ChildNodes.Count - 1
                oItem = oNodes.ChildNodes.Item(i)
                If Not oItem Is Nothing Then
                    ' Removing strVar from the node name lets the Case labels use bare element
                    ' names; Replace strips every occurrence, not only a leading one. A name that
                    ' matches no Case is silently ignored.
                    Select Case oItem.Name.Replace(strVar, "")
                        Case "FundSrc"

                            ' Sub-groups of FundSrc are again chosen by name, but the values
                            ' inside each sub-group are taken strictly by position.
                            If oItem.HasChildNodes = True Then
                                For j = 0 To oItem.ChildNodes.Count - 1
                                    oItem1 = oItem.ChildNodes.Item(j)
                                    If Not oItem1 Is Nothing Then
                                        Select Case oItem1.Name.Replace(strVar, "")
                                            Case "PartnerOrMemberFund"
                                                ' Val keeps the leading numeric part of the text as
                                                ' a Double, and the assignment turns it back into
                                                ' text: "2500" becomes 2500, "12.5x" becomes 12.5
                                                ' and "abc" becomes 0. A non-numeric value therefore
                                                ' shows as 0 rather than failing.
                                                sprBalanceSheet_Sheet1.Cells(2, ocol).Text = Val(oItem1.ChildNodes(0).InnerText)
                                                ' The second child is a nested list whose items land
                                                ' in consecutive rows, so
                                                ' ChildNodes(1).ChildNodes(k) goes to row 4 + k; for
                                                ' example, k = 3 goes to row 7.
                                                sprBalanceSheet_Sheet1.Cells(4, ocol).Text = Val(oItem1.ChildNodes(1).ChildNodes(0).InnerText)
                                                sprBalanceSheet_Sheet1.Cells(5, ocol).Text = Val(oItem1.ChildNodes(1).ChildNodes(1).InnerText)
                                                sprBalanceSheet_Sheet1.Cells(6, ocol).Text = Val(oItem1.ChildNodes(1).ChildNodes(2).InnerText)
                                                sprBalanceSheet_Sheet1.Cells(7, ocol).Text = Val(oItem1.ChildNodes(1).ChildNodes(3).InnerText)
                                                sprBalanceSheet_Sheet1.Cells(8, ocol).Text = Val(oItem1.ChildNodes(1).ChildNodes(4).InnerText)
                                                sprBalanceSheet_Sheet1.Cells(9, ocol).Text = Val(oItem1.ChildNodes(1).ChildNodes(5).InnerText)
                                                ' Positions count every child node, including XML
                                                ' comment nodes. A comment inside this element would
                                                ' shift each later value down by one row.
                                                sprBalanceSheet_Sheet1.Cells(10, ocol).Text = Val(oItem1.ChildNodes(2).InnerText)
                                                Exit Select
                                            Case "LoanFunds"
                                                ' The first child of LoanFunds fills row 13 and rows
                                                ' 15 to 18, with a nested three-item group at 15 to
                                                ' 17. The second child fills row 20 and rows 22 to
                                                ' 26, with a nested four-item group at 22 to 25. The
                                                ' third child goes to row 27.
                                                sprBalanceSheet_Sheet1.Cells(13, ocol).Text = Val(oItem1.ChildNodes(0).ChildNodes(0).InnerText)
                                                sprBalanceSheet_Sheet1.Cells(15, ocol).Text = Val(oItem1.ChildNodes(0).ChildNodes(1).ChildNodes(0).InnerText)
                                                sprBalanceSheet_Sheet1.Cells(16, ocol).Text = Val(oItem1.ChildNodes(0).ChildNodes(1).ChildNodes(1).InnerText)
                                                sprBalanceSheet_Sheet1.Cells(17, ocol).Text = Val(oItem1.ChildNodes(0).ChildNodes(1).ChildNodes(2).InnerText)
                                                sprBalanceSheet_Sheet1.Cells(18, ocol).Text = Val(oItem1.ChildNodes(0).ChildNodes(2).InnerText)
                                                sprBalanceSheet_Sheet1.Cells(20, ocol).Text = Val(oItem1.ChildNodes(1).ChildNodes(0).InnerText)
                                                sprBalanceSheet_Sheet1.Cells(22, ocol).Text = Val(oItem1.ChildNodes(1).ChildNodes(1).ChildNodes(0).InnerText)
                                                sprBalanceSheet_Sheet1.Cells(23, ocol).Text = Val(oItem1.ChildNodes(1).ChildNodes(1).ChildNodes(1).InnerText)
                                                sprBalanceSheet_Sheet1.Cells(24, ocol).Text = Val(oItem1.ChildNodes(1).ChildNodes(1).ChildNodes(2).InnerText)
                                                sprBalanceSheet_Sheet1.Cells(25, ocol).Text = Val(oItem1.ChildNodes(1).ChildNodes(1).ChildNodes(3).InnerText)
                                                sprBalanceSheet_Sheet1.Cells(26, ocol).Text = Val(oItem1.ChildNodes(1).ChildNodes(2).InnerText)
                                                sprBalanceSheet_Sheet1.Cells(27, ocol).Text = Val(oItem1.ChildNodes(2).InnerText)
                                                Exit Select
                                            Case "DeferredTax"
                                                ' The whole InnerText is read, and InnerText joins
                                                ' the text of all descendants, so this element is
                                                ' expected to be a leaf. Child elements holding 1
                                                ' and 2 would read as "12", which would become 12.
                                                sprBalanceSheet_Sheet1.Cells(28, ocol).Text = Val(oItem1.InnerText)
                                                Exit Select
                                            Case "Advances"
                                                ' Advances supplies exactly three positional values,
                                                ' written to rows 30, 31 and 32.
                                                sprBalanceSheet_Sheet1.Cells(30, ocol).Text = Val(oItem1.ChildNodes(0).InnerText)
                                                sprBalanceSheet_Sheet1.Cells(31, ocol).Text = Val(oItem1.ChildNodes(1).InnerText)
                                                sprBalanceSheet_Sheet1.Cells(32, ocol).Text = Val(oItem1.ChildNodes(2).InnerText)
                                                Exit Select
                                            Case "TotFundSrc"
                                                ' The total is copied from the file as-is and is not
                                                ' checked against the rows above it.
                                                sprBalanceSheet_Sheet1.Cells(33, ocol).Text = Val(oItem1.InnerText)
                                                Exit Select
                                        End Select
                                    End If
                                Next
                            End If
                            ' This leaves the outer Select only after the FundSrc loop has
                            ' finished, and control then moves on to the next top-level child.
                            Exit Select
                        Case "FundApply"
                            If oItem.HasChildNodes = True Then
                                ' FundApply is handled the same way as FundSrc: sub-groups are
                                ' chosen by name and their values are read by position.
                                For j = 0 To oItem.ChildNodes.Count - 1
                                    oItem1 = oItem.ChildNodes.Item(j)
                                    If Not oItem1 Is Nothing Then
                                        Select Case oItem1.Name.Replace(strVar, "")
                                            Case "FixedAsset"
                                                ' FixedAsset's five children map in order to rows 36
                                                ' to 40.
                                                sprBalanceSheet_Sheet1.Cells(36, ocol).Text = Val(oItem1.ChildNodes(0).InnerText)
                                                sprBalanceSheet_Sheet1.Cells(37, ocol).Text = Val(oItem1.ChildNodes(1).InnerText)
                                                sprBalanceSheet_Sheet1.Cells(38, ocol).Text = Val(oItem1.ChildNodes(2).InnerText)
                                                sprBalanceSheet_Sheet1.Cells(39, ocol).Text = Val(oItem1.ChildNodes(3).InnerText)
                                                sprBalanceSheet_Sheet1.Cells(40, ocol).Text = Val(oItem1.ChildNodes(4).InnerText)
                                                Exit Select
                                            Case "Investments"
                                                ' The first child of Investments fills row 43, a
                                                ' three-item group at rows 45 to 47, and single
                                                ' items at rows 48 to 53. The second child fills a
                                                ' nested three-item group at rows 56 to 58 and then
                                                ' its items 1 to 6 at rows 59 to 64. The third child
                                                ' goes to row 65.
                                                sprBalanceSheet_Sheet1.Cells(43, ocol).Text = Val(oItem1.ChildNodes(0).ChildNodes(0).InnerText)
                                                sprBalanceSheet_Sheet1.Cells(45, ocol).Text = Val(oItem1.ChildNodes(0).ChildNodes(1).ChildNodes(0).InnerText)
                                                sprBalanceSheet_Sheet1.Cells(46, ocol).Text = Val(oItem1.ChildNodes(0).ChildNodes(1).ChildNodes(1).InnerText)
                                                sprBalanceSheet_Sheet1.Cells(47, ocol).Text = Val(oItem1.ChildNodes(0).ChildNodes(1).ChildNodes(2).InnerText)
                                                sprBalanceSheet_Sheet1.Cells(48, ocol).Text = Val(oItem1.ChildNodes(0).ChildNodes(2).InnerText)
                                                sprBalanceSheet_Sheet1.Cells(49, ocol).Text = Val(oItem1.ChildNodes(0).ChildNodes(3).InnerText)
                                                sprBalanceSheet_Sheet1.Cells(50, ocol).Text = Val(oItem1.ChildNodes(0).ChildNodes(4).InnerText)
                                                sprBalanceSheet_Sheet1.Cells(51, ocol).Text = Val(oItem1.ChildNodes(0).ChildNodes(5).InnerText)
                                                sprBalanceSheet_Sheet1.Cells(52, ocol).Text = Val(oItem1.ChildNodes(0).ChildNodes(6).InnerText)
                                                sprBalanceSheet_Sheet1.Cells(53, ocol).Text = Val(oItem1.ChildNodes(0).ChildNodes(7).InnerText)
                                                sprBalanceSheet_Sheet1.Cells(56, ocol).Text = Val(oItem1.ChildNodes(1).ChildNodes(0).ChildNodes(0).InnerText)
                                                sprBalanceSheet_Sheet1.Cells(57, ocol).Text = Val(oItem1.ChildNodes(1).ChildNodes(0).ChildNodes(1).InnerText)
                                                sprBalanceSheet_Sheet1.Cells(58, ocol).Text = Val(oItem1.ChildNodes(1).ChildNodes(0).ChildNodes(2).InnerText)
                                                sprBalanceSheet_Sheet1.Cells(59, ocol).Text = Val(oItem1.ChildNodes(1).ChildNodes(1).InnerText)
                                                sprBalanceSheet_Sheet1.Cells(60, ocol).Text = Val(oItem1.ChildNodes(1).ChildNodes(2).InnerText)
                                                sprBalanceSheet_Sheet1.Cells(61, ocol).Text = Val(oItem1.ChildNodes(1).ChildNodes(3).InnerText)
                                                sprBalanceSheet_Sheet1.Cells(62, ocol).Text = Val(oItem1.ChildNodes(1).ChildNodes(4).InnerText)
                                                sprBalanceSheet_Sheet1.Cells(63, ocol).Text = Val(oItem1.ChildNodes(1).ChildNodes(5).InnerText)
                                                sprBalanceSheet_Sheet1.Cells(64, ocol).Text = Val(oItem1.ChildNodes(1).ChildNodes(6).InnerText)
                                                sprBalanceSheet_Sheet1.Cells(65, ocol).Text = Val(oItem1.ChildNodes(2).InnerText)
                                                Exit Select
                                            Case "CurrAssetLoanAdv"
                                                ' CurrAssetLoanAdv is the deepest block. Its first
                                                ' child holds an eight-item list (rows 69 to 76), a
                                                ' three-item list (rows 78 to 80), a four-item group
                                                ' (rows 82 to 85) and two single values (rows 86 and
                                                ' 87). Its second child fills rows 89 to 92 plus a
                                                ' nested pair at rows 94 and 95. The third child
                                                ' goes to row 96.
                                                sprBalanceSheet_Sheet1.Cells(69, ocol).Text = Val(oItem1.ChildNodes(0).ChildNodes(0).ChildNodes(0).InnerText)
                                                sprBalanceSheet_Sheet1.Cells(70, ocol).Text = Val(oItem1.ChildNodes(0).ChildNodes(0).ChildNodes(1).InnerText)
                                                sprBalanceSheet_Sheet1.Cells(71, ocol).Text = Val(oItem1.ChildNodes(0).ChildNodes(0).ChildNodes(2).InnerText)
                                                sprBalanceSheet_Sheet1.Cells(72, ocol).Text = Val(oItem1.ChildNodes(0).ChildNodes(0).ChildNodes(3).InnerText)
                                                sprBalanceSheet_Sheet1.Cells(73, ocol).Text = Val(oItem1.ChildNodes(0).ChildNodes(0).ChildNodes(4).InnerText)
                                                sprBalanceSheet_Sheet1.Cells(74, ocol).Text = Val(oItem1.ChildNodes(0).ChildNodes(0).ChildNodes(5).InnerText)
                                                sprBalanceSheet_Sheet1.Cells(75, ocol).Text = Val(oItem1.ChildNodes(0).ChildNodes(0).ChildNodes(6).InnerText)
                                                sprBalanceSheet_Sheet1.Cells(76, ocol).Text = Val(oItem1.ChildNodes(0).ChildNodes(0).ChildNodes(7).InnerText)
                                                sprBalanceSheet_Sheet1.Cells(78, ocol).Text = Val(oItem1.ChildNodes(0).ChildNodes(1).ChildNodes(0).InnerText)
                                                sprBalanceSheet_Sheet1.Cells(79, ocol).Text = Val(oItem1.ChildNodes(0).ChildNodes(1).ChildNodes(1).InnerText)
                                                sprBalanceSheet_Sheet1.Cells(80, ocol).Text = Val(oItem1.ChildNodes(0).ChildNodes(1).ChildNodes(2).InnerText)
                                                sprBalanceSheet_Sheet1.Cells(82, ocol).Text = Val(oItem1.ChildNodes(0).ChildNodes(2).ChildNodes(1).InnerText)
                                                sprBalanceSheet_Sheet1.Cells(83, ocol).Text = Val(oItem1.ChildNodes(0).ChildNodes(2).ChildNodes(0).InnerText)
                                                sprBalanceSheet_Sheet1.Cells(84, ocol).Text = Val(oItem1.ChildNodes(0).ChildNodes(2).ChildNodes(2).InnerText)
                                                sprBalanceSheet_Sheet1.Cells(85, ocol).Text = Val(oItem1.ChildNodes(0).ChildNodes(2).ChildNodes(3).InnerText)
                                                sprBalanceSheet_Sheet1.Cells(86, ocol).Text = Val(oItem1.ChildNodes(0).ChildNodes(3).InnerText)
                                                sprBalanceSheet_Sheet1.Cells(87, ocol).Text = Val(oItem1.ChildNodes(0).ChildNodes(4).InnerText)
                                                sprBalanceSheet_Sheet1.Cells(89, ocol).Text = Val(oItem1.ChildNodes(1).ChildNodes(0).InnerText)
                                                sprBalanceSheet_Sheet1.Cells(90, ocol).Text = Val(oItem1.ChildNodes(1).ChildNodes(1).InnerText)
                                                sprBalanceSheet_Sheet1.Cells(91, ocol).Text = Val(oItem1.ChildNodes(1).ChildNodes(2).InnerText)
                                                sprBalanceSheet_Sheet1.Cells(92, ocol).Text = Val(oItem1.ChildNodes(1).ChildNodes(3).InnerText)
                                                sprBalanceSheet_Sheet1.Cells(94, ocol).Text = Val(oItem1.ChildNodes(1).ChildNodes(4).ChildNodes(0).InnerText)
                                                sprBalanceSheet_Sheet1.Cells(95, ocol).Text = Val(oItem1.ChildNodes(1).ChildNodes(4).ChildNodes(1).InnerText)
                                                sprBalanceSheet_Sheet1.Cells(96, ocol).Text = Val(oItem1.ChildNodes(2).InnerText)
                                                ' The fourth child nests four levels deep, so
                                                ' ChildNodes(3).ChildNodes(0).ChildNodes(0).ChildNodes(1)
                                                ' lands in row 101. If any level is missing, the
                                                ' chain throws at that point and the resumed
                                                ' statement leaves the cell as it was.
                                                sprBalanceSheet_Sheet1.Cells(100, ocol).Text = Val(oItem1.ChildNodes(3).ChildNodes(0).ChildNodes(0).ChildNodes(0).InnerText)
                                                sprBalanceSheet_Sheet1.Cells(101, ocol).Text = Val(oItem1.ChildNodes(3).ChildNodes(0).ChildNodes(0).ChildNodes(1).InnerText)
                                                sprBalanceSheet_Sheet1.Cells(102, ocol).Text = Val(oItem1.ChildNodes(3).ChildNodes(0).ChildNodes(0).ChildNodes(2).InnerText)
                                                sprBalanceSheet_Sheet1.Cells(103, ocol).Text = Val(oItem1.ChildNodes(3).ChildNodes(0).ChildNodes(1).InnerText)
                                                sprBalanceSheet_Sheet1.Cells(104, ocol).Text = Val(oItem1.ChildNodes(3).ChildNodes(0).ChildNodes(2).InnerText)
                                                sprBalanceSheet_Sheet1.Cells(105, ocol).Text = Val(oItem1.ChildNodes(3).ChildNodes(0).ChildNodes(3).InnerText)
                                                sprBalanceSheet_Sheet1.Cells(106, ocol).Text = Val(oItem1.ChildNodes(3).ChildNodes(0).ChildNodes(4).InnerText)
                                                sprBalanceSheet_Sheet1.Cells(107, ocol).Text = Val(oItem1.ChildNodes(3).ChildNodes(0).ChildNodes(5).InnerText)
                                                sprBalanceSheet_Sheet1.Cells(108, ocol).Text = Val(oItem1.ChildNodes(3).ChildNodes(0).ChildNodes(6).InnerText)
                                                ' The second part of the fourth child gives five
                                                ' values for rows 110 to 114, and its third part
                                                ' goes to row 115.
                                                sprBalanceSheet_Sheet1.Cells(110, ocol).Text = Val(oItem1.ChildNodes(3).ChildNodes(1).ChildNodes(0).InnerText)
                                                sprBalanceSheet_Sheet1.Cells(111, ocol).Text = Val(oItem1.ChildNodes(3).ChildNodes(1).ChildNodes(1).InnerText)
                                                sprBalanceSheet_Sheet1.Cells(112, ocol).Text = Val(oItem1.ChildNodes(3).ChildNodes(1).ChildNodes(2).InnerText)
                                                sprBalanceSheet_Sheet1.Cells(113, ocol).Text = Val(oItem1.ChildNodes(3).ChildNodes(1).ChildNodes(3).InnerText)
                                                sprBalanceSheet_Sheet1.Cells(114, ocol).Text = Val(oItem1.ChildNodes(3).ChildNodes(1).ChildNodes(4).InnerText)
                                                sprBalanceSheet_Sheet1.Cells(115, ocol).Text = Val(oItem1.ChildNodes(3).ChildNodes(2).InnerText)
                                                ' The fifth child of CurrAssetLoanAdv goes to row
                                                ' 116, directly above MiscAdjust's block.
                                                sprBalanceSheet_Sheet1.Cells(116, ocol).Text = Val(oItem1.ChildNodes(4).InnerText)
                                                Exit Select
                                            Case "MiscAdjust"
                                                ' MiscAdjust's four children map in order to rows
                                                ' 117 to 120.
                                                sprBalanceSheet_Sheet1.Cells(117, ocol).Text = Val(oItem1.ChildNodes(0).InnerText)
                                                sprBalanceSheet_Sheet1.Cells(118, ocol).Text = Val(oItem1.ChildNodes(1).InnerText)
                                                sprBalanceSheet_Sheet1.Cells(119, ocol).Text = Val(oItem1.ChildNodes(2).InnerText)
                                                sprBalanceSheet_Sheet1.Cells(120, ocol).Text = Val(oItem1.ChildNodes(3).InnerText)
                                                Exit Select
                                            Case "TotFundApply"
                                                ' As with TotFundSrc, this total is copied verbatim
                                                ' rather than computed from rows 36 to 120.
                                                sprBalanceSheet_Sheet1.Cells(121, ocol).Text = Val(oItem1.InnerText)
                                                Exit Select
                                        End Select
                                    End If
                                Next
                            End If
                            Exit Select

                        Case "NoBooksOfAccBS"
                            ' NoBooksOfAccBS sits directly under PARTA_BS with no sub-group, so
                            ' its values are read from oItem itself; its four children fill rows
                            ' 124 to 127.
                            sprBalanceSheet_Sheet1.Cells(124, ocol).Text = Val(oItem.ChildNodes(0).InnerText)
                            sprBalanceSheet_Sheet1.Cells(125, ocol).Text = Val(oItem.ChildNodes(1).InnerText)
                            sprBalanceSheet_Sheet1.Cells(126, ocol).Text = Val(oItem.ChildNodes(2).InnerText)
                            sprBalanceSheet_Sheet1.Cells(127, ocol).Text = Val(oItem.ChildNodes(3).InnerText)
                            Exit Select

                    End Select
                End If
            Next
        End If
    End Sub
End Class
