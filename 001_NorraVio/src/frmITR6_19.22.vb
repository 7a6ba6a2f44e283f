' Copies the contents of one XML section into a grid, writing each recognised child element to a
' fixed row of a single column. The method finds the section by an XPath built from a prefix and a
' root name, then walks its direct children in document order. Some elements give one value, some
' are flags turned into words, and some are groups whose children are read by position. Values go
' into the grid as they are read, and cells for elements that are absent keep whatever they held
' before.
Imports System.Xml
Partial Public Class frmITR6_19
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' strVar is joined straight into the XPath and is also removed from each child name before
    ''' matching. With strVar "p:" and RootNodeName "X", the query is "//p:X", and a child named
    ''' "p:MethodOfAcct" is matched as "MethodOfAcct". Neither ByRef argument is reassigned here.
    ''' </summary>
    Private Sub ImportPartA_OI(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String,
                             ByRef nsmgr As XmlNamespaceManager)
        ' Any run-time error skips only the failing statement and carries on with the next one.
        ' For example, if a group has too few children, ChildNodes(k) has no node, reading
        ' InnerText fails, that one cell is left as it was, and the following assignments still
        ' run.
        On Error Resume Next
        ' Every write uses this value as the second cell index, so the whole section goes into one
        ' column, and each field's position comes only from the first index.
        Dim xRow As Integer = 4
        ' SelectSingleNode returns the first match in document order anywhere in the tree, so if
        ' the section appears more than once, only the first is imported.
        Dim XmlNode_Level1 As XmlNode = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        ' If the section is missing, the method returns before touching the grid, and every cell
        ' keeps its earlier content.
        If XmlNode_Level1 Is Nothing Then Exit Sub
        If XmlNode_Level1.HasChildNodes Then
            Dim ChildNode As XmlNode
            ' Visual Basic does not tell case apart, so Count and the loop variable count below
            ' are the same local, and the loop resets it to 0.
            Dim Count As Integer = 0
            For count = 0 To XmlNode_Level1.ChildNodes.Count - 1
                ChildNode = XmlNode_Level1.ChildNodes(count)
                If ChildNode IsNot Nothing Then
                    ' Replace strips every occurrence of strVar anywhere in the name, not just at
                    ' the start. A name that matches no Case is skipped, and if an element
                    ' repeats, the later one overwrites the cells of the earlier one.
                    Select Case ChildNode.Name.Replace(strVar, "")
                        Case "MethodOfAcct"
                            ' Only the exact text "MERC" gives "Mercantile". Any other text,
                            ' including an empty element, gives "Cash".
                            If ChildNode.InnerText = "MERC" Then
                                sprOI_Sheet1.Cells(0, xRow).Text = "Mercantile"
                            Else
                                sprOI_Sheet1.Cells(0, xRow).Text = "Cash"
                            End If
                        Case "ChangeInAcctMethFlg"
                            ' Only an exact "Y" gives "Yes". Anything else, such as "y" or an
                            ' empty element, is shown as "No". The same rule applies to the third
                            ' child of MethodOfValClgStk.
                            If ChildNode.InnerText = "Y" Then
                                sprOI_Sheet1.Cells(1, xRow).Text = "Yes"
                            Else
                                sprOI_Sheet1.Cells(1, xRow).Text = "No"
                            End If
                        Case "ProfDeviatDueAcctMeth"
                            sprOI_Sheet1.Cells(2, xRow).Text = ChildNode.InnerText
                        Case "DecProOrIncLossUs145_2"
                            sprOI_Sheet1.Cells(3, xRow).Text = ChildNode.InnerText
                        Case "MethodOfValClgStk"
                            ' These five children are read by position, not by name, so the XML
                            ' has to keep this order. One missing earlier child moves every later
                            ' value up one row. Rows 5, 6, 8 and 9 get raw text, while row 7 is
                            ' turned into Yes or No. Row 4 is not written.
                            sprOI_Sheet1.Cells(5, xRow).Text = ChildNode.ChildNodes(0).InnerText
                            sprOI_Sheet1.Cells(6, xRow).Text = ChildNode.ChildNodes(1).InnerText
                            If ChildNode.ChildNodes(2).InnerText = "Y" Then
                                sprOI_Sheet1.Cells(7, xRow).Text = "Yes"
                            Else
                                sprOI_Sheet1.Cells(7, xRow).Text = "No"
                            End If
                            sprOI_Sheet1.Cells(8, xRow).Text = ChildNode.ChildNodes(3).InnerText
                            sprOI_Sheet1.Cells(9, xRow).Text = ChildNode.ChildNodes(4).InnerText
                        Case "NoCredToPLAmt"
                            ' Val reads the leading number from the text and gives 0 when there is
                            ' none. For example, "1500" gives 1500, "12abc" gives 12, and "" gives
                            ' 0. So an empty amount shows as zero, not blank. The six children
                            ' fill rows 11 to 16, and row 10 is not written.
                            sprOI_Sheet1.Cells(11, xRow).Value = Val(ChildNode.ChildNodes(0).InnerText)
                            sprOI_Sheet1.Cells(12, xRow).Value = Val(ChildNode.ChildNodes(1).InnerText)
                            sprOI_Sheet1.Cells(13, xRow).Value = Val(ChildNode.ChildNodes(2).InnerText)
                            sprOI_Sheet1.Cells(14, xRow).Value = Val(ChildNode.ChildNodes(3).InnerText)
                            sprOI_Sheet1.Cells(15, xRow).Value = Val(ChildNode.ChildNodes(4).InnerText)
                            sprOI_Sheet1.Cells(16, xRow).Value = Val(ChildNode.ChildNodes(5).InnerText)
                        Case "AmtDisallUs36"
                            ' Children 0 to 18 go to rows 18 to 36, in order, so child k lands on
                            ' row k + 18. Row 17 is not written.
                            sprOI_Sheet1.Cells(18, xRow).Value = Val(ChildNode.ChildNodes(0).InnerText)
                            sprOI_Sheet1.Cells(19, xRow).Value = Val(ChildNode.ChildNodes(1).InnerText)
                            sprOI_Sheet1.Cells(20, xRow).Value = Val(ChildNode.ChildNodes(2).InnerText)
                            sprOI_Sheet1.Cells(21, xRow).Value = Val(ChildNode.ChildNodes(3).InnerText)
                            sprOI_Sheet1.Cells(22, xRow).Value = Val(ChildNode.ChildNodes(4).InnerText)
                            sprOI_Sheet1.Cells(23, xRow).Value = Val(ChildNode.ChildNodes(5).InnerText)
                            sprOI_Sheet1.Cells(24, xRow).Value = Val(ChildNode.ChildNodes(6).InnerText)
                            sprOI_Sheet1.Cells(25, xRow).Value = Val(ChildNode.ChildNodes(7).InnerText)
                            sprOI_Sheet1.Cells(26, xRow).Value = Val(ChildNode.ChildNodes(8).InnerText)
                            sprOI_Sheet1.Cells(27, xRow).Value = Val(ChildNode.ChildNodes(9).InnerText)
                            sprOI_Sheet1.Cells(28, xRow).Value = Val(ChildNode.ChildNodes(10).InnerText)
                            sprOI_Sheet1.Cells(29, xRow).Value = Val(ChildNode.ChildNodes(11).InnerText)
                            sprOI_Sheet1.Cells(30, xRow).Value = Val(ChildNode.ChildNodes(12).InnerText)
                            sprOI_Sheet1.Cells(31, xRow).Value = Val(ChildNode.ChildNodes(13).InnerText)
                            sprOI_Sheet1.Cells(32, xRow).Value = Val(ChildNode.ChildNodes(14).InnerText)
                            sprOI_Sheet1.Cells(33, xRow).Value = Val(ChildNode.ChildNodes(15).InnerText)
                            sprOI_Sheet1.Cells(34, xRow).Value = Val(ChildNode.ChildNodes(16).InnerText)
                            sprOI_Sheet1.Cells(35, xRow).Value = Val(ChildNode.ChildNodes(17).InnerText)
                            sprOI_Sheet1.Cells(36, xRow).Value = Val(ChildNode.ChildNodes(18).InnerText)
                            ' Child 19 is itself a group, and its three children go to rows 38 to
                            ' 40, with row 37 not written. If child 19 is missing, each of these
                            ' three statements fails on its own and is skipped.
                            sprOI_Sheet1.Cells(38, xRow).Value = Val(ChildNode.ChildNodes(19).ChildNodes(0).InnerText)
                            sprOI_Sheet1.Cells(39, xRow).Value = Val(ChildNode.ChildNodes(19).ChildNodes(1).InnerText)
                            sprOI_Sheet1.Cells(40, xRow).Value = Val(ChildNode.ChildNodes(19).ChildNodes(2).InnerText)
                        Case "AmtDisallUs37"
                            ' Eleven positional children fill rows 42 to 52, so child k lands on
                            ' row k + 42, and row 41 is not written.
                            sprOI_Sheet1.Cells(42, xRow).Value = Val(ChildNode.ChildNodes(0).InnerText)
                            sprOI_Sheet1.Cells(43, xRow).Value = Val(ChildNode.ChildNodes(1).InnerText)
                            sprOI_Sheet1.Cells(44, xRow).Value = Val(ChildNode.ChildNodes(2).InnerText)
                            sprOI_Sheet1.Cells(45, xRow).Value = Val(ChildNode.ChildNodes(3).InnerText)
                            sprOI_Sheet1.Cells(46, xRow).Value = Val(ChildNode.ChildNodes(4).InnerText)
                            sprOI_Sheet1.Cells(47, xRow).Value = Val(ChildNode.ChildNodes(5).InnerText)
                            sprOI_Sheet1.Cells(48, xRow).Value = Val(ChildNode.ChildNodes(6).InnerText)
                            sprOI_Sheet1.Cells(49, xRow).Value = Val(ChildNode.ChildNodes(7).InnerText)
                            sprOI_Sheet1.Cells(50, xRow).Value = Val(ChildNode.ChildNodes(8).InnerText)
                            sprOI_Sheet1.Cells(51, xRow).Value = Val(ChildNode.ChildNodes(9).InnerText)
                            sprOI_Sheet1.Cells(52, xRow).Value = Val(ChildNode.ChildNodes(10).InnerText)
                        Case "AmtDisallUs40"
                            ' Eleven positional children fill rows 54 to 64, so child k lands on
                            ' row k + 54, and row 53 is not written.
                            sprOI_Sheet1.Cells(54, xRow).Value = Val(ChildNode.ChildNodes(0).InnerText)
                            sprOI_Sheet1.Cells(55, xRow).Value = Val(ChildNode.ChildNodes(1).InnerText)
                            sprOI_Sheet1.Cells(56, xRow).Value = Val(ChildNode.ChildNodes(2).InnerText)
                            sprOI_Sheet1.Cells(57, xRow).Value = Val(ChildNode.ChildNodes(3).InnerText)
                            sprOI_Sheet1.Cells(58, xRow).Value = Val(ChildNode.ChildNodes(4).InnerText)
                            sprOI_Sheet1.Cells(59, xRow).Value = Val(ChildNode.ChildNodes(5).InnerText)
                            sprOI_Sheet1.Cells(60, xRow).Value = Val(ChildNode.ChildNodes(6).InnerText)
                            sprOI_Sheet1.Cells(61, xRow).Value = Val(ChildNode.ChildNodes(7).InnerText)
                            sprOI_Sheet1.Cells(62, xRow).Value = Val(ChildNode.ChildNodes(8).InnerText)
                            sprOI_Sheet1.Cells(63, xRow).Value = Val(ChildNode.ChildNodes(9).InnerText)
                            sprOI_Sheet1.Cells(64, xRow).Value = Val(ChildNode.ChildNodes(10).InnerText)
                        Case "AmtDisallUs40A"
                            ' Six positional children fill rows 66 to 71, and row 65 is not
                            ' written.
                            sprOI_Sheet1.Cells(66, xRow).Value = Val(ChildNode.ChildNodes(0).InnerText)
                            sprOI_Sheet1.Cells(67, xRow).Value = Val(ChildNode.ChildNodes(1).InnerText)
                            sprOI_Sheet1.Cells(68, xRow).Value = Val(ChildNode.ChildNodes(2).InnerText)
                            sprOI_Sheet1.Cells(69, xRow).Value = Val(ChildNode.ChildNodes(3).InnerText)
                            sprOI_Sheet1.Cells(70, xRow).Value = Val(ChildNode.ChildNodes(4).InnerText)
                            sprOI_Sheet1.Cells(71, xRow).Value = Val(ChildNode.ChildNodes(5).InnerText)
                        Case "AmtDisallUs43BPyNowAll"
                            ' Unlike the groups above, this group is searched by name. Only
                            ' children named AmtUs43B are used, and their own eight children are
                            ' read by position into rows 73 to 80. If there are several AmtUs43B
                            ' entries, each one overwrites the same rows, so the last one remains.
                            If ChildNode.HasChildNodes Then
                                Dim ChildNode_43BPyNowAll As XmlNode
                                ' count43B and the other inner loop counters have no Dim, so their
                                ' type comes from the loop bounds, and they stay separate from the
                                ' outer count.
                                For count43BPy = 0 To ChildNode.ChildNodes.Count - 1
                                    ChildNode_43BPyNowAll = ChildNode.ChildNodes(count43BPy)
                                    If ChildNode_43BPyNowAll IsNot Nothing Then
                                        Select Case ChildNode_43BPyNowAll.Name.Replace(strVar, "")
                                            Case "AmtUs43B"
                                                sprOI_Sheet1.Cells(73, xRow).Value = Val(ChildNode_43BPyNowAll.ChildNodes(0).InnerText)
                                                sprOI_Sheet1.Cells(74, xRow).Value = Val(ChildNode_43BPyNowAll.ChildNodes(1).InnerText)
                                                sprOI_Sheet1.Cells(75, xRow).Value = Val(ChildNode_43BPyNowAll.ChildNodes(2).InnerText)
                                                sprOI_Sheet1.Cells(76, xRow).Value = Val(ChildNode_43BPyNowAll.ChildNodes(3).InnerText)
                                                sprOI_Sheet1.Cells(77, xRow).Value = Val(ChildNode_43BPyNowAll.ChildNodes(4).InnerText)
                                                sprOI_Sheet1.Cells(78, xRow).Value = Val(ChildNode_43BPyNowAll.ChildNodes(5).InnerText)
                                                sprOI_Sheet1.Cells(79, xRow).Value = Val(ChildNode_43BPyNowAll.ChildNodes(6).InnerText)
                                                sprOI_Sheet1.Cells(80, xRow).Value = Val(ChildNode_43BPyNowAll.ChildNodes(7).InnerText)
                                        End Select
                                    End If
                                Next
                            End If
                        Case "AmtDisall43B"
                            ' The inner element name AmtUs43B is the same as in
                            ' AmtDisallUs43BPyNowAll, so only the parent decides the rows. Under
                            ' this parent, the eight values go to rows 82 to 89, and row 81 is not
                            ' written.
                            If ChildNode.HasChildNodes Then
                                Dim ChildNode_43B As XmlNode
                                For count43B = 0 To ChildNode.ChildNodes.Count - 1
                                    ChildNode_43B = ChildNode.ChildNodes(count43B)
                                    If ChildNode_43B IsNot Nothing Then
                                        Select Case ChildNode_43B.Name.Replace(strVar, "")
                                            Case "AmtUs43B"
                                                sprOI_Sheet1.Cells(82, xRow).Value = Val(ChildNode_43B.ChildNodes(0).InnerText)
                                                sprOI_Sheet1.Cells(83, xRow).Value = Val(ChildNode_43B.ChildNodes(1).InnerText)
                                                sprOI_Sheet1.Cells(84, xRow).Value = Val(ChildNode_43B.ChildNodes(2).InnerText)
                                                sprOI_Sheet1.Cells(85, xRow).Value = Val(ChildNode_43B.ChildNodes(3).InnerText)
                                                sprOI_Sheet1.Cells(86, xRow).Value = Val(ChildNode_43B.ChildNodes(4).InnerText)
                                                sprOI_Sheet1.Cells(87, xRow).Value = Val(ChildNode_43B.ChildNodes(5).InnerText)
                                                sprOI_Sheet1.Cells(88, xRow).Value = Val(ChildNode_43B.ChildNodes(6).InnerText)
                                                sprOI_Sheet1.Cells(89, xRow).Value = Val(ChildNode_43B.ChildNodes(7).InnerText)
                                        End Select
                                    End If
                                Next
                            End If
                        Case "AmtExciseCustomsVATOutstanding"
                            ' Only children named ExciseCustomsVAT are read here. Their nine
                            ' positional children fill rows 91 to 99, and row 90 is not written. A
                            ' later ExciseCustomsVAT overwrites an earlier one.
                            If ChildNode.HasChildNodes Then
                                Dim ChildNode_AmtExCustVat As XmlNode
                                For countAmtExCustVat = 0 To ChildNode.ChildNodes.Count - 1
                                    ChildNode_AmtExCustVat = ChildNode.ChildNodes(countAmtExCustVat)
                                    If ChildNode_AmtExCustVat IsNot Nothing Then
                                        ' Other children of this group fall through the inner
                                        ' Select without any effect.
                                        Select Case ChildNode_AmtExCustVat.Name.Replace(strVar, "")
                                            Case "ExciseCustomsVAT"
                                                sprOI_Sheet1.Cells(91, xRow).Value = Val(ChildNode_AmtExCustVat.ChildNodes(0).InnerText)
                                                sprOI_Sheet1.Cells(92, xRow).Value = Val(ChildNode_AmtExCustVat.ChildNodes(1).InnerText)
                                                sprOI_Sheet1.Cells(93, xRow).Value = Val(ChildNode_AmtExCustVat.ChildNodes(2).InnerText)
                                                sprOI_Sheet1.Cells(94, xRow).Value = Val(ChildNode_AmtExCustVat.ChildNodes(3).InnerText)
                                                sprOI_Sheet1.Cells(95, xRow).Value = Val(ChildNode_AmtExCustVat.ChildNodes(4).InnerText)
                                                sprOI_Sheet1.Cells(96, xRow).Value = Val(ChildNode_AmtExCustVat.ChildNodes(5).InnerText)
                                                sprOI_Sheet1.Cells(97, xRow).Value = Val(ChildNode_AmtExCustVat.ChildNodes(6).InnerText)
                                                sprOI_Sheet1.Cells(98, xRow).Value = Val(ChildNode_AmtExCustVat.ChildNodes(7).InnerText)
                                                sprOI_Sheet1.Cells(99, xRow).Value = Val(ChildNode_AmtExCustVat.ChildNodes(8).InnerText)
                                        End Select

                                    End If
                                Next
                            End If
                        Case "DeemedProfUs33ABs"
                            ' Unlike the amount groups, these single values are assigned to Text,
                            ' not Value. The number from Val is turned back into a string, so ""
                            ' shows as "0" and "12abc" as "12".
                            sprOI_Sheet1.Cells(100, xRow).Text = Val(ChildNode.InnerText)
                        Case "DeemedProfUs33AB"
                            sprOI_Sheet1.Cells(101, xRow).Text = Val(ChildNode.InnerText)
                        Case "DeemedProfUs33ABA"
                            sprOI_Sheet1.Cells(102, xRow).Text = Val(ChildNode.InnerText)
                        Case "DeemedProfUs33AC"
                            sprOI_Sheet1.Cells(103, xRow).Text = Val(ChildNode.InnerText)
                        ' Rows 100 to 106 are the last rows this method writes, each filled from
                        ' one element directly under the section.
                        Case "ProfTaxAmtUs41"
                            sprOI_Sheet1.Cells(104, xRow).Text = Val(ChildNode.InnerText)
                        Case "PriorAmtIncCrDrPL"
                            sprOI_Sheet1.Cells(105, xRow).Text = Val(ChildNode.InnerText)
                        Case "AmountOfExpDisAllwUs14A"
                            ' An empty AmountOfExpDisAllwUs14A element still writes "0" to row 106
                            ' instead of leaving the cell blank.
                            sprOI_Sheet1.Cells(106, xRow).Text = Val(ChildNode.InnerText)
                    End Select
                End If
            Next count
        End If
    End Sub

End Class
