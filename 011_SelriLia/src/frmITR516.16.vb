' Copies the OI section of an already loaded XML return into column 4 of the sprOI_Sheet1 grid. It
' finds the PARTA_OI element using the shared XmlDoc, nsmgr and strVar members, which must be set
' before the import runs. It then walks that element's children and picks a branch by element name
' with the strVar prefix removed. Each branch writes to a fixed block of rows, matching values by
' their position among the child nodes. Yes/No and accounting-method codes become display words,
' and amounts go through Val, so bad text lands as a number rather than an error.
Imports System.Xml
Partial Public Class frmITR516
    Inherits System.Windows.Forms.Form

#Region "IMPORT XML Data"

    ''' <summary>
    ''' Only fills cells. Rows that no branch touches, such as 3, 8, 15 and 35, keep whatever they
    ''' held before. The cells of an element missing from the XML are left unchanged as well.
    ''' </summary>
    Private Sub ImportPartA_OI()
        ' Many lines index child nodes that may not exist. XmlNodeList returns Nothing for an
        ' index past the end, so reading InnerText then fails. Resume Next skips only that
        ' statement, and the rest of the import carries on.
        On Error Resume Next
        ' Every value goes to the same column. Only the row number changes from field to field.
        Dim intCol As Integer = 4
        Dim parentNode As XmlNode
        Dim ChildNode As XmlNode

        ' The leading "//" searches the whole document at any depth and returns the first match.
        ' The element name must carry the same strVar prefix as the file, resolved through nsmgr.
        parentNode = XmlDoc.SelectSingleNode("//" & strVar & "PARTA_OI", nsmgr)
        ' If the document has no PARTA_OI element, the grid is left exactly as it was.
        If parentNode Is Nothing Then Exit Sub
        If parentNode.HasChildNodes Then
            For j As Integer = 0 To parentNode.ChildNodes.Count - 1
                ChildNode = parentNode.ChildNodes.Item(j)
                If Not ChildNode Is Nothing Then
                    ' Removing the prefix lets each Case compare the bare local name. Child
                    ' elements with names not listed here are skipped without notice.
                    Select Case ChildNode.Name.Replace(strVar, "")
                        Case "MethodOfAcct"
                            ' Only the exact text "MERC" shows as Mercantile. Any other value,
                            ' including empty text or lower case, shows as Cash.
                            If ChildNode.InnerText = "MERC" Then
                                sprOI_Sheet1.Cells(0, intCol).Text = "Mercantile"
                            Else
                                sprOI_Sheet1.Cells(0, intCol).Text = "Cash"
                            End If
                        Case "ChangeInAcctMethFlg"
                            ' Only an exact "Y" becomes Yes. "N", empty text or anything else
                            ' becomes No. The same rule applies to the flag in MethodOfValClgStk.
                            If ChildNode.InnerText = "Y" Then
                                sprOI_Sheet1.Cells(1, intCol).Text = "Yes"
                            Else
                                sprOI_Sheet1.Cells(1, intCol).Text = "No"
                            End If
                        Case "ProfDeviatDueAcctMeth"
                            ' This value is copied as raw text, not passed through Val, so
                            ' non-numeric content is kept as written.
                            sprOI_Sheet1.Cells(2, intCol).Text = ChildNode.InnerText
                        Case "MethodOfValClgStk"
                            ' The children are read by position, not by name. Node 0 goes to row
                            ' 4, node 1 to row 5, node 2 is a Y flag for row 6, and node 3 goes to
                            ' row 7. Any extra node placed before them shifts every mapping.
                            sprOI_Sheet1.Cells(4, intCol).Text = ChildNode.ChildNodes(0).InnerText
                            sprOI_Sheet1.Cells(5, intCol).Text = ChildNode.ChildNodes(1).InnerText
                            If ChildNode.ChildNodes(2).InnerText = "Y" Then
                                sprOI_Sheet1.Cells(6, intCol).Text = "Yes"
                            Else
                                sprOI_Sheet1.Cells(6, intCol).Text = "No"
                            End If
                            sprOI_Sheet1.Cells(7, intCol).Text = ChildNode.ChildNodes(3).InnerText
                        Case "NoCredToPLAmt"
                            ' Val reads the leading numeric part of the text and gives 0 when
                            ' there is none. For example, "1500" becomes 1500, "12abc" becomes 12
                            ' and "" becomes 0. The resulting Double is then turned back into text
                            ' for the cell.
                            sprOI_Sheet1.Cells(9, intCol).Text = Val(ChildNode.ChildNodes(0).InnerText)
                            sprOI_Sheet1.Cells(10, intCol).Text = Val(ChildNode.ChildNodes(1).InnerText)
                            sprOI_Sheet1.Cells(11, intCol).Text = Val(ChildNode.ChildNodes(2).InnerText)
                            sprOI_Sheet1.Cells(12, intCol).Text = Val(ChildNode.ChildNodes(3).InnerText)
                            sprOI_Sheet1.Cells(13, intCol).Text = Val(ChildNode.ChildNodes(4).InnerText)
                            sprOI_Sheet1.Cells(14, intCol).Text = Val(ChildNode.ChildNodes(5).InnerText)
                        Case "AmtDisallUs36"
                            ' The first 19 children, at indexes 0 to 18, fill rows 16 to 34 in
                            ' order: row = index + 16.
                            sprOI_Sheet1.Cells(16, intCol).Text = Val(ChildNode.ChildNodes(0).InnerText)
                            sprOI_Sheet1.Cells(17, intCol).Text = Val(ChildNode.ChildNodes(1).InnerText)
                            sprOI_Sheet1.Cells(18, intCol).Text = Val(ChildNode.ChildNodes(2).InnerText)
                            sprOI_Sheet1.Cells(19, intCol).Text = Val(ChildNode.ChildNodes(3).InnerText)
                            sprOI_Sheet1.Cells(20, intCol).Text = Val(ChildNode.ChildNodes(4).InnerText)
                            sprOI_Sheet1.Cells(21, intCol).Text = Val(ChildNode.ChildNodes(5).InnerText)
                            sprOI_Sheet1.Cells(22, intCol).Text = Val(ChildNode.ChildNodes(6).InnerText)
                            sprOI_Sheet1.Cells(23, intCol).Text = Val(ChildNode.ChildNodes(7).InnerText)
                            sprOI_Sheet1.Cells(24, intCol).Text = Val(ChildNode.ChildNodes(8).InnerText)
                            sprOI_Sheet1.Cells(25, intCol).Text = Val(ChildNode.ChildNodes(9).InnerText)
                            sprOI_Sheet1.Cells(26, intCol).Text = Val(ChildNode.ChildNodes(10).InnerText)
                            sprOI_Sheet1.Cells(27, intCol).Text = Val(ChildNode.ChildNodes(11).InnerText)
                            sprOI_Sheet1.Cells(28, intCol).Text = Val(ChildNode.ChildNodes(12).InnerText)
                            sprOI_Sheet1.Cells(29, intCol).Text = Val(ChildNode.ChildNodes(13).InnerText)
                            sprOI_Sheet1.Cells(30, intCol).Text = Val(ChildNode.ChildNodes(14).InnerText)
                            sprOI_Sheet1.Cells(31, intCol).Text = Val(ChildNode.ChildNodes(15).InnerText)
                            sprOI_Sheet1.Cells(32, intCol).Text = Val(ChildNode.ChildNodes(16).InnerText)
                            sprOI_Sheet1.Cells(33, intCol).Text = Val(ChildNode.ChildNodes(17).InnerText)
                            sprOI_Sheet1.Cells(34, intCol).Text = Val(ChildNode.ChildNodes(18).InnerText)

                            ' Child 19 is a group of its own. Its three children go to rows 36 to
                            ' 38, one row past the gap after row 34.
                            sprOI_Sheet1.Cells(36, intCol).Text = Val(ChildNode.ChildNodes(19).ChildNodes(0).InnerText)
                            sprOI_Sheet1.Cells(37, intCol).Text = Val(ChildNode.ChildNodes(19).ChildNodes(1).InnerText)
                            sprOI_Sheet1.Cells(38, intCol).Text = Val(ChildNode.ChildNodes(19).ChildNodes(2).InnerText)

                        Case "AmtDisallUs37"
                            ' Ten children fill rows 40 to 49: row = index + 40.
                            sprOI_Sheet1.Cells(40, intCol).Text = Val(ChildNode.ChildNodes(0).InnerText)
                            sprOI_Sheet1.Cells(41, intCol).Text = Val(ChildNode.ChildNodes(1).InnerText)
                            sprOI_Sheet1.Cells(42, intCol).Text = Val(ChildNode.ChildNodes(2).InnerText)
                            sprOI_Sheet1.Cells(43, intCol).Text = Val(ChildNode.ChildNodes(3).InnerText)
                            sprOI_Sheet1.Cells(44, intCol).Text = Val(ChildNode.ChildNodes(4).InnerText)
                            sprOI_Sheet1.Cells(45, intCol).Text = Val(ChildNode.ChildNodes(5).InnerText)
                            sprOI_Sheet1.Cells(46, intCol).Text = Val(ChildNode.ChildNodes(6).InnerText)
                            sprOI_Sheet1.Cells(47, intCol).Text = Val(ChildNode.ChildNodes(7).InnerText)
                            sprOI_Sheet1.Cells(48, intCol).Text = Val(ChildNode.ChildNodes(8).InnerText)
                            sprOI_Sheet1.Cells(49, intCol).Text = Val(ChildNode.ChildNodes(9).InnerText)

                        Case "AmtDisallUs40"
                            ' Ten children fill rows 51 to 60: row = index + 51.
                            sprOI_Sheet1.Cells(51, intCol).Text = Val(ChildNode.ChildNodes(0).InnerText)
                            sprOI_Sheet1.Cells(52, intCol).Text = Val(ChildNode.ChildNodes(1).InnerText)
                            sprOI_Sheet1.Cells(53, intCol).Text = Val(ChildNode.ChildNodes(2).InnerText)
                            sprOI_Sheet1.Cells(54, intCol).Text = Val(ChildNode.ChildNodes(3).InnerText)
                            sprOI_Sheet1.Cells(55, intCol).Text = Val(ChildNode.ChildNodes(4).InnerText)
                            sprOI_Sheet1.Cells(56, intCol).Text = Val(ChildNode.ChildNodes(5).InnerText)
                            sprOI_Sheet1.Cells(57, intCol).Text = Val(ChildNode.ChildNodes(6).InnerText)
                            sprOI_Sheet1.Cells(58, intCol).Text = Val(ChildNode.ChildNodes(7).InnerText)
                            sprOI_Sheet1.Cells(59, intCol).Text = Val(ChildNode.ChildNodes(8).InnerText)
                            sprOI_Sheet1.Cells(60, intCol).Text = Val(ChildNode.ChildNodes(9).InnerText)
                        Case "AmtDisallUs40A"
                            ' Six children fill rows 62 to 67: row = index + 62.
                            sprOI_Sheet1.Cells(62, intCol).Text = Val(ChildNode.ChildNodes(0).InnerText)
                            sprOI_Sheet1.Cells(63, intCol).Text = Val(ChildNode.ChildNodes(1).InnerText)
                            sprOI_Sheet1.Cells(64, intCol).Text = Val(ChildNode.ChildNodes(2).InnerText)
                            sprOI_Sheet1.Cells(65, intCol).Text = Val(ChildNode.ChildNodes(3).InnerText)
                            sprOI_Sheet1.Cells(66, intCol).Text = Val(ChildNode.ChildNodes(4).InnerText)
                            sprOI_Sheet1.Cells(67, intCol).Text = Val(ChildNode.ChildNodes(5).InnerText)
                        Case "AmtDisallUs43BPyNowAll"
                            ' Here the values sit one level deeper, inside an AmtUs43B element.
                            ' Its seven children fill rows 69 to 75. If more than one AmtUs43B is
                            ' present, each one overwrites the same rows, so the last one wins.
                            If ChildNode.HasChildNodes Then
                                For k As Integer = 0 To ChildNode.ChildNodes.Count - 1
                                    Dim ChildNode1 As XmlNode = ChildNode.ChildNodes.Item(k)
                                    If Not ChildNode1 Is Nothing Then
                                        Select Case ChildNode1.Name.Replace(strVar, "")
                                            Case "AmtUs43B"
                                                sprOI_Sheet1.Cells(69, intCol).Text = Val(ChildNode1.ChildNodes(0).InnerText)
                                                sprOI_Sheet1.Cells(70, intCol).Text = Val(ChildNode1.ChildNodes(1).InnerText)
                                                sprOI_Sheet1.Cells(71, intCol).Text = Val(ChildNode1.ChildNodes(2).InnerText)
                                                sprOI_Sheet1.Cells(72, intCol).Text = Val(ChildNode1.ChildNodes(3).InnerText)
                                                sprOI_Sheet1.Cells(73, intCol).Text = Val(ChildNode1.ChildNodes(4).InnerText)
                                                sprOI_Sheet1.Cells(74, intCol).Text = Val(ChildNode1.ChildNodes(5).InnerText)
                                                sprOI_Sheet1.Cells(75, intCol).Text = Val(ChildNode1.ChildNodes(6).InnerText)
                                        End Select
                                    End If
                                Next
                            End If
                        ' This uses the same inner element name, AmtUs43B, as the branch above but
                        ' writes to rows 77 to 83. Which parent element it came from decides which
                        ' block it fills.
                        Case "AmtDisall43B"
                            If ChildNode.HasChildNodes Then
                                For k As Integer = 0 To ChildNode.ChildNodes.Count - 1
                                    Dim ChildNode1 As XmlNode = ChildNode.ChildNodes.Item(k)
                                    If Not ChildNode1 Is Nothing Then
                                        Select Case ChildNode1.Name.Replace(strVar, "")
                                            Case "AmtUs43B"
                                                sprOI_Sheet1.Cells(77, intCol).Text = Val(ChildNode1.ChildNodes(0).InnerText)
                                                sprOI_Sheet1.Cells(78, intCol).Text = Val(ChildNode1.ChildNodes(1).InnerText)
                                                sprOI_Sheet1.Cells(79, intCol).Text = Val(ChildNode1.ChildNodes(2).InnerText)
                                                sprOI_Sheet1.Cells(80, intCol).Text = Val(ChildNode1.ChildNodes(3).InnerText)
                                                sprOI_Sheet1.Cells(81, intCol).Text = Val(ChildNode1.ChildNodes(4).InnerText)
                                                sprOI_Sheet1.Cells(82, intCol).Text = Val(ChildNode1.ChildNodes(5).InnerText)
                                                sprOI_Sheet1.Cells(83, intCol).Text = Val(ChildNode1.ChildNodes(6).InnerText)
                                        End Select
                                    End If
                                Next
                            End If
                        Case "AmtExciseCustomsVATOutstanding"
                            ' The values sit inside an ExciseCustomsVAT element. Its five children
                            ' fill rows 85 to 89. If that element appears more than once, the last
                            ' one wins.
                            If ChildNode.HasChildNodes Then
                                For k As Integer = 0 To ChildNode.ChildNodes.Count - 1
                                    Dim ChildNode1 As XmlNode = ChildNode.ChildNodes.Item(k)
                                    If Not ChildNode1 Is Nothing Then
                                        Select Case ChildNode1.Name.Replace(strVar, "")
                                            Case "ExciseCustomsVAT"
                                                sprOI_Sheet1.Cells(85, intCol).Text = Val(ChildNode1.ChildNodes(0).InnerText)
                                                sprOI_Sheet1.Cells(86, intCol).Text = Val(ChildNode1.ChildNodes(1).InnerText)
                                                sprOI_Sheet1.Cells(87, intCol).Text = Val(ChildNode1.ChildNodes(2).InnerText)
                                                sprOI_Sheet1.Cells(88, intCol).Text = Val(ChildNode1.ChildNodes(3).InnerText)
                                                sprOI_Sheet1.Cells(89, intCol).Text = Val(ChildNode1.ChildNodes(4).InnerText)
                                        End Select
                                    End If
                                Next
                            End If
                        Case "DeemedProfUs33ABs"
                            ' The last three fields are single values read straight from the
                            ' element's own text. They fill rows 90, 91 and 92 right after the
                            ' excise block, with no gap row between them.
                            sprOI_Sheet1.Cells(90, intCol).Text = Val(ChildNode.InnerText)
                        Case "ProfTaxAmtUs41"
                            sprOI_Sheet1.Cells(91, intCol).Text = Val(ChildNode.InnerText)
                        Case "PriorAmtIncCrDrPL"
                            sprOI_Sheet1.Cells(92, intCol).Text = Val(ChildNode.InnerText)
                    End Select
                End If
            Next
        End If
    End Sub

#End Region

End Class
