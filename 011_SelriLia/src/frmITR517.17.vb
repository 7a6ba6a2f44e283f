' Reads the balance-sheet section of an already loaded XML document and copies each figure into
' column 7 of the balance-sheet grid, sprBalanceSheet_Sheet1. It uses the form's shared XmlDoc,
' strVar and nsmgr fields, so the document and namespace manager must be loaded before
' ImportPARTA_BS runs. The routine finds the PARTA_BS element and walks its child groups, choosing
' a branch by element name with the strVar text removed. Inside each group it reads values by
' child position rather than by name. Every value passes through Val before it becomes cell text,
' and errors are suppressed, so a short or malformed section fills only the cells it can reach.
Partial Public Class frmITR517
    Inherits System.Windows.Forms.Form

#Region "Variable Declaration"

    ''' <summary>
    ''' Writes sources of funds to rows 2–33, application of funds to rows 36–121, and the no-books
    ''' figures to rows 124–127, all in column FormNo. It only assigns cells and never clears them,
    ''' so rows it does not map, or does not reach, keep their earlier content.
    ''' </summary>
    Private Sub ImportPARTA_BS()
        ' Under Resume Next, a statement that throws is skipped and the next one runs. Reading
        ' InnerText from a missing child is one such case, because the XmlNodeList indexer yields
        ' Nothing past the end. That cell keeps its old text and the import moves on to the next
        ' assignment.
        On Error Resume Next
        ' Every write in the routine uses this one column index, so changing it moves the whole
        ' import to another grid column.
        Dim FormNo As Integer = 7
        Dim oNodes, oNodes1, oNodes2 As Xml.XmlNode
        ' The "//" path searches the whole document and takes only the first match. strVar is put
        ' in front so the name carries the same prefix the document's elements use, resolved
        ' through nsmgr. If XmlDoc or nsmgr is not ready, this statement fails under Resume Next
        ' and oNodes stays Nothing.
        oNodes = XmlDoc.SelectSingleNode("//" & strVar & "PARTA_BS", nsmgr)

        ' With no PARTA_BS element the routine writes nothing, and the grid keeps whatever it
        ' already held.
        If oNodes Is Nothing Then Exit Sub

        If oNodes.HasChildNodes Then
            ' Children are visited in document order. If a group such as FundSrc appears twice,
            ' the later copy overwrites the same cells.
            For i As Integer = 0 To oNodes.ChildNodes.Count - 1
                oNodes1 = oNodes.ChildNodes(i)
                If Not oNodes1 Is Nothing Then
                    ' The strVar text is removed from each name so the cases compare bare element
                    ' names. Children with any other name fall through and are ignored.
                    Select Case oNodes1.Name.Replace(strVar, "")

                        Case "FundSrc"
                            If oNodes1.HasChildNodes Then
                                For j As Integer = 0 To oNodes1.ChildNodes.Count - 1
                                    oNodes2 = oNodes1.ChildNodes(j)
                                    If Not oNodes2 Is Nothing Then
                                        ' Each sub-group of FundSrc has its own fixed row block.
                                        ' Sub-groups can arrive in any order because they are
                                        ' matched by name.
                                        Select Case oNodes2.Name.Replace(strVar, "")
                                            Case "PartnerOrMemberFund"
                                                ' From here on values are taken by position. For
                                                ' example, ChildNodes(1).ChildNodes(0) is the first
                                                ' child of the second child, so a missing or
                                                ' reordered element puts a value in the wrong row.
                                                ' Val parses leading numeric text. "1500.50" becomes
                                                ' 1500.5 and is stored as the text "1500.5". "2,500"
                                                ' gives 2 because the comma stops the parse. Empty
                                                ' or non-numeric text gives 0.
                                                sprBalanceSheet_Sheet1.Cells(2, FormNo).Text = Val(oNodes2.ChildNodes(0).InnerText)
                                                ' Rows 4–9 take the six children of the second child
                                                ' in order. Row 3 is never written by this routine.
                                                sprBalanceSheet_Sheet1.Cells(4, FormNo).Text = Val(oNodes2.ChildNodes(1).ChildNodes(0).InnerText)
                                                sprBalanceSheet_Sheet1.Cells(5, FormNo).Text = Val(oNodes2.ChildNodes(1).ChildNodes(1).InnerText)
                                                sprBalanceSheet_Sheet1.Cells(6, FormNo).Text = Val(oNodes2.ChildNodes(1).ChildNodes(2).InnerText)
                                                sprBalanceSheet_Sheet1.Cells(7, FormNo).Text = Val(oNodes2.ChildNodes(1).ChildNodes(3).InnerText)
                                                sprBalanceSheet_Sheet1.Cells(8, FormNo).Text = Val(oNodes2.ChildNodes(1).ChildNodes(4).InnerText)
                                                sprBalanceSheet_Sheet1.Cells(9, FormNo).Text = Val(oNodes2.ChildNodes(1).ChildNodes(5).InnerText)
                                                ' The third child goes to row 10. Rows 11 and 12 are
                                                ' left untouched.
                                                sprBalanceSheet_Sheet1.Cells(10, FormNo).Text = Val(oNodes2.ChildNodes(2).InnerText)
                                            Case "LoanFunds"
                                                ' The first two children share one shape: a value, a
                                                ' three-item group and a value. The first fills rows
                                                ' 13, 15–17 and 18; the second fills rows 20, 22–25
                                                ' and 26. The third child goes to row 27. Rows 14,
                                                ' 19 and 21 are not written.
                                                sprBalanceSheet_Sheet1.Cells(13, FormNo).Text = Val(oNodes2.ChildNodes(0).ChildNodes(0).InnerText)
                                                sprBalanceSheet_Sheet1.Cells(15, FormNo).Text = Val(oNodes2.ChildNodes(0).ChildNodes(1).ChildNodes(0).InnerText)
                                                sprBalanceSheet_Sheet1.Cells(16, FormNo).Text = Val(oNodes2.ChildNodes(0).ChildNodes(1).ChildNodes(1).InnerText)
                                                sprBalanceSheet_Sheet1.Cells(17, FormNo).Text = Val(oNodes2.ChildNodes(0).ChildNodes(1).ChildNodes(2).InnerText)
                                                sprBalanceSheet_Sheet1.Cells(18, FormNo).Text = Val(oNodes2.ChildNodes(0).ChildNodes(2).InnerText)
                                                sprBalanceSheet_Sheet1.Cells(20, FormNo).Text = Val(oNodes2.ChildNodes(1).ChildNodes(0).InnerText)
                                                ' The second child's inner group has four items,
                                                ' rows 22–25, one more than the first child's
                                                ' three-item group.
                                                sprBalanceSheet_Sheet1.Cells(22, FormNo).Text = Val(oNodes2.ChildNodes(1).ChildNodes(1).ChildNodes(0).InnerText)
                                                sprBalanceSheet_Sheet1.Cells(23, FormNo).Text = Val(oNodes2.ChildNodes(1).ChildNodes(1).ChildNodes(1).InnerText)
                                                sprBalanceSheet_Sheet1.Cells(24, FormNo).Text = Val(oNodes2.ChildNodes(1).ChildNodes(1).ChildNodes(2).InnerText)
                                                sprBalanceSheet_Sheet1.Cells(25, FormNo).Text = Val(oNodes2.ChildNodes(1).ChildNodes(1).ChildNodes(3).InnerText)
                                                sprBalanceSheet_Sheet1.Cells(26, FormNo).Text = Val(oNodes2.ChildNodes(1).ChildNodes(2).InnerText)
                                                sprBalanceSheet_Sheet1.Cells(27, FormNo).Text = Val(oNodes2.ChildNodes(2).InnerText)
                                            Case "DeferredTax"
                                                ' This reads InnerText of the element itself. If it
                                                ' had child elements, their text would be joined
                                                ' first, and Val would keep only the leading number.
                                                sprBalanceSheet_Sheet1.Cells(28, FormNo).Text = Val(oNodes2.InnerText)
                                            Case "Advances"
                                                ' The three children go to rows 30–32, and row 29 is
                                                ' skipped.
                                                sprBalanceSheet_Sheet1.Cells(30, FormNo).Text = Val(oNodes2.ChildNodes(0).InnerText)
                                                sprBalanceSheet_Sheet1.Cells(31, FormNo).Text = Val(oNodes2.ChildNodes(1).InnerText)
                                                sprBalanceSheet_Sheet1.Cells(32, FormNo).Text = Val(oNodes2.ChildNodes(2).InnerText)
                                            Case "TotFundSrc"
                                                ' The total is copied from the file, not computed
                                                ' from the rows above, so a total that doesn't match
                                                ' its parts is shown as given.
                                                sprBalanceSheet_Sheet1.Cells(33, FormNo).Text = Val(oNodes2.InnerText)
                                        End Select
                                    End If
                                Next
                            End If
                        Case "FundApply"
                            If oNodes1.HasChildNodes Then
                                For j As Integer = 0 To oNodes1.ChildNodes.Count - 1
                                    oNodes2 = oNodes1.ChildNodes(j)
                                    If Not oNodes2 Is Nothing Then
                                        ' The application-of-funds sub-groups are matched by name,
                                        ' like those under FundSrc, and each writes its own fixed
                                        ' rows.
                                        Select Case oNodes2.Name.Replace(strVar, "")
                                            Case "FixedAsset"
                                                ' The five children map in order to rows 36–40.
                                                sprBalanceSheet_Sheet1.Cells(36, FormNo).Text = Val(oNodes2.ChildNodes(0).InnerText)
                                                sprBalanceSheet_Sheet1.Cells(37, FormNo).Text = Val(oNodes2.ChildNodes(1).InnerText)
                                                sprBalanceSheet_Sheet1.Cells(38, FormNo).Text = Val(oNodes2.ChildNodes(2).InnerText)
                                                sprBalanceSheet_Sheet1.Cells(39, FormNo).Text = Val(oNodes2.ChildNodes(3).InnerText)
                                                sprBalanceSheet_Sheet1.Cells(40, FormNo).Text = Val(oNodes2.ChildNodes(4).InnerText)
                                            Case "Investments"
                                                ' The first child has eight children. Its second
                                                ' child is itself a three-item group, so the layout
                                                ' is row 43, rows 45–47, then rows 48–53 from
                                                ' children 2 through 7. Rows 44, 54 and 55 are not
                                                ' written.
                                                sprBalanceSheet_Sheet1.Cells(43, FormNo).Text = Val(oNodes2.ChildNodes(0).ChildNodes(0).InnerText)
                                                sprBalanceSheet_Sheet1.Cells(45, FormNo).Text = Val(oNodes2.ChildNodes(0).ChildNodes(1).ChildNodes(0).InnerText)
                                                sprBalanceSheet_Sheet1.Cells(46, FormNo).Text = Val(oNodes2.ChildNodes(0).ChildNodes(1).ChildNodes(1).InnerText)
                                                sprBalanceSheet_Sheet1.Cells(47, FormNo).Text = Val(oNodes2.ChildNodes(0).ChildNodes(1).ChildNodes(2).InnerText)
                                                sprBalanceSheet_Sheet1.Cells(48, FormNo).Text = Val(oNodes2.ChildNodes(0).ChildNodes(2).InnerText)
                                                sprBalanceSheet_Sheet1.Cells(49, FormNo).Text = Val(oNodes2.ChildNodes(0).ChildNodes(3).InnerText)
                                                sprBalanceSheet_Sheet1.Cells(50, FormNo).Text = Val(oNodes2.ChildNodes(0).ChildNodes(4).InnerText)
                                                sprBalanceSheet_Sheet1.Cells(51, FormNo).Text = Val(oNodes2.ChildNodes(0).ChildNodes(5).InnerText)
                                                sprBalanceSheet_Sheet1.Cells(52, FormNo).Text = Val(oNodes2.ChildNodes(0).ChildNodes(6).InnerText)
                                                sprBalanceSheet_Sheet1.Cells(53, FormNo).Text = Val(oNodes2.ChildNodes(0).ChildNodes(7).InnerText)
                                                ' The second child starts with a three-item group in
                                                ' rows 56–58, followed by six single values in rows
                                                ' 59–64. Its third child fills row 65.
                                                sprBalanceSheet_Sheet1.Cells(56, FormNo).Text = Val(oNodes2.ChildNodes(1).ChildNodes(0).ChildNodes(0).InnerText)
                                                sprBalanceSheet_Sheet1.Cells(57, FormNo).Text = Val(oNodes2.ChildNodes(1).ChildNodes(0).ChildNodes(1).InnerText)
                                                sprBalanceSheet_Sheet1.Cells(58, FormNo).Text = Val(oNodes2.ChildNodes(1).ChildNodes(0).ChildNodes(2).InnerText)
                                                sprBalanceSheet_Sheet1.Cells(59, FormNo).Text = Val(oNodes2.ChildNodes(1).ChildNodes(1).InnerText)
                                                sprBalanceSheet_Sheet1.Cells(60, FormNo).Text = Val(oNodes2.ChildNodes(1).ChildNodes(2).InnerText)
                                                sprBalanceSheet_Sheet1.Cells(61, FormNo).Text = Val(oNodes2.ChildNodes(1).ChildNodes(3).InnerText)
                                                sprBalanceSheet_Sheet1.Cells(62, FormNo).Text = Val(oNodes2.ChildNodes(1).ChildNodes(4).InnerText)
                                                sprBalanceSheet_Sheet1.Cells(63, FormNo).Text = Val(oNodes2.ChildNodes(1).ChildNodes(5).InnerText)
                                                sprBalanceSheet_Sheet1.Cells(64, FormNo).Text = Val(oNodes2.ChildNodes(1).ChildNodes(6).InnerText)
                                                sprBalanceSheet_Sheet1.Cells(65, FormNo).Text = Val(oNodes2.ChildNodes(2).InnerText)
                                            Case "CurrAssetLoanAdv"
                                                ' The first child here holds five parts. They are an
                                                ' eight-item group for rows 69–76, a three-item
                                                ' group for rows 78–80, a four-item group for rows
                                                ' 82–85, and two single values for rows 86 and 87.
                                                sprBalanceSheet_Sheet1.Cells(69, FormNo).Text = Val(oNodes2.ChildNodes(0).ChildNodes(0).ChildNodes(0).InnerText)
                                                sprBalanceSheet_Sheet1.Cells(70, FormNo).Text = Val(oNodes2.ChildNodes(0).ChildNodes(0).ChildNodes(1).InnerText)
                                                sprBalanceSheet_Sheet1.Cells(71, FormNo).Text = Val(oNodes2.ChildNodes(0).ChildNodes(0).ChildNodes(2).InnerText)
                                                sprBalanceSheet_Sheet1.Cells(72, FormNo).Text = Val(oNodes2.ChildNodes(0).ChildNodes(0).ChildNodes(3).InnerText)
                                                sprBalanceSheet_Sheet1.Cells(73, FormNo).Text = Val(oNodes2.ChildNodes(0).ChildNodes(0).ChildNodes(4).InnerText)
                                                sprBalanceSheet_Sheet1.Cells(74, FormNo).Text = Val(oNodes2.ChildNodes(0).ChildNodes(0).ChildNodes(5).InnerText)
                                                sprBalanceSheet_Sheet1.Cells(75, FormNo).Text = Val(oNodes2.ChildNodes(0).ChildNodes(0).ChildNodes(6).InnerText)
                                                sprBalanceSheet_Sheet1.Cells(76, FormNo).Text = Val(oNodes2.ChildNodes(0).ChildNodes(0).ChildNodes(7).InnerText)
                                                sprBalanceSheet_Sheet1.Cells(78, FormNo).Text = Val(oNodes2.ChildNodes(0).ChildNodes(1).ChildNodes(0).InnerText)
                                                sprBalanceSheet_Sheet1.Cells(79, FormNo).Text = Val(oNodes2.ChildNodes(0).ChildNodes(1).ChildNodes(1).InnerText)
                                                sprBalanceSheet_Sheet1.Cells(80, FormNo).Text = Val(oNodes2.ChildNodes(0).ChildNodes(1).ChildNodes(2).InnerText)
                                                ' In this group the order differs from the rest. Row
                                                ' 82 takes the second child and row 83 takes the
                                                ' first, while rows 84 and 85 follow position.
                                                sprBalanceSheet_Sheet1.Cells(82, FormNo).Text = Val(oNodes2.ChildNodes(0).ChildNodes(2).ChildNodes(1).InnerText)
                                                sprBalanceSheet_Sheet1.Cells(83, FormNo).Text = Val(oNodes2.ChildNodes(0).ChildNodes(2).ChildNodes(0).InnerText)
                                                sprBalanceSheet_Sheet1.Cells(84, FormNo).Text = Val(oNodes2.ChildNodes(0).ChildNodes(2).ChildNodes(2).InnerText)
                                                sprBalanceSheet_Sheet1.Cells(85, FormNo).Text = Val(oNodes2.ChildNodes(0).ChildNodes(2).ChildNodes(3).InnerText)
                                                sprBalanceSheet_Sheet1.Cells(86, FormNo).Text = Val(oNodes2.ChildNodes(0).ChildNodes(3).InnerText)
                                                sprBalanceSheet_Sheet1.Cells(87, FormNo).Text = Val(oNodes2.ChildNodes(0).ChildNodes(4).InnerText)
                                                ' The second child gives four single values, rows
                                                ' 89–92. Its fifth child is a pair of values, rows
                                                ' 94–95.
                                                sprBalanceSheet_Sheet1.Cells(89, FormNo).Text = Val(oNodes2.ChildNodes(1).ChildNodes(0).InnerText)
                                                sprBalanceSheet_Sheet1.Cells(90, FormNo).Text = Val(oNodes2.ChildNodes(1).ChildNodes(1).InnerText)
                                                sprBalanceSheet_Sheet1.Cells(91, FormNo).Text = Val(oNodes2.ChildNodes(1).ChildNodes(2).InnerText)
                                                sprBalanceSheet_Sheet1.Cells(92, FormNo).Text = Val(oNodes2.ChildNodes(1).ChildNodes(3).InnerText)
                                                sprBalanceSheet_Sheet1.Cells(94, FormNo).Text = Val(oNodes2.ChildNodes(1).ChildNodes(4).ChildNodes(0).InnerText)
                                                sprBalanceSheet_Sheet1.Cells(95, FormNo).Text = Val(oNodes2.ChildNodes(1).ChildNodes(4).ChildNodes(1).InnerText)
                                                ' The third child fills row 96. Rows 97–99 are not
                                                ' written.
                                                sprBalanceSheet_Sheet1.Cells(96, FormNo).Text = Val(oNodes2.ChildNodes(2).InnerText)
                                                ' The fourth child goes three levels deep. Under its
                                                ' first child, a three-item group fills rows 100–102
                                                ' and six more values fill rows 103–108. Its second
                                                ' child fills rows 110 and 112–114, and its third
                                                ' child fills row 115.
                                                sprBalanceSheet_Sheet1.Cells(100, FormNo).Text = Val(oNodes2.ChildNodes(3).ChildNodes(0).ChildNodes(0).ChildNodes(0).InnerText)
                                                sprBalanceSheet_Sheet1.Cells(101, FormNo).Text = Val(oNodes2.ChildNodes(3).ChildNodes(0).ChildNodes(0).ChildNodes(1).InnerText)
                                                sprBalanceSheet_Sheet1.Cells(102, FormNo).Text = Val(oNodes2.ChildNodes(3).ChildNodes(0).ChildNodes(0).ChildNodes(2).InnerText)

                                                sprBalanceSheet_Sheet1.Cells(103, FormNo).Text = Val(oNodes2.ChildNodes(3).ChildNodes(0).ChildNodes(1).InnerText)
                                                sprBalanceSheet_Sheet1.Cells(104, FormNo).Text = Val(oNodes2.ChildNodes(3).ChildNodes(0).ChildNodes(2).InnerText)
                                                sprBalanceSheet_Sheet1.Cells(105, FormNo).Text = Val(oNodes2.ChildNodes(3).ChildNodes(0).ChildNodes(3).InnerText)
                                                sprBalanceSheet_Sheet1.Cells(106, FormNo).Text = Val(oNodes2.ChildNodes(3).ChildNodes(0).ChildNodes(4).InnerText)
                                                sprBalanceSheet_Sheet1.Cells(107, FormNo).Text = Val(oNodes2.ChildNodes(3).ChildNodes(0).ChildNodes(5).InnerText)
                                                sprBalanceSheet_Sheet1.Cells(108, FormNo).Text = Val(oNodes2.ChildNodes(3).ChildNodes(0).ChildNodes(6).InnerText)

                                                ' Row 111 is skipped. The first item of this group
                                                ' lands in row 110 and the next three in rows
                                                ' 112–114.
                                                sprBalanceSheet_Sheet1.Cells(110, FormNo).Text = Val(oNodes2.ChildNodes(3).ChildNodes(1).ChildNodes(0).InnerText)
                                                sprBalanceSheet_Sheet1.Cells(112, FormNo).Text = Val(oNodes2.ChildNodes(3).ChildNodes(1).ChildNodes(1).InnerText)
                                                sprBalanceSheet_Sheet1.Cells(113, FormNo).Text = Val(oNodes2.ChildNodes(3).ChildNodes(1).ChildNodes(2).InnerText)
                                                sprBalanceSheet_Sheet1.Cells(114, FormNo).Text = Val(oNodes2.ChildNodes(3).ChildNodes(1).ChildNodes(3).InnerText)

                                                sprBalanceSheet_Sheet1.Cells(115, FormNo).Text = Val(oNodes2.ChildNodes(3).ChildNodes(2).InnerText)
                                                ' The fifth child of CurrAssetLoanAdv fills row 116,
                                                ' the last row of this block.
                                                sprBalanceSheet_Sheet1.Cells(116, FormNo).Text = Val(oNodes2.ChildNodes(4).InnerText)
                                            Case "MiscAdjust"
                                                ' The four children go in order to rows 117–120.
                                                sprBalanceSheet_Sheet1.Cells(117, FormNo).Text = Val(oNodes2.ChildNodes(0).InnerText)
                                                sprBalanceSheet_Sheet1.Cells(118, FormNo).Text = Val(oNodes2.ChildNodes(1).InnerText)
                                                sprBalanceSheet_Sheet1.Cells(119, FormNo).Text = Val(oNodes2.ChildNodes(2).InnerText)
                                                sprBalanceSheet_Sheet1.Cells(120, FormNo).Text = Val(oNodes2.ChildNodes(3).InnerText)
                                            Case "TotFundApply"
                                                ' Like TotFundSrc, this total is copied from the
                                                ' file rather than calculated.
                                                sprBalanceSheet_Sheet1.Cells(121, FormNo).Text = Val(oNodes2.InnerText)
                                        End Select
                                    End If
                                Next
                            End If
                        Case "NoBooksOfAccBS"
                            ' This reads from oNodes1 directly, with no HasChildNodes check. If
                            ' the element is empty, each ChildNodes(n) is Nothing and each write
                            ' fails under Resume Next, so rows 124–127 keep their prior text.
                            sprBalanceSheet_Sheet1.Cells(124, FormNo).Text = Val(oNodes1.ChildNodes(0).InnerText)
                            sprBalanceSheet_Sheet1.Cells(125, FormNo).Text = Val(oNodes1.ChildNodes(1).InnerText)
                            sprBalanceSheet_Sheet1.Cells(126, FormNo).Text = Val(oNodes1.ChildNodes(2).InnerText)
                            sprBalanceSheet_Sheet1.Cells(127, FormNo).Text = Val(oNodes1.ChildNodes(3).InnerText)
                    End Select
                End If
            Next
        End If


    End Sub

#End Region

End Class
