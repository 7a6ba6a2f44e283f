' Copies values from an XML return document into three spreadsheet grids on the partial frmITR2
' form and sets a combo box when the first schedule is present. A single method walks the document
' in three passes, each locating one schedule element with an XPath descendant search, matching
' child element names with the namespace prefix stripped, and writing their InnerText into fixed
' or growing grid cells. The first pass always runs. The pass-through and asset/liability passes
' run only when the shared assessment-year string in TPITRMod1 is at least "2016-17". Cells whose
' elements are absent keep whatever they held before, because nothing is cleared first.
Imports System.Windows.Forms
Imports System.Data.OleDb

Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Xml
Imports FarPoint.Win.Spread


Partial Public Class frmITR2

    ''' <summary>
    ''' strVar is the namespace prefix, or an empty string, that is put before every element name in
    ''' the XPath queries and later removed from node names before matching. It must be a prefix
    ''' nsmgr can resolve, or an empty string for unqualified names. RootNodeName names only the
    ''' first schedule; it is a ByVal parameter and is reused below for the later schedules without
    ''' affecting the caller.
    ''' </summary>
    Private Sub ImportSchedule5AALPTI(ByRef XmlDoc As XmlDocument, strVar As String, RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)


        ' These hold the business name and PAN of the current SchedulePTIDtls entry and are
        ' stamped onto each row that entry produces. They are not reset between entries, so an
        ' entry that lacks either element reuses the previous entry's value, and before the first
        ' assignment they are Nothing.
        Dim pannumber As String
        Dim Businessname As String

        ' "//" searches the whole document, and SelectSingleNode returns the first match in
        ' document order or Nothing when none exists.
        Dim RootNode As XmlNode = XmlDoc.SelectSingleNode("//" + strVar + RootNodeName, nsmgr)
        Dim SubNode As XmlNode
        ' An element that is present but empty leaves both the combo box and the grid untouched,
        ' the same as a missing element.
        If Not RootNode Is Nothing AndAlso RootNode.HasChildNodes Then
            ' The combo box is set to "Yes" only when the schedule has content; it is never set
            ' back to "No" here.
            cboSch5A.Text = "Yes"
            For i As Integer = 0 To RootNode.ChildNodes.Count - 1
                SubNode = RootNode.ChildNodes(i)
                If Not SubNode Is Nothing Then
                    ' Replace removes the prefix so the Case labels can use bare element names.
                    ' Elements with names not listed are ignored.
                    Select Case SubNode.Name.Replace(strVar, "")
                        Case "NameOfSpouse"
                            ' Spouse name and PAN go in column 2 of rows 0 and 1, and the per-head
                            ' figures fill columns 2 to 5 of rows 3, 5, 6 and 7. Row 4 is never
                            ' written by this method.
                            sprITR2Sch5A_Sheet1.Cells(0, 2).Text = SubNode.InnerText
                        Case "PANOfSpouse"
                            sprITR2Sch5A_Sheet1.Cells(1, 2).Text = SubNode.InnerText
                        ' Each income-head element has the same four children, mapped to columns 2
                        ' to 5 in this order: income received, amount apportioned to the spouse,
                        ' TDS deducted, and TDS apportioned to the spouse. Only the target row
                        ' differs between heads.
                        Case "HPHeadIncome"
                            If SubNode.HasChildNodes Then
                                For j = 0 To SubNode.ChildNodes.Count - 1
                                    Dim ChildNode As XmlNode = SubNode.ChildNodes(j)
                                    If Not ChildNode Is Nothing Then
                                        Select Case ChildNode.Name.Replace(strVar, "")
                                            Case "IncRecvdUndHead"
                                                sprITR2Sch5A_Sheet1.Cells(3, 2).Text = ChildNode.InnerText
                                            Case "AmtApprndOfSpouse"
                                                sprITR2Sch5A_Sheet1.Cells(3, 3).Text = ChildNode.InnerText
                                            Case "AmtTDSDeducted"
                                                sprITR2Sch5A_Sheet1.Cells(3, 4).Text = ChildNode.InnerText
                                            Case "TDSApprndOfSpouse"
                                                sprITR2Sch5A_Sheet1.Cells(3, 5).Text = ChildNode.InnerText
                                        End Select
                                    End If
                                Next
                            End If
                        ' The capital-gains head fills row 5 with the same four-column layout as
                        ' row 3.
                        Case "CapGainHeadIncome"
                            If SubNode.HasChildNodes Then
                                For j = 0 To SubNode.ChildNodes.Count - 1
                                    Dim ChildNode As XmlNode = SubNode.ChildNodes(j)
                                    If Not ChildNode Is Nothing Then
                                        Select Case ChildNode.Name.Replace(strVar, "")
                                            Case "IncRecvdUndHead"
                                                sprITR2Sch5A_Sheet1.Cells(5, 2).Text = ChildNode.InnerText
                                            Case "AmtApprndOfSpouse"
                                                sprITR2Sch5A_Sheet1.Cells(5, 3).Text = ChildNode.InnerText
                                            Case "AmtTDSDeducted"
                                                sprITR2Sch5A_Sheet1.Cells(5, 4).Text = ChildNode.InnerText
                                            Case "TDSApprndOfSpouse"
                                                sprITR2Sch5A_Sheet1.Cells(5, 5).Text = ChildNode.InnerText
                                        End Select
                                    End If
                                Next
                            End If
                        ' The other-sources head fills row 6.
                        Case "OtherSourcesHeadIncome"
                            If SubNode.HasChildNodes Then
                                For j = 0 To SubNode.ChildNodes.Count - 1
                                    Dim ChildNode As XmlNode = SubNode.ChildNodes(j)
                                    If Not ChildNode Is Nothing Then
                                        Select Case ChildNode.Name.Replace(strVar, "")
                                            Case "IncRecvdUndHead"
                                                sprITR2Sch5A_Sheet1.Cells(6, 2).Text = ChildNode.InnerText
                                            Case "AmtApprndOfSpouse"
                                                sprITR2Sch5A_Sheet1.Cells(6, 3).Text = ChildNode.InnerText
                                            Case "AmtTDSDeducted"
                                                sprITR2Sch5A_Sheet1.Cells(6, 4).Text = ChildNode.InnerText
                                            Case "TDSApprndOfSpouse"
                                                sprITR2Sch5A_Sheet1.Cells(6, 5).Text = ChildNode.InnerText
                                        End Select
                                    End If
                                Next
                            End If
                        ' The total line fills row 7. Values are copied as given in the XML and
                        ' are not summed from rows 3, 5 and 6.
                        Case "TotalHeadIncome"
                            If SubNode.HasChildNodes Then
                                For j = 0 To SubNode.ChildNodes.Count - 1
                                    Dim ChildNode As XmlNode = SubNode.ChildNodes(j)
                                    If Not ChildNode Is Nothing Then
                                        Select Case ChildNode.Name.Replace(strVar, "")
                                            Case "IncRecvdUndHead"
                                                sprITR2Sch5A_Sheet1.Cells(7, 2).Text = ChildNode.InnerText
                                            Case "AmtApprndOfSpouse"
                                                sprITR2Sch5A_Sheet1.Cells(7, 3).Text = ChildNode.InnerText
                                            Case "AmtTDSDeducted"
                                                sprITR2Sch5A_Sheet1.Cells(7, 4).Text = ChildNode.InnerText
                                            Case "TDSApprndOfSpouse"
                                                sprITR2Sch5A_Sheet1.Cells(7, 5).Text = ChildNode.InnerText
                                        End Select
                                    End If
                                Next
                            End If
                    End Select
                End If
            Next
        End If
        ' This is a string comparison, not a numeric one, and it works because the year strings
        ' share one fixed-width format. For example, "2015-16" < "2016-17" is True, so the method
        ' returns after the first schedule. "2016-17" and "2017-18" are not less, so processing
        ' continues.
        If TPITRMod1.strAY < "2016-17" Then
            Exit Sub
        End If


        ' From here on, pass-through income entries are added to sprPTI as rows. Each non-zero
        ' income item in an entry becomes its own row.
        RootNodeName = "SchedulePTI"
        RootNode = XmlDoc.SelectSingleNode("//" + strVar + RootNodeName, nsmgr)
        If Not RootNode Is Nothing Then
            ' iRow is the next grid row to fill. It is shared by every entry and income type, so
            ' rows are written in XML document order starting from row 0.
            Dim iRow As Integer = 0
            If RootNode.HasChildNodes Then
                For i As Integer = 0 To RootNode.ChildNodes.Count - 1
                    SubNode = RootNode.ChildNodes(i)
                    If Not SubNode Is Nothing Then
                        Select Case SubNode.Name.Replace(strVar, "")
                            ' Each SchedulePTIDtls element describes one business. Its name and
                            ' PAN must come before its income elements in the XML for the rows to
                            ' carry that entry's values.
                            Case "SchedulePTIDtls"
                                If SubNode.HasChildNodes Then
                                    ' The grid gains a row only when the next row to fill is past
                                    ' the end. The per-item checks below use RowCount - 1 instead.
                                    If iRow >= sprPTI_Sheet1.RowCount Then
                                        sprPTI_Sheet1.RowCount += 1
                                    End If
                                    For j = 0 To SubNode.ChildNodes.Count - 1
                                        Dim SubSubNode As XmlNode
                                        SubSubNode = SubNode.ChildNodes(j)
                                        If Not SubSubNode Is Nothing Then
                                            Select Case SubSubNode.Name.Replace(strVar, "")
                                                ' Name and PAN are only remembered here. They reach
                                                ' the grid only when a following income element
                                                ' produces a row.
                                                Case "BusinessName"
                                                    Businessname = SubSubNode.InnerText
                                                Case "BusinessPAN"
                                                    pannumber = SubSubNode.InnerText
                                                Case "IncFromHP"
                                                    ' Val returns 0 for empty or non-numeric text, so
                                                    ' items with no amount and items with a zero amount
                                                    ' both produce no row. The first child is the income
                                                    ' amount and the second is the pass-through amount.
                                                    If Not Val(SubSubNode.ChildNodes(0).InnerText) = 0.0R Then
                                                        ' Comparing against RowCount - 1 keeps one blank row
                                                        ' below the last filled row. For example, with
                                                        ' RowCount 3 and iRow 2, the test 2 >= 2 adds a row,
                                                        ' making RowCount 4. Row 2 is filled, iRow becomes
                                                        ' 3, and row 3 stays empty.
                                                        If iRow >= sprPTI_Sheet1.RowCount - 1 Then
                                                            sprPTI_Sheet1.RowCount += 1
                                                        End If
                                                        sprPTI_Sheet1.Cells(iRow, 0).Text = Businessname
                                                        sprPTI_Sheet1.Cells(iRow, 1).Text = pannumber
                                                        sprPTI_Sheet1.Cells(iRow, 2).Text = "House Property"
                                                        sprPTI_Sheet1.Cells(iRow, 4).Text = SubSubNode.ChildNodes(0).InnerText  'Amount of income Type.
                                                        sprPTI_Sheet1.Cells(iRow, 5).Text = SubSubNode.ChildNodes(1).InnerText  'Amount of PTI.
                                                        iRow += 1
                                                    End If
                                                ' Each capital-gains child becomes a separate row
                                                ' labelled short-term or long-term. Columns 4 and 5
                                                ' are taken from its first two children.
                                                Case "CapitalGainsPTI"
                                                    If SubNode.HasChildNodes Then
                                                        For k = 0 To SubSubNode.ChildNodes.Count - 1
                                                            Dim SubOfSubNode As XmlNode
                                                            SubOfSubNode = SubSubNode.ChildNodes(k)
                                                            If Not SubSubNode Is Nothing Then
                                                                Select Case SubOfSubNode.Name.Replace(strVar, "")
                                                                    Case "ShortTermCG"
                                                                        ' A short-term gain whose first child's value is
                                                                        ' zero is skipped, the same as a zero house-property
                                                                        ' amount.
                                                                        If Not Val(SubOfSubNode.ChildNodes(0).InnerText) = 0.0R Then
                                                                            If iRow >= sprPTI_Sheet1.RowCount - 1 Then
                                                                                sprPTI_Sheet1.RowCount += 1
                                                                            End If
                                                                            sprPTI_Sheet1.Cells(iRow, 0).Text = Businessname
                                                                            sprPTI_Sheet1.Cells(iRow, 1).Text = pannumber
                                                                            sprPTI_Sheet1.Cells(iRow, 2).Text = "Short Term Capital Gain"
                                                                            sprPTI_Sheet1.Cells(iRow, 4).Text = SubOfSubNode.ChildNodes(0).InnerText
                                                                            sprPTI_Sheet1.Cells(iRow, 5).Text = SubOfSubNode.ChildNodes(1).InnerText
                                                                            iRow += 1
                                                                        End If
                                                                    Case "LongTermCG"
                                                                        ' Unlike the other branches, the long-term amount is
                                                                        ' compared without Val. It depends on Visual Basic's
                                                                        ' implicit conversion of the InnerText string to
                                                                        ' Double for the comparison.
                                                                        If Not SubOfSubNode.ChildNodes(0).InnerText = 0.0R Then
                                                                            If iRow >= sprPTI_Sheet1.RowCount - 1 Then
                                                                                sprPTI_Sheet1.RowCount += 1
                                                                            End If
                                                                            sprPTI_Sheet1.Cells(iRow, 0).Text = Businessname
                                                                            sprPTI_Sheet1.Cells(iRow, 1).Text = pannumber
                                                                            sprPTI_Sheet1.Cells(iRow, 2).Text = "Long Term Capital Gain"
                                                                            sprPTI_Sheet1.Cells(iRow, 4).Text = SubOfSubNode.ChildNodes(0).InnerText
                                                                            sprPTI_Sheet1.Cells(iRow, 5).Text = SubOfSubNode.ChildNodes(1).InnerText
                                                                            iRow += 1
                                                                        End If
                                                                End Select
                                                            End If
                                                        Next
                                                    End If
                                                ' Each claimed-income child is handled by its own
                                                ' branch. Sec23FBB has the same flat two-amount
                                                ' layout as the capital-gains items. The two
                                                ' exemption-detail elements have a nested layout.
                                                Case "IncClmdPTI"
                                                    If SubNode.HasChildNodes Then
                                                        For k = 0 To SubSubNode.ChildNodes.Count - 1
                                                            Dim SubOfSubNode As XmlNode
                                                            SubOfSubNode = SubSubNode.ChildNodes(k)
                                                            If Not SubSubNode Is Nothing Then
                                                                Select Case SubOfSubNode.Name.Replace(strVar, "")
                                                                    ' The row label is the literal "Sec23FBB". Columns 4
                                                                    ' and 5 get its first and second child texts when
                                                                    ' the first is non-zero.
                                                                    Case "Sec23FBB"
                                                                        If Not Val(SubOfSubNode.ChildNodes(0).InnerText) = 0.0R Then
                                                                            If iRow >= sprPTI_Sheet1.RowCount - 1 Then
                                                                                sprPTI_Sheet1.RowCount += 1
                                                                            End If
                                                                            sprPTI_Sheet1.Cells(iRow, 0).Text = Businessname
                                                                            sprPTI_Sheet1.Cells(iRow, 1).Text = pannumber
                                                                            sprPTI_Sheet1.Cells(iRow, 2).Text = "Sec23FBB"
                                                                            sprPTI_Sheet1.Cells(iRow, 4).Text = SubOfSubNode.ChildNodes(0).InnerText
                                                                            sprPTI_Sheet1.Cells(iRow, 5).Text = SubOfSubNode.ChildNodes(1).InnerText
                                                                            iRow += 1
                                                                        End If
                                                                    ' An exemption-detail element has a first child
                                                                    ' whose text goes to column 3. Its second child is a
                                                                    ' container holding the income amount and the
                                                                    ' pass-through amount.
                                                                    Case "SecBIncExmptDtl"
                                                                        ' The spare row is added before the amount is
                                                                        ' checked, so a zero amount can still grow the grid
                                                                        ' by one empty row.
                                                                        If iRow >= sprPTI_Sheet1.RowCount - 1 Then
                                                                            sprPTI_Sheet1.RowCount += 1
                                                                        End If
                                                                        If SubOfSubNode.HasChildNodes Then
                                                                            Dim SubSubNode1 As XmlNode
                                                                            ' Only the second child holds the amounts, so the
                                                                            ' zero test is made on that container's first child,
                                                                            ' not on the element itself.
                                                                            SubSubNode1 = SubOfSubNode.ChildNodes(1)
                                                                            If Not Val(SubSubNode1.ChildNodes(0).InnerText) = 0.0R Then
                                                                                sprPTI_Sheet1.Cells(iRow, 4).Text = SubSubNode1.ChildNodes(0).InnerText
                                                                                sprPTI_Sheet1.Cells(iRow, 5).Text = SubSubNode1.ChildNodes(1).InnerText
                                                                                sprPTI_Sheet1.Cells(iRow, 0).Text = Businessname
                                                                                sprPTI_Sheet1.Cells(iRow, 1).Text = pannumber
                                                                                sprPTI_Sheet1.Cells(iRow, 2).Text = "SectionBIncomeExmptDetails"
                                                                                ' Column 3 is filled only by the two
                                                                                ' exemption-detail branches. Rows of other income
                                                                                ' types leave it as it was.
                                                                                sprPTI_Sheet1.Cells(iRow, 3).Text = SubOfSubNode.ChildNodes(0).InnerText
                                                                                iRow += 1
                                                                            End If
                                                                        End If
                                                                    ' This branch follows the same layout and steps as
                                                                    ' SecBIncExmptDtl. It differs only in the label
                                                                    ' written to column 2.
                                                                    Case "SecCIncExmptDtl"
                                                                        If iRow >= sprPTI_Sheet1.RowCount - 1 Then
                                                                            sprPTI_Sheet1.RowCount += 1
                                                                        End If
                                                                        If SubOfSubNode.HasChildNodes Then
                                                                            Dim SubSubNode2 As XmlNode
                                                                            SubSubNode2 = SubOfSubNode.ChildNodes(1)
                                                                            If Not Val(SubSubNode2.ChildNodes(0).InnerText) = 0.0R Then
                                                                                sprPTI_Sheet1.Cells(iRow, 4).Text = SubSubNode2.ChildNodes(0).InnerText
                                                                                sprPTI_Sheet1.Cells(iRow, 5).Text = SubSubNode2.ChildNodes(1).InnerText
                                                                                sprPTI_Sheet1.Cells(iRow, 0).Text = Businessname
                                                                                sprPTI_Sheet1.Cells(iRow, 1).Text = pannumber
                                                                                sprPTI_Sheet1.Cells(iRow, 2).Text = "SectionCIncomeExmptDetails"
                                                                                sprPTI_Sheet1.Cells(iRow, 3).Text = SubOfSubNode.ChildNodes(0).InnerText
                                                                                iRow += 1
                                                                            End If
                                                                        End If
                                                                End Select
                                                            End If
                                                        Next
                                                    End If
                                                ' Other-source income is read directly from this
                                                ' element's first two children. As in the exemption
                                                ' branches, the spare row is ensured before the zero
                                                ' check.
                                                Case "IncOthSrc"
                                                    If iRow >= sprPTI_Sheet1.RowCount - 1 Then
                                                        sprPTI_Sheet1.RowCount += 1
                                                    End If
                                                    ' Zero or non-numeric other-source amounts are
                                                    ' skipped, and iRow is left on the same row for the
                                                    ' next item.
                                                    If Not Val(SubSubNode.ChildNodes(0).InnerText) = 0.0R Then
                                                        sprPTI_Sheet1.Cells(iRow, 0).Text = Businessname
                                                        sprPTI_Sheet1.Cells(iRow, 1).Text = pannumber
                                                        sprPTI_Sheet1.Cells(iRow, 2).Text = "Other Sources"
                                                        sprPTI_Sheet1.Cells(iRow, 4).Text = SubSubNode.ChildNodes(0).InnerText  'Amount of income Type.
                                                        sprPTI_Sheet1.Cells(iRow, 5).Text = SubSubNode.ChildNodes(1).InnerText  'Amount of PTI.
                                                        iRow += 1
                                                    End If
                                            End Select
                                        End If
                                    Next
                                End If
                        End Select
                    End If
                Next
            End If
            ' The sprPTI change handler runs once, after every row is written, not once for each
            ' cell. It is passed Nothing for both the sender and the event arguments, so the
            ' handler must work without them.
            sprPTI_Change(Nothing, Nothing)
        End If
        ' Asset and liability totals are copied into column 5 of sprSchAL at fixed rows.
        RootNodeName = "ScheduleAL"
        RootNode = XmlDoc.SelectSingleNode("//" + strVar + RootNodeName, nsmgr)
        ' A missing ScheduleAL ends the method. It is the last pass, so nothing is skipped after
        ' it.
        If RootNode Is Nothing Then Exit Sub
        ' The XPath query is re-run for each access and returns the same element as RootNode, so
        ' the loop walks that element's children.
        If XmlDoc.SelectSingleNode("//" + strVar + "ScheduleAL", nsmgr).HasChildNodes Then
            For i = 0 To XmlDoc.SelectSingleNode("//" + strVar + "ScheduleAL", nsmgr).ChildNodes.Count - 1
                SubNode = XmlDoc.SelectSingleNode("//" + strVar + "ScheduleAL", nsmgr).ChildNodes(i)
                If Not SubNode Is Nothing Then
                    Select Case SubNode.Name.Replace(strVar, "")
                        ' Land and building go to rows 2 and 3 using the element's full InnerText.
                        ' Movable assets fill rows 5 to 8, and the liability fills row 9. Row 4 is
                        ' not written.
                        Case "ImmovableAssetLand"
                            sprSchAL_Sheet1.Cells(2, 5).Text = SubNode.InnerText
                        Case "ImmovableAssetBuilding"
                            sprSchAL_Sheet1.Cells(3, 5).Text = SubNode.InnerText
                        ' Only the four movable-asset children listed are mapped. Any other child
                        ' element inside MovableAsset is ignored.
                        Case "MovableAsset"
                            If SubNode.HasChildNodes Then
                                For j = 0 To SubNode.ChildNodes.Count - 1
                                    Dim ChildNode As XmlNode = SubNode.ChildNodes(j)
                                    If Not ChildNode Is Nothing Then
                                        Select Case ChildNode.Name.Replace(strVar, "")
                                            Case "CashInHand"
                                                sprSchAL_Sheet1.Cells(5, 5).Text = ChildNode.InnerText
                                            Case "JewelleryBullionEtc"
                                                sprSchAL_Sheet1.Cells(6, 5).Text = ChildNode.InnerText
                                            Case "VehiclYachtsBoatsAircrafts"
                                                sprSchAL_Sheet1.Cells(7, 5).Text = ChildNode.InnerText
                                            ' The total is copied from the XML as given into row
                                            ' 8. It is not recomputed from rows 2 to 7.
                                            Case "TotalImmovablMovablAssets"
                                                sprSchAL_Sheet1.Cells(8, 5).Text = ChildNode.InnerText
                                        End Select
                                    End If
                                Next
                            End If
                        ' The liability value fills row 9, the last row this method writes in
                        ' sprSchAL.
                        Case "LiabilityInRelatAssets"
                            sprSchAL_Sheet1.Cells(9, 5).Text = SubNode.InnerText
                    End Select
                End If
            Next
        End If
    End Sub
End Class
