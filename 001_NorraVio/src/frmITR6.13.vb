' Copies depreciation figures from an imported XML return into three spreadsheet sheets on the
' form. ImportScheduleDEP_DCG reads the summary totals under a ScheduleDEP element into
' sprDEP_Sheet1. It then reads the same shape under ScheduleDCG into sprDCG_Sheet1, independently
' of the first part. ImportScheduleDPM reads per-rate plant and machinery details under a root
' element named by the caller into sprDPM_Sheet1. Each method finds its root with an XPath search
' anywhere in the document, walks the child elements, strips the strVar prefix from each name and
' uses the rest to pick a fixed cell. Both methods run under On Error Resume Next, so a failed
' lookup or cell write is skipped and the import carries on.
Imports System.Math
Imports System.Xml


Partial Public Class frmITR6
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the depreciation summary grid and the matching grid for the second schedule from two
    ''' separate roots in the same document; strVar is the element-name prefix that both the XPath
    ''' and the name matching depend on.
    ''' </summary>
    Private Sub ImportScheduleDEP_DCG(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByRef nsmgr As System.Xml.XmlNamespaceManager)
        ' Any runtime error moves on to the next statement, so one malformed element or bad cell
        ' write leaves that cell unchanged instead of aborting the rest of the import.
        On Error Resume Next
        Dim myNode As XmlNode
        Dim Node As XmlNode
        Dim childNode As XmlNode
        ' Nothing in this method changes intcol, so every value it writes goes into column 2 of
        ' its sheet; only the first index varies by field.
        Dim intcol As Integer = 2
        ' The leading "//" matches the first ScheduleDEP element anywhere in the document in
        ' document order. Any prefix carried in strVar must be declared in nsmgr for the query to
        ' resolve.
        myNode = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleDEP", nsmgr)
        ' A missing ScheduleDEP only skips this first half; the ScheduleDCG import below still
        ' runs.
        If Not (myNode Is Nothing) Then
            If myNode.HasChildNodes Then
                For nodecount As Integer = 0 To myNode.ChildNodes.Count - 1
                    Node = myNode.ChildNodes(nodecount)
                    If Not Node Is Nothing Then
                        ' Replace removes every occurrence of strVar from the name, not only a
                        ' leading one. Only the SummaryFromDeprSch child is handled, and other
                        ' children of the schedule are ignored.
                        Select Case Node.Name.Replace(strVar, "")
                            Case "SummaryFromDeprSch"
                                If Node.HasChildNodes Then
                                    Dim Node2 As XmlNode
                                    For nodecount2 As Integer = 0 To Node.ChildNodes.Count - 1
                                        Node2 = Node.ChildNodes(nodecount2)
                                        If Not Node2 Is Nothing Then
                                            Select Case Node2.Name.Replace(strVar, "")
                                                ' Plant and machinery block totals fill rows 1 to 3,
                                                ' with their total in row 4. Child elements with
                                                ' names not listed here are skipped.
                                                Case "PlantMachinerySummary"
                                                    For node3Count = 0 To Node2.ChildNodes.Count - 1
                                                        Select Case Node2.ChildNodes(node3Count).Name.Replace(strVar, "")
                                                            Case "DeprBlockTot15Percent"
                                                                ' Val reads the leading numeric part of the text, so
                                                                ' "1250.50" stores 1250.5, "300abc" stores 300 and
                                                                ' empty or non-numeric text stores 0.
                                                                Me.sprDEP_Sheet1.Cells(1, intcol).Value = Val(Node2.ChildNodes(node3Count).InnerText)
                                                            Case "DeprBlockTot30Percent"
                                                                Me.sprDEP_Sheet1.Cells(2, intcol).Value = Val(Node2.ChildNodes(node3Count).InnerText)
                                                            Case "DeprBlockTot40Percent"
                                                                Me.sprDEP_Sheet1.Cells(3, intcol).Value = Val(Node2.ChildNodes(node3Count).InnerText)
                                                            Case "TotPlntMach"
                                                                Me.sprDEP_Sheet1.Cells(4, intcol).Value = Val(Node2.ChildNodes(node3Count).InnerText)
                                                        End Select
                                                    Next
                                                ' Building block totals fill rows 6 to 9. Rows 0 and
                                                ' 5 are never written by this method.
                                                ' DeprBlockTot40Percent also occurs under the plant
                                                ' summary, but each Select only looks at its own
                                                ' parent's children, so the two land in rows 3 and 8
                                                ' without clashing.
                                                Case "BuildingSummary"
                                                    For node3Count = 0 To Node2.ChildNodes.Count - 1
                                                        Select Case Node2.ChildNodes(node3Count).Name.Replace(strVar, "")
                                                            Case "DeprBlockTot5Percent"
                                                                Me.sprDEP_Sheet1.Cells(6, intcol).Value = Val(Node2.ChildNodes(node3Count).InnerText)
                                                            Case "DeprBlockTot10Percent"
                                                                Me.sprDEP_Sheet1.Cells(7, intcol).Value = Val(Node2.ChildNodes(node3Count).InnerText)
                                                            Case "DeprBlockTot40Percent"
                                                                Me.sprDEP_Sheet1.Cells(8, intcol).Value = Val(Node2.ChildNodes(node3Count).InnerText)
                                                            Case "TotBuildng"
                                                                Me.sprDEP_Sheet1.Cells(9, intcol).Value = Val(Node2.ChildNodes(node3Count).InnerText)
                                                        End Select
                                                    Next
                                                ' These four summaries are read as whole elements
                                                ' rather than walked. InnerText joins the text of
                                                ' all descendants, so the element is expected to be
                                                ' a leaf: children holding "100" and "200" would
                                                ' give "100200" and store 100200.
                                                Case "FurnitureSummary"
                                                    Me.sprDEP_Sheet1.Cells(10, intcol).Value = Val(Node2.InnerText)
                                                Case "IntangibleAssetSummary"
                                                    Me.sprDEP_Sheet1.Cells(11, intcol).Value = Val(Node2.InnerText)
                                                Case "ShipsSummary"
                                                    Me.sprDEP_Sheet1.Cells(12, intcol).Value = Val(Node2.InnerText)
                                                Case "TotalDepreciation"
                                                    Me.sprDEP_Sheet1.Cells(13, intcol).Value = Val(Node2.InnerText)
                                            End Select
                                        End If
                                    Next
                                End If
                        End Select
                    End If
                Next
            End If
        End If

        ' Column 2 again, so the second schedule lines up row for row with the first.
        intcol = 2
        ' Same search as above, with nsmgr and the strVar prefix needed in the same way.
        myNode = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleDCG", nsmgr)
        ' Without a ScheduleDCG element the second sheet is left as it was.
        If (myNode Is Nothing) Then Exit Sub
        If myNode.HasChildNodes Then
            For nodecount As Integer = 0 To myNode.ChildNodes.Count - 1
                Node = myNode.ChildNodes(nodecount)
                If Not Node Is Nothing Then
                    Select Case Node.Name.Replace(strVar, "")
                        ' The wrapper and the two block summaries carry a CG suffix here, while
                        ' the leaf names inside them are the same as in the first schedule.
                        Case "SummaryFromDeprSchCG"
                            If Node.HasChildNodes Then
                                Dim Node2 As XmlNode
                                For nodecount2 As Integer = 0 To Node.ChildNodes.Count - 1
                                    Node2 = Node.ChildNodes(nodecount2)
                                    If Not Node2 Is Nothing Then
                                        Select Case Node2.Name.Replace(strVar, "")
                                            ' Same rows as the first schedule: 1 to 4 for plant
                                            ' and machinery.
                                            Case "PlantMachinerySummaryCG"
                                                For node3Count = 0 To Node2.ChildNodes.Count - 1
                                                    Select Case Node2.ChildNodes(node3Count).Name.Replace(strVar, "")
                                                        Case "DeprBlockTot15Percent"
                                                            ' Values are passed through Val as in the first
                                                            ' half, so non-numeric text becomes 0.
                                                            Me.sprDCG_Sheet1.Cells(1, intcol).Value = Val(Node2.ChildNodes(node3Count).InnerText)
                                                        Case "DeprBlockTot30Percent"
                                                            Me.sprDCG_Sheet1.Cells(2, intcol).Value = Val(Node2.ChildNodes(node3Count).InnerText)
                                                        Case "DeprBlockTot40Percent"
                                                            Me.sprDCG_Sheet1.Cells(3, intcol).Value = Val(Node2.ChildNodes(node3Count).InnerText)
                                                        Case "TotPlntMach"
                                                            Me.sprDCG_Sheet1.Cells(4, intcol).Value = Val(Node2.ChildNodes(node3Count).InnerText)
                                                    End Select
                                                Next
                                            ' Rows 6 to 9 for buildings, mirroring the first
                                            ' sheet's layout.
                                            Case "BuildingSummaryCG"
                                                For node3Count = 0 To Node2.ChildNodes.Count - 1
                                                    Select Case Node2.ChildNodes(node3Count).Name.Replace(strVar, "")
                                                        Case "DeprBlockTot5Percent"
                                                            Me.sprDCG_Sheet1.Cells(6, intcol).Value = Val(Node2.ChildNodes(node3Count).InnerText)
                                                        Case "DeprBlockTot10Percent"
                                                            Me.sprDCG_Sheet1.Cells(7, intcol).Value = Val(Node2.ChildNodes(node3Count).InnerText)
                                                        Case "DeprBlockTot40Percent"
                                                            Me.sprDCG_Sheet1.Cells(8, intcol).Value = Val(Node2.ChildNodes(node3Count).InnerText)
                                                        Case "TotBuildng"
                                                            Me.sprDCG_Sheet1.Cells(9, intcol).Value = Val(Node2.ChildNodes(node3Count).InnerText)
                                                    End Select
                                                Next
                                            ' Unlike the block summaries, these four names have no
                                            ' CG suffix, and the element's whole InnerText is
                                            ' stored as it is without passing through Val.
                                            Case "FurnitureSummary"
                                                Me.sprDCG_Sheet1.Cells(10, intcol).Value = Node2.InnerText
                                            Case "IntangibleAssetSummary"
                                                Me.sprDCG_Sheet1.Cells(11, intcol).Value = Node2.InnerText
                                            Case "ShipsSummary"
                                                Me.sprDCG_Sheet1.Cells(12, intcol).Value = Node2.InnerText
                                            Case "TotalDepreciation"
                                                Me.sprDCG_Sheet1.Cells(13, intcol).Value = Node2.InnerText
                                        End Select
                                    End If
                                Next
                            End If
                    End Select
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Fills the detailed plant and machinery grid, one column per depreciation rate, from the
    ''' element named by RootNodeName. Taking the root name as a parameter lets callers point the
    ''' same row mapping at any element with this layout.
    ''' </summary>
    Private Sub ImportScheduleDPM(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As System.Xml.XmlNamespaceManager)
        On Error Resume Next
        Dim myNode As XmlNode
        Dim Node As XmlNode
        Dim count As Integer = 0

        ' Searches the whole document for the first element named strVar followed by RootNodeName.
        ' The prefix must be resolvable through nsmgr.
        myNode = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        ' If the root is absent the method returns before touching sprDPM_Sheet1.
        If (myNode Is Nothing) Then Exit Sub

        Dim intcol As Integer = 0
        If myNode.HasChildNodes Then
            For nodecount As Integer = 0 To myNode.ChildNodes.Count - 1
                Node = myNode.ChildNodes(nodecount)
                If Not Node Is Nothing Then
                    Select Case Node.Name.Replace(strVar, "")
                        ' Only the PlantMachinery child is read, and its children select the rate
                        ' columns.
                        Case "PlantMachinery"
                            If Node.HasChildNodes Then
                                For nodecount2 As Integer = 0 To Node.ChildNodes.Count - 1
                                    Dim Node2 As XmlNode = Node.ChildNodes(nodecount2)
                                    ' Reset for every child so an element with an unrecognised
                                    ' name falls to column 0, not the column chosen for the
                                    ' previous rate. For example, with prefix "p:", "p:Rate30"
                                    ' strips to "Rate30" and sets column 2, while "p:Rate25"
                                    ' leaves column 0.
                                    intcol = 0
                                    Select Case Node2.Name.Replace(strVar, "")
                                        Case "Rate15"
                                            intcol = 1
                                        Case "Rate30"
                                            intcol = 2
                                        Case "Rate40"
                                            intcol = 3
                                    End Select
                                    ' A rate element with no children contributes nothing, and its
                                    ' column keeps whatever it held before.
                                    If Node2.HasChildNodes Then
                                        ' Only the rate element's first child is read, and its
                                        ' children hold the figures. Any later siblings of that
                                        ' first child are ignored.
                                        If (Node2.ChildNodes(0).HasChildNodes) Then
                                            ' The fields may come in any order because each is
                                            ' matched by name. If a name appears twice, the later
                                            ' value overwrites the earlier one in the same cell.
                                            For node3Count = 0 To Node2.ChildNodes(0).ChildNodes.Count - 1
                                                Select Case Node2.ChildNodes(0).ChildNodes(node3Count).Name.Replace(strVar, "")
                                                    ' Rows 0 to 19 follow the fixed order of this list,
                                                    ' from opening written-down value to closing
                                                    ' written-down value.
                                                    Case "WDVFirstDay"
                                                        ' Values are assigned to Text as the raw string,
                                                        ' with no Val conversion as in the summary method.
                                                        ' For example, WDVFirstDay "4500" under Rate15 puts
                                                        ' "4500" in row 0, column 1.
                                                        Me.sprDPM_Sheet1.Cells(0, intcol).Text = Node2.ChildNodes(0).ChildNodes(node3Count).InnerText
                                                    Case "WDVFirstDayOfPrevYr"
                                                        Me.sprDPM_Sheet1.Cells(1, intcol).Text = Node2.ChildNodes(0).ChildNodes(node3Count).InnerText
                                                    Case "AdditionsGrThan180Days"
                                                        Me.sprDPM_Sheet1.Cells(2, intcol).Text = Node2.ChildNodes(0).ChildNodes(node3Count).InnerText
                                                    Case "RealizationTotalPeriod"
                                                        Me.sprDPM_Sheet1.Cells(3, intcol).Text = Node2.ChildNodes(0).ChildNodes(node3Count).InnerText
                                                    Case "FullRateDeprAmt"
                                                        Me.sprDPM_Sheet1.Cells(4, intcol).Text = Node2.ChildNodes(0).ChildNodes(node3Count).InnerText
                                                    Case "AdditionsLessThan180Days"
                                                        Me.sprDPM_Sheet1.Cells(5, intcol).Text = Node2.ChildNodes(0).ChildNodes(node3Count).InnerText
                                                    Case "RealizationPeriodDuringYear"
                                                        Me.sprDPM_Sheet1.Cells(6, intcol).Text = Node2.ChildNodes(0).ChildNodes(node3Count).InnerText
                                                    Case "HalfRateDeprAmt"
                                                        Me.sprDPM_Sheet1.Cells(7, intcol).Text = Node2.ChildNodes(0).ChildNodes(node3Count).InnerText
                                                    Case "DepreciationAtFullRate"
                                                        Me.sprDPM_Sheet1.Cells(8, intcol).Text = Node2.ChildNodes(0).ChildNodes(node3Count).InnerText
                                                    Case "DepreciationAtHalfRate"
                                                        Me.sprDPM_Sheet1.Cells(9, intcol).Text = Node2.ChildNodes(0).ChildNodes(node3Count).InnerText
                                                    ' Rows 10 to 12 hold the three
                                                    ' additional-depreciation figures, which are kept
                                                    ' apart from the full and half rate amounts in rows
                                                    ' 8 and 9.
                                                    Case "AddlnDeprOnGT180DayAdditions"
                                                        Me.sprDPM_Sheet1.Cells(10, intcol).Text = Node2.ChildNodes(0).ChildNodes(node3Count).InnerText
                                                    Case "AddlnDeprDuringYearAdditions"
                                                        Me.sprDPM_Sheet1.Cells(11, intcol).Text = Node2.ChildNodes(0).ChildNodes(node3Count).InnerText
                                                    Case "AddlnDeprOnLessThan180DayAdditions"
                                                        Me.sprDPM_Sheet1.Cells(12, intcol).Text = Node2.ChildNodes(0).ChildNodes(node3Count).InnerText
                                                    Case "TotalDepreciation"
                                                        Me.sprDPM_Sheet1.Cells(13, intcol).Text = Node2.ChildNodes(0).ChildNodes(node3Count).InnerText
                                                    ' Row 14 holds the disallowed amount, and rows 15
                                                    ' and 16 the net and proportionate aggregates that
                                                    ' follow it.
                                                    Case "DepDisAllowUs38_2"
                                                        Me.sprDPM_Sheet1.Cells(14, intcol).Text = Node2.ChildNodes(0).ChildNodes(node3Count).InnerText
                                                    Case "NetAggregateDepreciation"
                                                        Me.sprDPM_Sheet1.Cells(15, intcol).Text = Node2.ChildNodes(0).ChildNodes(node3Count).InnerText
                                                    Case "ProportionateAggDepreciation"
                                                        Me.sprDPM_Sheet1.Cells(16, intcol).Text = Node2.ChildNodes(0).ChildNodes(node3Count).InnerText
                                                    Case "ExpdrOnTrforSaleAsset"
                                                        Me.sprDPM_Sheet1.Cells(17, intcol).Text = Node2.ChildNodes(0).ChildNodes(node3Count).InnerText
                                                    Case "CapGainUs50"
                                                        Me.sprDPM_Sheet1.Cells(18, intcol).Text = Node2.ChildNodes(0).ChildNodes(node3Count).InnerText
                                                    Case "WDVLastDay"
                                                        ' WDVLastDay is the last mapped field, so row 19 is
                                                        ' the bottom row this method writes. For example,
                                                        ' "p:Rate40" with WDVLastDay "7000" puts "7000" in
                                                        ' row 19, column 3.
                                                        Me.sprDPM_Sheet1.Cells(19, intcol).Text = Node2.ChildNodes(0).ChildNodes(node3Count).InnerText

                                                End Select
                                            Next
                                        End If
                                    End If
                                Next
                            End If
                    End Select
                End If
            Next
        End If
    End Sub

End Class
