' Copies one section of an XML document into the spreadsheet sheet sprOI_Sheet1, placing one field
' per row and writing every value into column 4. The method finds a container element by XPath and
' walks its direct children. It removes the strVar text from each child's name and uses the
' remaining name to choose a fixed block of rows. Inside each block, values are read by child
' position rather than by element name, so the row mapping depends on the order of elements in the
' XML. Flag codes become the words shown on the sheet, and amounts are passed through Val.
Imports System.Xml

Partial Public Class frmITR6
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' XmlDoc and nsmgr are only read here, and the results go straight into sprOI_Sheet1. If the
    ''' same element name appears more than once under the container, the later occurrence
    ''' overwrites the rows filled by the earlier one.
    ''' </summary>
    Private Sub ImportPartA_OI(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        ' Any statement that throws is skipped and execution moves on. For example, when a child
        ' index is out of range, ChildNodes returns Nothing and reading InnerText from it fails,
        ' so that one cell keeps its previous value and the remaining rows are still filled.
        On Error Resume Next

        Dim MainNode As XmlNode

        Dim CurrentNodeName As String

        ' Every value is written to this column; only the row number changes between fields.
        Dim i As Integer = 4
        ' strVar is placed directly before RootNodeName, so it must already contain whatever
        ' separator the qualified name needs, and nsmgr must resolve that prefix. If XPath
        ' evaluation fails, the error is skipped, MainNode stays Nothing, and the method returns
        ' through the check below.
        MainNode = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        If MainNode Is Nothing Then
            Exit Sub
        End If

        Dim Node1 As XmlNode
        If MainNode.HasChildNodes Then
            For k As Integer = 0 To MainNode.ChildNodes.Count - 1
                Node1 = MainNode.ChildNodes(k)
                If Not Node1 Is Nothing Then
                    ' Replace removes every occurrence of strVar, not only a leading one. With
                    ' strVar "p:", the name "p:MethodOfAcct" becomes "MethodOfAcct". Names that
                    ' match no Case fall through the Select and write nothing.
                    CurrentNodeName = Node1.Name.Replace(strVar, "")
                    Select Case CurrentNodeName
                        Case "MethodOfAcct"
                            ' Only the exact text "MERC" produces Mercantile; any other value,
                            ' including empty text, is shown as Cash.
                            If Node1.InnerText = "MERC" Then
                                sprOI_Sheet1.Cells(0, i).Text = "Mercantile"
                            Else
                                sprOI_Sheet1.Cells(0, i).Text = "Cash"
                            End If
                        Case "ChangeInAcctMethFlg"
                            ' Only an exact "Y" produces Yes, so a lowercase or empty value
                            ' displays No.
                            If Node1.InnerText = "Y" Then
                                sprOI_Sheet1.Cells(1, i).Text = "Yes"
                            Else
                                sprOI_Sheet1.Cells(1, i).Text = "No"
                            End If
                        Case "ProfDeviatDueAcctMeth"
                            ' Row 3 is not written by this method; the next block starts at row 4.
                            sprOI_Sheet1.Cells(2, i).Text = Node1.InnerText
                        Case "MethodOfValClgStk"
                            ' The four children map in order to rows 4 to 7, and the third child
                            ' is treated as a Y flag.
                            sprOI_Sheet1.Cells(4, i).Text = Node1.ChildNodes(0).InnerText
                            sprOI_Sheet1.Cells(5, i).Text = Node1.ChildNodes(1).InnerText
                            If Node1.ChildNodes(2).InnerText = "Y" Then
                                sprOI_Sheet1.Cells(6, i).Text = "Yes"
                            Else
                                sprOI_Sheet1.Cells(6, i).Text = "No"
                            End If
                            sprOI_Sheet1.Cells(7, i).Text = Node1.ChildNodes(3).InnerText
                        Case "NoCredToPLAmt"
                            ' Val reads the leading numeric part of the text and returns 0 for
                            ' empty or non-numeric text. For example, "12abc" gives 12 and ""
                            ' gives 0, so a blank amount shows as zero instead of raising an
                            ' error.
                            sprOI_Sheet1.Cells(9, i).Value = Val(Node1.ChildNodes(0).InnerText)
                            sprOI_Sheet1.Cells(10, i).Value = Val(Node1.ChildNodes(1).InnerText)
                            sprOI_Sheet1.Cells(11, i).Value = Val(Node1.ChildNodes(2).InnerText)
                            sprOI_Sheet1.Cells(12, i).Value = Val(Node1.ChildNodes(3).InnerText)
                            sprOI_Sheet1.Cells(13, i).Value = Val(Node1.ChildNodes(4).InnerText)
                            sprOI_Sheet1.Cells(14, i).Value = Val(Node1.ChildNodes(5).InnerText)
                        Case "AmtDisallUs36"
                            ' Eighteen leaf children fill rows 16 to 33 in order. The nineteenth
                            ' child is a nested container whose first three children go to rows 35
                            ' to 37, leaving row 34 unwritten.
                            sprOI_Sheet1.Cells(16, i).Value = Val(Node1.ChildNodes(0).InnerText)
                            sprOI_Sheet1.Cells(17, i).Value = Val(Node1.ChildNodes(1).InnerText)
                            sprOI_Sheet1.Cells(18, i).Value = Val(Node1.ChildNodes(2).InnerText)
                            sprOI_Sheet1.Cells(19, i).Value = Val(Node1.ChildNodes(3).InnerText)
                            sprOI_Sheet1.Cells(20, i).Value = Val(Node1.ChildNodes(4).InnerText)
                            sprOI_Sheet1.Cells(21, i).Value = Val(Node1.ChildNodes(5).InnerText)
                            sprOI_Sheet1.Cells(22, i).Value = Val(Node1.ChildNodes(6).InnerText)
                            sprOI_Sheet1.Cells(23, i).Value = Val(Node1.ChildNodes(7).InnerText)
                            sprOI_Sheet1.Cells(24, i).Value = Val(Node1.ChildNodes(8).InnerText)
                            sprOI_Sheet1.Cells(25, i).Value = Val(Node1.ChildNodes(9).InnerText)
                            sprOI_Sheet1.Cells(26, i).Value = Val(Node1.ChildNodes(10).InnerText)
                            sprOI_Sheet1.Cells(27, i).Value = Val(Node1.ChildNodes(11).InnerText)
                            sprOI_Sheet1.Cells(28, i).Value = Val(Node1.ChildNodes(12).InnerText)
                            sprOI_Sheet1.Cells(29, i).Value = Val(Node1.ChildNodes(13).InnerText)
                            sprOI_Sheet1.Cells(30, i).Value = Val(Node1.ChildNodes(14).InnerText)
                            sprOI_Sheet1.Cells(31, i).Value = Val(Node1.ChildNodes(15).InnerText)
                            sprOI_Sheet1.Cells(32, i).Value = Val(Node1.ChildNodes(16).InnerText)
                            sprOI_Sheet1.Cells(33, i).Value = Val(Node1.ChildNodes(17).InnerText)
                            sprOI_Sheet1.Cells(35, i).Value = Val(Node1.ChildNodes(18).ChildNodes(0).InnerText)
                            sprOI_Sheet1.Cells(36, i).Value = Val(Node1.ChildNodes(18).ChildNodes(1).InnerText)
                            sprOI_Sheet1.Cells(37, i).Value = Val(Node1.ChildNodes(18).ChildNodes(2).InnerText)
                        Case "AmtDisallUs37"
                            ' Eleven children map to rows 39 to 49, with row 38 left unwritten
                            ' before this block.
                            sprOI_Sheet1.Cells(39, i).Value = Val(Node1.ChildNodes(0).InnerText)
                            sprOI_Sheet1.Cells(40, i).Value = Val(Node1.ChildNodes(1).InnerText)
                            sprOI_Sheet1.Cells(41, i).Value = Val(Node1.ChildNodes(2).InnerText)
                            sprOI_Sheet1.Cells(42, i).Value = Val(Node1.ChildNodes(3).InnerText)
                            sprOI_Sheet1.Cells(43, i).Value = Val(Node1.ChildNodes(4).InnerText)
                            sprOI_Sheet1.Cells(44, i).Value = Val(Node1.ChildNodes(5).InnerText)
                            sprOI_Sheet1.Cells(45, i).Value = Val(Node1.ChildNodes(6).InnerText)
                            sprOI_Sheet1.Cells(46, i).Value = Val(Node1.ChildNodes(7).InnerText)
                            sprOI_Sheet1.Cells(47, i).Value = Val(Node1.ChildNodes(8).InnerText)
                            sprOI_Sheet1.Cells(48, i).Value = Val(Node1.ChildNodes(9).InnerText)
                            sprOI_Sheet1.Cells(49, i).Value = Val(Node1.ChildNodes(10).InnerText)
                        Case "AmtDisallUs40"
                            ' Ten children map to rows 51 to 60.
                            sprOI_Sheet1.Cells(51, i).Value = Val(Node1.ChildNodes(0).InnerText)
                            sprOI_Sheet1.Cells(52, i).Value = Val(Node1.ChildNodes(1).InnerText)
                            sprOI_Sheet1.Cells(53, i).Value = Val(Node1.ChildNodes(2).InnerText)
                            sprOI_Sheet1.Cells(54, i).Value = Val(Node1.ChildNodes(3).InnerText)
                            sprOI_Sheet1.Cells(55, i).Value = Val(Node1.ChildNodes(4).InnerText)
                            sprOI_Sheet1.Cells(56, i).Value = Val(Node1.ChildNodes(5).InnerText)
                            sprOI_Sheet1.Cells(57, i).Value = Val(Node1.ChildNodes(6).InnerText)
                            sprOI_Sheet1.Cells(58, i).Value = Val(Node1.ChildNodes(7).InnerText)
                            sprOI_Sheet1.Cells(59, i).Value = Val(Node1.ChildNodes(8).InnerText)
                            sprOI_Sheet1.Cells(60, i).Value = Val(Node1.ChildNodes(9).InnerText)
                        Case "AmtDisallUs40A"
                            ' Six children map to rows 62 to 67.
                            sprOI_Sheet1.Cells(62, i).Value = Val(Node1.ChildNodes(0).InnerText)
                            sprOI_Sheet1.Cells(63, i).Value = Val(Node1.ChildNodes(1).InnerText)
                            sprOI_Sheet1.Cells(64, i).Value = Val(Node1.ChildNodes(2).InnerText)
                            sprOI_Sheet1.Cells(65, i).Value = Val(Node1.ChildNodes(3).InnerText)
                            sprOI_Sheet1.Cells(66, i).Value = Val(Node1.ChildNodes(4).InnerText)
                            sprOI_Sheet1.Cells(67, i).Value = Val(Node1.ChildNodes(5).InnerText)
                        Case "AmtDisallUs43BPyNowAll"
                            ' Children are scanned for AmtUs43B entries, and each match writes its
                            ' seven values to rows 69 to 75. If there are several matches, only
                            ' the last one remains visible, and children with other names are
                            ' ignored.
                            If Node1.HasChildNodes Then
                                For m As Integer = 0 To Node1.ChildNodes.Count - 1
                                    Dim Node2 As XmlNode = Node1.ChildNodes(m)
                                    If Not Node2 Is Nothing Then
                                        CurrentNodeName = Node2.Name.Replace(strVar, "")
                                        Select Case CurrentNodeName
                                            Case "AmtUs43B"
                                                sprOI_Sheet1.Cells(69, i).Value = Val(Node2.ChildNodes(0).InnerText)
                                                sprOI_Sheet1.Cells(70, i).Value = Val(Node2.ChildNodes(1).InnerText)
                                                sprOI_Sheet1.Cells(71, i).Value = Val(Node2.ChildNodes(2).InnerText)
                                                sprOI_Sheet1.Cells(72, i).Value = Val(Node2.ChildNodes(3).InnerText)
                                                sprOI_Sheet1.Cells(73, i).Value = Val(Node2.ChildNodes(4).InnerText)
                                                sprOI_Sheet1.Cells(74, i).Value = Val(Node2.ChildNodes(5).InnerText)
                                                sprOI_Sheet1.Cells(75, i).Value = Val(Node2.ChildNodes(6).InnerText)
                                        End Select
                                    End If
                                Next
                            End If
                        Case "AmtDisall43B"
                            ' Has the same shape as the block above, but fills rows 77 to 83, so
                            ' the two containers never share rows.
                            If Node1.HasChildNodes Then
                                For m As Integer = 0 To Node1.ChildNodes.Count - 1
                                    Dim Node2 As XmlNode = Node1.ChildNodes(m)
                                    If Not Node2 Is Nothing Then
                                        CurrentNodeName = Node2.Name.Replace(strVar, "")
                                        Select Case CurrentNodeName
                                            Case "AmtUs43B"
                                                sprOI_Sheet1.Cells(77, i).Value = Val(Node2.ChildNodes(0).InnerText)
                                                sprOI_Sheet1.Cells(78, i).Value = Val(Node2.ChildNodes(1).InnerText)
                                                sprOI_Sheet1.Cells(79, i).Value = Val(Node2.ChildNodes(2).InnerText)
                                                sprOI_Sheet1.Cells(80, i).Value = Val(Node2.ChildNodes(3).InnerText)
                                                sprOI_Sheet1.Cells(81, i).Value = Val(Node2.ChildNodes(4).InnerText)
                                                sprOI_Sheet1.Cells(82, i).Value = Val(Node2.ChildNodes(5).InnerText)
                                                sprOI_Sheet1.Cells(83, i).Value = Val(Node2.ChildNodes(6).InnerText)
                                        End Select
                                    End If
                                Next
                            End If
                        Case "AmtExciseCustomsVATOutstanding"
                            ' The ExciseCustomsVAT entries are processed like the 43B entries
                            ' above: each match overwrites rows 85 to 89.
                            If Node1.HasChildNodes Then
                                For m As Integer = 0 To Node1.ChildNodes.Count - 1
                                    Dim Node2 As XmlNode = Node1.ChildNodes(m)
                                    If Not Node2 Is Nothing Then
                                        CurrentNodeName = Node2.Name.Replace(strVar, "")
                                        Select Case CurrentNodeName
                                            Case "ExciseCustomsVAT"
                                                sprOI_Sheet1.Cells(85, i).Value = Val(Node2.ChildNodes(0).InnerText)
                                                sprOI_Sheet1.Cells(86, i).Value = Val(Node2.ChildNodes(1).InnerText)
                                                sprOI_Sheet1.Cells(87, i).Value = Val(Node2.ChildNodes(2).InnerText)
                                                ' The fourth child may be an optional Cess element,
                                                ' and its own value is never written. With children
                                                ' [a, b, c, Cess, d, e], rows 85 to 87 get a, b, c
                                                ' and rows 88 and 89 get d and e. Without Cess, the
                                                ' children [a, b, c, d, e] put d in row 88 and e in
                                                ' row 89.
                                                If Node2.ChildNodes(3).Name.Replace(strVar, "") = "Cess" Then
                                                    sprOI_Sheet1.Cells(88, i).Value = Val(Node2.ChildNodes(4).InnerText)
                                                    sprOI_Sheet1.Cells(89, i).Value = Val(Node2.ChildNodes(5).InnerText)
                                                Else
                                                    sprOI_Sheet1.Cells(88, i).Value = Val(Node2.ChildNodes(3).InnerText)
                                                    sprOI_Sheet1.Cells(89, i).Value = Val(Node2.ChildNodes(4).InnerText)
                                                End If
                                        End Select
                                    End If
                                Next
                            End If
                        Case "DeemedProfUs33ABs"
                            ' These three fields are read from the element's own InnerText rather
                            ' than from a child. If the element had descendants, their text would
                            ' be concatenated before Val parses the leading number. Rows 90 to 92
                            ' follow directly after row 89, with no gap row between them.
                            sprOI_Sheet1.Cells(90, i).Value = Val(Node1.InnerText)
                        Case "ProfTaxAmtUs41"
                            sprOI_Sheet1.Cells(91, i).Value = Val(Node1.InnerText)
                        Case "PriorAmtIncCrDrPL"
                            sprOI_Sheet1.Cells(92, i).Value = Val(Node1.InnerText)
                    End Select
                End If
            Next
        End If
    End Sub

End Class
