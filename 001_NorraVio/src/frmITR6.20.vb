' Copies one section of an XML document into column 4 of the sprOI_Sheet1 spreadsheet grid. A
' single method finds the section element by XPath and walks its direct children. For each child
' it matches the name, with the strVar prefix removed, and copies that child's own sub-elements by
' position into a fixed block of rows. Yes/No style flags become display text, while amounts are
' parsed with Val and stored as cell values. Two sections change their row layout depending on
' strAY, and runtime errors are resumed, so a short or malformed element only skips the cells it
' affects.
Imports System.Xml
Imports FarPoint.Win.Spread.CellType


Partial Public Class frmITR6
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Imports the element named strVar &amp; RootNodeName into the grid. strVar is put in front of
    ''' the root name for the search and stripped from every child name before matching, so nsmgr
    ''' must resolve whatever prefix strVar carries. Cells are only ever written and never cleared,
    ''' so rows whose elements are absent keep whatever they held before the call.
    ''' </summary>
    Private Sub ImportPartA_OI(ByRef XmlDoc As XmlDocument, ByVal strVar As String, RootNodeName As String, ByRef nsmgr As System.Xml.XmlNamespaceManager)
        ' With errors resumed, any failing statement is skipped and execution continues. A child
        ' index past the end of a node list yields Nothing, so reading InnerText on it raises. A
        ' short or missing sub-element therefore leaves that row untouched instead of ending the
        ' import early.
        On Error Resume Next
        Dim j As Integer
        ' Every write below targets this one column; changing it moves the whole import to another
        ' column of the sheet.
        j = 4

        Dim subroot As XmlNode, oldCN As XmlNode

        ' The leading "//" searches the whole document at any depth. SelectSingleNode returns only
        ' the first match, so a second element with the same name is ignored.
        subroot = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        ' If no matching section exists, nothing is written and the sheet is left as it was.
        If subroot Is Nothing Then Exit Sub

        If subroot.HasChildNodes Then
            For i As Integer = 0 To subroot.ChildNodes.Count - 1
                oldCN = subroot.ChildNodes(i)
                If oldCN IsNot Nothing Then
                    ' Replace strips every occurrence of strVar from the name, not only a leading
                    ' one. A child whose stripped name matches no case is skipped silently.
                    Select Case oldCN.Name.Replace(strVar, "")
                        Case "MethodOfAcct"
                            ' Any value other than "MERC", including an empty element, is
                            ' displayed as Cash.
                            If oldCN.InnerText = "MERC" Then sprOI_Sheet1.Cells(0, j).Text = "Mercantile" Else sprOI_Sheet1.Cells(0, j).Text = "Cash"
                        Case "ChangeInAcctMethFlg"
                            ' Likewise only "Y" becomes Yes; any other value, including an empty
                            ' one, shows No.
                            If oldCN.InnerText = "Y" Then sprOI_Sheet1.Cells(1, j).Text = "Yes" Else sprOI_Sheet1.Cells(1, j).Text = "No"
                        Case "ProfDeviatDueAcctMeth"
                            sprOI_Sheet1.Cells(2, j).Text = oldCN.InnerText
                        Case "DecProOrIncLossUs145_2"
                            sprOI_Sheet1.Cells(3, j).Text = oldCN.InnerText

                        Case "MethodOfValClgStk"
                            ' The five stock-valuation sub-elements are read by position, not by
                            ' name, so their order in the XML decides which row each lands in. The
                            ' third one (index 2) is a Y flag shown as Yes/No in row 7. Row 4 is
                            ' not written by this method.
                            sprOI_Sheet1.Cells(5, j).Text = oldCN.ChildNodes(0).InnerText
                            sprOI_Sheet1.Cells(6, j).Text = oldCN.ChildNodes(1).InnerText
                            If oldCN.ChildNodes(2).InnerText = "Y" Then sprOI_Sheet1.Cells(7, j).Text = "Yes" Else sprOI_Sheet1.Cells(7, j).Text = "No"
                            sprOI_Sheet1.Cells(8, j).Text = oldCN.ChildNodes(3).InnerText
                            sprOI_Sheet1.Cells(9, j).Text = oldCN.ChildNodes(4).InnerText

                        Case "NoCredToPLAmt"
                            ' Val parses the leading numeric part and returns 0 for empty or
                            ' non-numeric text. For example, "2500.75" gives 2500.75 and "" gives
                            ' 0, so a blank element writes a zero rather than leaving the cell
                            ' empty. Rows 10 and 17 sit between blocks and are not written here.
                            sprOI_Sheet1.Cells(11, j).Value = Val(oldCN.ChildNodes(0).InnerText)
                            sprOI_Sheet1.Cells(12, j).Value = Val(oldCN.ChildNodes(1).InnerText)
                            sprOI_Sheet1.Cells(13, j).Value = Val(oldCN.ChildNodes(2).InnerText)
                            sprOI_Sheet1.Cells(14, j).Value = Val(oldCN.ChildNodes(3).InnerText)
                            sprOI_Sheet1.Cells(15, j).Value = Val(oldCN.ChildNodes(4).InnerText)
                            sprOI_Sheet1.Cells(16, j).Value = Val(oldCN.ChildNodes(5).InnerText)

                        Case "AmtDisallUs36"
                            sprOI_Sheet1.Cells(18, j).Value = Val(oldCN.ChildNodes(0).InnerText)
                            sprOI_Sheet1.Cells(19, j).Value = Val(oldCN.ChildNodes(1).InnerText)
                            sprOI_Sheet1.Cells(20, j).Value = Val(oldCN.ChildNodes(2).InnerText)
                            sprOI_Sheet1.Cells(21, j).Value = Val(oldCN.ChildNodes(3).InnerText)
                            sprOI_Sheet1.Cells(22, j).Value = Val(oldCN.ChildNodes(4).InnerText)
                            sprOI_Sheet1.Cells(23, j).Value = Val(oldCN.ChildNodes(5).InnerText)
                            sprOI_Sheet1.Cells(24, j).Value = Val(oldCN.ChildNodes(6).InnerText)
                            sprOI_Sheet1.Cells(25, j).Value = Val(oldCN.ChildNodes(7).InnerText)
                            sprOI_Sheet1.Cells(26, j).Value = Val(oldCN.ChildNodes(8).InnerText)
                            sprOI_Sheet1.Cells(27, j).Value = Val(oldCN.ChildNodes(9).InnerText)
                            sprOI_Sheet1.Cells(28, j).Value = Val(oldCN.ChildNodes(10).InnerText)
                            sprOI_Sheet1.Cells(29, j).Value = Val(oldCN.ChildNodes(11).InnerText)
                            sprOI_Sheet1.Cells(30, j).Value = Val(oldCN.ChildNodes(12).InnerText)
                            sprOI_Sheet1.Cells(31, j).Value = Val(oldCN.ChildNodes(13).InnerText)
                            sprOI_Sheet1.Cells(32, j).Value = Val(oldCN.ChildNodes(14).InnerText)
                            sprOI_Sheet1.Cells(33, j).Value = Val(oldCN.ChildNodes(15).InnerText)
                            sprOI_Sheet1.Cells(34, j).Value = Val(oldCN.ChildNodes(16).InnerText)
                            sprOI_Sheet1.Cells(35, j).Value = Val(oldCN.ChildNodes(17).InnerText)
                            ' The nineteenth child (index 18) is itself a group, and its first
                            ' three sub-elements go to rows 37–39. Row 36 is skipped.
                            sprOI_Sheet1.Cells(37, j).Value = Val(oldCN.ChildNodes(18).ChildNodes(0).InnerText)
                            sprOI_Sheet1.Cells(38, j).Value = Val(oldCN.ChildNodes(18).ChildNodes(1).InnerText)
                            sprOI_Sheet1.Cells(39, j).Value = Val(oldCN.ChildNodes(18).ChildNodes(2).InnerText)

                        Case "AmtDisallUs37"
                            sprOI_Sheet1.Cells(41, j).Value = Val(oldCN.ChildNodes(0).InnerText)
                            sprOI_Sheet1.Cells(42, j).Value = Val(oldCN.ChildNodes(1).InnerText)
                            sprOI_Sheet1.Cells(43, j).Value = Val(oldCN.ChildNodes(2).InnerText)
                            sprOI_Sheet1.Cells(44, j).Value = Val(oldCN.ChildNodes(3).InnerText)
                            sprOI_Sheet1.Cells(45, j).Value = Val(oldCN.ChildNodes(4).InnerText)
                            sprOI_Sheet1.Cells(46, j).Value = Val(oldCN.ChildNodes(5).InnerText)
                            sprOI_Sheet1.Cells(47, j).Value = Val(oldCN.ChildNodes(6).InnerText)
                            sprOI_Sheet1.Cells(48, j).Value = Val(oldCN.ChildNodes(7).InnerText)
                            sprOI_Sheet1.Cells(49, j).Value = Val(oldCN.ChildNodes(8).InnerText)
                            sprOI_Sheet1.Cells(50, j).Value = Val(oldCN.ChildNodes(9).InnerText)
                            sprOI_Sheet1.Cells(51, j).Value = Val(oldCN.ChildNodes(10).InnerText)

                        Case "AmtDisallUs40"
                            ' strAY is compared as a string, so the order is lexical. "2016-17"
                            ' sorts before "2017-18" and takes the older Else layout, while
                            ' "2017-18" or "2018-19" fill the eleven rows 53–63. The newer layout
                            ' leaves rows 52 and 64 unwritten.
                            If Not strAY < "2017-18" Then
                                sprOI_Sheet1.Cells(53, j).Value = Val(oldCN.ChildNodes(0).InnerText)
                                sprOI_Sheet1.Cells(54, j).Value = Val(oldCN.ChildNodes(1).InnerText)
                                sprOI_Sheet1.Cells(55, j).Value = Val(oldCN.ChildNodes(2).InnerText)
                                sprOI_Sheet1.Cells(56, j).Value = Val(oldCN.ChildNodes(3).InnerText)
                                sprOI_Sheet1.Cells(57, j).Value = Val(oldCN.ChildNodes(4).InnerText)
                                sprOI_Sheet1.Cells(58, j).Value = Val(oldCN.ChildNodes(5).InnerText)
                                sprOI_Sheet1.Cells(59, j).Value = Val(oldCN.ChildNodes(6).InnerText)
                                sprOI_Sheet1.Cells(60, j).Value = Val(oldCN.ChildNodes(7).InnerText)
                                sprOI_Sheet1.Cells(61, j).Value = Val(oldCN.ChildNodes(8).InnerText)
                                sprOI_Sheet1.Cells(62, j).Value = Val(oldCN.ChildNodes(9).InnerText)
                                sprOI_Sheet1.Cells(63, j).Value = Val(oldCN.ChildNodes(10).InnerText)
                            Else
                                ' The older layout reads only nine children, into rows 51–52 and
                                ' 54–60, and leaves row 53 unwritten. Row 51 is also the target of
                                ' AmtDisallUs37's last child, so whichever of the two elements
                                ' appears later in the XML decides that cell.
                                sprOI_Sheet1.Cells(51, j).Value = Val(oldCN.ChildNodes(0).InnerText)
                                sprOI_Sheet1.Cells(52, j).Value = Val(oldCN.ChildNodes(1).InnerText)

                                sprOI_Sheet1.Cells(54, j).Value = Val(oldCN.ChildNodes(2).InnerText)
                                sprOI_Sheet1.Cells(55, j).Value = Val(oldCN.ChildNodes(3).InnerText)
                                sprOI_Sheet1.Cells(56, j).Value = Val(oldCN.ChildNodes(4).InnerText)
                                sprOI_Sheet1.Cells(57, j).Value = Val(oldCN.ChildNodes(5).InnerText)
                                sprOI_Sheet1.Cells(58, j).Value = Val(oldCN.ChildNodes(6).InnerText)
                                sprOI_Sheet1.Cells(59, j).Value = Val(oldCN.ChildNodes(7).InnerText)
                                sprOI_Sheet1.Cells(60, j).Value = Val(oldCN.ChildNodes(8).InnerText)
                            End If


                        Case "AmtDisallUs40A"
                            ' Six positional children fill rows 65–70.
                            sprOI_Sheet1.Cells(65, j).Value = Val(oldCN.ChildNodes(0).InnerText)
                            sprOI_Sheet1.Cells(66, j).Value = Val(oldCN.ChildNodes(1).InnerText)
                            sprOI_Sheet1.Cells(67, j).Value = Val(oldCN.ChildNodes(2).InnerText)
                            sprOI_Sheet1.Cells(68, j).Value = Val(oldCN.ChildNodes(3).InnerText)
                            sprOI_Sheet1.Cells(69, j).Value = Val(oldCN.ChildNodes(4).InnerText)
                            sprOI_Sheet1.Cells(70, j).Value = Val(oldCN.ChildNodes(5).InnerText)

                        Case "AmtDisallUs43BPyNowAll"
                            If oldCN.HasChildNodes Then
                                ' Only children named AmtUs43B are used. If several are present,
                                ' each writes rows 72–79 in turn and the last one wins.
                                For k As Integer = 0 To oldCN.ChildNodes.Count - 1
                                    Dim subCN As XmlNode = oldCN.ChildNodes(k)
                                    If subCN IsNot Nothing Then
                                        Select Case subCN.Name.Replace(strVar, "")
                                            Case "AmtUs43B"
                                                sprOI_Sheet1.Cells(72, j).Value = Val(subCN.ChildNodes(0).InnerText)
                                                sprOI_Sheet1.Cells(73, j).Value = Val(subCN.ChildNodes(1).InnerText)
                                                sprOI_Sheet1.Cells(74, j).Value = Val(subCN.ChildNodes(2).InnerText)
                                                sprOI_Sheet1.Cells(75, j).Value = Val(subCN.ChildNodes(3).InnerText)
                                                sprOI_Sheet1.Cells(76, j).Value = Val(subCN.ChildNodes(4).InnerText)
                                                sprOI_Sheet1.Cells(77, j).Value = Val(subCN.ChildNodes(5).InnerText)
                                                sprOI_Sheet1.Cells(78, j).Value = Val(subCN.ChildNodes(6).InnerText)
                                                sprOI_Sheet1.Cells(79, j).Value = Val(subCN.ChildNodes(7).InnerText)
                                        End Select
                                    End If
                                Next
                            End If
                        Case "AmtDisall43B"
                            If oldCN.HasChildNodes Then
                                For k As Integer = 0 To oldCN.ChildNodes.Count - 1
                                    Dim subCN As XmlNode = oldCN.ChildNodes(k)
                                    If subCN IsNot Nothing Then
                                        Select Case subCN.Name.Replace(strVar, "")
                                            Case "AmtUs43B"
                                                ' This uses the same lexical strAY test as
                                                ' AmtDisallUs40. From "2017-18" onward, the eight
                                                ' values go to rows 81–88.
                                                If Not strAY < "2017-18" Then
                                                    sprOI_Sheet1.Cells(81, j).Value = Val(subCN.ChildNodes(0).InnerText)
                                                    sprOI_Sheet1.Cells(82, j).Value = Val(subCN.ChildNodes(1).InnerText)
                                                    sprOI_Sheet1.Cells(83, j).Value = Val(subCN.ChildNodes(2).InnerText)
                                                    sprOI_Sheet1.Cells(84, j).Value = Val(subCN.ChildNodes(3).InnerText)
                                                    sprOI_Sheet1.Cells(85, j).Value = Val(subCN.ChildNodes(4).InnerText)
                                                    sprOI_Sheet1.Cells(86, j).Value = Val(subCN.ChildNodes(5).InnerText)
                                                    sprOI_Sheet1.Cells(87, j).Value = Val(subCN.ChildNodes(6).InnerText)
                                                    sprOI_Sheet1.Cells(88, j).Value = Val(subCN.ChildNodes(7).InnerText)
                                                Else
                                                    ' The older layout puts seven values in rows 78–83
                                                    ' and 85, skipping row 84. Rows 78 and 79 overlap
                                                    ' the AmtDisallUs43BPyNowAll block above, so element
                                                    ' order in the XML decides which values remain
                                                    ' there.
                                                    sprOI_Sheet1.Cells(78, j).Value = Val(subCN.ChildNodes(0).InnerText)
                                                    sprOI_Sheet1.Cells(79, j).Value = Val(subCN.ChildNodes(1).InnerText)
                                                    sprOI_Sheet1.Cells(80, j).Value = Val(subCN.ChildNodes(2).InnerText)

                                                    sprOI_Sheet1.Cells(81, j).Value = Val(subCN.ChildNodes(3).InnerText)
                                                    sprOI_Sheet1.Cells(82, j).Value = Val(subCN.ChildNodes(4).InnerText)
                                                    sprOI_Sheet1.Cells(83, j).Value = Val(subCN.ChildNodes(5).InnerText)

                                                    sprOI_Sheet1.Cells(85, j).Value = Val(subCN.ChildNodes(6).InnerText)
                                                End If
                                        End Select
                                    End If
                                Next
                            End If
                        Case "AmtExciseCustomsVATOutstanding"
                            If oldCN.HasChildNodes Then
                                For k As Integer = 0 To oldCN.ChildNodes.Count - 1
                                    Dim subCN As XmlNode = oldCN.ChildNodes(k)
                                    If subCN IsNot Nothing Then
                                        Select Case subCN.Name.Replace(strVar, "")
                                            ' Nine values fill rows 90–98. As with the other
                                            ' nested groups, only the named child is read, and a
                                            ' repeated one overwrites the earlier values.
                                            Case "ExciseCustomsVAT"
                                                sprOI_Sheet1.Cells(90, j).Value = Val(subCN.ChildNodes(0).InnerText)
                                                sprOI_Sheet1.Cells(91, j).Value = Val(subCN.ChildNodes(1).InnerText)
                                                sprOI_Sheet1.Cells(92, j).Value = Val(subCN.ChildNodes(2).InnerText)
                                                sprOI_Sheet1.Cells(93, j).Value = Val(subCN.ChildNodes(3).InnerText)
                                                sprOI_Sheet1.Cells(94, j).Value = Val(subCN.ChildNodes(4).InnerText)
                                                sprOI_Sheet1.Cells(95, j).Value = Val(subCN.ChildNodes(5).InnerText)
                                                sprOI_Sheet1.Cells(96, j).Value = Val(subCN.ChildNodes(6).InnerText)
                                                sprOI_Sheet1.Cells(97, j).Value = Val(subCN.ChildNodes(7).InnerText)
                                                sprOI_Sheet1.Cells(98, j).Value = Val(subCN.ChildNodes(8).InnerText)
                                        End Select
                                    End If
                                Next
                            End If
                        Case "DeemedProfUs33ABs"
                            ' Here the number from Val is assigned to Text rather than Value, so
                            ' the cell holds its string form. For example, "1500.50" displays as
                            ' 1500.5 and non-numeric text as 0. These six single-value elements
                            ' fill rows 99–104, one each.
                            sprOI_Sheet1.Cells(99, j).Text = Val(oldCN.InnerText)

                        Case "DeemedProfUs33AB"
                            sprOI_Sheet1.Cells(100, j).Text = Val(oldCN.InnerText)

                        Case "DeemedProfUs33ABA"
                            sprOI_Sheet1.Cells(101, j).Text = Val(oldCN.InnerText)

                        Case "DeemedProfUs33AC"
                            sprOI_Sheet1.Cells(102, j).Text = Val(oldCN.InnerText)

                        Case "ProfTaxAmtUs41"
                            sprOI_Sheet1.Cells(103, j).Text = Val(oldCN.InnerText)

                        Case "PriorAmtIncCrDrPL"
                            sprOI_Sheet1.Cells(104, j).Text = Val(oldCN.InnerText)
                    End Select
                End If
            Next
        End If
    End Sub

End Class
