' Copies ITR3 schedule data from a loaded XML return document into the form's spreadsheet grids
' and total text boxes. One routine fills Schedule UD and the ICDS schedule, and the other fills
' Schedule 10AA. Each routine finds its section with a descendant XPath search made from the
' caller's prefix and an element name. It then walks the section's child nodes and matches each
' name after removing that prefix. Values go in as raw InnerText with no conversion, and On Error
' Resume Next skips any failing statement so the import keeps going.
Imports System.Xml
Partial Public Class frmITR3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs two independent passes: Schedule UD goes to sprSchUD and txtUD1 to txtUD6, then
    ''' ScheduleICDS goes to sprSchICDS. A missing UD section does not stop the ICDS pass. strVar is
    ''' the prefix placed before each element name in the XPath and stripped from child names before
    ''' matching, and nsmgr must resolve it.
    ''' </summary>
    Private Sub ImportITR3ScheduleUD(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByRef nsmgr As XmlNamespaceManager)
        On Error Resume Next
        ' Detail rows start at 1 because row 0 holds the current-year fields filled below.
        Dim intCountScheduleUD As Integer = 1
        Dim XMLMainnode As XmlNode
        Dim MainNodeName As String = "ITR3ScheduleUD"
        ' The "//" search returns the first matching element anywhere in the document, so only one
        ' UD section is ever read.
        XMLMainnode = XmlDoc.SelectSingleNode("//" & strVar & MainNodeName, nsmgr)
        If XMLMainnode IsNot Nothing Then
            If XMLMainnode.HasChildNodes Then
                Dim XmlInnerNode As XmlNode
                For intLevel2Cntr As Integer = 0 To XMLMainnode.ChildNodes.Count - 1
                    XmlInnerNode = XMLMainnode.ChildNodes(intLevel2Cntr)
                    If XmlInnerNode Is Nothing Then Continue For
                    ' Replace removes every occurrence of strVar in the name, not only the leading
                    ' one. Names that match no case are ignored.
                    Select Case XmlInnerNode.Name.Replace(strVar, "")
                        Case "CurrAssYr"
                            ' Row 0 uses columns 0, 3 and 6, the same columns that detail rows use
                            ' for AssYr, BalCFNY and AllowBalCFNY.
                            sprSchUD_Sheet1.Cells(0, 0).Text = XmlInnerNode.InnerText
                        Case "CurBalCFNY"
                            sprSchUD_Sheet1.Cells(0, 3).Text = XmlInnerNode.InnerText
                        Case "CurAllowBalCFNY"
                            sprSchUD_Sheet1.Cells(0, 6).Text = XmlInnerNode.InnerText
                        Case "ScheduleUD"
                            If XmlInnerNode.HasChildNodes Then
                                ' Keeps a spare row below the one being filled. For example, with
                                ' RowCount 3 and counter 2, 2 >= 2 raises RowCount to 4 before row
                                ' 2 is written.
                                If intCountScheduleUD >= sprSchUD_Sheet1.RowCount - 1 Then
                                    sprSchUD_Sheet1.RowCount += 1
                                End If
                                ' If a child name repeats inside one entry, the later value
                                ' overwrites the same cell.
                                For intLevel3Cntr As Integer = 0 To XmlInnerNode.ChildNodes.Count - 1
                                    Dim XMLScheduleUD As XmlNode = XmlInnerNode.ChildNodes(intLevel3Cntr)
                                    If XMLScheduleUD Is Nothing Then Continue For
                                    Select Case XMLScheduleUD.Name.Replace(strVar, "")
                                        Case "AssYr"
                                            sprSchUD_Sheet1.Cells(intCountScheduleUD, 0).Text = XMLScheduleUD.InnerText
                                        Case "AmtBFUD"
                                            sprSchUD_Sheet1.Cells(intCountScheduleUD, 1).Text = XMLScheduleUD.InnerText
                                        Case "AmtDeprSOCY"
                                            sprSchUD_Sheet1.Cells(intCountScheduleUD, 2).Text = XMLScheduleUD.InnerText
                                        Case "BalCFNY"
                                            sprSchUD_Sheet1.Cells(intCountScheduleUD, 3).Text = XMLScheduleUD.InnerText
                                        Case "AmtBFUAllow"
                                            sprSchUD_Sheet1.Cells(intCountScheduleUD, 4).Text = XMLScheduleUD.InnerText
                                        Case "AmtAllowSOCY"
                                            sprSchUD_Sheet1.Cells(intCountScheduleUD, 5).Text = XMLScheduleUD.InnerText
                                        Case "AllowBalCFNY"
                                            sprSchUD_Sheet1.Cells(intCountScheduleUD, 6).Text = XMLScheduleUD.InnerText
                                    End Select
                                Next
                                ' The counter moves on only for entries that have children, so an
                                ' empty ScheduleUD element uses no row.
                                intCountScheduleUD += 1
                            End If
                        Case "TotBFUDepritAmt"
                            ' The six totals are copied as given and are not checked against the
                            ' detail rows.
                            txtUD1.Text = XmlInnerNode.InnerText
                        Case "TotCurYrdepritSetoffInc"
                            txtUD2.Text = XmlInnerNode.InnerText
                        Case "TotDepritBalCFNY"
                            txtUD3.Text = XmlInnerNode.InnerText
                        Case "TotBFUAllowAmt"
                            txtUD4.Text = XmlInnerNode.InnerText
                        Case "TotCurYrAllowSetoffInc"
                            txtUD5.Text = XmlInnerNode.InnerText
                        Case "TotalBalCFNY"
                            txtUD6.Text = XmlInnerNode.InnerText
                    End Select
                Next
            End If
        End If
        ' If no ScheduleICDS element exists, the method returns here and the sprSchICDS_Change
        ' call at the end is skipped.
        XMLMainnode = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleICDS", nsmgr)
        If XMLMainnode Is Nothing Then Exit Sub
        If XMLMainnode.HasChildNodes Then
            For intLevel2Cntr As Integer = 0 To XMLMainnode.ChildNodes.Count - 1
                Dim XMLScheduleICDS As XmlNode = XMLMainnode.ChildNodes(intLevel2Cntr)
                If XMLScheduleICDS IsNot Nothing Then
                    Select Case XMLScheduleICDS.Name.Replace(strVar, "")
                        ' The row is the child's position in the section, not a running count. A
                        ' child that matches no case leaves its row unchanged, and the next match
                        ' lands one row lower. Column 0 gets a fixed caption and column 1 gets the
                        ' value.
                        Case "AccPolicyAmt" : sprSchICDS_Sheet1.Cells(intLevel2Cntr, 0).Text = "Accounting Policies" : sprSchICDS_Sheet1.Cells(intLevel2Cntr, 1).Text = XMLScheduleICDS.InnerText
                        Case "InventoriesValue" : sprSchICDS_Sheet1.Cells(intLevel2Cntr, 0).Text = "Valuation of Inventories" : sprSchICDS_Sheet1.Cells(intLevel2Cntr, 1).Text = XMLScheduleICDS.InnerText
                        Case "ConstContractsAmt" : sprSchICDS_Sheet1.Cells(intLevel2Cntr, 0).Text = "Construction Contracts" : sprSchICDS_Sheet1.Cells(intLevel2Cntr, 1).Text = XMLScheduleICDS.InnerText
                        Case "RevenueRcgAmt" : sprSchICDS_Sheet1.Cells(intLevel2Cntr, 0).Text = "Revenue Recognition" : sprSchICDS_Sheet1.Cells(intLevel2Cntr, 1).Text = XMLScheduleICDS.InnerText
                        Case "TangibleFixedAsset" : sprSchICDS_Sheet1.Cells(intLevel2Cntr, 0).Text = "Tangible Fixed Assets" : sprSchICDS_Sheet1.Cells(intLevel2Cntr, 1).Text = XMLScheduleICDS.InnerText
                        Case "ForeignExgRates" : sprSchICDS_Sheet1.Cells(intLevel2Cntr, 0).Text = "Changes in Foreign Exchange Rates" : sprSchICDS_Sheet1.Cells(intLevel2Cntr, 1).Text = XMLScheduleICDS.InnerText
                        Case "GovtGrants" : sprSchICDS_Sheet1.Cells(intLevel2Cntr, 0).Text = "Government Grants" : sprSchICDS_Sheet1.Cells(intLevel2Cntr, 1).Text = XMLScheduleICDS.InnerText
                        Case "Securities" : sprSchICDS_Sheet1.Cells(intLevel2Cntr, 0).Text = "Securities" : sprSchICDS_Sheet1.Cells(intLevel2Cntr, 1).Text = XMLScheduleICDS.InnerText
                        Case "BorrowingCosts" : sprSchICDS_Sheet1.Cells(intLevel2Cntr, 0).Text = "Borrowing Costs" : sprSchICDS_Sheet1.Cells(intLevel2Cntr, 1).Text = XMLScheduleICDS.InnerText
                        Case "ProvAssets" : sprSchICDS_Sheet1.Cells(intLevel2Cntr, 0).Text = "Provisions, Contingent Liabilities and Contingent Assets" : sprSchICDS_Sheet1.Cells(intLevel2Cntr, 1).Text = XMLScheduleICDS.InnerText
                    End Select
                End If
                ' Growth happens after each child, so row i+1 exists before the next pass. For
                ' example, RowCount 1 at i=0 becomes 2. Row 0 must already exist for the first
                ' write.
                If intLevel2Cntr >= sprSchICDS_Sheet1.RowCount - 1 Then sprSchICDS_Sheet1.RowCount += 1
            Next
        End If
        ' Called directly with Nothing as sender and event arguments, and only after an ICDS
        ' section was found.
        sprSchICDS_Change(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Walks the fixed path root &gt; DeductSEZ &gt; DedUs10Detail &gt; Undertaking &gt;
    ''' DedFromUndertakingWithAy. Each entry becomes one row of sprSch10AA, and TotalDedUs10Sub goes
    ''' to txtTotalSch10AA. Unlike the UD import, the caller supplies the root element name.
    ''' </summary>
    Private Sub ImportSchedule10AA(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        On Error Resume Next
        Dim intCountScheduleSalDtlForign As Integer = 1
        Dim XMLMainnode As XmlNode
        XMLMainnode = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        ' With no matching root the grid and total box keep their current contents.
        If XMLMainnode Is Nothing Then Exit Sub
        If XMLMainnode.HasChildNodes Then
            For intLevel2Cntr As Integer = 0 To XMLMainnode.ChildNodes.Count - 1
                Dim XMLIncomeDets As XmlNode = XMLMainnode.ChildNodes(intLevel2Cntr)
                If XMLIncomeDets Is Nothing Then Continue For
                Select Case XMLIncomeDets.Name.Replace(strVar, "")
                    Case "DeductSEZ"
                        If XMLIncomeDets.HasChildNodes Then
                            For intlevel3Cntr As Integer = 0 To XMLIncomeDets.ChildNodes.Count - 1
                                Dim XMLSch10AA_SEZ As XmlNode = XMLIncomeDets.ChildNodes(intlevel3Cntr)
                                If XMLSch10AA_SEZ Is Nothing Then Continue For
                                Select Case XMLSch10AA_SEZ.Name.Replace(strVar, "")
                                    Case "DedUs10Detail"
                                        If XMLSch10AA_SEZ.HasChildNodes Then
                                            For intlevel4Cntr As Integer = 0 To XMLSch10AA_SEZ.ChildNodes.Count - 1
                                                Dim XMLSch10AASalDtls As XmlNode = XMLSch10AA_SEZ.ChildNodes(intlevel4Cntr)
                                                Select Case XMLSch10AASalDtls.Name.Replace(strVar, "")
                                                    Case "Undertaking"
                                                        If XMLSch10AASalDtls.HasChildNodes Then
                                                            ' The grid is resized only when there are more than
                                                            ' 3 entries. With 5 entries RowCount becomes 5. With
                                                            ' 2 entries rows 0 and 1 are written and any later
                                                            ' rows keep what they held.
                                                            If XMLSch10AASalDtls.ChildNodes.Count > 3 Then sprSch10AA_Sheet1.RowCount = XMLSch10AASalDtls.ChildNodes.Count
                                                            ' Rows are indexed by child position, so each
                                                            ' Undertaking element starts again at row 0 and
                                                            ' overwrites rows written by an earlier one.
                                                            For intlevel5Cntr As Integer = 0 To XMLSch10AASalDtls.ChildNodes.Count - 1
                                                                Dim XMLSch10AASalDtls_Nob_Undertaking As XmlNode = XMLSch10AASalDtls.ChildNodes(intlevel5Cntr)
                                                                If XMLSch10AASalDtls_Nob_Undertaking Is Nothing Then Continue For
                                                                Select Case XMLSch10AASalDtls_Nob_Undertaking.Name.Replace(strVar, "")
                                                                    Case "DedFromUndertakingWithAy"
                                                                        ' Reads the first and second child by position, not
                                                                        ' by name. If the second child is missing, that
                                                                        ' statement fails and is skipped, and column 1 stays
                                                                        ' as it was.
                                                                        sprSch10AA_Sheet1.Cells(intlevel5Cntr, 0).Text = XMLSch10AASalDtls_Nob_Undertaking.ChildNodes(0).InnerText
                                                                        sprSch10AA_Sheet1.Cells(intlevel5Cntr, 1).Text = XMLSch10AASalDtls_Nob_Undertaking.ChildNodes(1).InnerText
                                                                End Select
                                                            Next
                                                        End If
                                                    Case "TotalDedUs10Sub"
                                                        ' Takes the total's InnerText as it stands and does
                                                        ' not compare it with the rows read above.
                                                        txtTotalSch10AA.Text = XMLSch10AASalDtls.InnerText
                                                End Select
                                            Next
                                        End If
                                End Select
                            Next
                        End If
                End Select
            Next
        End If
    End Sub

End Class
