' Copies one XML section of a return into column 4 of the sprOI_Sheet1 grid, one field per fixed
' row. ImportPartA_OI finds the first element whose name is strVar joined to RootNodeName,
' anywhere in the document, then walks that element's direct children. For each child, the element
' name without strVar picks a target block of rows. Flags become Yes/No or method labels, and
' amounts are converted with Val. Two blocks choose their row layout by comparing strAY with
' "2017-18". Errors are resumed, so a field that is absent or too short simply leaves its rows as
' they were.
Imports System.Xml
Imports SelriLia.TPITRMod1
Partial Public Class frmITR616
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills rows 0 through 97 of column 4 from the element named by strVar and RootNodeName.
    ''' strVar is used both to build the XPath and to strip names. For example, with strVar "x:" the
    ''' query is "//x:" &amp; RootNodeName, and a child named "x:MethodOfAcct" is matched as
    ''' "MethodOfAcct".
    ''' </summary>
    Private Sub ImportPartA_OI(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        ' XmlNodeList indexing past the end returns Nothing, so reading InnerText of a missing
        ' positional child raises NullReferenceException. Resume Next skips only that statement,
        ' so the remaining rows of the block are still written instead of the whole import
        ' stopping.
        On Error Resume Next
        ' Every write in this method targets this single column, so one call fills exactly one
        ' column of the sheet.
        Dim i As Integer = 4
        ' SelectSingleNode returns the first match in document order, so a second element with the
        ' same name is ignored.
        Dim RootNode As XmlNode = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        ' Nothing is cleared when the section is absent; cells keep whatever they held before the
        ' call.
        If RootNode Is Nothing Then
            Exit Sub
        End If
        If RootNode.HasChildNodes Then
            Dim nodeCac As XmlNode
            ' Only direct children are visited, and dispatch is by name rather than position, so
            ' their order does not matter. A repeated element writes the same rows again, so the
            ' last one wins.
            For s = 0 To RootNode.ChildNodes.Count - 1
                nodeCac = RootNode.ChildNodes.Item(s)
                If nodeCac IsNot Nothing Then
                    ' Replace removes every occurrence of strVar in the name, not only a leading
                    ' one. Names that match no Case fall through silently, because there is no
                    ' Case Else.
                    Select Case nodeCac.Name.Replace(strVar, "")
                        Case "MethodOfAcct"
                            ' Any value other than MERC, including an empty element, is shown as
                            ' Cash.
                            If nodeCac.InnerText = "MERC" Then
                                sprOI_Sheet1.Cells(0, i).Text = "Mercantile"
                            Else
                                sprOI_Sheet1.Cells(0, i).Text = "Cash"
                            End If
                        Case "ChangeInAcctMethFlg"
                            ' Only "Y" gives Yes; "N", an empty value or any other text gives No.
                            If nodeCac.InnerText = "Y" Then
                                sprOI_Sheet1.Cells(1, i).Text = "Yes"
                            Else
                                sprOI_Sheet1.Cells(1, i).Text = "No"
                            End If
                        Case "ProfDeviatDueAcctMeth"
                            ' Copied as raw text without Val, so non-numeric content reaches the
                            ' cell unchanged.
                            sprOI_Sheet1.Cells(2, i).Text = nodeCac.InnerText
                        Case "MethodOfValClgStk"
                            ' The four children are read by position, not by name. Their order in
                            ' the XML decides the row, and row 3 is not written here.
                            sprOI_Sheet1.Cells(4, i).Text = nodeCac.ChildNodes(0).InnerText
                            sprOI_Sheet1.Cells(5, i).Text = nodeCac.ChildNodes(1).InnerText
                            ' Same Y/No mapping as above, applied to the third child.
                            If nodeCac.ChildNodes(2).InnerText = "Y" Then
                                sprOI_Sheet1.Cells(6, i).Text = "Yes"
                            Else
                                sprOI_Sheet1.Cells(6, i).Text = "No"
                            End If
                            sprOI_Sheet1.Cells(7, i).Text = nodeCac.ChildNodes(3).InnerText
                        Case "NoCredToPLAmt"
                            ' Val takes the leading numeric part of the text. For example, "1500"
                            ' gives 1500, "12abc" gives 12 and "" gives 0. Assigning Value rather
                            ' than Text stores the result as a number.
                            sprOI_Sheet1.Cells(9, i).Value = Val(nodeCac.ChildNodes(0).InnerText)
                            sprOI_Sheet1.Cells(10, i).Value = Val(nodeCac.ChildNodes(1).InnerText)
                            sprOI_Sheet1.Cells(11, i).Value = Val(nodeCac.ChildNodes(2).InnerText)
                            sprOI_Sheet1.Cells(12, i).Value = Val(nodeCac.ChildNodes(3).InnerText)
                            sprOI_Sheet1.Cells(13, i).Value = Val(nodeCac.ChildNodes(4).InnerText)
                            sprOI_Sheet1.Cells(14, i).Value = Val(nodeCac.ChildNodes(5).InnerText)
                        ' The first 18 children go to rows 16 to 33. The 19th child is itself a
                        ' group, whose first three children go to rows 35 to 37, and row 34 is
                        ' skipped.
                        Case "AmtDisallUs36"
                            sprOI_Sheet1.Cells(16, i).Value = Val(nodeCac.ChildNodes(0).InnerText)
                            sprOI_Sheet1.Cells(17, i).Value = Val(nodeCac.ChildNodes(1).InnerText)
                            sprOI_Sheet1.Cells(18, i).Value = Val(nodeCac.ChildNodes(2).InnerText)
                            sprOI_Sheet1.Cells(19, i).Value = Val(nodeCac.ChildNodes(3).InnerText)
                            sprOI_Sheet1.Cells(20, i).Value = Val(nodeCac.ChildNodes(4).InnerText)
                            sprOI_Sheet1.Cells(21, i).Value = Val(nodeCac.ChildNodes(5).InnerText)
                            sprOI_Sheet1.Cells(22, i).Value = Val(nodeCac.ChildNodes(6).InnerText)
                            sprOI_Sheet1.Cells(23, i).Value = Val(nodeCac.ChildNodes(7).InnerText)
                            sprOI_Sheet1.Cells(24, i).Value = Val(nodeCac.ChildNodes(8).InnerText)
                            sprOI_Sheet1.Cells(25, i).Value = Val(nodeCac.ChildNodes(9).InnerText)
                            sprOI_Sheet1.Cells(26, i).Value = Val(nodeCac.ChildNodes(10).InnerText)
                            sprOI_Sheet1.Cells(27, i).Value = Val(nodeCac.ChildNodes(11).InnerText)
                            sprOI_Sheet1.Cells(28, i).Value = Val(nodeCac.ChildNodes(12).InnerText)
                            sprOI_Sheet1.Cells(29, i).Value = Val(nodeCac.ChildNodes(13).InnerText)
                            sprOI_Sheet1.Cells(30, i).Value = Val(nodeCac.ChildNodes(14).InnerText)
                            sprOI_Sheet1.Cells(31, i).Value = Val(nodeCac.ChildNodes(15).InnerText)
                            sprOI_Sheet1.Cells(32, i).Value = Val(nodeCac.ChildNodes(16).InnerText)
                            sprOI_Sheet1.Cells(33, i).Value = Val(nodeCac.ChildNodes(17).InnerText)


                            ' ChildNodes(18) is used as a container here. If it is missing, each
                            ' of these three lines fails on its own and is skipped.
                            sprOI_Sheet1.Cells(35, i).Value = Val(nodeCac.ChildNodes(18).ChildNodes(0).InnerText)
                            sprOI_Sheet1.Cells(36, i).Value = Val(nodeCac.ChildNodes(18).ChildNodes(1).InnerText)
                            sprOI_Sheet1.Cells(37, i).Value = Val(nodeCac.ChildNodes(18).ChildNodes(2).InnerText)
                        ' Eleven positional children go to rows 39 to 49.
                        Case "AmtDisallUs37"
                            sprOI_Sheet1.Cells(39, i).Value = Val(nodeCac.ChildNodes(0).InnerText)
                            sprOI_Sheet1.Cells(40, i).Value = Val(nodeCac.ChildNodes(1).InnerText)
                            sprOI_Sheet1.Cells(41, i).Value = Val(nodeCac.ChildNodes(2).InnerText)
                            sprOI_Sheet1.Cells(42, i).Value = Val(nodeCac.ChildNodes(3).InnerText)
                            sprOI_Sheet1.Cells(43, i).Value = Val(nodeCac.ChildNodes(4).InnerText)
                            sprOI_Sheet1.Cells(44, i).Value = Val(nodeCac.ChildNodes(5).InnerText)
                            sprOI_Sheet1.Cells(45, i).Value = Val(nodeCac.ChildNodes(6).InnerText)
                            sprOI_Sheet1.Cells(46, i).Value = Val(nodeCac.ChildNodes(7).InnerText)
                            sprOI_Sheet1.Cells(47, i).Value = Val(nodeCac.ChildNodes(8).InnerText)
                            sprOI_Sheet1.Cells(48, i).Value = Val(nodeCac.ChildNodes(9).InnerText)
                            sprOI_Sheet1.Cells(49, i).Value = Val(nodeCac.ChildNodes(10).InnerText)
                        Case "AmtDisallUs40"
                            ' This is a string comparison, character by character. For example,
                            ' "2018-19" >= "2017-18" is true because '8' > '7', and "2016-17" is
                            ' false because '6' < '7'.
                            If strAY >= "2017-18" Then
                                ' In this layout there are ten children, mapped one to one onto
                                ' rows 51 to 60.
                                sprOI_Sheet1.Cells(51, i).Value = Val(nodeCac.ChildNodes(0).InnerText)
                                sprOI_Sheet1.Cells(52, i).Value = Val(nodeCac.ChildNodes(1).InnerText)
                                sprOI_Sheet1.Cells(53, i).Value = Val(nodeCac.ChildNodes(2).InnerText)
                                sprOI_Sheet1.Cells(54, i).Value = Val(nodeCac.ChildNodes(3).InnerText)
                                sprOI_Sheet1.Cells(55, i).Value = Val(nodeCac.ChildNodes(4).InnerText)
                                sprOI_Sheet1.Cells(56, i).Value = Val(nodeCac.ChildNodes(5).InnerText)
                                sprOI_Sheet1.Cells(57, i).Value = Val(nodeCac.ChildNodes(6).InnerText)
                                sprOI_Sheet1.Cells(58, i).Value = Val(nodeCac.ChildNodes(7).InnerText)
                                sprOI_Sheet1.Cells(59, i).Value = Val(nodeCac.ChildNodes(8).InnerText)
                                sprOI_Sheet1.Cells(60, i).Value = Val(nodeCac.ChildNodes(9).InnerText)
                            Else
                                ' In this layout there are nine children, and row 53 is skipped.
                                ' The third child lands in row 54, and the rest follow in step
                                ' down to row 60, so row 53 keeps its previous content.
                                sprOI_Sheet1.Cells(51, i).Value = Val(nodeCac.ChildNodes(0).InnerText)
                                sprOI_Sheet1.Cells(52, i).Value = Val(nodeCac.ChildNodes(1).InnerText)
                                sprOI_Sheet1.Cells(54, i).Value = Val(nodeCac.ChildNodes(2).InnerText)
                                sprOI_Sheet1.Cells(55, i).Value = Val(nodeCac.ChildNodes(3).InnerText)
                                sprOI_Sheet1.Cells(56, i).Value = Val(nodeCac.ChildNodes(4).InnerText)
                                sprOI_Sheet1.Cells(57, i).Value = Val(nodeCac.ChildNodes(5).InnerText)
                                sprOI_Sheet1.Cells(58, i).Value = Val(nodeCac.ChildNodes(6).InnerText)
                                sprOI_Sheet1.Cells(59, i).Value = Val(nodeCac.ChildNodes(7).InnerText)
                                sprOI_Sheet1.Cells(60, i).Value = Val(nodeCac.ChildNodes(8).InnerText)
                            End If

                        ' Six positional children go to rows 63 to 68; rows 61 and 62 are not
                        ' written by this method.
                        Case "AmtDisallUs40A"
                            sprOI_Sheet1.Cells(63, i).Value = Val(nodeCac.ChildNodes(0).InnerText)
                            sprOI_Sheet1.Cells(64, i).Value = Val(nodeCac.ChildNodes(1).InnerText)
                            sprOI_Sheet1.Cells(65, i).Value = Val(nodeCac.ChildNodes(2).InnerText)
                            sprOI_Sheet1.Cells(66, i).Value = Val(nodeCac.ChildNodes(3).InnerText)
                            sprOI_Sheet1.Cells(67, i).Value = Val(nodeCac.ChildNodes(4).InnerText)
                            sprOI_Sheet1.Cells(68, i).Value = Val(nodeCac.ChildNodes(5).InnerText)
                        ' Only children named AmtUs43B, after strVar is removed, are read; any
                        ' other child is ignored. Seven of its values go to rows 70 to 76.
                        Case "AmtDisallUs43BPyNowAll"
                            If nodeCac.HasChildNodes Then
                                For ct = 0 To nodeCac.ChildNodes.Count - 1
                                    Dim child As XmlNode = nodeCac.ChildNodes(ct)
                                    If child IsNot Nothing Then
                                        Select Case child.Name.Replace(strVar, "")
                                            Case "AmtUs43B"
                                                sprOI_Sheet1.Cells(70, i).Value = Val(child.ChildNodes(0).InnerText)
                                                sprOI_Sheet1.Cells(71, i).Value = Val(child.ChildNodes(1).InnerText)
                                                sprOI_Sheet1.Cells(72, i).Value = Val(child.ChildNodes(2).InnerText)
                                                sprOI_Sheet1.Cells(73, i).Value = Val(child.ChildNodes(3).InnerText)
                                                sprOI_Sheet1.Cells(74, i).Value = Val(child.ChildNodes(4).InnerText)
                                                sprOI_Sheet1.Cells(75, i).Value = Val(child.ChildNodes(5).InnerText)
                                                sprOI_Sheet1.Cells(76, i).Value = Val(child.ChildNodes(6).InnerText)

                                        End Select
                                    End If
                                Next
                            End If
                        ' This block has the same structure as the one above, but its rows depend
                        ' on the assessment-year comparison below.
                        Case "AmtDisall43B"
                            If nodeCac.HasChildNodes Then
                                For ct = 0 To nodeCac.ChildNodes.Count - 1
                                    Dim child As XmlNode = nodeCac.ChildNodes(ct)
                                    If child IsNot Nothing Then
                                        Select Case child.Name.Replace(strVar, "")
                                            Case "AmtUs43B"
                                                ' For strAY at or after "2017-18", eight values fill
                                                ' rows 78 to 85 in order.
                                                If strAY >= "2017-18" Then
                                                    sprOI_Sheet1.Cells(78, i).Value = Val(child.ChildNodes(0).InnerText)
                                                    sprOI_Sheet1.Cells(79, i).Value = Val(child.ChildNodes(1).InnerText)
                                                    sprOI_Sheet1.Cells(80, i).Value = Val(child.ChildNodes(2).InnerText)
                                                    sprOI_Sheet1.Cells(81, i).Value = Val(child.ChildNodes(3).InnerText)
                                                    sprOI_Sheet1.Cells(82, i).Value = Val(child.ChildNodes(4).InnerText)
                                                    sprOI_Sheet1.Cells(83, i).Value = Val(child.ChildNodes(5).InnerText)
                                                    sprOI_Sheet1.Cells(84, i).Value = Val(child.ChildNodes(6).InnerText)
                                                    sprOI_Sheet1.Cells(85, i).Value = Val(child.ChildNodes(7).InnerText)
                                                Else
                                                    ' In the older layout there are seven values, and
                                                    ' row 84 is skipped. The seventh child goes directly
                                                    ' to row 85, so row 84 keeps its previous value.
                                                    sprOI_Sheet1.Cells(78, i).Value = Val(child.ChildNodes(0).InnerText)
                                                    sprOI_Sheet1.Cells(79, i).Value = Val(child.ChildNodes(1).InnerText)
                                                    sprOI_Sheet1.Cells(80, i).Value = Val(child.ChildNodes(2).InnerText)
                                                    sprOI_Sheet1.Cells(81, i).Value = Val(child.ChildNodes(3).InnerText)
                                                    sprOI_Sheet1.Cells(82, i).Value = Val(child.ChildNodes(4).InnerText)
                                                    sprOI_Sheet1.Cells(83, i).Value = Val(child.ChildNodes(5).InnerText)
                                                    sprOI_Sheet1.Cells(85, i).Value = Val(child.ChildNodes(6).InnerText)
                                                End If


                                        End Select
                                    End If
                                Next
                            End If
                        ' The first three values of ExciseCustomsVAT go to rows 87 to 89. The next
                        ' two rows depend on whether an optional fourth element is present.
                        Case "AmtExciseCustomsVATOutstanding"
                            If nodeCac.HasChildNodes Then
                                For ct = 0 To nodeCac.ChildNodes.Count - 1
                                    Dim child As XmlNode = nodeCac.ChildNodes(ct)
                                    If child IsNot Nothing Then
                                        Select Case child.Name.Replace(strVar, "")
                                            Case "ExciseCustomsVAT"
                                                sprOI_Sheet1.Cells(87, i).Value = Val(child.ChildNodes(0).InnerText)
                                                sprOI_Sheet1.Cells(88, i).Value = Val(child.ChildNodes(1).InnerText)
                                                sprOI_Sheet1.Cells(89, i).Value = Val(child.ChildNodes(2).InnerText)
                                                ' When the fourth child is named Cess, its own value
                                                ' is not written. The fifth and sixth children then
                                                ' go to rows 90 and 91. Without Cess, the fourth and
                                                ' fifth fill those rows, so the two elements after
                                                ' the optional Cess land in the same rows either
                                                ' way.
                                                If child.ChildNodes(3).Name.Replace(strVar, "") = "Cess" Then
                                                    sprOI_Sheet1.Cells(90, i).Value = Val(child.ChildNodes(4).InnerText)
                                                    sprOI_Sheet1.Cells(91, i).Value = Val(child.ChildNodes(5).InnerText)
                                                Else
                                                    sprOI_Sheet1.Cells(90, i).Value = Val(child.ChildNodes(3).InnerText)
                                                    sprOI_Sheet1.Cells(91, i).Value = Val(child.ChildNodes(4).InnerText)
                                                End If

                                        End Select
                                    End If
                                Next
                            End If
                        Case "DeemedProfUs33ABs"
                            ' These six single-value elements go through Val and then into Text,
                            ' so the Double is shown as a string. For example, "2500.00" displays
                            ' as "2500", and non-numeric text displays as "0".
                            sprOI_Sheet1.Cells(92, i).Text = Val(nodeCac.InnerText)
                        Case "DeemedProfUs33AB"
                            sprOI_Sheet1.Cells(93, i).Text = Val(nodeCac.InnerText)
                        Case "DeemedProfUs33ABA"
                            sprOI_Sheet1.Cells(94, i).Text = Val(nodeCac.InnerText)
                        Case "DeemedProfUs33AC"
                            sprOI_Sheet1.Cells(95, i).Text = Val(nodeCac.InnerText)
                        Case "ProfTaxAmtUs41"
                            sprOI_Sheet1.Cells(96, i).Text = Val(nodeCac.InnerText)
                        ' This is the last row this method fills; rows beyond 97 are never
                        ' touched.
                        Case "PriorAmtIncCrDrPL"
                            sprOI_Sheet1.Cells(97, i).Text = Val(nodeCac.InnerText)
                    End Select
                End If
            Next
        End If
    End Sub

End Class
