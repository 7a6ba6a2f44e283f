' Fills column 4 of the sprOI_Sheet1 grid from one section of a loaded XML document.
' ImportPartA_OI finds the section's root element with an XPath query, walks its direct children,
' and identifies each child by its name with the prefix string removed. Each recognised child's
' text, or the text of its own children taken by position, goes into a fixed row. Account-method
' and Y/N codes are turned into display words. On Error Resume Next lets any failing statement,
' such as a missing child element, be skipped while the import carries on.
Imports System.Data.OleDb
Imports System.Xml
Partial Public Class frmITR317
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' strVar is put before RootNodeName in the XPath and removed from every element name before
    ''' matching. For example, with strVar "p:" the child "p:MethodOfAcct" is matched as
    ''' "MethodOfAcct". Replace removes every occurrence of strVar in the name, not only a leading
    ''' one.
    ''' </summary>
    Private Sub ImportPartA_OI(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        ' If a child index is past the end, ChildNodes(n) yields Nothing and .InnerText throws.
        ' This handler skips that statement and leaves that cell as it was, so partly filled
        ' blocks are possible.
        On Error Resume Next
        ' Every write in this method targets column index 4; only the row varies.
        Dim c As Integer = 4
        ' A leading "//" searches the whole document and returns the first match. nsmgr must map
        ' the prefix carried in strVar, or the query cannot match prefixed names.
        Dim RootNode As XmlNode = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        ' If the section is absent, the grid is left completely untouched.
        If RootNode Is Nothing Then Exit Sub
        Dim CurrNode As XmlNode

        ' This guard lets an empty section fall straight through with nothing written.
        If RootNode.HasChildNodes Then
            For i As Integer = 0 To RootNode.ChildNodes.Count - 1
                CurrNode = RootNode.ChildNodes(i)
                If CurrNode IsNot Nothing Then
                    ' Children whose stripped name matches no Case are ignored silently.
                    Select Case CurrNode.Name.Replace(strVar, "")
                        Case "MethodOfAcct"
                            ' Only the exact text "MERC" gives Mercantile. Any other value,
                            ' including empty, shows Cash.
                            If CurrNode.InnerText = "MERC" Then
                                sprOI_Sheet1.Cells(0, c).Text = "Mercantile"
                            Else
                                sprOI_Sheet1.Cells(0, c).Text = "Cash"
                            End If

                        Case "ChangeInAcctMethFlg"
                            ' Only an exact "Y" maps to Yes. Anything else, including a missing
                            ' value, displays No.
                            If CurrNode.InnerText = "Y" Then
                                sprOI_Sheet1.Cells(1, c).Text = "Yes"
                            Else
                                sprOI_Sheet1.Cells(1, c).Text = "No"
                            End If

                        Case "ProfDeviatDueAcctMeth"
                            ' The element's text is copied as is, with no numeric parsing or
                            ' formatting.
                            sprOI_Sheet1.Cells(2, c).Text = CurrNode.InnerText

                        Case "MethodOfValClgStk"
                            ' The four children are read by position, not by name, into rows 4–7.
                            ' Row 3 is not written by this method. Reordered child elements in the
                            ' XML would land in the wrong rows.
                            sprOI_Sheet1.Cells(4, c).Text = CurrNode.ChildNodes(0).InnerText
                            sprOI_Sheet1.Cells(5, c).Text = CurrNode.ChildNodes(1).InnerText
                            ' The third child is a Y/N flag and is converted the same way as
                            ' ChangeInAcctMethFlg.
                            If CurrNode.ChildNodes(2).InnerText = "Y" Then
                                sprOI_Sheet1.Cells(6, c).Text = "Yes"
                            Else
                                sprOI_Sheet1.Cells(6, c).Text = "No"
                            End If
                            sprOI_Sheet1.Cells(7, c).Text = CurrNode.ChildNodes(3).InnerText

                        Case "NoCredToPLAmt"
                            ' Six positional children fill rows 9–14 in order.
                            sprOI_Sheet1.Cells(9, c).Text = CurrNode.ChildNodes(0).InnerText
                            sprOI_Sheet1.Cells(10, c).Text = CurrNode.ChildNodes(1).InnerText
                            sprOI_Sheet1.Cells(11, c).Text = CurrNode.ChildNodes(2).InnerText
                            sprOI_Sheet1.Cells(12, c).Text = CurrNode.ChildNodes(3).InnerText
                            sprOI_Sheet1.Cells(13, c).Text = CurrNode.ChildNodes(4).InnerText
                            sprOI_Sheet1.Cells(14, c).Text = CurrNode.ChildNodes(5).InnerText

                        Case "AmtDisallUs36"
                            ' Eighteen children fill rows 16–33 but not strictly in order.
                            ' Children 0–9 go to rows 16–25 and child 14 goes to row 26. Children
                            ' 10–13 then go to rows 27–30 and children 15–17 to rows 31–33. For
                            ' example, child 10 lands in row 27, not row 26.
                            sprOI_Sheet1.Cells(16, c).Text = CurrNode.ChildNodes(0).InnerText
                            sprOI_Sheet1.Cells(17, c).Text = CurrNode.ChildNodes(1).InnerText
                            sprOI_Sheet1.Cells(18, c).Text = CurrNode.ChildNodes(2).InnerText
                            sprOI_Sheet1.Cells(19, c).Text = CurrNode.ChildNodes(3).InnerText
                            sprOI_Sheet1.Cells(20, c).Text = CurrNode.ChildNodes(4).InnerText
                            sprOI_Sheet1.Cells(21, c).Text = CurrNode.ChildNodes(5).InnerText
                            sprOI_Sheet1.Cells(22, c).Text = CurrNode.ChildNodes(6).InnerText
                            sprOI_Sheet1.Cells(23, c).Text = CurrNode.ChildNodes(7).InnerText
                            sprOI_Sheet1.Cells(24, c).Text = CurrNode.ChildNodes(8).InnerText
                            sprOI_Sheet1.Cells(25, c).Text = CurrNode.ChildNodes(9).InnerText
                            sprOI_Sheet1.Cells(26, c).Text = CurrNode.ChildNodes(14).InnerText
                            sprOI_Sheet1.Cells(27, c).Text = CurrNode.ChildNodes(10).InnerText
                            sprOI_Sheet1.Cells(28, c).Text = CurrNode.ChildNodes(11).InnerText
                            sprOI_Sheet1.Cells(29, c).Text = CurrNode.ChildNodes(12).InnerText
                            sprOI_Sheet1.Cells(30, c).Text = CurrNode.ChildNodes(13).InnerText
                            sprOI_Sheet1.Cells(31, c).Text = CurrNode.ChildNodes(15).InnerText
                            sprOI_Sheet1.Cells(32, c).Text = CurrNode.ChildNodes(16).InnerText
                            sprOI_Sheet1.Cells(33, c).Text = CurrNode.ChildNodes(17).InnerText

                        Case "AmtDisallUs37"
                            ' Ten positional children fill rows 35–44 in order.
                            sprOI_Sheet1.Cells(35, c).Text = CurrNode.ChildNodes(0).InnerText
                            sprOI_Sheet1.Cells(36, c).Text = CurrNode.ChildNodes(1).InnerText
                            sprOI_Sheet1.Cells(37, c).Text = CurrNode.ChildNodes(2).InnerText
                            sprOI_Sheet1.Cells(38, c).Text = CurrNode.ChildNodes(3).InnerText
                            sprOI_Sheet1.Cells(39, c).Text = CurrNode.ChildNodes(4).InnerText
                            sprOI_Sheet1.Cells(40, c).Text = CurrNode.ChildNodes(5).InnerText
                            sprOI_Sheet1.Cells(41, c).Text = CurrNode.ChildNodes(6).InnerText
                            sprOI_Sheet1.Cells(42, c).Text = CurrNode.ChildNodes(7).InnerText
                            sprOI_Sheet1.Cells(43, c).Text = CurrNode.ChildNodes(8).InnerText
                            sprOI_Sheet1.Cells(44, c).Text = CurrNode.ChildNodes(9).InnerText

                        Case "AmtDisallUs40"
                            ' Eleven positional children fill rows 46–56 in order.
                            sprOI_Sheet1.Cells(46, c).Text = CurrNode.ChildNodes(0).InnerText
                            sprOI_Sheet1.Cells(47, c).Text = CurrNode.ChildNodes(1).InnerText
                            sprOI_Sheet1.Cells(48, c).Text = CurrNode.ChildNodes(2).InnerText
                            sprOI_Sheet1.Cells(49, c).Text = CurrNode.ChildNodes(3).InnerText
                            sprOI_Sheet1.Cells(50, c).Text = CurrNode.ChildNodes(4).InnerText
                            sprOI_Sheet1.Cells(51, c).Text = CurrNode.ChildNodes(5).InnerText
                            sprOI_Sheet1.Cells(52, c).Text = CurrNode.ChildNodes(6).InnerText
                            sprOI_Sheet1.Cells(53, c).Text = CurrNode.ChildNodes(7).InnerText
                            sprOI_Sheet1.Cells(54, c).Text = CurrNode.ChildNodes(8).InnerText
                            sprOI_Sheet1.Cells(55, c).Text = CurrNode.ChildNodes(9).InnerText
                            sprOI_Sheet1.Cells(56, c).Text = CurrNode.ChildNodes(10).InnerText

                        Case "AmtDisallUs40A"
                            ' Six positional children fill rows 58–63 in order.
                            sprOI_Sheet1.Cells(58, c).Text = CurrNode.ChildNodes(0).InnerText
                            sprOI_Sheet1.Cells(59, c).Text = CurrNode.ChildNodes(1).InnerText
                            sprOI_Sheet1.Cells(60, c).Text = CurrNode.ChildNodes(2).InnerText
                            sprOI_Sheet1.Cells(61, c).Text = CurrNode.ChildNodes(3).InnerText
                            sprOI_Sheet1.Cells(62, c).Text = CurrNode.ChildNodes(4).InnerText
                            sprOI_Sheet1.Cells(63, c).Text = CurrNode.ChildNodes(5).InnerText

                        Case "AmtDisallUs43BPyNowAll"
                            ' This element is a wrapper, so its own children are scanned by
                            ' stripped name. Only AmtUs43B children are used. If several appear,
                            ' each writes the same rows 65–71 and the last one wins.
                            If CurrNode.HasChildNodes Then
                                For r As Integer = 0 To CurrNode.ChildNodes.Count - 1
                                    Dim CurrNodeTmp As XmlNode = CurrNode.ChildNodes(r)
                                    If CurrNodeTmp IsNot Nothing Then
                                        Select Case CurrNodeTmp.Name.Replace(strVar, "")
                                            Case "AmtUs43B"
                                                ' The seven positional children of AmtUs43B map to
                                                ' rows 65–71.
                                                sprOI_Sheet1.Cells(65, c).Text = CurrNodeTmp.ChildNodes(0).InnerText
                                                sprOI_Sheet1.Cells(66, c).Text = CurrNodeTmp.ChildNodes(1).InnerText
                                                sprOI_Sheet1.Cells(67, c).Text = CurrNodeTmp.ChildNodes(2).InnerText
                                                sprOI_Sheet1.Cells(68, c).Text = CurrNodeTmp.ChildNodes(3).InnerText
                                                sprOI_Sheet1.Cells(69, c).Text = CurrNodeTmp.ChildNodes(4).InnerText
                                                sprOI_Sheet1.Cells(70, c).Text = CurrNodeTmp.ChildNodes(5).InnerText
                                                sprOI_Sheet1.Cells(71, c).Text = CurrNodeTmp.ChildNodes(6).InnerText

                                        End Select
                                    End If
                                Next
                            End If

                        Case "AmtDisall43B"
                            ' This has the same wrapper structure as AmtDisallUs43BPyNowAll, but
                            ' AmtUs43B here has eight children, written to rows 73–80. A repeated
                            ' AmtUs43B again overwrites earlier values.
                            If CurrNode.HasChildNodes Then
                                For r As Integer = 0 To CurrNode.ChildNodes.Count - 1
                                    Dim CurrNodeTmp As XmlNode = CurrNode.ChildNodes(r)
                                    If CurrNodeTmp IsNot Nothing Then
                                        Select Case CurrNodeTmp.Name.Replace(strVar, "")
                                            Case "AmtUs43B"
                                                ' The positional mapping runs from child 0 to row 73
                                                ' through child 7 to row 80.
                                                sprOI_Sheet1.Cells(73, c).Text = CurrNodeTmp.ChildNodes(0).InnerText
                                                sprOI_Sheet1.Cells(74, c).Text = CurrNodeTmp.ChildNodes(1).InnerText
                                                sprOI_Sheet1.Cells(75, c).Text = CurrNodeTmp.ChildNodes(2).InnerText
                                                sprOI_Sheet1.Cells(76, c).Text = CurrNodeTmp.ChildNodes(3).InnerText
                                                sprOI_Sheet1.Cells(77, c).Text = CurrNodeTmp.ChildNodes(4).InnerText
                                                sprOI_Sheet1.Cells(78, c).Text = CurrNodeTmp.ChildNodes(5).InnerText
                                                sprOI_Sheet1.Cells(79, c).Text = CurrNodeTmp.ChildNodes(6).InnerText
                                                sprOI_Sheet1.Cells(80, c).Text = CurrNodeTmp.ChildNodes(7).InnerText

                                        End Select
                                    End If
                                Next
                            End If

                        Case "AmtExciseCustomsVATOutstanding"
                            ' Only ExciseCustomsVAT children of this wrapper are read, and each
                            ' overwrites rows 82–86. Only the last one in the XML remains visible.
                            If CurrNode.HasChildNodes Then
                                For r As Integer = 0 To CurrNode.ChildNodes.Count - 1
                                    Dim CurrNodeTmp As XmlNode = CurrNode.ChildNodes(r)
                                    If CurrNodeTmp IsNot Nothing Then
                                        Select Case CurrNodeTmp.Name.Replace(strVar, "")
                                            Case "ExciseCustomsVAT"
                                                ' Its five children are taken by position into rows
                                                ' 82–86.
                                                sprOI_Sheet1.Cells(82, c).Text = CurrNodeTmp.ChildNodes(0).InnerText
                                                sprOI_Sheet1.Cells(83, c).Text = CurrNodeTmp.ChildNodes(1).InnerText
                                                sprOI_Sheet1.Cells(84, c).Text = CurrNodeTmp.ChildNodes(2).InnerText
                                                sprOI_Sheet1.Cells(85, c).Text = CurrNodeTmp.ChildNodes(3).InnerText
                                                sprOI_Sheet1.Cells(86, c).Text = CurrNodeTmp.ChildNodes(4).InnerText

                                        End Select
                                    End If
                                Next
                            End If

                        Case "DeemedProfUs33ABs"
                            ' Rows 87–89 hold single-value elements whose whole InnerText is
                            ' copied directly.
                            sprOI_Sheet1.Cells(87, c).Text = CurrNode.InnerText

                        Case "ProfTaxAmtUs41"
                            ' This value goes to row 88, directly after the DeemedProfUs33ABs row.
                            sprOI_Sheet1.Cells(88, c).Text = CurrNode.InnerText

                        Case "PriorAmtIncCrDrPL"
                            ' This is the last row written by this method. Rows after 89 are not
                            ' touched here.
                            sprOI_Sheet1.Cells(89, c).Text = CurrNode.InnerText

                    End Select
                End If
            Next
        End If
    End Sub
End Class
