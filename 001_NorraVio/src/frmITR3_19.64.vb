' Fills two spreadsheet grids on the form from an XML document: totals under ScheduleDEP go into
' sprDEP_Sheet1 and those under ScheduleDCG into sprDCG_Sheet1, all in column 2.
' ImportScheduleDEP_DCG finds each schedule with an XPath built from the strVar prefix and the
' namespace manager. It walks the schedule's summary element and maps each recognised child name,
' with the prefix stripped, to a fixed row. Unrecognised elements are passed over, and row 5 of
' either grid is not written here. Errors are suppressed, so a failing step is skipped and the
' following statements still run.
Partial Public Class frmITR3_19
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' strVar is put in front of each element name in the XPath and removed from every node name
    ''' before matching, so comparisons use bare names. Replace strips every occurrence of strVar in
    ''' a name, not only a leading one.
    ''' </summary>
    Private Sub ImportScheduleDEP_DCG(ByRef XmlDoc As System.Xml.XmlDocument, ByVal strVar As String, ByRef nsmgr As System.Xml.XmlNamespaceManager)
        ' Any exception, such as a bad cell index or an unreadable node, moves on to the next
        ' statement, so one failing value does not stop the rest from loading.
        On Error Resume Next
        Dim MyXmlNode, mynode As System.Xml.XmlNode
        ' i is the single column index for every write in both grids; only the row changes from
        ' case to case.
        Dim i As Integer = 2
        Dim ICount As Integer
        '++++++++ ScheduleDEP +++++++++++++++
        MyXmlNode = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleDEP", nsmgr)
        ' When ScheduleDEP is absent, nothing is done here and execution falls through to the
        ' ScheduleDCG part instead of leaving the method.
        If MyXmlNode Is Nothing Then
        Else
            If MyXmlNode.HasChildNodes Then
                For ICount = 0 To MyXmlNode.ChildNodes.Count - 1
                    mynode = MyXmlNode.ChildNodes(ICount)
                    If Not mynode Is Nothing Then
                        ' Only a SummaryFromDeprSch child is handled; any other child of
                        ' ScheduleDEP leaves the grid untouched.
                        Select Case mynode.Name.Replace(strVar, "")
                            Case "SummaryFromDeprSch"
                                If mynode.HasChildNodes Then
                                    Dim mynode1 As System.Xml.XmlNode
                                    For ICount1 As Integer = 0 To mynode.ChildNodes.Count - 1
                                        mynode1 = mynode.ChildNodes(ICount1)
                                        If Not mynode1 Is Nothing Then
                                            Select Case mynode1.Name.Replace(strVar, "")
                                                ' Plant and machinery block totals fill rows 1 to 4.
                                                Case "PlantMachinerySummary"
                                                    Dim ICount2 As Integer
                                                    For ICount2 = 0 To mynode1.ChildNodes.Count - 1
                                                        Select Case mynode1.ChildNodes(ICount2).Name.Replace(strVar, "")
                                                            Case "DeprBlockTot15Percent"
                                                                ' Val reads the leading numeric part of the text, so
                                                                ' "1500" gives 1500, "1500abc" gives 1500, and an
                                                                ' empty element gives 0.
                                                                sprDEP_Sheet1.Cells(1, i).Value = Val(mynode1.ChildNodes(ICount2).InnerText)
                                                            Case "DeprBlockTot30Percent"
                                                                sprDEP_Sheet1.Cells(2, i).Value = Val(mynode1.ChildNodes(ICount2).InnerText)
                                                            Case "DeprBlockTot40Percent"
                                                                sprDEP_Sheet1.Cells(3, i).Value = Val(mynode1.ChildNodes(ICount2).InnerText)
                                                            Case "TotPlntMach"
                                                                sprDEP_Sheet1.Cells(4, i).Value = Val(mynode1.ChildNodes(ICount2).InnerText)
                                                        End Select
                                                    Next
                                                ' Building block totals fill rows 6 to 9.
                                                ' DeprBlockTot40Percent occurs under both summaries,
                                                ' and the enclosing case picks the row: 3 for plant
                                                ' and machinery, 8 for buildings.
                                                Case "BuildingSummary"
                                                    Dim ICount2 As Integer
                                                    For ICount2 = 0 To mynode1.ChildNodes.Count - 1
                                                        Select Case mynode1.ChildNodes(ICount2).Name.Replace(strVar, "")
                                                            Case "DeprBlockTot5Percent"
                                                                sprDEP_Sheet1.Cells(6, i).Value = Val(mynode1.ChildNodes(ICount2).InnerText)
                                                            Case "DeprBlockTot10Percent"
                                                                sprDEP_Sheet1.Cells(7, i).Value = Val(mynode1.ChildNodes(ICount2).InnerText)
                                                            Case "DeprBlockTot40Percent"
                                                                sprDEP_Sheet1.Cells(8, i).Value = Val(mynode1.ChildNodes(ICount2).InnerText)
                                                            Case "TotBuildng"
                                                                sprDEP_Sheet1.Cells(9, i).Value = Val(mynode1.ChildNodes(ICount2).InnerText)
                                                        End Select
                                                    Next
                                                ' Rows 10 to 12 take the whole InnerText of the
                                                ' summary element, which joins the text of all its
                                                ' descendants. Children holding "100" and "200"
                                                ' would give "100200", read by Val as 100200.
                                                Case "FurnitureSummary"
                                                    sprDEP_Sheet1.Cells(10, i).Value = Val(mynode1.InnerText)
                                                Case "IntangibleAssetSummary"
                                                    sprDEP_Sheet1.Cells(11, i).Value = Val(mynode1.InnerText)
                                                Case "ShipsSummary"
                                                    sprDEP_Sheet1.Cells(12, i).Value = Val(mynode1.InnerText)
                                                ' Row 13 is copied from the file and is not worked
                                                ' out from the rows above.
                                                Case "TotalDepreciation"
                                                    sprDEP_Sheet1.Cells(13, i).Value = Val(mynode1.InnerText)
                                            End Select
                                        End If
                                    Next
                                End If
                        End Select
                    End If
                Next
            End If
        End If
        ' Now REading ScheduleDCG
        i = 2
        ' The comparison schedule is located the same way as ScheduleDEP, and again only its first
        ' match is used.
        MyXmlNode = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleDCG", nsmgr)
        ' Unlike ScheduleDEP, a missing ScheduleDCG ends the method, since nothing follows it.
        If MyXmlNode Is Nothing Then
            Exit Sub
        End If
        If MyXmlNode.HasChildNodes Then
            For ICount = 0 To MyXmlNode.ChildNodes.Count - 1
                mynode = MyXmlNode.ChildNodes(ICount)
                If Not mynode Is Nothing Then
                    Select Case mynode.Name.Replace(strVar, "")
                        ' In this schedule, the summary, plant and building element names end in
                        ' "CG", but the block totals inside them and the furniture, intangible,
                        ' ships and total elements keep the same names as in ScheduleDEP.
                        Case "SummaryFromDeprSchCG"
                            If mynode.HasChildNodes Then
                                Dim mynode1 As System.Xml.XmlNode
                                For ICount1 As Integer = 0 To mynode.ChildNodes.Count - 1
                                    mynode1 = mynode.ChildNodes(ICount1)
                                    If Not mynode1 Is Nothing Then
                                        Select Case mynode1.Name.Replace(strVar, "")
                                            Case "PlantMachinerySummaryCG"
                                                Dim ICount2 As Integer
                                                For ICount2 = 0 To mynode1.ChildNodes.Count - 1
                                                    Select Case mynode1.ChildNodes(ICount2).Name.Replace(strVar, "")
                                                        Case "DeprBlockTot15Percent"
                                                            ' The comparison grid uses the same row layout as
                                                            ' the depreciation grid, so a row holds the same
                                                            ' item in both and the two can be read side by side.
                                                            sprDCG_Sheet1.Cells(1, i).Value = Val(mynode1.ChildNodes(ICount2).InnerText)
                                                        Case "DeprBlockTot30Percent"
                                                            sprDCG_Sheet1.Cells(2, i).Value = Val(mynode1.ChildNodes(ICount2).InnerText)
                                                        Case "DeprBlockTot40Percent"
                                                            sprDCG_Sheet1.Cells(3, i).Value = Val(mynode1.ChildNodes(ICount2).InnerText)
                                                        Case "TotPlntMach"
                                                            sprDCG_Sheet1.Cells(4, i).Value = Val(mynode1.ChildNodes(ICount2).InnerText)

                                                    End Select
                                                Next
                                            ' Building block totals again go to rows 6 to 9, with
                                            ' row 8 for the 40 percent block.
                                            Case "BuildingSummaryCG"
                                                Dim ICount2 As Integer
                                                For ICount2 = 0 To mynode1.ChildNodes.Count - 1
                                                    Select Case mynode1.ChildNodes(ICount2).Name.Replace(strVar, "")
                                                        Case "DeprBlockTot5Percent"
                                                            sprDCG_Sheet1.Cells(6, i).Value = Val(mynode1.ChildNodes(ICount2).InnerText)
                                                        Case "DeprBlockTot10Percent"
                                                            sprDCG_Sheet1.Cells(7, i).Value = Val(mynode1.ChildNodes(ICount2).InnerText)
                                                        Case "DeprBlockTot40Percent"
                                                            sprDCG_Sheet1.Cells(8, i).Value = Val(mynode1.ChildNodes(ICount2).InnerText)
                                                        Case "TotBuildng"
                                                            sprDCG_Sheet1.Cells(9, i).Value = Val(mynode1.ChildNodes(ICount2).InnerText)
                                                    End Select
                                                Next
                                            Case "FurnitureSummary"
                                                ' Rows 10 to 13 here take InnerText as a string
                                                ' without Val, so an empty element stays an empty
                                                ' string rather than 0, and text like "1,200" is
                                                ' kept as written.
                                                sprDCG_Sheet1.Cells(10, i).Value = mynode1.InnerText
                                            Case "IntangibleAssetSummary"
                                                sprDCG_Sheet1.Cells(11, i).Value = mynode1.InnerText
                                            Case "ShipsSummary"
                                                sprDCG_Sheet1.Cells(12, i).Value = mynode1.InnerText
                                            ' Like row 13 of the depreciation grid, this total is
                                            ' read as given and not added up from the rows above.
                                            Case "TotalDepreciation"
                                                sprDCG_Sheet1.Cells(13, i).Value = mynode1.InnerText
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
