' Copies one section of a loaded XML return into column 4 of the sprOI_Sheet1 grid. ImportPartA_OI
' finds the section element anywhere in the document by an XPath built from a prefix and a root
' name. It then maps each recognised child element to a fixed row, either as its whole text or as
' one row per positional sub-element. Child names are compared with the prefix removed, so a
' prefixed and an unprefixed document reach the same cases. Rows the XML does not supply keep
' whatever text they already had.
Imports System.Xml

Partial Public Class frmITR4
    Inherits System.Windows.Forms.Form

#Region "Part A - OI Schema"
    ''' <summary>
    ''' Fills rows 0 to 87 of column 4 from the element named strVar &amp; RootNodeName. For
    ''' example, strVar "p:" and RootNodeName "X" give the query "//p:X", which returns the first
    ''' match in document order at any depth. A child named "p:MethodOfAcct" then matches the case
    ''' "MethodOfAcct". Replace removes every occurrence of strVar in a name, not only a leading
    ''' one.
    ''' </summary>
    Private Sub ImportPartA_OI(ByRef XmlDoc As XmlDocument, strVar As String, RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        ' Any runtime error skips just the failing statement. A sub-element index past the end
        ' makes Item return Nothing, and reading its InnerText fails, so only that one cell is
        ' left unchanged while the remaining rows still load.
        On Error Resume Next
        ' Every value lands in this single column. Only the row changes between cases.
        Dim Col As Integer = 4
        Dim RootNodePartA_OI As XmlNode = Nothing
        Dim ChildNodePartA_OI As XmlNode
        RootNodePartA_OI = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        ' When the section is absent, the sheet is left exactly as it was.
        If RootNodePartA_OI Is Nothing Then
            Exit Sub
        End If
        If RootNodePartA_OI.HasChildNodes Then
            For i As Integer = 0 To RootNodePartA_OI.ChildNodes.Count - 1
                ChildNodePartA_OI = RootNodePartA_OI.ChildNodes.Item(i)
                If ChildNodePartA_OI Is Nothing Then Continue For
                ' Element names outside the listed cases are ignored. A repeated element writes
                ' the same rows again, so the last occurrence wins.
                Select Case ChildNodePartA_OI.Name.Replace(strVar, "")

                    Case "MethodOfAcct"
                        ' The comparison is exact and case-sensitive. Only "MERC" gives
                        ' Mercantile, and any other text, including an empty element, shows Cash.
                        If ChildNodePartA_OI.InnerText = "MERC" Then
                            sprOI_Sheet1.Cells(0, Col).Text = "Mercantile"
                        Else
                            sprOI_Sheet1.Cells(0, Col).Text = "Cash"
                        End If

                    Case "ChangeInAcctMethFlg"
                        ' Only an exact "Y" shows Yes. "y", "N" or an empty element all show No.
                        If ChildNodePartA_OI.InnerText = "Y" Then
                            sprOI_Sheet1.Cells(1, Col).Text = "Yes"
                        Else
                            sprOI_Sheet1.Cells(1, Col).Text = "No"
                        End If
                    Case "ProfDeviatDueAcctMeth"
                        sprOI_Sheet1.Cells(2, Col).Text = ChildNodePartA_OI.InnerText
                    ' The four sub-elements are read by position into rows 4 to 7, and row 3 is
                    ' not written. The third one is a Y flag shown as Yes or No. Positions count
                    ' every child node, including comments, so the element order in the XML
                    ' decides which cell receives each value.
                    Case "MethodOfValClgStk"
                        sprOI_Sheet1.Cells(4, Col).Text = ChildNodePartA_OI.ChildNodes.Item(0).InnerText
                        sprOI_Sheet1.Cells(5, Col).Text = ChildNodePartA_OI.ChildNodes.Item(1).InnerText
                        If ChildNodePartA_OI.ChildNodes.Item(2).InnerText = "Y" Then
                            sprOI_Sheet1.Cells(6, Col).Text = "Yes"
                        Else
                            sprOI_Sheet1.Cells(6, Col).Text = "No"
                        End If
                        sprOI_Sheet1.Cells(7, Col).Text = ChildNodePartA_OI.ChildNodes.Item(3).InnerText

                    ' Six positional sub-elements fill rows 9 through 14.
                    Case "NoCredToPLAmt"
                        sprOI_Sheet1.Cells(9, Col).Text = ChildNodePartA_OI.ChildNodes.Item(0).InnerText
                        sprOI_Sheet1.Cells(10, Col).Text = ChildNodePartA_OI.ChildNodes.Item(1).InnerText
                        sprOI_Sheet1.Cells(11, Col).Text = ChildNodePartA_OI.ChildNodes.Item(2).InnerText
                        sprOI_Sheet1.Cells(12, Col).Text = ChildNodePartA_OI.ChildNodes.Item(3).InnerText
                        sprOI_Sheet1.Cells(13, Col).Text = ChildNodePartA_OI.ChildNodes.Item(4).InnerText
                        sprOI_Sheet1.Cells(14, Col).Text = ChildNodePartA_OI.ChildNodes.Item(5).InnerText

                    ' Eighteen sub-elements fill rows 16 to 33, but the order is not straight.
                    ' Items 0 to 9 go to rows 16 to 25 and item 14 goes to row 26. Items 10 to 13
                    ' go to rows 27 to 30, and items 15 to 17 go to rows 31 to 33. A change to the
                    ' row layout must keep this mapping.
                    Case "AmtDisallUs36"
                        sprOI_Sheet1.Cells(16, Col).Text = ChildNodePartA_OI.ChildNodes.Item(0).InnerText
                        sprOI_Sheet1.Cells(17, Col).Text = ChildNodePartA_OI.ChildNodes.Item(1).InnerText
                        sprOI_Sheet1.Cells(18, Col).Text = ChildNodePartA_OI.ChildNodes.Item(2).InnerText
                        sprOI_Sheet1.Cells(19, Col).Text = ChildNodePartA_OI.ChildNodes.Item(3).InnerText
                        sprOI_Sheet1.Cells(20, Col).Text = ChildNodePartA_OI.ChildNodes.Item(4).InnerText
                        sprOI_Sheet1.Cells(21, Col).Text = ChildNodePartA_OI.ChildNodes.Item(5).InnerText
                        sprOI_Sheet1.Cells(22, Col).Text = ChildNodePartA_OI.ChildNodes.Item(6).InnerText
                        sprOI_Sheet1.Cells(23, Col).Text = ChildNodePartA_OI.ChildNodes.Item(7).InnerText
                        sprOI_Sheet1.Cells(24, Col).Text = ChildNodePartA_OI.ChildNodes.Item(8).InnerText
                        sprOI_Sheet1.Cells(25, Col).Text = ChildNodePartA_OI.ChildNodes.Item(9).InnerText
                        sprOI_Sheet1.Cells(26, Col).Text = ChildNodePartA_OI.ChildNodes.Item(14).InnerText
                        sprOI_Sheet1.Cells(27, Col).Text = ChildNodePartA_OI.ChildNodes.Item(10).InnerText
                        sprOI_Sheet1.Cells(28, Col).Text = ChildNodePartA_OI.ChildNodes.Item(11).InnerText
                        sprOI_Sheet1.Cells(29, Col).Text = ChildNodePartA_OI.ChildNodes.Item(12).InnerText
                        sprOI_Sheet1.Cells(30, Col).Text = ChildNodePartA_OI.ChildNodes.Item(13).InnerText
                        sprOI_Sheet1.Cells(31, Col).Text = ChildNodePartA_OI.ChildNodes.Item(15).InnerText
                        sprOI_Sheet1.Cells(32, Col).Text = ChildNodePartA_OI.ChildNodes.Item(16).InnerText
                        sprOI_Sheet1.Cells(33, Col).Text = ChildNodePartA_OI.ChildNodes.Item(17).InnerText

                    ' Ten positional sub-elements fill rows 35 through 44, one row each in order.
                    Case "AmtDisallUs37"
                        sprOI_Sheet1.Cells(35, Col).Text = ChildNodePartA_OI.ChildNodes.Item(0).InnerText
                        sprOI_Sheet1.Cells(36, Col).Text = ChildNodePartA_OI.ChildNodes.Item(1).InnerText
                        sprOI_Sheet1.Cells(37, Col).Text = ChildNodePartA_OI.ChildNodes.Item(2).InnerText
                        sprOI_Sheet1.Cells(38, Col).Text = ChildNodePartA_OI.ChildNodes.Item(3).InnerText
                        sprOI_Sheet1.Cells(39, Col).Text = ChildNodePartA_OI.ChildNodes.Item(4).InnerText
                        sprOI_Sheet1.Cells(40, Col).Text = ChildNodePartA_OI.ChildNodes.Item(5).InnerText
                        sprOI_Sheet1.Cells(41, Col).Text = ChildNodePartA_OI.ChildNodes.Item(6).InnerText
                        sprOI_Sheet1.Cells(42, Col).Text = ChildNodePartA_OI.ChildNodes.Item(7).InnerText
                        sprOI_Sheet1.Cells(43, Col).Text = ChildNodePartA_OI.ChildNodes.Item(8).InnerText
                        sprOI_Sheet1.Cells(44, Col).Text = ChildNodePartA_OI.ChildNodes.Item(9).InnerText

                    ' Ten positional sub-elements fill rows 46 through 55, one row each in order.
                    Case "AmtDisallUs40"
                        sprOI_Sheet1.Cells(46, Col).Text = ChildNodePartA_OI.ChildNodes.Item(0).InnerText
                        sprOI_Sheet1.Cells(47, Col).Text = ChildNodePartA_OI.ChildNodes.Item(1).InnerText
                        sprOI_Sheet1.Cells(48, Col).Text = ChildNodePartA_OI.ChildNodes.Item(2).InnerText
                        sprOI_Sheet1.Cells(49, Col).Text = ChildNodePartA_OI.ChildNodes.Item(3).InnerText
                        sprOI_Sheet1.Cells(50, Col).Text = ChildNodePartA_OI.ChildNodes.Item(4).InnerText
                        sprOI_Sheet1.Cells(51, Col).Text = ChildNodePartA_OI.ChildNodes.Item(5).InnerText
                        sprOI_Sheet1.Cells(52, Col).Text = ChildNodePartA_OI.ChildNodes.Item(6).InnerText
                        sprOI_Sheet1.Cells(53, Col).Text = ChildNodePartA_OI.ChildNodes.Item(7).InnerText
                        sprOI_Sheet1.Cells(54, Col).Text = ChildNodePartA_OI.ChildNodes.Item(8).InnerText
                        sprOI_Sheet1.Cells(55, Col).Text = ChildNodePartA_OI.ChildNodes.Item(9).InnerText

                    ' Six positional sub-elements fill rows 57 through 62.
                    Case "AmtDisallUs40A"
                        sprOI_Sheet1.Cells(57, Col).Text = ChildNodePartA_OI.ChildNodes.Item(0).InnerText
                        sprOI_Sheet1.Cells(58, Col).Text = ChildNodePartA_OI.ChildNodes.Item(1).InnerText
                        sprOI_Sheet1.Cells(59, Col).Text = ChildNodePartA_OI.ChildNodes.Item(2).InnerText
                        sprOI_Sheet1.Cells(60, Col).Text = ChildNodePartA_OI.ChildNodes.Item(3).InnerText
                        sprOI_Sheet1.Cells(61, Col).Text = ChildNodePartA_OI.ChildNodes.Item(4).InnerText
                        sprOI_Sheet1.Cells(62, Col).Text = ChildNodePartA_OI.ChildNodes.Item(5).InnerText
                    ' This case looks inside the wrapper for AmtUs43B children rather than reading
                    ' the wrapper's own sub-elements by position. Each AmtUs43B fills rows 64 to
                    ' 70 from its seven sub-elements. If there are several, each one overwrites
                    ' the same rows, so the last one is shown.
                    Case "AmtDisallUs43BPyNowAll"
                        If ChildNodePartA_OI.HasChildNodes Then
                            For k As Integer = 0 To ChildNodePartA_OI.ChildNodes.Count - 1
                                Dim ChildNodePartA_OI1 As XmlNode = ChildNodePartA_OI.ChildNodes.Item(k)
                                If ChildNodePartA_OI1 Is Nothing Then Continue For
                                ' The prefix is stripped here as well, so nested names match the
                                ' same way top-level names do.
                                Select Case ChildNodePartA_OI1.Name.Replace(strVar, "")
                                    Case "AmtUs43B"
                                        sprOI_Sheet1.Cells(64, Col).Text = ChildNodePartA_OI1.ChildNodes.Item(0).InnerText
                                        sprOI_Sheet1.Cells(65, Col).Text = ChildNodePartA_OI1.ChildNodes.Item(1).InnerText
                                        sprOI_Sheet1.Cells(66, Col).Text = ChildNodePartA_OI1.ChildNodes.Item(2).InnerText
                                        sprOI_Sheet1.Cells(67, Col).Text = ChildNodePartA_OI1.ChildNodes.Item(3).InnerText
                                        sprOI_Sheet1.Cells(68, Col).Text = ChildNodePartA_OI1.ChildNodes.Item(4).InnerText
                                        sprOI_Sheet1.Cells(69, Col).Text = ChildNodePartA_OI1.ChildNodes.Item(5).InnerText
                                        sprOI_Sheet1.Cells(70, Col).Text = ChildNodePartA_OI1.ChildNodes.Item(6).InnerText
                                End Select
                            Next
                        End If

                    ' This case is read the same way as the case above but writes rows 72 to 78.
                    ' The two wrappers share the inner name AmtUs43B, and only the outer case
                    ' decides which block of rows receives the values.
                    Case "AmtDisall43B"
                        If ChildNodePartA_OI.HasChildNodes Then
                            For k As Integer = 0 To ChildNodePartA_OI.ChildNodes.Count - 1
                                Dim ChildNodePartA_OI1 As XmlNode = ChildNodePartA_OI.ChildNodes.Item(k)
                                If ChildNodePartA_OI1 Is Nothing Then Continue For
                                Select Case ChildNodePartA_OI1.Name.Replace(strVar, "")
                                    Case "AmtUs43B"
                                        sprOI_Sheet1.Cells(72, Col).Text = ChildNodePartA_OI1.ChildNodes.Item(0).InnerText
                                        sprOI_Sheet1.Cells(73, Col).Text = ChildNodePartA_OI1.ChildNodes.Item(1).InnerText
                                        sprOI_Sheet1.Cells(74, Col).Text = ChildNodePartA_OI1.ChildNodes.Item(2).InnerText
                                        sprOI_Sheet1.Cells(75, Col).Text = ChildNodePartA_OI1.ChildNodes.Item(3).InnerText
                                        sprOI_Sheet1.Cells(76, Col).Text = ChildNodePartA_OI1.ChildNodes.Item(4).InnerText
                                        sprOI_Sheet1.Cells(77, Col).Text = ChildNodePartA_OI1.ChildNodes.Item(5).InnerText
                                        sprOI_Sheet1.Cells(78, Col).Text = ChildNodePartA_OI1.ChildNodes.Item(6).InnerText
                                End Select
                            Next
                        End If

                    ' Each ExciseCustomsVAT child fills rows 80 to 83 from four positional
                    ' sub-elements. Later entries overwrite earlier ones, and other child names
                    ' are skipped.
                    Case "AmtExciseCustomsVATOutstanding"
                        If ChildNodePartA_OI.HasChildNodes Then
                            For k As Integer = 0 To ChildNodePartA_OI.ChildNodes.Count - 1
                                Dim ChildNodePartA_OI1 As XmlNode = ChildNodePartA_OI.ChildNodes.Item(k)
                                If ChildNodePartA_OI1 Is Nothing Then Continue For
                                Select Case ChildNodePartA_OI1.Name.Replace(strVar, "")
                                    Case "ExciseCustomsVAT"
                                        sprOI_Sheet1.Cells(80, Col).Text = ChildNodePartA_OI1.ChildNodes.Item(0).InnerText
                                        sprOI_Sheet1.Cells(81, Col).Text = ChildNodePartA_OI1.ChildNodes.Item(1).InnerText
                                        sprOI_Sheet1.Cells(82, Col).Text = ChildNodePartA_OI1.ChildNodes.Item(2).InnerText
                                        sprOI_Sheet1.Cells(83, Col).Text = ChildNodePartA_OI1.ChildNodes.Item(3).InnerText
                                End Select
                            Next
                        End If
                    ' The last three cases take the element's full InnerText, so any nested markup
                    ' is flattened into one string. Rows 85 to 87 are written with no yes/no
                    ' translation.
                    Case "DeemedProfUs33ABs"
                        sprOI_Sheet1.Cells(85, Col).Text = ChildNodePartA_OI.InnerText
                    Case "ProfTaxAmtUs41"
                        sprOI_Sheet1.Cells(86, Col).Text = ChildNodePartA_OI.InnerText

                    Case "PriorAmtIncCrDrPL"
                        sprOI_Sheet1.Cells(87, Col).Text = ChildNodePartA_OI.InnerText

                End Select
            Next i
        End If

    End Sub


#End Region
End Class
