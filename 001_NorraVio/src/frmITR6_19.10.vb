' Loads values from an income-tax XML document into grids and text boxes on this form, one
' schedule element per routine. Each routine finds its element anywhere in the document with an
' XPath of "//" plus the prefix strVar plus a fixed name, using nsmgr to resolve that prefix. It
' then walks the element's children, strips strVar from each child's name, and matches the result
' against fixed element names that map to fixed cells or appended rows. Every routine except
' ImportScheduleSI uses On Error Resume Next, so a missing nested node skips only that one
' assignment and the walk carries on. ImportScheduleVIA depends on document order and ends by
' running the deduction grid's change handler.
Imports System.Xml

Partial Public Class frmITR6_19
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills column 2 of the 80-IB grid, rows 0 to 12, one row per recognised element. Each value
    ''' is read from the first child of the element's second child, and Val turns text with no
    ''' leading number into 0.
    ''' </summary>
    Private Sub ImportSchedule80_IB(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        ' If an element lacks the nested ChildNodes(1).ChildNodes(0) path, indexing fails, the
        ' cell assignment is skipped, and execution moves on to the next child, leaving that cell
        ' unchanged.
        On Error Resume Next
        Dim j As Integer = 1
        Dim mainNode As XmlNode, subNode As XmlNode           'main and sub nodes in xml
        mainNode = XmlDoc.SelectSingleNode("//" & strVar & "Schedule80_IB", nsmgr)
        If mainNode Is Nothing Then
            Exit Sub
        End If
        If mainNode.HasChildNodes Then      'If MainNode Has Chlid Nodes Then
            For i = 0 To mainNode.ChildNodes.Count - 1              'Loop For No of Child Nodes
                subNode = mainNode.ChildNodes.Item(i)           'Getting Child Nodes on Index
                If Not subNode Is Nothing Then                  'If Childe Node is not blank The execute below code
                    ' Replace removes every occurrence of strVar in the name, not only the leading
                    ' prefix, so the bare names below match whatever prefix the caller passes.
                    Select Case subNode.Name.Replace(strVar, "")
                        ' Matched here with an empty body so this element does not fall into Case
                        ' Else and overwrite row 13.
                        Case "Sch80SectionCode"                 'Match Case With Node Name after string replaced
                        Case "DeductJKLocUs80_IB_4_Und"
                            sprSch80IB_Sheet1.Cells(0, 2).Value = Val(subNode.ChildNodes(1).ChildNodes(0).InnerText)
                        Case "DeductBackStatesUs80_IB_4_Und"
                            sprSch80IB_Sheet1.Cells(1, 2).Value = Val(subNode.ChildNodes(1).ChildNodes(0).InnerText)
                        Case "DeductBackDisttUs80_IB_5_Und"
                            sprSch80IB_Sheet1.Cells(2, 2).Value = Val(subNode.ChildNodes(1).ChildNodes(0).InnerText)
                        Case "DeductMultiplexUs80_IB_7A_Und"
                            sprSch80IB_Sheet1.Cells(3, 2).Value = Val(subNode.ChildNodes(1).ChildNodes(0).InnerText)
                        Case "DeductConvCentUs80_IB_7B_Und"
                            sprSch80IB_Sheet1.Cells(4, 2).Value = Val(subNode.ChildNodes(1).ChildNodes(0).InnerText)
                        Case "DeductCmpnyCarryUs80_IB_8A_Und"
                            sprSch80IB_Sheet1.Cells(5, 2).Value = Val(subNode.ChildNodes(1).ChildNodes(0).InnerText)
                        Case "DeductMinOilUs80_IB_9_Und"
                            sprSch80IB_Sheet1.Cells(6, 2).Value = Val(subNode.ChildNodes(1).ChildNodes(0).InnerText)
                        Case "DeductHousUs80_IB_10_Und"
                            sprSch80IB_Sheet1.Cells(7, 2).Value = Val(subNode.ChildNodes(1).ChildNodes(0).InnerText)
                        Case "DeductColdChainUs80_IB_11_Und"
                            sprSch80IB_Sheet1.Cells(8, 2).Value = Val(subNode.ChildNodes(1).ChildNodes(0).InnerText)
                        Case "DeductFruitVegUs80_IB_11A_Und"
                            sprSch80IB_Sheet1.Cells(9, 2).Value = Val(subNode.ChildNodes(1).ChildNodes(0).InnerText)
                        Case "DeductFoodGrainUs80_IB_11A_Und"
                            sprSch80IB_Sheet1.Cells(10, 2).Value = Val(subNode.ChildNodes(1).ChildNodes(0).InnerText)
                        Case "DeductRurHospUs80_IB_11B_Und"
                            sprSch80IB_Sheet1.Cells(11, 2).Value = Val(subNode.ChildNodes(1).ChildNodes(0).InnerText)
                        Case "DeductHospAnyAreaUs80IB_11C_Und"
                            sprSch80IB_Sheet1.Cells(12, 2).Value = Val(subNode.ChildNodes(1).ChildNodes(0).InnerText)
                        Case Else
                            ' Any unmatched child lands in row 13, so if several unknown children
                            ' exist, the last one wins. InnerText joins all descendant text into
                            ' one string before Val reads its leading number.
                            sprSch80IB_Sheet1.Cells(13, 2).Value = Val(subNode.InnerText)
                    End Select
                End If
            Next
        End If
    End Sub
    ''' <summary>
    ''' Unlike the other import routines, this one has no On Error Resume Next, so an exception
    ''' reaches the caller. Each SplCodeRateTax element with children becomes one grid row, starting
    ''' at row 0. Existing rows are overwritten from the top and are not cleared.
    ''' </summary>
    Private Sub ImportScheduleSI(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        Dim ndRoot As XmlNode, subnode As XmlNode           'main and sub nodes in xml
        ndRoot = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleSI", nsmgr)
        If ndRoot Is Nothing Then Exit Sub
        If ndRoot.HasChildNodes Then        'If MainNode Has Chlid Nodes Then
            Dim row As Integer = 0
            For i = 0 To ndRoot.ChildNodes.Count - 1
                subnode = ndRoot.ChildNodes.Item(i)
                If Not subnode Is Nothing Then
                    Select Case subnode.Name.Replace(strVar, "")
                        Case "SplCodeRateTax"
                            If subnode.HasChildNodes Then
                                ' Growing by one row is enough because row rises by at most one
                                ' per element. Example: with a 2-row grid and 3 entries, rows 0
                                ' and 1 are reused, then RowCount becomes 3 for the third entry.
                                If row >= sprIncChargebleIT3_Sheet1.RowCount Then sprIncChargebleIT3_Sheet1.RowCount += 1
                                Dim splNodes As XmlNode
                                For j = 0 To subnode.ChildNodes.Count - 1
                                    splNodes = subnode.ChildNodes.Item(j)
                                    If Not splNodes Is Nothing Then
                                        Select Case splNodes.Name.Replace(strVar, "") 'SecCode, SplRatePercent, SplRateInc, SplRateIncTax
                                            Case "SecCode"
                                                sprIncChargebleIT3_Sheet1.Cells(row, 0).Value = splNodes.InnerText
                                            Case "SplRatePercent"
                                                ' The percentage is stored as a fraction, e.g. "30"
                                                ' becomes 0.3.
                                                sprIncChargebleIT3_Sheet1.Cells(row, 1).Value = Val(splNodes.InnerText) / 100
                                            Case "SplRateInc"
                                                sprIncChargebleIT3_Sheet1.Cells(row, 2).Value = Val(splNodes.InnerText)
                                            Case "SplRateIncTax"
                                                sprIncChargebleIT3_Sheet1.Cells(row, 3).Value = Val(splNodes.InnerText)
                                        End Select
                                    End If
                                Next
                                ' Advanced only inside the HasChildNodes branch, so an empty
                                ' SplCodeRateTax element does not use up a grid row.
                                row += 1
                            End If
                        Case "TotSplRateIncTax"
                            ' Copied as raw text, without Val, so the box shows exactly what the
                            ' document holds.
                            txtSchdSITotal.Text = subnode.InnerText
                    End Select
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' The only import routine that locates its element by the caller's RootNodeName. The
    ''' UsrDeductUndChapVIA child appends one row per section, with the name in column 0 and the
    ''' amount in column 1. The DeductUndChapVIA child then writes column 2 of rows it finds by that
    ''' same name. If DeductUndChapVIA comes first in the document, its lookups find no rows.
    ''' </summary>
    Private Sub ImportScheduleVIA(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        On Error Resume Next
        ' Next free deduction row, shared across all UsrDeductUndChapVIA children and starting at
        ' row 0.
        Dim j As Integer = 0
        Dim mainNode As XmlNode, subNode As XmlNode           'main and sub nodes in xml
        mainNode = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        If mainNode Is Nothing Then
            Exit Sub
        End If
        If mainNode.HasChildNodes Then      'If MainNode Has Chlid Nodes Then
            For i = 0 To mainNode.ChildNodes.Count - 1              'Loop For No of Child Nodes
                subNode = mainNode.ChildNodes.Item(i)           'Getting Child Nodes on Index
                If Not subNode Is Nothing Then                  'If Childe Node is not blank The execute below code
                    Select Case subNode.Name.Replace(strVar, "")
                        Case "UsrDeductUndChapVIA"
                            If subNode.HasChildNodes Then
                                For k = 0 To subNode.ChildNodes.Count - 1
                                    ' Only non-empty values become rows; "0" still counts as
                                    ' non-empty. The three total elements are excluded from the
                                    ' rows, and TotalChapVIADeductions goes to the text box
                                    ' instead. VB's And evaluates all four conditions.
                                    If subNode.ChildNodes(k).InnerText <> "" And subNode.ChildNodes(k).Name <> strVar & "TotalChapVIADeductions" And subNode.ChildNodes(k).Name <> strVar & "TotPartBchapterVIA" And subNode.ChildNodes(k).Name <> strVar & "TotPartCchapterVIA" Then 'total of all deduction copy it in txtTotalDeduction if its have data then add row in sprDeductions
                                        If j >= sprDeduction_Sheet1.RowCount Then sprDeduction_Sheet1.RowCount += 1
                                        ' The label strips the literal "ITRForm:Section", not
                                        ' strVar, e.g. "ITRForm:SectionX" becomes "X". With any
                                        ' other prefix, the full element name stays as the label.
                                        ' The lookup in the DeductUndChapVIA branch strips the
                                        ' same literal, so labels and lookups stay consistent.
                                        sprDeduction_Sheet1.Cells(j, 0).Text = subNode.ChildNodes(k).Name.Replace("ITRForm:Section", "")
                                        sprDeduction_Sheet1.Cells(j, 1).Value = Val(subNode.ChildNodes(k).InnerText)
                                        j += 1
                                    ElseIf subNode.ChildNodes(k).Name = strVar & "TotalChapVIADeductions" Then
                                        txtTotalDeduction.Text = subNode.ChildNodes(k).InnerText
                                    End If
                                Next
                            End If
                        Case "DeductUndChapVIA"
                            If subNode.HasChildNodes Then
                                For k = 0 To subNode.ChildNodes.Count - 1
                                    If subNode.ChildNodes(k).InnerText <> "" And subNode.ChildNodes(k).Name <> strVar & "TotalChapVIADeductions" And subNode.ChildNodes(k).Name <> strVar & "TotPartBchapterVIA" And subNode.ChildNodes(k).Name <> strVar & "TotPartCchapterVIA" Then  'total of all deduction copy it in txtTotalDeduction if its have data then add row in sprDeductions
                                        ' Zero or non-numeric amounts are skipped, so column 2
                                        ' keeps whatever it held before.
                                        If Val(subNode.ChildNodes(k).InnerText) > 0 Then
                                            Dim l As Integer
                                            ' The search is bounded by the grid's non-empty row
                                            ' count, and Exit For makes the first row with a
                                            ' matching label take the value.
                                            For l = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
                                                If sprDeduction_Sheet1.Cells(l, 0).Text = subNode.ChildNodes(k).Name.Replace("ITRForm:Section", "") Then
                                                    sprDeduction_Sheet1.Cells(l, 2).Value = Val(subNode.ChildNodes(k).InnerText)
                                                    Exit For
                                                End If
                                            Next
                                        End If
                                    ElseIf subNode.ChildNodes(k).Name = strVar & "TotalChapVIADeductions" Then
                                        ' The same total element fills a different box here than
                                        ' in the UsrDeductUndChapVIA branch.
                                        txtTotalDedcuctionAllowable.Text = subNode.ChildNodes(k).InnerText
                                    End If
                                Next
                            End If
                    End Select
                End If
            Next
        End If
        ' Invokes the grid's change handler directly with a dummy sender and cell (0,0), so its
        ' logic runs once after all rows are loaded, as if that cell had been edited.
        Call sprDeduction_Change(New Object(), New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprDeduction), 0, 0))
    End Sub

    ''' <summary>
    ''' Fills column 3 of the 80-IC grid. Three direct elements go to rows 0 to 2, the nested
    ''' DeductInNorthEast children go to rows 4 to 11, and the total goes to row 12; row 3 is never
    ''' written. There is no Case Else, so unknown names are ignored.
    ''' </summary>
    Private Sub ImportSchedule80_IC(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        On Error Resume Next
        Dim mainNode As XmlNode, subNode As XmlNode           'main and sub nodes in xml
        mainNode = XmlDoc.SelectSingleNode("//" & strVar & "Schedule80_IC", nsmgr)
        If mainNode Is Nothing Then
            Exit Sub
        End If
        If mainNode.HasChildNodes Then      'If MainNode Has Chlid Nodes Then
            For i = 0 To mainNode.ChildNodes.Count - 1              'Loop For No of Child Nodes
                subNode = mainNode.ChildNodes.Item(i)           'Getting Child Nodes on Index
                If Not subNode Is Nothing Then                  'If Childe Node is not blank The execute below code
                    Select Case subNode.Name.Replace(strVar, "")
                        Case "Sch80SectionCode"                 'Match Case With Node Name after string replaced
                        Case "DeductInSikkim_Und"
                            spr80ICIE_Sheet1.Cells(0, 3).Value = Val(subNode.ChildNodes(1).ChildNodes(0).InnerText)
                        Case "DeductInHimachalP_Und"
                            spr80ICIE_Sheet1.Cells(1, 3).Value = Val(subNode.ChildNodes(1).ChildNodes(0).InnerText)
                        Case "DeductInUttaranchal_Und"
                            spr80ICIE_Sheet1.Cells(2, 3).Value = Val(subNode.ChildNodes(1).ChildNodes(0).InnerText)
                        ' One level deeper than the direct elements. Each state element uses the
                        ' same ChildNodes(1).ChildNodes(0) path as the direct ones.
                        Case "DeductInNorthEast"
                            If subNode.HasChildNodes Then
                                For j = 0 To subNode.ChildNodes.Count - 1
                                    Dim subNode1 As XmlNode = subNode.ChildNodes.Item(j)
                                    If Not subNode1 Is Nothing Then
                                        Select Case subNode1.Name.Replace(strVar, "")
                                            Case "Assam_Und"
                                                spr80ICIE_Sheet1.Cells(4, 3).Value = Val(subNode1.ChildNodes(1).ChildNodes(0).InnerText)
                                            Case "ArunachalPradesh_Und"
                                                spr80ICIE_Sheet1.Cells(5, 3).Value = Val(subNode1.ChildNodes(1).ChildNodes(0).InnerText)
                                            Case "Manipur_Und"
                                                spr80ICIE_Sheet1.Cells(6, 3).Value = Val(subNode1.ChildNodes(1).ChildNodes(0).InnerText)
                                            Case "Mizoram_Und"
                                                spr80ICIE_Sheet1.Cells(7, 3).Value = Val(subNode1.ChildNodes(1).ChildNodes(0).InnerText)
                                            Case "Meghalaya_Und"
                                                spr80ICIE_Sheet1.Cells(8, 3).Value = Val(subNode1.ChildNodes(1).ChildNodes(0).InnerText)
                                            Case "Nagaland_Und"
                                                spr80ICIE_Sheet1.Cells(9, 3).Value = Val(subNode1.ChildNodes(1).ChildNodes(0).InnerText)
                                            Case "Tripura_Und"
                                                spr80ICIE_Sheet1.Cells(10, 3).Value = Val(subNode1.ChildNodes(1).ChildNodes(0).InnerText)
                                            Case "TotDeductInNorthEast"
                                                ' The total is read from the whole element's
                                                ' InnerText rather than the nested path used by the
                                                ' state rows.
                                                spr80ICIE_Sheet1.Cells(11, 3).Value = Val(subNode1.InnerText)
                                        End Select
                                    End If
                                Next
                            End If
                        Case "TotSchedule80_IC"
                            spr80ICIE_Sheet1.Cells(12, 3).Value = Val(subNode.InnerText)
                    End Select
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Walks four levels, DeductSEZ, DedUs10Detail, Undertaking, DedFromUndertakingWithAy, copying
    ''' the first two children of each undertaking as text into columns 0 and 1 of the 10AA grid.
    ''' </summary>
    Private Sub ImportSchedule10AA(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        On Error Resume Next
        Dim j As Integer = 1
        Dim mainNode As XmlNode, subNode As XmlNode           'main and sub nodes in xml
        mainNode = XmlDoc.SelectSingleNode("//" & strVar & "Schedule10AA", nsmgr)
        If mainNode Is Nothing Then
            Exit Sub
        End If
        If mainNode.HasChildNodes Then      'If MainNode Has Chlid Nodes Then
            For i = 0 To mainNode.ChildNodes.Count - 1              'Loop For No of Child Nodes
                subNode = mainNode.ChildNodes.Item(i)           'Getting Child Nodes on Index
                If Not subNode Is Nothing Then                  'If Childe Node is not blank The execute below code
                    Select Case subNode.Name.Replace(strVar, "")
                        Case "DeductSEZ"
                            If subNode.HasChildNodes Then
                                For k = 0 To subNode.ChildNodes.Count - 1
                                    Dim subNode1 As XmlNode = subNode.ChildNodes.Item(k)
                                    If Not subNode1 Is Nothing Then
                                        Select Case subNode1.Name.Replace(strVar, "")
                                            Case "DedUs10Detail"
                                                If subNode1.HasChildNodes Then
                                                    For m = 0 To subNode1.ChildNodes.Count - 1
                                                        Dim subNode2 As XmlNode = subNode1.ChildNodes.Item(m)
                                                        Select Case subNode2.Name.Replace(strVar, "")
                                                            Case "Undertaking"
                                                                If subNode2.HasChildNodes Then
                                                                    ' RowCount is reset only when there are more than 3
                                                                    ' undertakings, and this can also shrink the grid,
                                                                    ' e.g. from 10 rows to 5 for 5 children. With 3 or
                                                                    ' fewer, the existing row count and any rows beyond
                                                                    ' those written are kept.
                                                                    If subNode2.ChildNodes.Count > 3 Then sprSch10AA_Sheet1.RowCount = subNode2.ChildNodes.Count
                                                                    ' The grid row is the child's index inside
                                                                    ' Undertaking, so a child with another name leaves
                                                                    ' its row untouched and creates a gap.
                                                                    For n = 0 To subNode2.ChildNodes.Count - 1
                                                                        Dim subNode4 As XmlNode = subNode2.ChildNodes.Item(n)
                                                                        If Not subNode4 Is Nothing Then
                                                                            Select Case subNode4.Name.Replace(strVar, "")
                                                                                Case "DedFromUndertakingWithAy"
                                                                                    ' Text is copied without Val, so values appear
                                                                                    ' exactly as written in the document.
                                                                                    sprSch10AA_Sheet1.Cells(n, 0).Text = subNode4.ChildNodes(0).InnerText
                                                                                    sprSch10AA_Sheet1.Cells(n, 1).Text = subNode4.ChildNodes(1).InnerText
                                                                            End Select
                                                                        End If
                                                                    Next
                                                                End If
                                                            Case "TotalDedUs10Sub"
                                                                ' The subtotal is copied as raw text into the 10AA
                                                                ' total box.
                                                                txtTotalSch10AA.Text = subNode2.InnerText
                                                        End Select
                                                    Next
                                                End If
                                        End Select
                                    End If
                                Next
                            End If
                    End Select
                End If
            Next
        End If
    End Sub
End Class
