' Copies one section of an XML document into fixed rows of column 4 on the sprOI_Sheet1 grid.
' ImportPartA_OI finds the section's root element and walks its direct children. It strips the
' prefix from each child's name and uses the result to pick the rows to fill. Single values are
' copied as they are, and Y/N or code flags become words. Grouped elements are read by child
' position, and three groups are searched one level deeper. Because of On Error Resume Next, a
' missing or short element only skips the failing write, so incomplete XML fills whatever rows it
' can.
Imports System
Imports MySql.Data.MySqlClient
Imports System.Xml
Imports System.Xml.XPath
Imports System.Xml.Serialization

Partial Public Class frmITR416
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' strVar is a namespace prefix: it is put in front of RootNodeName in the XPath query and
    ''' removed from child names before matching. nsmgr must resolve that prefix, or the query finds
    ''' nothing. For example, strVar "x:" with RootNodeName "Root" builds the query "//x:Root",
    ''' which matches the first such element at any depth.
    ''' </summary>
    Private Sub ImportPartA_OI(ByRef XmlDoc As Xml.XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As Xml.XmlNamespaceManager)
        ' If a read fails, for example a ChildNodes index past the end, only that statement is
        ' skipped. The target cell then keeps whatever text it had, and the loop goes on to the
        ' next statement.
        On Error Resume Next
        ' Every write below goes to column 4; only the row changes from case to case.
        Dim i As Integer = 4

        Dim XmlRtNode As System.Xml.XmlNode
        ' SelectSingleNode returns the first match in document order. If nothing matches, the
        ' method returns and leaves the sheet untouched.
        XmlRtNode = XmlDoc.SelectSingleNode("//" + strVar + RootNodeName, nsmgr)
        If XmlRtNode Is Nothing Then
            Exit Sub
        End If

        Dim XmlNodList As System.Xml.XmlNode

        'Core Node
        If XmlRtNode.HasChildNodes Then
            ' Children are visited in document order. If an element name appears twice, the later
            ' one overwrites the same rows.
            For k As Integer = 0 To XmlRtNode.ChildNodes.Count - 1
                XmlNodList = XmlRtNode.ChildNodes(k)
                If XmlNodList IsNot Nothing Then
                    ' Name is the qualified name as written in the XML. Matching therefore only
                    ' works when the document uses the same prefix text as strVar. Text and
                    ' comment children produce names that fall through to Case Else.
                    Select Case XmlNodList.Name.Replace(strVar, "")
                        Case "MethodOfAcct"
                            ' Only the exact text "MERC" maps to Mercantile. Any other value,
                            ' including an empty element, is shown as Cash.
                            If XmlNodList.InnerText = "MERC" Then
                                sprOI_Sheet1.Cells(0, i).Text = "Mercantile"
                            Else
                                sprOI_Sheet1.Cells(0, i).Text = "Cash"
                            End If
                        Case "ChangeInAcctMethFlg"
                            ' Only an exact uppercase "Y" gives Yes. Lowercase, blank or any other
                            ' value gives No.
                            If XmlNodList.InnerText = "Y" Then
                                sprOI_Sheet1.Cells(1, i).Text = "Yes"
                            Else
                                sprOI_Sheet1.Cells(1, i).Text = "No"
                            End If


                        ' Copied as raw text with no conversion.
                        Case "ProfDeviatDueAcctMeth"
                            sprOI_Sheet1.Cells(2, i).Text = XmlNodList.InnerText

                        Case "MethodOfValClgStk"
                            ' Grouped elements are read by position, not by name. The children
                            ' must therefore appear in the order the rows expect, and only as
                            ' elements. Row 3 is never written by this method.
                            sprOI_Sheet1.Cells(4, i).Text = XmlNodList.ChildNodes(0).InnerText
                            sprOI_Sheet1.Cells(5, i).Text = XmlNodList.ChildNodes(1).InnerText
                            ' The third child of this group is a Y/N flag, converted with the same
                            ' rule as the change-in-method flag.
                            If XmlNodList.ChildNodes(2).InnerText = "Y" Then
                                sprOI_Sheet1.Cells(6, i).Text = "Yes"
                            Else
                                sprOI_Sheet1.Cells(6, i).Text = "No"
                            End If
                            ' Row 8 is skipped, so the next group starts at row 9.
                            sprOI_Sheet1.Cells(7, i).Text = XmlNodList.ChildNodes(3).InnerText

                        Case "NoCredToPLAmt"
                            ' The six children of this group fill rows 9 to 14, one to one.
                            sprOI_Sheet1.Cells(9, i).Text = XmlNodList.ChildNodes(0).InnerText
                            sprOI_Sheet1.Cells(10, i).Text = XmlNodList.ChildNodes(1).InnerText
                            sprOI_Sheet1.Cells(11, i).Text = XmlNodList.ChildNodes(2).InnerText
                            sprOI_Sheet1.Cells(12, i).Text = XmlNodList.ChildNodes(3).InnerText
                            sprOI_Sheet1.Cells(13, i).Text = XmlNodList.ChildNodes(4).InnerText
                            sprOI_Sheet1.Cells(14, i).Text = XmlNodList.ChildNodes(5).InnerText

                        Case "AmtDisallUs36"
                            ' Rows 16 to 33 take children 0 to 17, but not in straight order. Row
                            ' 26 takes child 14, rows 27 to 30 take children 10 to 13, and rows 31
                            ' to 33 resume at child 15. For example, child 10 lands on row 27, not
                            ' row 26.
                            sprOI_Sheet1.Cells(16, i).Text = XmlNodList.ChildNodes(0).InnerText
                            sprOI_Sheet1.Cells(17, i).Text = XmlNodList.ChildNodes(1).InnerText
                            sprOI_Sheet1.Cells(18, i).Text = XmlNodList.ChildNodes(2).InnerText
                            sprOI_Sheet1.Cells(19, i).Text = XmlNodList.ChildNodes(3).InnerText
                            sprOI_Sheet1.Cells(20, i).Text = XmlNodList.ChildNodes(4).InnerText
                            sprOI_Sheet1.Cells(21, i).Text = XmlNodList.ChildNodes(5).InnerText
                            sprOI_Sheet1.Cells(22, i).Text = XmlNodList.ChildNodes(6).InnerText
                            sprOI_Sheet1.Cells(23, i).Text = XmlNodList.ChildNodes(7).InnerText
                            sprOI_Sheet1.Cells(24, i).Text = XmlNodList.ChildNodes(8).InnerText
                            sprOI_Sheet1.Cells(25, i).Text = XmlNodList.ChildNodes(9).InnerText
                            sprOI_Sheet1.Cells(26, i).Text = XmlNodList.ChildNodes(14).InnerText
                            sprOI_Sheet1.Cells(27, i).Text = XmlNodList.ChildNodes(10).InnerText
                            sprOI_Sheet1.Cells(28, i).Text = XmlNodList.ChildNodes(11).InnerText
                            sprOI_Sheet1.Cells(29, i).Text = XmlNodList.ChildNodes(12).InnerText
                            sprOI_Sheet1.Cells(30, i).Text = XmlNodList.ChildNodes(13).InnerText
                            sprOI_Sheet1.Cells(31, i).Text = XmlNodList.ChildNodes(15).InnerText
                            sprOI_Sheet1.Cells(32, i).Text = XmlNodList.ChildNodes(16).InnerText
                            sprOI_Sheet1.Cells(33, i).Text = XmlNodList.ChildNodes(17).InnerText

                        Case "AmtDisallUs37"
                            ' The ten children fill rows 35 to 44 in order.
                            sprOI_Sheet1.Cells(35, i).Text = XmlNodList.ChildNodes(0).InnerText
                            sprOI_Sheet1.Cells(36, i).Text = XmlNodList.ChildNodes(1).InnerText
                            sprOI_Sheet1.Cells(37, i).Text = XmlNodList.ChildNodes(2).InnerText
                            sprOI_Sheet1.Cells(38, i).Text = XmlNodList.ChildNodes(3).InnerText
                            sprOI_Sheet1.Cells(39, i).Text = XmlNodList.ChildNodes(4).InnerText
                            sprOI_Sheet1.Cells(40, i).Text = XmlNodList.ChildNodes(5).InnerText
                            sprOI_Sheet1.Cells(41, i).Text = XmlNodList.ChildNodes(6).InnerText
                            sprOI_Sheet1.Cells(42, i).Text = XmlNodList.ChildNodes(7).InnerText
                            sprOI_Sheet1.Cells(43, i).Text = XmlNodList.ChildNodes(8).InnerText
                            sprOI_Sheet1.Cells(44, i).Text = XmlNodList.ChildNodes(9).InnerText

                        Case "AmtDisallUs40"
                            ' The same one-to-one mapping for ten children, into rows 46 to 55.
                            sprOI_Sheet1.Cells(46, i).Text = XmlNodList.ChildNodes(0).InnerText
                            sprOI_Sheet1.Cells(47, i).Text = XmlNodList.ChildNodes(1).InnerText
                            sprOI_Sheet1.Cells(48, i).Text = XmlNodList.ChildNodes(2).InnerText
                            sprOI_Sheet1.Cells(49, i).Text = XmlNodList.ChildNodes(3).InnerText
                            sprOI_Sheet1.Cells(50, i).Text = XmlNodList.ChildNodes(4).InnerText
                            sprOI_Sheet1.Cells(51, i).Text = XmlNodList.ChildNodes(5).InnerText
                            sprOI_Sheet1.Cells(52, i).Text = XmlNodList.ChildNodes(6).InnerText
                            sprOI_Sheet1.Cells(53, i).Text = XmlNodList.ChildNodes(7).InnerText
                            sprOI_Sheet1.Cells(54, i).Text = XmlNodList.ChildNodes(8).InnerText
                            sprOI_Sheet1.Cells(55, i).Text = XmlNodList.ChildNodes(9).InnerText

                        Case "AmtDisallUs40A"
                            ' Six children fill rows 57 to 62.
                            sprOI_Sheet1.Cells(57, i).Text = XmlNodList.ChildNodes(0).InnerText
                            sprOI_Sheet1.Cells(58, i).Text = XmlNodList.ChildNodes(1).InnerText
                            sprOI_Sheet1.Cells(59, i).Text = XmlNodList.ChildNodes(2).InnerText
                            sprOI_Sheet1.Cells(60, i).Text = XmlNodList.ChildNodes(3).InnerText
                            sprOI_Sheet1.Cells(61, i).Text = XmlNodList.ChildNodes(4).InnerText
                            sprOI_Sheet1.Cells(62, i).Text = XmlNodList.ChildNodes(5).InnerText

                        Case "AmtDisallUs43BPyNowAll"
                            ' This group is a container. Its children are scanned, and only those
                            ' named AmtUs43B are read. Each AmtUs43B writes the same seven rows,
                            ' 64 to 70, so if several are present the last one wins.
                            If XmlNodList.HasChildNodes Then
                                For k1 As Integer = 0 To XmlNodList.ChildNodes.Count - 1
                                    Dim XmlNodeList1 As System.Xml.XmlNode
                                    XmlNodeList1 = XmlNodList.ChildNodes(k1)
                                    If XmlNodeList1 IsNot Nothing Then
                                        'TAXES IN RESPECT OF CURRENT PREVIOUS YEAR PAID ON OR BEFORE DUE DATE 
                                        Select Case XmlNodeList1.Name.Replace(strVar, "")
                                            Case "AmtUs43B"
                                                sprOI_Sheet1.Cells(64, i).Text = XmlNodeList1.ChildNodes(0).InnerText
                                                sprOI_Sheet1.Cells(65, i).Text = XmlNodeList1.ChildNodes(1).InnerText
                                                sprOI_Sheet1.Cells(66, i).Text = XmlNodeList1.ChildNodes(2).InnerText
                                                sprOI_Sheet1.Cells(67, i).Text = XmlNodeList1.ChildNodes(3).InnerText
                                                sprOI_Sheet1.Cells(68, i).Text = XmlNodeList1.ChildNodes(4).InnerText
                                                sprOI_Sheet1.Cells(69, i).Text = XmlNodeList1.ChildNodes(5).InnerText
                                                sprOI_Sheet1.Cells(70, i).Text = XmlNodeList1.ChildNodes(6).InnerText


                                            ' Other child names inside the container are ignored.
                                            Case Else
                                        End Select
                                    End If
                                Next

                            End If
                        ' The same child layout as the group above, but written to rows 72 to 78.
                        ' The parent element's name alone decides which block of rows receives an
                        ' AmtUs43B.
                        Case "AmtDisall43B"
                            'TAXES IN RESPECT OF CURRENT PREVIOUS YEAR PAID AFTER DUE DATE 
                            If XmlNodList.HasChildNodes Then
                                For k1 As Integer = 0 To XmlNodList.ChildNodes.Count - 1
                                    Dim XmlNodeList1 As System.Xml.XmlNode
                                    XmlNodeList1 = XmlNodList.ChildNodes(k1)
                                    If XmlNodeList1 IsNot Nothing Then

                                        ' The prefix is stripped here too, so the inner name must
                                        ' carry the same prefix as the outer names.
                                        Select Case XmlNodeList1.Name.Replace(strVar, "")
                                            Case "AmtUs43B"
                                                sprOI_Sheet1.Cells(72, i).Text = XmlNodeList1.ChildNodes(0).InnerText
                                                sprOI_Sheet1.Cells(73, i).Text = XmlNodeList1.ChildNodes(1).InnerText
                                                sprOI_Sheet1.Cells(74, i).Text = XmlNodeList1.ChildNodes(2).InnerText
                                                sprOI_Sheet1.Cells(75, i).Text = XmlNodeList1.ChildNodes(3).InnerText
                                                sprOI_Sheet1.Cells(76, i).Text = XmlNodeList1.ChildNodes(4).InnerText
                                                sprOI_Sheet1.Cells(77, i).Text = XmlNodeList1.ChildNodes(5).InnerText
                                                sprOI_Sheet1.Cells(78, i).Text = XmlNodeList1.ChildNodes(6).InnerText
                                            ' Non-matching inner children are ignored.
                                            Case Else
                                        End Select
                                    End If
                                Next


                            End If
                        ' Only ExciseCustomsVAT children are read, and their first four children
                        ' fill rows 80 to 83. Later ExciseCustomsVAT elements overwrite earlier
                        ' ones.
                        Case "AmtExciseCustomsVATOutstanding"
                            'EXCISE DUTY, CUSTOMS, VALUE ADDED TAX & ALL OTHER INDIRECT TAXES OUTSTANDING AS ON THE LAST DAY OF PREVIOUS YEAR
                            If XmlNodList.HasChildNodes Then
                                For k1 As Integer = 0 To XmlNodList.ChildNodes.Count - 1
                                    Dim XmlNodeList1 As System.Xml.XmlNode
                                    XmlNodeList1 = XmlNodList.ChildNodes(k1)
                                    If XmlNodeList1 IsNot Nothing Then

                                        Select Case XmlNodeList1.Name.Replace(strVar, "")
                                            Case "ExciseCustomsVAT"
                                                sprOI_Sheet1.Cells(80, i).Text = XmlNodeList1.ChildNodes(0).InnerText
                                                sprOI_Sheet1.Cells(81, i).Text = XmlNodeList1.ChildNodes(1).InnerText
                                                sprOI_Sheet1.Cells(82, i).Text = XmlNodeList1.ChildNodes(2).InnerText
                                                sprOI_Sheet1.Cells(83, i).Text = XmlNodeList1.ChildNodes(3).InnerText

                                            ' Other inner names are skipped.
                                            Case Else
                                        End Select
                                    End If
                                Next
                            End If


                        ' The last three items are plain values copied as text into rows 85, 86
                        ' and 87.
                        Case "DeemedProfUs33ABs"
                            sprOI_Sheet1.Cells(85, i).Text = XmlNodList.InnerText

                        Case "ProfTaxAmtUs41"
                            sprOI_Sheet1.Cells(86, i).Text = XmlNodList.InnerText

                        Case "PriorAmtIncCrDrPL"
                            sprOI_Sheet1.Cells(87, i).Text = XmlNodList.InnerText

                        ' Child elements not listed above are ignored and leave their rows
                        ' unchanged.
                        Case Else


                    End Select
                End If

            Next

        End If

    End Sub

End Class
